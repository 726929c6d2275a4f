' Lists accounts from TreeAccount that have MainOrSub = 1, with their current balance for the
' chosen branch and financial period, and lets the user edit each account's MaxBalance and
' AccPeriod. On load the form fills its combo boxes and runs the branch selection handler to load
' permissions and the account and salesman lists. FillGridSearch then builds a filtered, ordered
' query into the shared DataSet Tb, which the grid is bound to. BtnSave's enabled state doubles as
' the mode flag: while it is off the grid is read-only and gets separator and total rows.
' BTNUPDATERECORD turns edit mode on, changed rows are flagged in column E, and saving writes the
' flagged rows through UpdateBalance before reloading.
#Region " Imports "
Imports System
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
#End Region
Public Class FrmDebitLimit

#Region " Fields "
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim X As Boolean = True
    ''' <summary>
    ''' Tb holds the single table "TreeAccount" that the grid shows, BTNPRINTED prints and SumTotal
    ''' sums; each FillGridSearch clears it and refills it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' TypeAccID can be set before the form loads and becomes CmbType's starting index, so it must
    ''' be a valid index for that combo.
    ''' </summary>
    Public TypeAccID As Integer = 0
    ''' <summary>
    ''' When TypeAccNo is not empty it is an AccID whose name is put into CmbAccountName on load,
    ''' and the balance condition is reset to index 0.
    ''' </summary>
    Public TypeAccNo As String = ""

#End Region
    Private Sub FrmDebitLimit_Load(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only "ar-Sa" and "en-Us" are handled; any other language value leaves this combo
        ' unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", _
            "MDDFrmValue", "2", Me.CmbMainFinalAccount)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", _
            "MDDFrmValue", "2", Me.CmbMainFinalAccount)
        End If
        ' Defaults are order by AccID and balance condition index 2, which adds BalanceMore <>
        ' TxtBalance. With an empty box Val gives 0, so only accounts whose balance is not 0 are
        ' listed.
        Me.CmbOrder.SelectedIndex = 0
        Me.CmbBalance.SelectedIndex = 2
        ' Setting the index raises CmbType_SelectedIndexChanged, which sets whether the salesman
        ' combo can be used.
        CmbType.SelectedIndex = TypeAccID
        FillComboBoxes()
        ' Called directly because a SelectedValue set in code does not raise
        ' SelectionChangeCommitted. The call loads PermissionString for the branch and fills the
        ' account and salesman lists before the grid is filled.
        CmbBranchName_SelectionChangeCommitted(sender, e)

        If TypeAccNo <> "" Then
            ' Index 0 adds no balance condition, so the given account is listed even when its
            ' balance is 0.
            CmbBalance.SelectedIndex = 0
            If currentLanguage = "ar-Sa" Then
                ' The account is chosen by its name text, looked up from TreeAccount by AccID in
                ' the current language.
                CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TypeAccNo)
            ElseIf currentLanguage = "en-Us" Then
                CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", TypeAccNo)
            End If
        End If
        FillGridSearch()

    End Sub
    ''' <summary>
    ''' Fills the branch list from BranchsAndWarehouse rows whose BWType is 0, using the current
    ''' language's name column, and then selects the global BranchID.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim DT As New DataSet
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", _
            "BWCode", "BWType", "0", Me.CmbBranchName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", _
            "BWType", "0", Me.CmbBranchName)
        End If
        Me.CmbBranchName.SelectedValue = CInt(BranchID)
    End Sub
    ''' <summary>
    ''' Permission numbers gate the branch combo, printing and editing. They are checked against the
    ''' PermissionString that CmbBranchName_SelectionChangeCommitted loaded for the current branch.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        CmbBranchName.Enabled = ClsPer.HasPermission(PermissionString _
        , 378)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 198)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 197)
    End Sub
    ''' <summary>
    ''' Enters edit mode. Without permission 581 the user must pass the PIN dialog, and a P of 0
    ''' leaves the form in view mode. The grid is reloaded after the buttons switch, so
    ''' FillGridSearch sees BtnSave enabled and adds no separator or total rows.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        Dim MyFrmConfimPasswordPIN As Classes.FrmConfimPasswordPIN
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            MyFrmConfimPasswordPIN = New Classes.FrmConfimPasswordPIN
            MyFrmConfimPasswordPIN.ShowDialog()
            If MyFrmConfimPasswordPIN.P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        Call BtnEnableFalse()
        Call FillGridSearch()
    End Sub
    ''' <summary>
    ''' Returns to view mode: it locks the two editable columns and clears every row's E flag.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnPrint.Enabled = True
        DGVINVOICE.Columns("MaxBalance").ReadOnly = True
        DGVINVOICE.Columns("AccPeriod").ReadOnly = True

        For i = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(i).Cells("E").Value = 0
        Next
    End Sub
    ''' <summary>
    ''' In edit mode only Save is usable. Exit, Print and Edit are disabled, so Escape, F4 and F3 in
    ''' ProcessCmdKey do nothing until the changes are saved.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnPrint.Enabled = False
        DGVINVOICE.Columns("MaxBalance").ReadOnly = False
        DGVINVOICE.Columns("AccPeriod").ReadOnly = False
        For i = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(i).Cells("E").Value = 0
        Next
    End Sub
    ''' <summary>
    ''' Builds the WHERE tail in PsangE from the filter controls, appends ORDER BY and fills Tb. The
    ''' wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
    ''' Exceptions are swallowed, so a failed query shows no message.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim MyFrmPleaseWait As New Classes.FrmPleaseWait
        MyFrmPleaseWait.Show()
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim PsangE As String = ""
            ' PsangE2 collects only the salesman condition, which belongs inside the
            ' ProviderCustomers subquery rather than on TreeAccount.
            Dim PsangE2 As String = ""
            Dim PsangE3 As String = ""
            ' Net balance is StartDebit + BalanceDebit - StartCredit - BalanceCredit, rounded to 2
            ' places. For example, 100 + 50 - 30 - 20 = 100. Like CurBal in the main select, this
            ' expression uses the branch chosen in CmbBranchName
            ' and FinancialID.
            Dim BalanceMore As String = "Round((Select Sum(StartDebit+BalanceDebit-StartCredit-BalanceCredit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & Me.CmbBranchName.SelectedValue & " and AccountBalance.FinancialID=" & FinancialID & "),2)"
            ' The same name column is used both as the selected AccName and as the name sort key.
            Dim OrderbyBalance As String = ""
            If currentLanguage = "ar-Sa" Then
                OrderbyBalance = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                OrderbyBalance = " AccNameEng"
            End If

            ' A selected value of "0" means all accounts; otherwise @AccID, filled below from the
            ' same combo, narrows the list to one account.
            If CmbAccountName.SelectedValue = "0" Then
            Else

                PsangE = PsangE & "  And AccID=@AccID"
            End If

            If Me.CmbNameSalesman.SelectedValue = "0" Then
            Else

                PsangE2 = PsangE2 & "  And SalemanID = @SalemanID"
            End If

            ' Type index 0 keeps branch accounts in ProviderCustomers with FrmValueCust 0, and
            ' index 1 keeps those with FrmValueCust 1. Other indexes add no type filter, and the
            ' salesman condition then has no effect.
            If CmbType.SelectedIndex = 0 Then
                PsangE = PsangE & "  And AccID in (Select AccID from ProviderCustomers where BranchID='" & Me.CmbBranchName.SelectedValue & "' and FrmValueCust=0 " & PsangE2 & ")"
            ElseIf CmbType.SelectedIndex = 1 Then
                PsangE = PsangE & "  And AccID in (Select AccID from ProviderCustomers where BranchID='" & Me.CmbBranchName.SelectedValue & "' and FrmValueCust=1 " & PsangE2 & ")"
            End If

            ' The over-limit filter compares the debit-side balance for type 0 and the credit-side
            ' balance for type 1 with MaxBalance, and skips accounts whose limit is 0. For
            ' example, a debit balance of 1200 against a limit of 1000 is listed, while any
            ' balance against a limit of 0 is not.
            If ChAddStock.Checked Then
                If CmbType.SelectedIndex = 0 Then
                    PsangE = PsangE & " and (Select Sum(StartDebit+BalanceDebit-StartCredit-BalanceCredit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & Me.CmbBranchName.SelectedValue & " and AccountBalance.FinancialID=" & FinancialID & ")>MaxBalance and MaxBalance<>0 "
                ElseIf CmbType.SelectedIndex = 1 Then
                    PsangE = PsangE & " and (Select Sum(StartCredit+BalanceCredit-StartDebit-BalanceDebit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & Me.CmbBranchName.SelectedValue & " and AccountBalance.FinancialID=" & FinancialID & ")>MaxBalance and MaxBalance<>0 "
                End If
            End If

            ' Indexes 1 to 6 pick =, <>, >, >=, <, <= against the typed amount, and index 0 adds
            ' nothing. Val reads the box as a number, so "" compares with 0 and "12.5" with 12.5.
            If CmbBalance.SelectedIndex = 1 Then
                PsangE = PsangE & " and " & BalanceMore & "=" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 2 Then
                PsangE = PsangE & " and " & BalanceMore & "<>" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 3 Then
                PsangE = PsangE & " and " & BalanceMore & ">" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 4 Then
                PsangE = PsangE & " and " & BalanceMore & ">=" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 5 Then
                PsangE = PsangE & " and " & BalanceMore & "<" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 6 Then
                PsangE = PsangE & " and " & BalanceMore & "<=" & Val(TxtBalance.Text) & ""
            End If


            ' ORDER BY is appended last, so every condition above must come before it. Indexes 2
            ' and 3 sort by the rounded net balance, descending or ascending.
            If CmbOrder.SelectedIndex = 0 Then
                PsangE += " Order By AccID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                PsangE += " ORDER BY " & OrderbyBalance & ""
            ElseIf CmbOrder.SelectedIndex = 2 Then
                PsangE += " ORDER BY " & BalanceMore & " DESC " & ""
            ElseIf CmbOrder.SelectedIndex = 3 Then
                PsangE += " ORDER BY " & BalanceMore & " ASC " & ""
            End If
            ' Sr and E start as constant 0 columns: DGVINVOICE_RowsAdded numbers Sr, and E is the
            ' edit flag. CurBal uses ISNULL so accounts without balance rows show 0, while
            ' BalanceMore, used for filtering and sorting, has no ISNULL.
            Ad = New SqlClient.SqlDataAdapter("Select" & _
            "  0 as Sr,AccID," & OrderbyBalance & " as AccName,MainFinalAccount,MaxBalance" & _
            " ,AccPeriod,LevelAccount" & _
            ",isnull((Select SUM(StartDebit)+sum(BalanceDebit)-SUM(StartCredit)-SUM(BalanceCredit) from" & _
            " AccountBalance where AccID=TreeAccount.AccID and BranchID=" & Me.CmbBranchName.SelectedValue & _
            " and FinancialID=" & FinancialID & "),0) as  CurBal,0 as E" & _
            " from TreeAccount where " & _
            " MainOrSub =1 and AccID<>'0' " & PsangE & "", SqlConstring)
            ' Both parameters are added on every search, even when the query text has no
            ' placeholder for them. The & "" turns a Nothing SelectedValue into an empty string.
            Ad.SelectCommand.Parameters.AddWithValue("@AccID", Me.CmbAccountName.SelectedValue & "")
            Ad.SelectCommand.Parameters.AddWithValue("@SalemanID", Me.CmbNameSalesman.SelectedValue & "")
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clear removes the rows but keeps the table, so Fill adds the fresh rows into the
            ' same "TreeAccount" table the grid is bound to.
            Tb.Clear()
            Ad.Fill(Tb, "TreeAccount")

            Me.DGVINVOICE.DataSource = Tb.Tables("TreeAccount")
            ' Copies each row's MainFinalAccount into the grid's CmbMainFinalAccount column.
            FillData()
            ' Total rows are added only in view mode, and MoveRow then puts the current cell on
            ' the AccID cell of the grid's last row.
            If BtnSave.Enabled = False Then
                ADDTotal()
                MoveRow()
            End If
        Catch ex As Exception
        End Try
        ' Runs after the Try whether or not the query failed, then the wait form is closed.
        Call Clsmain.DBOperation()
        MyFrmPleaseWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums column T over every row of Tb's table with DataTable.Compute and rounds to 2 places. An
    ''' empty table yields DBNull, whose text Val reads as 0, and any error returns 0. No return
    ''' type is declared, so the result is Object.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("TreeAccount").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row and a total row. The separator carries 0 in MaxBalance and CurBal,
    ''' so sums taken after it is added still cover only the data rows; limits of 1000 and 500 give
    ''' a total of 1500.
    ''' </summary>
    Private Sub ADDTotal()
        Dim DR As DataRow
        Try
            DR = Tb.Tables("TreeAccount").NewRow
            ' DGVINVOICE_RowsAdded stops numbering at this name, so the separator and total rows
            ' get no Sr.
            DR("AccName") = "----------"
            DR("MaxBalance") = 0
            DR("LevelAccount") = 0
            DR("AccPeriod") = ""
            DR("CurBal") = 0
            Tb.Tables("TreeAccount").Rows.Add(DR)
            DR = Tb.Tables("TreeAccount").NewRow
            DR("AccName") = Clsmain.GetMsg("TotalN")
            DR("MaxBalance") = SumTotal("MaxBalance")
            DR("CurBal") = SumTotal("CurBal")
            DR("AccPeriod") = ""
            Tb.Tables("TreeAccount").Rows.Add(DR)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Maps keys to buttons only when the matching button is enabled: Enter moves on like Tab, F7
    ''' shows, F4 prints, F3 edits, F5 saves and Escape closes.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                Call FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                Call BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                ' Focus moves to BtnShow first so the grid ends the cell edit in progress before
                ' the rows are read.
                BtnShow.Focus()
                Call UPDATARECORDBALANCECARDACCOUNT()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Only in view mode, a double-click opens the account statement for the current row's AccID
    ''' and branch as a child of the same MDI parent. On the separator or total row the AccID text
    ''' is empty.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If Me.BtnSave.Enabled = False Then
            Dim FF As New FrmReportOfStatmentAccount
            FF.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            FF.BrID = Me.CmbBranchName.SelectedValue
            FF.CoID = 0
            FF.MdiParent = Me.MdiParent
            FF.Show()
        End If
    End Sub
   
    ''' <summary>
    ''' Only while BtnSave is enabled, any cell change flags the current row with E = 1. Only
    ''' flagged rows are written on save. Setting the flag raises this handler again, for column E,
    ''' which flags nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            If BtnSave.Enabled AndAlso DGVINVOICE.Columns(e.ColumnIndex).Name <> "E" Then
                DGVINVOICE.CurrentRow.Cells("E").Value = 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog, for example when
    ''' text is typed into a numeric cell.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try


    End Sub
    
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or English report file next to the executable and passes Tb with its
    ''' current rows to ClsReport, then opens FrmMainReport. Printing is only enabled in view mode,
    ''' so those rows include the separator and total. PsTitle stays empty.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim PsTitle As String = ""
            Dim ReportName As String = ""

            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\CardAccountDebitLimit.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\CardAccountDebitLimitEng.rpt"
            End If
            Dim clsr As New Reports.ClsReport
            clsr.SetvaluesForReport(PsTitle, Me.Tb, ReportName, "TreeAccount")
            Dim FR As New Reports.FrmMainReport
            FR.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Called after each fill and again when the form is shown; the new-row placeholder is skipped
    ''' because it holds no data.
    ''' </summary>
    Private Sub FillData()
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Row.IsNewRow = False Then
                Row.Cells("CmbMainFinalAccount").Value = Row.Cells("MainFinalAccount").Value
            End If
        Next
    End Sub

    Private Sub FrmDebitLimit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call FillData()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call UPDATARECORDBALANCECARDACCOUNT()
    End Sub
    ''' <summary>
    ''' Writes each row whose E is "1" through UpdateBalance and logs each success with
    ''' SaveAllTransfer. If any row fails, the form stays in edit mode with every flag kept. Rows
    ''' that did succeed are then written again on the next save, because they still carry E = 1.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim Failed As Boolean = False
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Row.IsNewRow = False Then
                If Row.Cells("E").Value.ToString = "1" Then
                    ' Val turns the cell text into a number, so "250.5" gives 250.5; UpdateBalance
                    ' applies Val again to the passed values.
                    If UpdateBalance(Val(Row.Cells("MaxBalance").Value.ToString), Val(Row.Cells("AccPeriod").Value.ToString), Row.Cells("AccID").Value.ToString) Then
                        Call Clsmain.SaveAllTransfer("تعديل رصيد حد المديونية للحسابات", 9, 1, Row.Cells("AccID").Value.ToString, 0)
                    Else
                        Failed = True
                    End If
                End If
            End If
        Next
        If Failed Then
            Exit Sub
        End If
        ' The form returns to view mode before the reload, so FillGridSearch adds the separator
        ' and total rows again.
        Call BTNENABLEDTRUE()

        Beep()
        Call FillGridSearch()
    End Sub
    ''' <summary>
    ''' Val turns non-numeric text into 0 for both values, so a blank limit or period is stored as
    ''' 0. A failed UPDATE is shown and returns False, and a failure to open the connection is not caught here.
    ''' </summary>
    Public Function UpdateBalance(ByVal MaxBalance As String, ByVal AccPeriod As String, _
                              ByVal AccID As String)
        ' Each call opens and closes its own connection, so saving n flagged rows opens n
        ' connections in turn.
        Dim mysqlconn As New SqlClient.SqlConnection
        mysqlconn.ConnectionString = SqlConstring
        If mysqlconn.State = ConnectionState.Closed Then
            mysqlconn.Open()
        End If
        Dim mysqlcommand As New SqlClient.SqlCommand
        mysqlcommand.Connection = mysqlconn
        mysqlcommand.CommandType = CommandType.Text
        Try
            mysqlcommand.Parameters.Clear()
            mysqlcommand.CommandText = "Update  TreeAccount  Set [MaxBalance]=@MaxBalance" & _
            " ,[AccPeriod]=@AccPeriod" & _
            "  where AccID= @AccID"
            mysqlcommand.Parameters.AddWithValue("@MaxBalance", Val(MaxBalance))
            mysqlcommand.Parameters.AddWithValue("@AccPeriod", Val(AccPeriod))
            mysqlcommand.Parameters.AddWithValue("@AccID", AccID & "")

            mysqlcommand.ExecuteNonQuery()
            UpdateBalance = True
        Catch ex As Exception
            MsgBox(ex.Message)
            UpdateBalance = False
        End Try
        mysqlcommand.Dispose()
        mysqlconn.Close()
    End Function

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 across the data rows on every addition, so three accounts get 1, 2 and
    ''' 3. The loop stops at the separator row, which leaves it and the total row without numbers.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim i As Integer = 1
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Row.IsNewRow = False Then
                If Row.Cells("AccName").Value = "----------" Then
                    Exit Sub
                End If
                Row.Cells("Sr").Value = i
                i += 1
            End If
        Next
    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Loads the user's permission string for the chosen branch and applies it. It then reloads the
    ''' account list, limited to accounts with balance rows in that branch unless the branch is 0,
    ''' and reloads the salesman list.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", _
            "UserID", UserLoginID, "BranchID", Me.CmbBranchName.SelectedValue)
            Call SetThisFormPermissions()
            Dim PsangE As String = ""
            Dim DtBranch As New DataSet
            If CmbBranchName.SelectedValue <> 0 Then
                PsangE = " And AccID in (select AccID from AccountBalance " & _
                " where BranchID=" & CmbBranchName.SelectedValue & ")"
            End If
            PsangE = "SELECT AccID,AccName,AccNameEng FROM TreeAccount " & _
            "where AccID<>'0'" & PsangE
            Clsmain.filldataset(CmbAccountName, DtBranch, PsangE, "1")
            ' "0" is the all-accounts choice that FillGridSearch treats as no account filter.
            CmbAccountName.SelectedValue = "0"

            Dim DtBranch2 As New DataSet
            ' Branch "0" lists all salesmen. Otherwise the list uses the chosen branch.
            If CmbBranchName.SelectedValue = "0" Then
                PsangE = "SELECT SalesManCode,SalName,SalNameEng " & _
                 "FROM SalesManInfo"
            Else
                PsangE = "SELECT SalesManCode,SalName,SalNameEng" & _
                " FROM SalesManInfo where BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            Clsmain.filldataset(CmbNameSalesman, DtBranch2, PsangE, "1")
            CmbNameSalesman.SelectedValue = 0
            ' A non-"0" SalesmanPosID locks the combo to that salesman, so type 0 searches stay
            ' limited to that salesman's accounts.
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = SalesmanPosID
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search form in mode "26" and selects the returned code unless it is
    ''' "0". On Error Resume Next ignores any error raised here.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MyFrmSearchData As New BasicData.FrmSearchData
                MyFrmSearchData.Frm = "26"
                MyFrmSearchData.ShowDialog()
                If MyFrmSearchData.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = CInt(Val(MyFrmSearchData.NOR))
                End If
        End Select
    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MyFrmSearchData As New BasicData.FrmSearchData
                MyFrmSearchData.Frm = "3"
                MyFrmSearchData.ShowDialog()
                If MyFrmSearchData.NOR <> "0" Then
                    ' Account codes are set as the returned text, while salesman and branch codes
                    ' go through CInt(Val(...)).
                    CmbAccountName.SelectedValue = MyFrmSearchData.NOR
                End If
        End Select
    End Sub


    Private Sub CmbBranchName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MyFrmSearchData As New BasicData.FrmSearchData
                ' Mode "16" searches branches; the returned code is selected unless it is "0".
                MyFrmSearchData.Frm = "16"
                MyFrmSearchData.ShowDialog()
                If MyFrmSearchData.NOR <> "0" Then
                    CmbBranchName.SelectedValue = CInt(Val(MyFrmSearchData.NOR))
                End If
        End Select
    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccountName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Allows only digits, '.' and Backspace, and every other key, including '-', is dropped, so a
    ''' negative amount cannot be typed. Several dots can still be typed, and Val then reads "1.2.3"
    ''' as 1.2.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then '0-9
            Exit Sub
        End If
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then '.  Or BackSpace
            Exit Sub
        End If
        e.Handled = True
    End Sub

    Private Sub TxtBalance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBalance.TextChanged

    End Sub

    ''' <summary>
    ''' The salesman filter applies only to type index 0. Other types reset it to 0, meaning no
    ''' salesman filter. Back at index 0 a non-"0" SalesmanPosID locks it to that salesman again.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        If CmbType.SelectedIndex = 0 Then
            CmbNameSalesman.Enabled = (SalesmanPosID = "0")
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.SelectedValue = SalesmanPosID
            End If
        Else
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = 0
        End If
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub
End Class
