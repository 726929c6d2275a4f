' Builds an employee account-balance report: the load handlers fill the filter combos and
' defaults, then FillGridSearch assembles one SQL query over TreeAccount from the chosen filters,
' using SQL fragments produced by GetBalance, and binds the result to DGVINVOICE. After each fill
' a separator row and a totals row are appended to the same DataSet table, and the grid is
' numbered and scrolled to the end. The DataSet Tb is shared state: the grid, SUMTotal1 and the
' printed report all read it, so it must be filled before printing. Permissions are loaded on
' Shown, before the first automatic fill.
Imports Classes
Imports Reports

Public Class FrmReportAccountEmployment
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Private Sub FrmReportAccountEmployment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Index 1 sorts by CurrentBalance descending. Index 2 selects the "<>" balance test,
            ' and since CmbBalance_SelectedIndexChanged resets TxtBalance to 0, the default report
            ' shows only accounts whose current balance is not zero.
            DUOrder.SelectedIndex = 1
            CmbBalance.SelectedIndex = 2
            FillComboBoxes()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Positive current balances get a pink background and negative ones yellow; zero gets no
    ''' balance colour. If reading or comparing the balance throws, the Catch also skips the Sr
    ''' styling for that cell.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value > 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns.Item("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value < 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns.Item("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
            DGVINVOICE.Item(DGVINVOICE.Columns.Item("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE.Item(DGVINVOICE.Columns.Item("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try
    End Sub
    Sub FillComboBoxes()
        Dim sql As String
        sql = "'"
        Dim DtaTb As New DataSet
        Dim DtaTb1 As New DataSet
        Dim DtaTb2 As New DataSet
        Dim DtaTb3 As New DataSet
        Dim DtaTb4 As New DataSet
        sql = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM EmployeesDetails"
        Clsmain.filldataset(CmbNameEmp, DtaTb1, sql, "1")
        CmbNameEmp.SelectedValue = "0"
        sql = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
        Clsmain.filldataset(CmbJobDepartment, DtaTb2, sql, "1")
        ' A selected value of 0 (or "0" for the employee combo) is what FillGridSearch treats as
        ' "no filter", so these resets start every filter unrestricted.
        CmbJobDepartment.SelectedValue = 0
        sql = "SELECT CountryID,CConNameArb,CConNameEng FROM Country"
        Clsmain.filldataset(CmbNationality, DtaTb3, sql, "1")
        CmbNationality.SelectedValue = 0
        sql = "SELECT CategoryID,CategoryNameA,CategoryNameE FROM EmployeeCategory"
        Clsmain.filldataset(CmbEmpCategory, DtaTb4, sql, "1")
        CmbEmpCategory.SelectedValue = 0

        'الفروع 
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, DtaTb, sql, "1")
        CmbBranchName.SelectedValue = 0
    End Sub
    Private Sub FillGridSearch()
        Dim FEmp As New FrmPleaseWait
        FEmp.Show()
        Application.DoEvents()
        Try
            ' WhereSt collects conditions on TreeAccount, and WhereSt1 collects conditions on
            ' EmployeesDetails, which are later wrapped in a subquery on AccIDDe.
            Dim WhereSt As String = ""
            Dim WhereSt1 As String = ""
            Dim Params As New List(Of SqlClient.SqlParameter)

            Dim AName As String = ""
            If currentLanguage = "ar-Sa" Then
                AName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                AName = " AccNameEng"
            End If
            ' Index 0 adds no balance condition. Example: index 3 with TxtBalance "150" appends
            ' "And Round(<opening net>+<movement net>,2) > 150". Val reads the leading number, so
            ' "1.2.3" becomes 1.2.
            If CmbBalance.SelectedIndex = 1 Then
                WhereSt = WhereSt + " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) = " & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 2 Then
                WhereSt = WhereSt + " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) <> " & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 3 Then
                WhereSt = WhereSt + " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) > " & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 4 Then
                WhereSt = WhereSt + " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) >= " & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 5 Then
                WhereSt = WhereSt + " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) < " & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 6 Then
                WhereSt = WhereSt + " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) <= " & Val(TxtBalance.Text) & ""
            End If
            ' "0" means no employee selected. Otherwise the code is passed as a parameter, and a
            ' Nothing value becomes DBNull.
            If CmbNameEmp.SelectedValue = "0" Then
            Else
                WhereSt1 = WhereSt1 + "  And EmployeeCode = @EmployeeCode"
                Params.Add(New SqlClient.SqlParameter("@EmployeeCode", If(CmbNameEmp.SelectedValue, DBNull.Value)))
            End If
            If CmbEmpCategory.SelectedValue <> 0 Then
                WhereSt1 = WhereSt1 + " and CategoryID =@CategoryID"
                Params.Add(New SqlClient.SqlParameter("@CategoryID", CmbEmpCategory.SelectedValue))
            End If
            If CmbNationality.SelectedValue <> 0 Then
                WhereSt1 = WhereSt1 + " and Nationality =@Nationality"
                Params.Add(New SqlClient.SqlParameter("@Nationality", CmbNationality.SelectedValue))
            End If

            If CmbBranchName.SelectedValue = 0 Then
            Else
                WhereSt1 = WhereSt1 + " And BranchID  =@FilterBranchID"
                Params.Add(New SqlClient.SqlParameter("@FilterBranchID", CmbBranchName.SelectedValue))
            End If
            If CmbJobDepartment.SelectedValue <> 0 Then
                WhereSt1 = WhereSt1 + " and DepartmentID =@DepartmentID"
                Params.Add(New SqlClient.SqlParameter("@DepartmentID", CmbJobDepartment.SelectedValue))
            End If
            ' Employee filters reach the accounts only through this subquery. EmployeeCode<>0
            ' leaves out code 0 whatever other filters are set.
            WhereSt = WhereSt + " And AccID in (Select AccIDDe from  EmployeesDetails Where EmployeeCode<>0 " & WhereSt1 & ")"

            ' The ORDER BY is appended to WhereSt, so WhereSt has to stay at the very end of the
            ' SELECT built below.
            If DUOrder.SelectedIndex = 0 Then
                WhereSt = WhereSt & " Order By " & AName & ""
            ElseIf DUOrder.SelectedIndex = 1 Then
                WhereSt = WhereSt & " ORDER BY CurrentBalance  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                WhereSt = WhereSt & " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                WhereSt = WhereSt & " Order By AccID"
            End If
            ' Each balance column is a correlated subquery from GetBalance keyed on
            ' TreeAccount.AccID. CurrentBalance is opening debit minus credit plus movements up to
            ' @DateTo. Min(Mobile) keeps the Mobile subquery to one value when several employees
            ' share an account.
            Ad = New SqlClient.SqlDataAdapter("Select AccID," & AName & " as AccName,(Select Min(Mobile) from EmployeesDetails where AccIDDe=TreeAccount.AccID) as Mobile ," & GetBalance("SD") & " as StartDebit," & GetBalance("SC") & " as StartCredit," & GetBalance("SDC") & " as StartBalance," & GetBalance("BD") & "  as BalanceDebit," & GetBalance("BC") & "  as BalanceCredit," & GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance from TreeAccount  where  AccID<>'0' " & WhereSt & "", SqlConstring)
            ' The movement fragments (BD, BC, BDC) reference @DateTo, so this parameter is added
            ' on every run, even with no other filters.
            Params.Add(New SqlClient.SqlParameter("@DateTo", DTTo.Text & ""))
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Tb is reused across runs. Clearing it drops the previous rows, including the old
            ' separator and total rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccountEmp")
            ' When GetBalanceAcc returns True for an account under PermissionStringAcc, its
            ' balance columns are blanked to DBNull. SUMTotal1 skips DBNull, so hidden balances
            ' are also left out of the total. StartDebit and StartCredit are not blanked.
            For C As Integer = 0 To Tb.Tables("ViewChartOfAccountEmp").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccountEmp").Rows(C).Item("AccID"), PermissionStringAcc) Then
                    Tb.Tables("ViewChartOfAccountEmp").Rows(C).Item("StartBalance") = System.DBNull.Value
                    Tb.Tables("ViewChartOfAccountEmp").Rows(C).Item("BalanceDebit") = System.DBNull.Value
                    Tb.Tables("ViewChartOfAccountEmp").Rows(C).Item("BalanceCredit") = System.DBNull.Value
                    Tb.Tables("ViewChartOfAccountEmp").Rows(C).Item("CurrentBalance") = System.DBNull.Value
                End If
            Next
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccountEmp")

            ' The order matters. The separator has zero balances, so it adds nothing to the sums,
            ' and ADDTotal sums the grid before its own row exists. MoveRow then lands on the
            ' total row.
            ADDLine()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs after the Try, so it runs, and the wait form closes, whether or not the query
        ' failed.
        Clsmain.DBOperation()
        FEmp.Close()

    End Sub

    Function GetBalance(ByVal T As String)
        Dim Str As String = ""
        Str = "  And BranchID=" & BranchID & ""

        If T = "SDC" Then
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & Str & "),0)"
        ElseIf T = "SD" Then
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & Str & "),0)"
        ElseIf T = "SC" Then
            GetBalance = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & Str & "),0)"
        ElseIf T = "BDC" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        ElseIf T = "BD" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        ElseIf T = "BC" Then
            GetBalance = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        End If


    End Function
    ''' <summary>
    ''' Makes the last row current, which after a fill is the totals row, so the grid scrolls to the
    ''' bottom.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The AccName text here is the marker that DGVINVOICE_RowsAdded stops numbering at, so the two
    ''' strings must stay identical.
    ''' </summary>
    Private Sub ADDLine()
        Try
            Dim nrow As DataRow = Tb.Tables("ViewChartOfAccountEmp").NewRow
            nrow("AccID") = "============"
            nrow("AccName") = "========================"
            nrow("StartBalance") = 0
            nrow("BalanceDebit") = 0
            nrow("BalanceCredit") = 0
            nrow("CurrentBalance") = 0
            Tb.Tables("ViewChartOfAccountEmp").Rows.Add(nrow)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sums the named column over the grid rows rather than the table, skipping DBNull cells.
    ''' Example: cells 100, DBNull and -40 give 60.
    ''' </summary>
    Public Function SUMTotal1(ByVal TN As String)
        SUMTotal1 = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(row.Cells("" & TN & "").Value) Then
            Else
                SUMTotal1 = Val(row.Cells("" & TN & "").Value) + Val(SUMTotal1)
            End If
        Next
        Return SUMTotal1
    End Function
    ''' <summary>
    ''' AccID stays empty and StartDebit/StartCredit are not totalled. Only the four balance columns
    ''' get sums.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim nrow As DataRow = Tb.Tables("ViewChartOfAccountEmp").NewRow
            nrow("AccName") = Clsmain.GetMsg("TotalN")
            nrow("CurrentBalance") = SUMTotal1("CurrentBalance")
            nrow("StartBalance") = SUMTotal1("StartBalance")
            nrow("BalanceDebit") = SUMTotal1("BalanceDebit")
            nrow("BalanceCredit") = SUMTotal1("BalanceCredit")
            Tb.Tables("ViewChartOfAccountEmp").Rows.Add(nrow)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move focus. F7 and F4 obey the same Enabled flags that
    ''' SetThisFormPermissions sets on the buttons. The function never assigns a result, so it
    ''' returns False and no key is marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Opens the account statement for the current row's AccID, using the form's BranchID and CoID
    ''' 0, inside the same MDI parent. Failures, such as a missing current row, are caught silently.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            Dim FrmCardAcc As New FrmReportOfStatmentAccount
            FrmCardAcc.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            FrmCardAcc.BrID = BranchID
            FrmCardAcc.CoID = 0
            FrmCardAcc.MdiParent = Me.MdiParent
            FrmCardAcc.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event suppresses the grid's default data-error dialog.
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
    ''' Chooses the Arabic or English report file by language and passes the whole Tb table,
    ''' including the separator and totals rows, plus the DTTo date text.
    ''' </summary>
    Function BTNPRINTED()

        Try
            Dim AName As String = ""
            Dim RptFileName As String = ""
            If currentLanguage = "ar-Sa" Then
                RptFileName = Application.StartupPath & "\CardAccountEmp.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptFileName = Application.StartupPath & "\CardAccountEmpEng.rpt"
            End If
            Dim Rptc As New ClsReport
            Rptc.SetvaluesForReport("", Tb, RptFileName, "ViewChartOfAccountEmp")
            Dim FrmR As New FrmMainReport
            FrmR.GetValue3(3, DTTo.Text, "")
            FrmR.Show()
        Catch ex As Exception

        End Try
    End Function
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 on every row addition and stops at the separator, so neither the
    ''' separator nor the totals row gets a number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim counter As Integer = 1
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                If row.Cells("AccName").Value.ToString <> "========================" Then
                    row.Cells("Sr").Value = counter
                    counter = counter + 1
                Else
                    Exit For
                End If
            End If
        Next
    End Sub
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        ' Only digits, backspace (8) and '.' (46) get through, so a minus sign cannot be typed and
        ' the threshold is entered as a non-negative number.
        Dim untypped As Boolean = Not ((Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46)
        If untypped Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalance.TextChanged
    End Sub

    Private Sub CmbBalance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBalance.SelectedIndexChanged
        ' Index 0 means no balance filter, so the box is disabled. Every change resets the value
        ' to 0.
        If CmbBalance.SelectedIndex = 0 Then
            TxtBalance.Enabled = False
            TxtBalance.Text = 0
        Else
            TxtBalance.Enabled = True
            TxtBalance.Text = 0
        End If

    End Sub
    Private Sub SetThisFormPermissions()
        Dim objPermissionRegistry = New ClsPermissions
        ' The Show and Print buttons are enabled from PermissionString, and these flags also gate
        ' the F7 and F4 shortcuts and the first fill on Shown.
        BtnShow.Enabled = objPermissionRegistry.HasPermission(PermissionString, 214)
        BtnPrint.Enabled = objPermissionRegistry.HasPermission(PermissionString, 215)
    End Sub
    ''' <summary>
    ''' Both permission strings must be loaded before SetThisFormPermissions and before
    ''' FillGridSearch, which reads PermissionStringAcc. This first fill runs only when BtnShow is
    ''' enabled.
    ''' </summary>
    Private Sub FrmReportAccountEmployment_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Both strings are read for the logged-in user and the current branch and kept in globals
        ' that the rest of the form reads.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If
    End Sub
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameEmp.KeyUp
        ' Any error inside the handler is skipped, so a failed search dialog leaves the current
        ' selection unchanged.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch = New BasicData.FrmSearchData
                FrmSearch.Frm = "9"
                FrmSearch.ShowDialog()
                ' "0" from the search form means nothing was picked, so the current employee
                ' selection is kept.
                If (FrmSearch.NOR <> "0") Then
                    CmbNameEmp.SelectedValue = FrmSearch.NOR
                End If
                FrmSearch.Dispose()
                CmbNameEmp.Focus()
        End Select
    End Sub
    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameEmp.SelectedIndexChanged
    End Sub
End Class
