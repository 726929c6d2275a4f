' Builds a filtered and sorted list of account balances for accounts linked to ProviderCustomers
' rows with FrmValueCust=1, and can print it or a balance confirmation for one account.
' FillGridSearch builds one SQL query from the filter controls and embeds the balance subqueries
' from GetBalance. It then trims rows client-side by the balance condition, blanks amounts for
' some accounts, and appends a separator and a totals row. The shared dataset Tb feeds the grid,
' the totals, and the list report. Load fills the lookups before Shown reads the permission
' strings, which must happen before the first automatic search.
Imports System
Imports System.Data
Imports System.Drawing

Public Class FrmAccountProviderBalance


    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared between searches and printing. It is cleared and refilled on each search, and
    ''' BTNPRINTED prints whatever it holds at that moment, including the separator and totals rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' FillComboBoxes must run first so the default values below have items to match. Setting
    ''' CmbBalance to index 2 also fires its SelectedIndexChanged handler, which enables TxtBalance
    ''' and sets it to 0.
    ''' </summary>
    Private Sub FrmAccountProviderBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        DUOrder.SelectedIndex = 1
        CmbBalance.SelectedIndex = 2
        CmbType.SelectedIndex = 0
        CmbBranchName.SelectedValue = CInt(BranchID)
    End Sub

    ''' <summary>
    ''' Releasing the Control key opens the search dialog in mode 27. A returned NOR of "0" means
    ''' nothing was picked, so the current selection is kept.
    ''' </summary>
    Private Sub CmbProviderGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderGroup.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MySearch As BasicData.FrmSearchData = New BasicData.FrmSearchData
                MySearch.Frm = 27
                MySearch.ShowDialog()
                If MySearch.NOR <> "0" Then
                    CmbProviderGroup.SelectedValue = CInt(Val(MySearch.NOR))
                End If
                CmbProviderGroup.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Same Control-key search as the provider group, using mode 16. The result is converted to an
    ''' integer branch code.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MySearch As BasicData.FrmSearchData = New BasicData.FrmSearchData
                MySearch.Frm = 16
                MySearch.ShowDialog()
                If MySearch.NOR <> "0" Then
                    CmbBranchName.SelectedValue = CInt(Val(MySearch.NOR))
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Mode 21 search. Here NOR is assigned as text, unlike the other two lookups, which convert it
    ''' with CInt.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MySearch As BasicData.FrmSearchData = New BasicData.FrmSearchData
                MySearch.Frm = 21
                MySearch.ShowDialog()
                If MySearch.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = MySearch.NOR
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Positive balances are shaded pink and negative ones yellow, while zero stays uncoloured.
    ''' Blanked (DBNull) balances make the late-bound comparison throw, and the empty Catch leaves
    ''' those cells uncoloured too.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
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
    ''' Key codes are compared with character codes. Keys.D0 to D9 are 48 to 57, matching the
    ''' digits. Keys.Back is 8, matching backspace. Keys.Delete is 46, the code of a period, so a
    ''' decimal point also passes. Every other character is swallowed.
    ''' </summary>
    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


        If (Asc(e.KeyChar) >= Keys.D0 And Asc(e.KeyChar) <= Keys.D9) Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = Keys.Delete Or Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' All four lookups load into one scratch DataSet. After each load the selection is set to 0,
    ''' which is the value FillGridSearch reads as "no filter" for that control.
    ''' </summary>
    Sub FillComboBoxes()
        Dim T As New DataSet
        Dim SqlCommand As String
        SqlCommand = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, T, SqlCommand, "1")
        CmbBranchName.SelectedValue = 0

        SqlCommand = "SELECT CityID,CityNameArb,CityNameEng FROM Cities"
        Clsmain.filldataset(CmbCity, T, SqlCommand, "1")
        CmbCity.SelectedValue = 0

        SqlCommand = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select AccID from ProviderCustomers where FrmValueCust=1)"
        Clsmain.filldataset(CmbNameCustomers, T, SqlCommand, "1")
        CmbNameCustomers.SelectedValue = "0"

        SqlCommand = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=20"
        Clsmain.filldataset(CmbProviderGroup, T, SqlCommand, "1")
        CmbProviderGroup.SelectedValue = 0


    End Sub
    ''' <summary>
    ''' Code 465 decides whether the user may change branch. Code 300 governs showing data and both
    ''' print buttons, which ProcessCmdKey also respects through the Enabled flags.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim perm As Classes.ClsPermissions = New Classes.ClsPermissions


        CmbBranchName.Enabled = perm.HasPermission(PermissionString, 465) 'اختيار الفرع

        BtnShow.Enabled = perm.HasPermission(PermissionString, 300)  'عرض البيانات
        BtnPrint.Enabled = perm.HasPermission(PermissionString, 300) 'طباعة
        BtnPrintBalConfirm.Enabled = perm.HasPermission(PermissionString, 300)
    End Sub
    ''' <summary>
    ''' The wait form is shown and DoEvents lets it paint before the blocking query runs. Any
    ''' exception is swallowed, so the wait form is closed after the Try in every case.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmPleaseWait As New Classes.FrmPleaseWait
        FrmPleaseWait.Show()
        Application.DoEvents()
        Try
            Dim SqlText As String = ""
            Dim ordertext As String = ""
            ' ordertext is the name column for the current UI language. It is used both as the
            ' selected AccName column and as the sort key for order option 0.
            If currentLanguage = "ar-Sa" Then
                ordertext = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                ordertext = " AccNameEng"
            End If
            ' A selected value of "0" adds no condition. Every other value is appended as a quoted
            ' literal with single quotes doubled.
            If CmbCity.SelectedValue = "0" Then
            Else
                SqlText = SqlText & " And CityID = '" & Replace(CStr(CmbCity.SelectedValue), "'", "''") & "'"
            End If

            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                SqlText = SqlText & "  And AccID = '" & Replace(CStr(CmbNameCustomers.SelectedValue), "'", "''") & "'"
            End If

            ' Index 0 means all types. Any other index maps to PCType index minus one, so index 2
            ' filters on PCType '1'.
            If CmbType.SelectedIndex <> 0 Then
                SqlText = SqlText & "  And PCType = '" & CmbType.SelectedIndex - 1 & "'"
            End If

            If CmbProviderGroup.SelectedValue = "0" Then
            Else
                SqlText = SqlText & "  And GroupNo = '" & Replace(CStr(CmbProviderGroup.SelectedValue), "'", "''") & "'"
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                SqlText = SqlText & "  And BranchID='" & Replace(CStr(CmbBranchName.SelectedValue), "'", "''") & "'"
            End If
            ' The customer filters apply inside a subquery on ProviderCustomers, which selects the
            ' TreeAccount rows. An account linked to several matching rows therefore still appears
            ' only once.
            SqlText = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=1 " & SqlText & ") "

            ' Index 1 (balance descending) is the default set on Load.
            If DUOrder.SelectedIndex = 0 Then
                SqlText = SqlText & " Order By " & ordertext
            ElseIf DUOrder.SelectedIndex = 1 Then
                SqlText &= " ORDER BY CurrentBalance DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                SqlText &= " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                SqlText &= " Order By AccID"
            End If

            ' Mobile takes the smallest matching ProviderCustomers value, so each account yields
            ' one row. CurrentBalance is the opening net balance plus net movements up to DTTo.
            ' For example, opening debit 500 and credit 200 give 300, and movements of debit 100
            ' and credit 400 give -300, so the current balance is 0.
            Ad = New SqlClient.SqlDataAdapter("Select AccID," & ordertext & " as AccName,(Select Min(Mobile) from ProviderCustomers where FrmValueCust=1 and ProviderCustomers.AccID=TreeAccount.AccID) as Mobile ," & GetBalance("SD") & " as StartDebit," & GetBalance("SC") & " as StartCredit," & GetBalance("SDC") & " as StartBalance," & GetBalance("BD") & "  as BalanceDebit," & GetBalance("BC") & "  as BalanceCredit," & GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance from TreeAccount  where " & SqlText & "", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing keeps the table schema but drops the previous rows, including the separator
            ' and totals rows added by ADDTotal last time.
            Tb.Clear()

            Ad.Fill(Tb, "ViewChartOfAccountCustomer")
            Dim i As Integer


            ' The balance filter runs client-side on the balance rounded to 2 places against
            ' Val(TxtBalance.Text). Index 1 keeps equal, 2 not equal, 3 greater, 4 greater or
            ' equal, 5 less, and 6 less or equal. Index 0 keeps all rows. Delete only marks
            ' freshly filled rows, so indexes stay valid during the loop, and AcceptChanges
            ' removes the marked rows afterwards.
            If CmbBalance.SelectedIndex = 1 Then
                For I = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Item("CurrentBalance")), 2) = Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()

            ElseIf CmbBalance.SelectedIndex = 2 Then
                For I = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    ' This is the default mode. With TxtBalance at 0 it hides settled accounts,
                    ' and a balance of 0.004 rounds to 0 and is removed as well.
                    If Not Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Item("CurrentBalance")), 2) = Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For I = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Item("CurrentBalance")), 2) > Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For I = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Item("CurrentBalance")), 2) >= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For I = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Item("CurrentBalance")), 2) < Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For I = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Item("CurrentBalance")), 2) <= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            End If
            ' This runs after the balance filter, so filtering uses the real figures. When
            ' GetBalanceAcc returns true for the account under PermissionStringAcc, the six amount
            ' columns become DBNull. They then show empty and are skipped by the Sum in SumTotal.
            For i = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccountCustomer").Rows(i)!AccID, PermissionStringAcc) Then
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i)!StartBalance = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i)!BalanceDebit = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i)!BalanceCredit = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i)!CurrentBalance = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i)!StartDebit = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i)!StartCredit = DBNull.Value
                End If
            Next
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccountCustomer")


            ' Totals must be added after masking and filtering so they match the visible rows.
            ' MoveRow then jumps to the last row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Called whether or not the search succeeded.
        Clsmain.DBOperation()

        FrmPleaseWait.Close()
    End Sub
    ''' <summary>
    ''' Returns SQL text rather than a number. It gives a correlated subquery bound to
    ''' TreeAccount.AccID for the current FinancialID and the same optional branch filter as the
    ''' main query. SD, SC and SDC read opening figures from AccountBalance. BD, BC and BDC read
    ''' TrialBal rows dated on or before DTTo. Any other code returns Nothing.
    ''' </summary>
    Function GetBalance(ByVal T As String)
        Dim BranchIdStr As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            BranchIdStr = "  And BranchID='" & Replace(CStr(CmbBranchName.SelectedValue), "'", "''") & "'"
        End If

        If T = "SDC" Then
            ' Each sum is wrapped in isnull(...,0), so an account with no rows yields 0 instead of
            ' NULL. This keeps SDC + BDC from becoming NULL.
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & BranchIdStr & "),0)"
        ElseIf T = "SD" Then
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & BranchIdStr & "),0)"
        ElseIf T = "SC" Then
            GetBalance = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & BranchIdStr & "),0)"
        ElseIf T = "BDC" Then
            ' DTTo.Text is compared with DateGr as text, so the comparison depends on the
            ' control's display format being one that the server can read.
            GetBalance = "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<='" & Replace(DTTo.Text, "'", "''") & "' " & BranchIdStr & "),0)"
        ElseIf T = "BD" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<='" & Replace(DTTo.Text, "'", "''") & "' " & BranchIdStr & "),0)"
        ElseIf T = "BC" Then
            GetBalance = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<='" & Replace(DTTo.Text, "'", "''") & "' " & BranchIdStr & "),0)"
        End If
    End Function
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Places the current cell on the last grid row, which after ADDTotal is the totals
                ' row.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Computes the column sum over the table, rounded to 2 places. An empty table makes Compute
    ''' return DBNull, whose text Val reads as 0, and any error also yields 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    

   
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub ADDTotal()
        Try

            Dim DRowT As DataRow
            ' The separator row has zero amounts, so it adds nothing to the sums computed next.
            ' Its AccID stays DBNull.
            DRowT = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            DRowT!AccName = "===================="
            DRowT!Mobile = "========="

            DRowT!StartBalance = 0
            DRowT!BalanceDebit = 0
            DRowT!BalanceCredit = 0
            DRowT!CurrentBalance = 0
            DRowT!StartDebit = 0
            DRowT!StartCredit = 0
            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(DRowT)

            ' The totals row also leaves AccID DBNull. That is why RowsAdded numbering stops at
            ' the separator and why the confirmation print ignores both rows.
            DRowT = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            DRowT!AccName = Clsmain.GetMsg("TotalN")
            DRowT!CurrentBalance = SumTotal("CurrentBalance")
            DRowT!BalanceDebit = SumTotal("BalanceDebit")
            DRowT!BalanceCredit = SumTotal("BalanceCredit")
            DRowT!StartBalance = SumTotal("StartBalance")
            DRowT!StartDebit = SumTotal("StartDebit")
            DRowT!StartCredit = SumTotal("StartCredit")
            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(DRowT)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F7 and F4 act only when the matching button is enabled. No value is ever assigned, so the
    ''' function returns False and every key continues to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' Opens the statement for the current row's account and branch as a sibling MDI child, with
    ''' CoID fixed at 0.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim Frm As New Accounting.FrmReportOfStatmentAccount
        Frm.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        Frm.BrID = CmbBranchName.SelectedValue
        Frm.CoID = 0
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError

        Try

        Catch ex As Exception
            Dim x As String = ex.ToString
        End Try

    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The report file depends on the UI language. The whole dataset Tb is handed to the report,
    ''' separator and totals rows included, and the city text and DTTo text are passed as extra
    ''' values.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim ReportName As String = ""

            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\CardAccountProvider.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\CardAccountProviderEng.rpt"
            End If
            Dim Rpt As New Reports.ClsReport
            Rpt.SetvaluesForReport("", Tb, ReportName, "ViewChartOfAccountCustomer")

            Dim Obj As New Reports.FrmMainReport
            Obj.GetValue5(3, "", CmbCity.Text, DTTo.Text, "")

            Obj.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Runs after Load, so the branch chosen there decides which permission strings are read. Those
    ''' strings must be loaded before SetThisFormPermissions and before the masking in
    ''' FillGridSearch.
    ''' </summary>
    Private Sub FrmAccountProviderBalance_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If
    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 on every add, across all grid rows. It stops at the first row whose
    ''' AccID is DBNull, which is the separator row, so the separator and totals rows stay
    ''' unnumbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            Try
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If row.IsNewRow = False Then
                        If IsDBNull(row.Cells("AccID").Value) Then
                            Exit Try
                        End If
                        row.Cells("Sr").Value = i
                        i += 1
                    End If
                Next
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Index 0 means no balance condition, so the threshold box is disabled. Either way it resets
    ''' to 0.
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

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

    End Sub

    Private Sub BtnPrintBalConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintBalConfirm.Click
        BTNPRINTEDCONFIMATION()
    End Sub

    ''' <summary>
    ''' The separator and totals rows have a DBNull AccID, whose text is empty, so printing from
    ''' them does nothing. The report reads the account's rows from ViewPrintCustomerProvider,
    ''' narrowed to the selected branch unless it is "0".
    ''' </summary>
    Public Function BTNPRINTEDCONFIMATION()
        Try
            If DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString = "" Then Exit Function
            Dim Sql As String = ""
            Dim DS As New Reports.DSReport
            Sql = "Select * from ViewPrintCustomerProvider where FrmValueCust=1 and AccID='" & Replace(DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString, "'", "''") & "'"
            If CmbBranchName.SelectedValue <> "0" Then
                Sql = Sql & " and BranchID='" & Replace(CStr(CmbBranchName.SelectedValue), "'", "''") & "'"
            End If
            Dim ReportName As String = ""

            ReportName = Application.StartupPath & "\StatmentBalanceConfirmation.rpt"
            Dim Rpt As New Reports.ClsReport
            Rpt.SetvaluesForReport(Sql, DS, ReportName, "ViewPrintCustomerProvider")
            Dim Obj As New Reports.FrmMainReport
            ' Passes DTTo, the current row's balance, the tafketArb result for that balance with
            ' CurrName and PartCurr, and the CINameArb value from CompanyInformation.
            Obj.GetValue5(3, DTTo.Text, Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString), Clsmain.tafketArb(Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString), CurrName, PartCurr), Clsmain.GetEnter2("CompanyInformation", "CINameArb"))

            Obj.Show()
        Catch ex As Exception
        End Try
    End Function
End Class
