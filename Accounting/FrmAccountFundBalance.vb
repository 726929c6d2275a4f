' Lists the accounts whose IDs appear in MainData with MFrmValue=0, showing each one's opening
' debit, credit and balance, its debit and credit up to a chosen date, and its current balance,
' filtered by branch and account. On Shown the user's permission strings for the selected branch
' are loaded, the controls are enabled from them, and the search runs at once if it is allowed.
' FillGridSearch assembles the SQL from GetBalance fragments and refills the shared DataSet Tb. It
' then blanks restricted accounts, binds the grid, and appends a separator row and then a total
' row. Printing and the statement drill-down both work from what that last search loaded.
Imports Classes.ClsClasses
Imports System.Data
Imports System.Data.SqlClient
Imports System.DateTime
Imports System.Drawing.Printing

Public Class FrmAccountFundBalance

    Private Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by all methods: FillGridSearch refills it, ADDLine and ADDTotal append to its
    ''' ViewChartOfAccount table, and BTNPRINTED passes it to the report, so a printout includes the
    ''' separator and total rows.
    ''' </summary>
    Dim Tb As New DataSet     ' tabels in Memory
    Dim Ad As SqlDataAdapter  ' data Adapter 
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Combos are filled before BranchID is assigned so that value can match an item; index 1 makes
    ''' "current balance descending" the default sort.
    ''' </summary>
    Private Sub FrmAccountFundBalance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbBranchName.SelectedValue = CInt(BranchID)
        DUOrder.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Positive CurrentBalance cells turn pink and negative ones yellow, while zero keeps the
    ''' default colour; the Sr cell is always dark blue with white text. Any exception while reading
    ''' or styling the row is ignored and the cell keeps its default style.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting

        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)

            ElseIf (DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value < 0) Then
                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)

            End If
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Ctrl opens the search dialog with Frm "16"; a returned NOR other than "0" selects that
    ''' branch, and Val turns a non-numeric result into 0 instead of failing.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New BasicData.FrmSearchData
                FSearch.Frm = "16"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then
                    CmbBranchName.SelectedValue = CInt(Val(FSearch.NOR))
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The search treats a SelectedValue of "0" in either combo as "no filter", so setting 0 here
    ''' starts with all branches and all accounts.
    ''' </summary>
    Sub FillComboBoxes()

        Dim DsBranch As New DataSet
        Dim StrBranch As String = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, DsBranch, StrBranch, "1")
        CmbBranchName.SelectedValue = 0


        Dim DsBankName As New DataSet
        Dim StrBankName As String = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select MAccID from MainData where MFrmValue=0)"
        Clsmain.filldataset(CmbBankName, DsBankName, StrBankName, "1")
        CmbBankName.SelectedValue = "0"

    End Sub
    ''' <summary>
    ''' Must run after Shown has loaded PermissionString, since each control is enabled from a
    ''' permission number checked against it.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsPermissions As New Classes.ClsPermissions
        CmbBranchName.Enabled = ClsPermissions.HasPermission(PermissionString, 466)

        BtnShow.Enabled = ClsPermissions.HasPermission(PermissionString, 401)

        BtnPrint.Enabled = ClsPermissions.HasPermission(PermissionString, 400)

    End Sub

    Private Sub FillGridSearch()

        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        Dim WaitForm As New Classes.FrmPleaseWait
        WaitForm.Show()
        Application.DoEvents()

        Try
            Dim Str As String = ""
            Dim StrName As String = ""

            If currentLanguage = "ar-Sa" Then
                StrName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                StrName = " AccNameEng"
            End If

            ' A filter is added only for a real selection. For example, bank 5 and branch 2 give
            ' "AccID in (Select MAccID from MainData where MFrmValue=0 And MAccID = @BankID And
            ' MBranchID=@BranchID)".
            If CmbBankName.SelectedValue <> "0" Then
                Str = Str & "  And MAccID = @BankID"
            End If

            If CmbBranchName.SelectedValue <> "0" Then
                Str = Str & "  And MBranchID=@BranchID"
            End If
            Str = " AccID in (Select MAccID from MainData where MFrmValue=0 " & Str & ") "

            ' Index 0 sorts by name, 1 by current balance descending, 2 ascending, 3 by AccID; any
            ' other index adds no ORDER BY.
            If DUOrder.SelectedIndex = 0 Then
                Str = Str & " Order By " & StrName
            ElseIf DUOrder.SelectedIndex = 1 Then
                Str = Str & " ORDER BY CurrentBalance  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                Str = Str & " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                Str = Str & " Order By AccID"
            End If

            ' Each amount column is a correlated subquery per TreeAccount row. CurrentBalance is
            ' SDC plus BDC: opening debit 1000 and credit 200, with movements of debit 500 and
            ' credit 300, gives 800 + 200 = 1000.
            Ad = New SqlDataAdapter("Select AccID," & StrName & " as AccName," & GetBalance("SD") & " as StartDebit," & GetBalance("SC") & " as StartCredit," & GetBalance("SDC") & " as StartBalance," & GetBalance("BD") & "  as BalanceDebit," & GetBalance("BC") & "  as BalanceCredit," & GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance from TreeAccount Where " & Str & "", SqlConstring)
            ' All four parameters are always added, even when the SQL omits a filter; If()
            ' replaces Nothing with an empty string, and DateTo is sent as the picker's text.
            Ad.SelectCommand.Parameters.AddWithValue("@BankID", If(CmbBankName.SelectedValue, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", If(CmbBranchName.SelectedValue, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", If(FinancialID, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", If(DTTo.Text, ""))
            cmd = New SqlCommandBuilder(Ad)

            ' Clear removes the previous result, including its separator and total rows, so
            ' repeated searches don't pile them up.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccount")

            ' For each account where GetBalanceAcc returns True for PermissionStringAcc, all six
            ' amounts become DBNull; SUMTotal skips DBNull, so these accounts add nothing to the
            ' totals.
            For I As Integer = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccount").Rows(I)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewChartOfAccount").Rows(I)("StartBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("BalanceDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("BalanceCredit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("CurrentBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("StartDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("StartCredit") = DBNull.Value
                End If
            Next

            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccount")

            ' Order matters: ADDTotal sums the grid rows, which by then include the zero-valued
            ' separator, and MoveRow then selects the total row as the last row.
            ADDLine()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Clsmain.DBOperation()

        WaitForm.Close()
    End Sub
    'Sum of Balance
    Function GetBalance(ByVal T As String)

        ' Returns SQL text, not a number. SD, SC and SDC sum opening amounts from AccountBalance
        ' for @FinancialID; BD, BC and BDC sum TrialBal movements dated on or before @DateTo. The
        ' branch condition is added unless the branch is "0", isnull gives 0 for an account with
        ' no rows, and an unknown code returns Nothing.
        Dim Str As String = ""

        If CmbBranchName.SelectedValue = "0" Then
        Else

            Str = "  And BranchID=@BranchID"
        End If
        If T = "SDC" Then
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & Str & "),0)"

        ElseIf T = "SD" Then 'SD
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & Str & "),0)"

        ElseIf T = "SC" Then 'SC
            GetBalance = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & Str & "),0)"
        ElseIf T = "BDC" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        ElseIf T = "BD" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        ElseIf T = "BC" Then
            GetBalance = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        End If

    End Function
    ''' <summary>
    ''' Selects the AccID cell of the last row, which after a search is the total row; failures are
    ''' ignored.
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
    ''' The separator's amounts are 0 so it cannot change any sum; its AccID stays DBNull, which
    ''' stops RowsAdded from numbering it or any row after it.
    ''' </summary>
    Private Sub ADDLine()
        Try

            Dim Dr As DataRow
            Dr = Tb.Tables("ViewChartOfAccount").NewRow
            Dr("AccName") = "===================="
            Dr("StartBalance") = 0
            Dr("BalanceDebit") = 0
            Dr("BalanceCredit") = 0
            Dr("CurrentBalance") = 0

            Tb.Tables("ViewChartOfAccount").Rows.Add(Dr)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click  ' BtnExit
        Me.Close()  ' Close  Form
    End Sub

    ''' <summary>
    ''' Adds the column's value from every grid row except DBNull cells, converting each with Val,
    ''' then rounds to 2 decimals: 100.456 and -20.1 give 80.356, shown as 80.36.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String)

        Dim Total As Object = 0

        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(Row.Cells("" & TN & "").Value) = True Then

            Else
                Total = Val(Row.Cells("" & TN & "").Value) + Val(Total)
            End If

        Next

        Return System.Math.Round(Total, 2)
    End Function

    ''' <summary>
    ''' Sums are taken before this row is added, so the total never counts itself; its label comes
    ''' from GetMsg("TotalN").
    ''' </summary>
    Private Sub ADDTotal()

        Try
            Dim rows As DataRow = Tb.Tables("ViewChartOfAccount").NewRow
            rows("AccName") = Clsmain.GetMsg("TotalN")
            rows("CurrentBalance") = SUMTotal("CurrentBalance")
            rows("BalanceDebit") = SUMTotal("BalanceDebit")
            rows("BalanceCredit") = SUMTotal("BalanceCredit")
            rows("StartBalance") = SUMTotal("StartBalance")
            rows("StartDebit") = SUMTotal("StartDebit")
            rows("StartCredit") = SUMTotal("StartCredit")
            Tb.Tables("ViewChartOfAccount").Rows.Add(rows)

        Catch ex As Exception
        End Try

    End Sub

    ' Keyboard shortcuts
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 and F4 act only when their button is enabled, so the shortcuts follow the same
        ' permissions as the buttons. The function returns the Boolean default False, so every key
        ' still goes on to normal processing.
        If keyData = Keys.F7 Then    ' F7
            If BtnShow.Enabled = True Then
                FillGridSearch() ' Preview
            Else


            End If
        End If
        If keyData = Keys.F4 Then    ' F4
            If BtnPrint.Enabled = True Then
                BTNPRINTED() ' Print 
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Opens the statement for the current row's account and the selected branch with CoID 0, as a
    ''' child of this form's MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim FrmReportOfStatmentAccount As New FrmReportOfStatmentAccount
        FrmReportOfStatmentAccount.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        FrmReportOfStatmentAccount.BrID = CmbBranchName.SelectedValue
        FrmReportOfStatmentAccount.CoID = 0
        FrmReportOfStatmentAccount.MdiParent = Me.MdiParent
        FrmReportOfStatmentAccount.Show()
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid's default error dialog from
    ''' appearing.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch Ex As Exception
            Ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file is chosen by UI language and fed from Tb, so it prints the last search
    ''' result; the date text is passed on to the report form.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim strReportPath As String = ""
            If currentLanguage = "ar-Sa" Then
                strReportPath = Application.StartupPath & "\CardAccountFundsBank.rpt"
            ElseIf currentLanguage = "en-Us" Then
                strReportPath = Application.StartupPath & "\CardAccountFundsBankEng.rpt"
            End If
            Dim Cr As New Reports.ClsReport
            Cr.SetvaluesForReport("", Tb, strReportPath, "ViewChartOfAccount")
            Dim Frm As New Reports.FrmMainReport
            Frm.GetValue3(3, DTTo.Text, "")
            Frm.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Runs after Load, so the permission strings are read for the branch selected there;
    ''' permissions are applied before the first search, which runs only if BtnShow is enabled.
    ''' </summary>
    Private Sub FrmAccountFundBalance_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        If BtnShow.Enabled Then
            FillGridSearch()
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' For each non-new row whose AccName is the separator text, sets format strings on the cells
    ''' of the row at index Rows.Count - 2.
    ''' </summary>
    Sub FormDG()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                If row.Cells("AccName").Value.ToString() = "====================" Then
                    DGVINVOICE(DGVINVOICE.Columns("StartBalance").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("BalanceDebit").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                    DGVINVOICE(DGVINVOICE.Columns("BalanceCredit").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                    DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Renumbers Sr from 1 on every row addition by scanning the whole grid. It stops at the first
    ''' row whose AccID is DBNull, so the separator and total rows get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Try
                Dim I As Integer = 1
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If Not row.IsNewRow Then
                        If IsDBNull(row.Cells("AccID").Value) = True Then
                            Exit Try
                        End If
                        row.Cells("Sr").Value = I
                        I = I + 1
                    End If
                Next
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub
End Class
