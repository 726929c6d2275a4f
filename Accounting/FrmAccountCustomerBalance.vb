' Lists customer accounts with their opening debit, credit and net balance, debit and credit
' movements up to the chosen date, and current balance, filtered by branch, city, customer,
' salesman and group. The list can then be trimmed in memory by comparing each rounded current
' balance with a typed amount. Load fills the lookup combos and reads the local currency names;
' Shown loads the branch's salesmen, reads the user's permission strings for that branch, enables
' buttons and runs the first search. FillGridSearch builds one query whose balance columns come
' from GetBalance subqueries, fills the shared DataSet Tb, blanks balances the user may not see,
' appends a separator and a totals row, and binds the grid. Printing either hands Tb to the list
' report or reads one account for a balance confirmation that spells the balance in words with the
' stored currency names.
Option Strict Off
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmAccountCustomerBalance
    Dim Clsmain As New ClsClasses()
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED; it is cleared and refilled on
    ''' each search, and the grid and the list report both read its ViewChartOfAccountCustomer
    ''' table.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Recreated on every search with the query text built for the current filters.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' The combos are filled before the branch is selected so that setting SelectedValue to
    ''' BranchID can find an item.
    ''' </summary>
    Private Sub FrmAccountCustomerBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillComboBoxes()
        CmbBranchName.SelectedValue = CInt(BranchID)
        ' Index 1 sorts by CurrentBalance descending in FillGridSearch.
        DUOrder.SelectedIndex = 1
        ' Index 2 keeps rows whose rounded balance differs from TxtBalance;
        ' CmbBalance_SelectedIndexChanged sets TxtBalance to 0, so by default only accounts with a
        ' non-zero balance are listed.
        CmbBalance.SelectedIndex = 2
        Call GetCyrrency()
    End Sub

    ''' <summary>
    ''' Positive current balances get a pink background and negative ones light yellow; zero leaves
    ''' the cell unchanged, and any exception while reading or comparing the value is ignored, so
    ''' the cell keeps its default colour.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the first Currency row with LocalOrForiegn=0 into the globals CurrName and PartCurr,
    ''' in Arabic or English by currentLanguage. With no row, or another language value, both keep
    ''' their previous values. BTNPRINTEDCONFIMATION later passes them to tafketArb.
    ''' </summary>
    Sub GetCyrrency()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        Dim Dr As SqlDataReader
        Dim SQL As String
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cn
        Cn.Open()
        SQL = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Cmd.CommandText = SQL
        Dr = Cmd.ExecuteReader()
        If Dr.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = Dr("CurrencyName")
                PartCurr = Dr("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = Dr("CurrencyNameEng")
                PartCurr = Dr("CurrencyPartEng")
            End If
        End If
        Cmd.Dispose()
        Dr.Close()
        Cn.Close()
    End Sub
    ''' <summary>
    ''' F12 or the Ctrl key (key code 17) opens the search screen; a returned NOR of "0" means
    ''' nothing was picked. On Error Resume Next makes any failure in the handler silent.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F12, 17
                Dim Fm As New FrmSearchData
                Fm.Frm = "26"
                Fm.ShowDialog()
                If Fm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = CInt(Val(Fm.NOR))
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same search pattern as the salesman combo, but focus is returned to the group combo after
    ''' the search screen closes.
    ''' </summary>
    Private Sub CmbCustomerGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerGroup.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F12, 17
                Dim Fm As New FrmSearchData
                Fm.Frm = "19"
                Fm.ShowDialog()
                If Fm.NOR <> "0" Then
                    CmbCustomerGroup.SelectedValue = CInt(Val(Fm.NOR))
                End If
                CmbCustomerGroup.Focus()
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F12, 17
                Dim Fm As New FrmSearchData
                Fm.Frm = "16"
                Fm.ShowDialog()
                If Fm.NOR <> "0" Then
                    CmbBranchName.SelectedValue = CInt(Val(Fm.NOR))
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Unlike the other combos, NOR is assigned as it is, without conversion to an integer,
    ''' matching the string "0" that FillComboBoxes assigns to this combo.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.F12, 17
                Dim Fm As New FrmSearchData
                Fm.Frm = "21"
                Fm.ShowDialog()
                If Fm.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = Fm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Each query returns a code, an Arabic name and an English name for filldataset to bind. Every
    ''' combo is then set to 0, which FillGridSearch treats as no filter for that field.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim sql As String
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Call Clsmain.filldataset(CmbBranchName, Ds, sql, "1")
        CmbBranchName.SelectedValue = 0

        sql = "SELECT CityID,CityNameArb,CityNameEng FROM Cities"
        Call Clsmain.filldataset(CmbCity, Ds, sql, "1")
        CmbCity.SelectedValue = 0

        ' Limits the customer list to accounts present in ProviderCustomers with FrmValueCust=0,
        ' the same set FillGridSearch searches.
        sql = "SELECT AccID,AccName,AccNameEng from TreeAccount where " & _
              "AccID in (select AccID from ProviderCustomers where FrmValueCust=0)"
        Call Clsmain.filldataset(CmbNameCustomers, Ds, sql, "1")
        CmbNameCustomers.SelectedValue = "0"

        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
        Call Clsmain.filldataset(CmbCustomerGroup, Ds, sql, "1")
        CmbCustomerGroup.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Relies on PermissionString, which the Shown handler reads just before calling this; the show
    ''' and both print buttons share one permission code.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Pr As New ClsPermissions
        CmbBranchName.Enabled = Pr.HasPermission(PermissionString, 464)

        BtnShow.Enabled = Pr.HasPermission(PermissionString, 294)
        BtnPrint.Enabled = Pr.HasPermission(PermissionString, 294)
        BtnPrintBalConfirm.Enabled = Pr.HasPermission(PermissionString, 294)
    End Sub
    ''' <summary>
    ''' Showing the wait form and calling DoEvents lets it paint before the query blocks the UI
    ''' thread.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Fm As New FrmPleaseWait
        Fm.Show()
        Application.DoEvents()

        Try
            Dim SearchStr As String = ""
            Dim OrderStr As String = ""
            If currentLanguage = "ar-Sa" Then
                OrderStr = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                OrderStr = " AccNameEng"
            End If

            ' Each combo not at "0" adds a condition inside the ProviderCustomers subquery.
            ' Example: city and branch chosen gives " AccID in (Select AccID from
            ' ProviderCustomers where FrmValueCust=0  And CityID = @CityID  And
            ' BranchID=@BranchID) ".
            If CmbCity.SelectedValue = "0" Then
            Else
                SearchStr = SearchStr & " And CityID = @CityID"
            End If
            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                SearchStr = SearchStr & "  And AccID = @AccID"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                SearchStr = SearchStr & "  And SalemanID = @SalemanID"
            End If
            If CmbCustomerGroup.SelectedValue = "0" Then
            Else
                SearchStr = SearchStr & "  And GroupNo = @GroupNo"
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                SearchStr = SearchStr & "  And BranchID=@BranchID"
            End If
            SearchStr = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=0 " & SearchStr & ") "

            ' Index 0 sorts by the name column for the current language, the same column that is
            ' returned as AccName.
            If DUOrder.SelectedIndex = 0 Then
                SearchStr = SearchStr & " Order By " & OrderStr
            ElseIf DUOrder.SelectedIndex = 1 Then
                SearchStr = SearchStr & " ORDER BY CurrentBalance  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                SearchStr = SearchStr & " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                SearchStr = SearchStr & " Order By AccID"
            End If
            ' CurrentBalance is the opening net plus the net movement up to DTTo. Example: opening
            ' debit 500 and credit 100 give StartBalance 400; debits 300 and credits 50 up to the
            ' date give CurrentBalance 400+250=650.
            Ad = New SqlDataAdapter("Select AccID," & OrderStr & " as AccName," & _
                                     "(Select Min(Mobile) from ProviderCustomers where FrmValueCust=0 and " & _
                                     "ProviderCustomers.AccID=TreeAccount.AccID) as Mobile ," & _
                                     GetBalance("SD") & " as StartDebit," & GetBalance("SC") & " as StartCredit," & _
                                     GetBalance("SDC") & " as StartBalance," & _
                                     GetBalance("BD") & "  as BalanceDebit," & _
                                     GetBalance("BC") & "  as BalanceCredit," & _
                                     GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance" & _
                                     " from TreeAccount  where " & SearchStr & "", SqlConstring)
            ' All seven parameters are added every time, whether or not the query text refers to
            ' them, and each value is passed as a string.
            Ad.SelectCommand.Parameters.AddWithValue("@CityID", "" & CmbCity.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@AccID", "" & CmbNameCustomers.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@SalemanID", "" & CmbNameSalesman.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@GroupNo", "" & CmbCustomerGroup.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", "" & CmbBranchName.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", "" & FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", "" & DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccountCustomer")
            ' Balance filter: index 1 keeps equal, 2 not equal, 3 greater, 4 greater or equal, 5
            ' less, 6 less or equal; 0 keeps everything. Rows that fail are only marked Deleted,
            ' so Rows.Count and the indexes stay valid during the loop, and AcceptChanges then
            ' removes them all at once. Example: with index 3 and 100 typed, a balance of 100.004
            ' rounds to 100.00, is not greater, and is removed.
            If CmbBalance.SelectedIndex = 1 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) = Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) <> Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) > Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) >= Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) < Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) <= Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            End If
            ' Runs after the balance filter, so an account whose figures get blanked was still
            ' kept or dropped by its real balance. Blanked values are DBNull, which Compute's Sum
            ' skips, so such accounts add nothing to the totals row.
            For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("AccID"), PermissionStringAcc) Then
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("StartBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("BalanceDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("BalanceCredit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("StartDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("StartCredit") = DBNull.Value
                End If
            Next
            ' Binding raises RowsAdded, which numbers the Sr column; the separator and totals rows
            ' are then added to the bound table and appear in the grid.
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccountCustomer")

            Call ADDTotal()
            Call MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs after the Catch, so the wait form also closes when the load fails.
        Clsmain.DBOperation()
        Fm.Close()
    End Sub
    Function GetBalance(ByVal T As String)
        Dim sql As String = ""
        ' The branch condition reuses @BranchID, which FillGridSearch always adds.
        If CmbBranchName.SelectedValue = "0" Then
        Else
            sql = "  And BranchID=@BranchID"
        End If

        If T = "SDC" Then
            Return "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & sql & "),0)"
        ElseIf T = "SD" Then
            Return "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & sql & "),0)"
        ElseIf T = "SC" Then
            Return "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & sql & "),0)"
        ElseIf T = "BDC" Then
            Return "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & "and DateGr<=@DateTo " & sql & "),0)"
        ElseIf T = "BD" Then
            Return "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & "and DateGr<=@DateTo " & sql & "),0)"
        ElseIf T = "BC" Then
            Return "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & "and DateGr<=@DateTo " & sql & "),0)"
        End If

    End Function
    ''' <summary>
    ''' Puts the current cell on the AccID column of the last grid row; any exception is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Compute sums the column over every row of the table and the result goes through its string
    ''' form into Val, so an empty result becomes 0; any exception also returns 0. The result is
    ''' rounded to two places.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Compute("Sum(" + T + ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' The separator row gets zero balances, so it adds nothing when SumTotal runs afterwards, and
    ''' its AccID stays null, which RowsAdded uses to stop numbering. The totals row is added after
    ''' it and holds the column sums.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim DRow As DataRow
            DRow = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            DRow("AccName") = "===================="
            DRow("Mobile") = "========="
            DRow("StartBalance") = 0
            DRow("BalanceDebit") = 0
            DRow("BalanceCredit") = 0
            DRow("CurrentBalance") = 0
            DRow("StartDebit") = 0
            DRow("StartCredit") = 0

            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(DRow)

            DRow = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            DRow("AccName") = Clsmain.GetMsg("TotalN")
            DRow("CurrentBalance") = SumTotal("CurrentBalance")
            DRow("BalanceDebit") = SumTotal("BalanceDebit")
            DRow("BalanceCredit") = SumTotal("BalanceCredit")
            DRow("StartBalance") = SumTotal("StartBalance")
            DRow("StartDebit") = SumTotal("StartDebit")
            DRow("StartCredit") = SumTotal("StartCredit")
            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(DRow)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F7 and F4 only act when the matching button is enabled, so the shortcuts follow the same
    ''' permissions as the buttons; Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Opens the account statement for the current row's account and branch. On the separator or
    ''' totals row AccID is DBNull, so an empty account ID is passed.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim FmR As New FrmReportOfStatmentAccount
        FmR.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString()
        FmR.BrID = CmbBranchName.SelectedValue
        FmR.CoID = 0
        FmR.MdiParent = Me.MdiParent
        FmR.Show()
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Stops when the current row has an empty AccID, as on the separator and totals rows.
    ''' Otherwise it loads the account's ViewPrintCustomerProvider data, limited to the branch when
    ''' one is chosen, and passes the current balance both as a number and spelled out by tafketArb
    ''' with the currency names from GetCyrrency. Any exception is ignored.
    ''' </summary>
    Function BTNPRINTEDCONFIMATION()
        Try
            If DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString() = "" Then
                Exit Function
            End If

            Dim Sql As String = ""
            Dim DSRep As DSReport
            DSRep = New DSReport
            Sql = "Select * from ViewPrintCustomerProvider where FrmValueCust=0 and AccID='" & DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString() & "'"
            If CmbBranchName.SelectedValue <> "0" Then
                Sql = Sql & " and BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            Dim Rpath As String = ""
            Rpath = Application.StartupPath & "\StatmentBalanceConfirmation.rpt"


            Dim rptm As New ClsReport
            Call rptm.SetvaluesForReport(Sql, DSRep, Rpath, "ViewPrintCustomerProvider")

            Dim Fm As New FrmMainReport
            Fm.GetValue5(3, DTTo.Text, Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString()), Clsmain.tafketArb(Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString()), CurrName, PartCurr), Clsmain.GetEnter2("CompanyInformation", "CINameArb"))
            Fm.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Chooses the Arabic or English report file by currentLanguage and passes Tb with an empty
    ''' query text, so the report gets the table already built for the grid, filters, blanked
    ''' balances and total rows included.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Rpath As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\CardAccountCustomer.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\CardAccountCustomerEng.rpt"
            End If

            Dim rptm As New ClsReport
            Call rptm.SetvaluesForReport("", Tb, Rpath, "ViewChartOfAccountCustomer")

            Dim Fm As New FrmMainReport
            Fm.GetValue5(3, CmbNameSalesman.Text, CmbCity.Text, DTTo.Text, "")
            Fm.Show()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Order matters: salesmen are loaded for the branch Load selected, the permission strings are
    ''' read for that branch, buttons are enabled from them, and the first search runs only if
    ''' showing is allowed.
    ''' </summary>
    Private Sub FrmAccountCustomerBalance_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call Me.CmbBranchName_SelectionChangeCommitted(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the salesman list for the chosen branch, or all salesmen when the branch is "0", and
    ''' resets the selection so a salesman from another branch is not kept.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            Dim Ds As New DataSet
            Dim sql As String = ""

            If CmbBranchName.SelectedValue = "0" Then
                sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo"
            Else
                sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & CmbBranchName.SelectedValue & ""
            End If

            Call Clsmain.filldataset(CmbNameSalesman, Ds, sql, "1")
            CmbNameSalesman.SelectedValue = 0

            'When a POS salesman is logged in, the salesman is fixed
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = SalesmanPosID
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' For the row whose AccName is the separator text, it sets the four balance cells' format to
    ''' literal equals signs; a numeric format made only of literal characters shows those
    ''' characters instead of the number.
    ''' </summary>
    Public Sub FormDG()
        Try
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    If r.Cells("AccName").Value.ToString = "====================" Then
                        DGVINVOICE(DGVINVOICE.Columns("StartBalance").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                        DGVINVOICE(DGVINVOICE.Columns("BalanceDebit").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                        DGVINVOICE(DGVINVOICE.Columns("BalanceCredit").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                        DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                    End If
                End If
            Next
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers Sr from 1 across the whole grid whenever rows are added and stops at the first row
    ''' whose AccID is DBNull, the separator from ADDTotal, so neither it nor the totals row gets a
    ''' number. Example: three accounts are numbered 1, 2, 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer = 1
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If Not R.IsNewRow Then
                    If IsDBNull(R.Cells("AccID").Value) Then
                        Exit Sub
                    Else
                        R.Cells("Sr").Value = I
                        I = I + 1
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Accepts only digits (48 to 57), the decimal point (46) and Backspace (8); any other key is
    ''' swallowed, so a minus sign cannot be typed.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        End If
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Exit Sub
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Index 0 means no balance filter, so the amount box is disabled; every change resets the
    ''' amount to 0.
    ''' </summary>
    Private Sub CmbBalance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBalance.SelectedIndexChanged
        If CmbBalance.SelectedIndex = 0 Then
            TxtBalance.Enabled = False
            TxtBalance.Text = 0
        Else
            TxtBalance.Enabled = True
            TxtBalance.Text = 0
        End If
    End Sub
    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

    End Sub
    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Prints the balance confirmation for the grid's current row.
    ''' </summary>
    Private Sub BtnPrintBalConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintBalConfirm.Click
        BTNPRINTEDCONFIMATION()
    End Sub
End Class
