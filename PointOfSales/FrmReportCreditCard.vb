' Builds a per-bank-card-type summary of card sales amounts and card commissions for the current
' branch, filtered by an optional date/time range, fund, user, salesman and car. On load, the
' permission string is read and the filter combos are filled, with the user and salesman combos
' locked when the login requires it. Shown, BtnShow and F7 all run FillGridSearch, which refills
' the shared DataSet Tb and then appends a separator row and a totals row. Printing, by button or
' F4, hands that same Tb to a report, so the printout reflects the last search.
Imports Classes
Imports System.Data.SqlClient
Imports BasicData

Public Class FrmReportCreditCard
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Clsmain does the database lookups, combo filling, messages and the closing DBOperation call
    ''' for this form.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Tb is shared: FillGridSearch fills it, ADDLine and ADDTotal append to it, the grid binds to
    ''' it and BTNPRINTEDC prints it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmReportCreditCard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' PermissionString must be loaded before FillComboBoxes, because that method checks it to
        ' decide whether the user combo is locked.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        ' One DataSet is reused for all four combos. Each query returns a code followed by two
        ' display columns, and the user and car queries repeat the same expression for both
        ' display columns.
        Dim dt As New DataSet, CmdStr As String
        CmdStr = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"

        Clsmain.filldataset(CmbFund, dt, CmdStr, "1")
        'CmbFund
        CmbFund.SelectedValue = 0


        CmdStr = "SELECT UserID,UserName,UserName FROM ViewUsersBranch where BranchID= " & BranchID & ""
        Clsmain.filldataset(CmbUserName, dt, CmdStr, "1")
        'CmbUserName
        CmbUserName.SelectedValue = 0

        CmdStr = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, dt, CmdStr, "1")
        'CmbCarName
        CmbCarName.SelectedValue = 0

        CmdStr = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, dt, CmdStr, "1")
        CmbNameSalesman.SelectedValue = 0
        ' Without the view-all-users permission, the user combo is disabled and pinned to the
        ' logged-in user, so every search is filtered to that user.
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

        ' A salesman login, meaning SalesmanPosID is not "0", likewise pins the salesman filter.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the query blocks the UI thread. The form is
        ' closed after the Try, and because the Catch handles errors it closes even when the
        ' query fails.
        Dim Btn As New FrmPleaseWait
        Btn.Show()
        Application.DoEvents()
        Try
            Dim NameField As String = "", TotalVouchers As String = "", TotalBankNet As String = ""
            Dim JoinBank As String = ""
            Dim JoinBank1 As String = ""
            Dim FromDate = ""
            Dim ToDate = ""
            Dim Params As New List(Of SqlParameter)
            If currentLanguage = "ar-Sa" Then
                NameField = "MDDName"
            ElseIf currentLanguage = "en-Us" Then
                NameField = "MDDNameEng"

            End If
            ' Date and time texts are joined and formatted as "yyyy/MM/dd HH:mm". If the joined
            ' text is not a valid date, FromDate stays an empty string and is passed to SQL as it
            ' is.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then FromDate = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then ToDate = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            ' "/  /" is the bare text of an unfilled date box, so the range filter is added only
            ' when both boxes hold something.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then

                ' JoinBank collects filters for the invoice subqueries, which test TimeIN;
                ' JoinBank1 collects filters for the voucher subqueries, which test DateVoucher.
                JoinBank = JoinBank & " And DateGr +' '+ TimeIN  BETWEEN @FromT AND @ToT"
                JoinBank1 = JoinBank1 & " And DateGr +' '+ DateVoucher  BETWEEN @FromT AND @ToT"
                Params.Add(New SqlParameter("@FromT", FromDate))
                Params.Add(New SqlParameter("@ToT", ToDate))
            End If
            If CmbFund.SelectedValue = 0 Then
            Else
                ' On invoices a fund matches any of three account columns, but on vouchers only
                ' FundID is tested.
                JoinBank = JoinBank & "  And (AccCheckID =@FundID or AccCashID=@FundID or CashierID =@FundID)"
                JoinBank1 = JoinBank1 & "  And (FundID =@FundID)"
                Params.Add(New SqlParameter("@FundID", CmbFund.SelectedValue))

            End If
            If CmbUserName.SelectedValue = 0 Then
            Else
                JoinBank = JoinBank & "  And UserID = @UserID"
                JoinBank1 = JoinBank1 & "  And UserID = @UserID"
                Params.Add(New SqlParameter("@UserID", CmbUserName.SelectedValue))


            End If
            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                JoinBank = JoinBank & "  And SalesManCode= @SalesManCode"
                JoinBank1 = JoinBank1 & "  And SalesManCode= @SalesManCode"
                Params.Add(New SqlParameter("@SalesManCode", CmbNameSalesman.SelectedValue))

            End If
            ' The car filter is added to JoinBank only, so voucher amounts are never narrowed by
            ' car.
            If CmbCarName.SelectedValue = 0 Then
            Else
                JoinBank = JoinBank & "  And CarID = @CarID"
                Params.Add(New SqlParameter("@CarID", CmbCarName.SelectedValue))


            End If

            ' Correlated subqueries run once per card-type row. They add invoice card amounts
            ' (FrmValue 9 or 30, AmountVBank nonzero) to receipt voucher amounts (FrmValueVoucher
            ' 1, TypeDoc 4), and isnull turns an empty sum into 0. The financial-year filter
            ' applies only to the invoice part.
            TotalVouchers = "isnull((Select Sum(AmountVBank) from ViewAllInvoice where BankCardTypeID=MainDataDefault.MDDValueNo And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,30)  and AmountVBank<>0 " & JoinBank & "),0)" & _
                         "+isnull((Select Sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  FrmValueVoucher=1 and TypeDoc =4 and BankCardTypeID=MainDataDefault.MDDValueNo and BranchID =@BranchID" & JoinBank1 & "),0)"

            ' Same two sources, but ComissCard is summed. Note the aliases below: OrderNo holds
            ' the commission and OrderNet holds the card amount.
            TotalBankNet = "isnull((Select Sum(ComissCard) from ViewAllInvoice where BankCardTypeID=MainDataDefault.MDDValueNo And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,30)  and AmountVBank<>0 " & JoinBank & "),0)" & _
                "+isnull((Select Sum(ComissCard) from ViewAllVouchers_VouchersDetails where  FrmValueVoucher=1 and TypeDoc =4 and BankCardTypeID=MainDataDefault.MDDValueNo and BranchID =@BranchID" & JoinBank1 & "),0)"
            ' BranchID and FinancialID are added on every search; SQL Server lets one parameter be
            ' referenced many times in the text.
            Params.Add(New SqlParameter("@BranchID", BranchID))
            Params.Add(New SqlParameter("@FinancialID", FinancialID))

            ' One row is produced per MainDataDefault entry with MDDFrmValue 10, showing the name
            ' column that matches the UI language.
            Ad = New SqlClient.SqlDataAdapter("Select " & NameField & " as MName,(" & TotalBankNet & ") as OrderNo,(" & TotalVouchers & ") as OrderNet from MainDataDefault Where MDDFrmValue=10", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clear drops the previous search's rows, including the old separator and total, so
            ' repeated searches do not pile up.
            Tb.Clear()
            Ad.Fill(Tb, "StatisticsPos")
            DGVINVOICE.DataSource = Tb.Tables("StatisticsPos")
            ' The order matters. The separator is added first with zeros, so it does not change
            ' the sums, and ADDTotal then sums the rows that are already bound. For example, card
            ' rows with OrderNet 100 and 50 give a total of 150.
            ADDLine()
            ADDTotal()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs after both a successful search and a failed one, just before the wait form
        ' closes.
        Clsmain.DBOperation()
        Btn.Close()
    End Sub
    Private Sub ADDLine()
        Try
            Dim theRow As DataRow
            theRow = Tb.Tables("StatisticsPos").NewRow()
            theRow("MName") = "========="
            ' Zero values keep the separator neutral when SUMTotal adds up the grid.
            theRow("OrderNO") = 0
            theRow("OrderNet") = 0

            Tb.Tables("StatisticsPos").Rows.Add(theRow)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each added row triggers a renumbering of Sr from 1 down to the separator, so the separator
    ''' and total rows stay unnumbered. Errors are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim x As Integer = 1
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    If Not Row.Cells("MName").Value.ToString = "=========" Then
                        Row.Cells("Sr").Value = x
                        x += 1
                    Else
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The sum starts from TN and adds each non-DBNull cell via Val, then rounds to 2 decimals. For
    ''' example, a start of 0 with cells 12.5 and 7.25 returns 19.75.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal G As String)
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(Row.Cells("" & G & "").Value) Then
            Else
                TN = (Val(Row.Cells("" & G & "").Value)) + Val(TN)
            End If
        Next
        Return Math.Round(Val(TN), 2)
    End Function
    Private Sub ADDTotal()
        Try

            Dim theRow As DataRow
            theRow = Tb.Tables("StatisticsPos").NewRow()
            ' The label comes from the message table under the key "TotalN", so it follows
            ' whatever text that table stores.
            theRow("MName") = Clsmain.GetMsg("TotalN")

            theRow("OrderNO") = SUMTotal(0, "OrderNO")
            theRow("OrderNet") = SUMTotal(0, "OrderNet")

            Tb.Tables("StatisticsPos").Rows.Add(theRow)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 and F4 act only while their buttons are enabled, so disabling a button also blocks its
    ''' shortcut. Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call Me.FillGridSearch()
            End If
        ElseIf keyData = Keys.F4 Then
            If btnPrintCashier.Enabled = True Then
                Call BTNPRINTEDC()
            End If
        ElseIf keyData = Keys.Escape Then

            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Searches this form's MdiChildren by name, ignoring case. If one matches, it is shown and
    ''' brought forward, and the function returns True.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        Dim NF As Form

        For Each NF In MdiChildren
            If UCase(NF.Name) = UCase(frm) Then
                NOtOpen = True
                NF.Show()
                NF.BringToFront()

                Exit For

            End If

        Next
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' For a row with a non-empty InvoiceID, a sales invoice form opens as a sibling MDI
            ' child, sized to the stored width unless that width is "0". Any error is swallowed.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim MyInvoice As New FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    MyInvoice.Width = Clsmain.GetSizeWForm("Sales")
                End If
                MyInvoice.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                MyInvoice.MdiParent = Me.MdiParent
                MyInvoice.Show()

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling DataError stops the grid's default error dialog.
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

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Allows Enter (13), NUL (0), Backspace (8) and digits; every other key is marked handled
        ' and dropped.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub FrmReportCreditCard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The first search runs once the form is visible, using the default filters.
        Call FillGridSearch()
    End Sub
    Private Sub btnPrintCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCashier.Click
        Call BTNPRINTEDC()
    End Sub
    Function BTNPRINTEDC()
        Try
            Dim FrmMainRp As Reports.FrmMainReport
            Dim myRptClass As Reports.ClsReport
            Dim rptName As String, kind As String
            Dim FromDate = ""
            Dim ToDate = ""

            ' The same range formatting as the search is used, here only for the report title.
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then FromDate = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then ToDate = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            rptName = ""
            kind = ""
            Dim Add As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The report file and heading text depend on the UI language. For any other
                ' language, rptName and the headings stay empty.
                rptName = Application.StartupPath + "\RptOfCreditCard.rpt"
                kind = "كشف الشبكةالبنكية " & vbNewLine & FromDate & " - " & ToDate
                Add = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbNewLine & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                rptName = Application.StartupPath + "\RptOfCreditCardEng.rpt"
                kind = " Report Of Sales Network Bank " & FromDate & " - " & ToDate & ""
                Add = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbNewLine & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", BranchID)
            End If
            myRptClass = New Reports.ClsReport
            ' The whole StatisticsPos table is passed, separator and total rows included, so the
            ' report prints exactly what the grid shows.
            myRptClass.SetvaluesForReport("", Tb, rptName, "StatisticsPos")
            FrmMainRp = New Reports.FrmMainReport
            ' Add carries the company and branch names; kind carries the title and the date range.
            FrmMainRp.GetValue3(11, Add, kind)
            FrmMainRp.Show()
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        ' Pressing Ctrl opens the lookup dialog, and a returned NOR of "0" leaves the selection
        ' unchanged. Errors are skipped by On Error Resume Next.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewForm As New FrmSearchData
                NewForm.Frm = "26"
                NewForm.ShowDialog()
                If Not NewForm.NOR = "0" Then
                    CmbNameSalesman.SelectedValue = NewForm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewForm As New FrmSearchData
                ' The same Ctrl lookup fills the car combo.
                NewForm.Frm = "8"
                NewForm.ShowDialog()
                If Not NewForm.NOR = "0" Then
                    CmbCarName.SelectedValue = NewForm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewForm As New FrmSearchData
                ' The same Ctrl lookup fills the user combo. It still works while the combo is
                ' disabled only if the control receives key events.
                NewForm.Frm = "24"
                NewForm.ShowDialog()
                If Not NewForm.NOR = "0" Then
                    CmbUserName.SelectedValue = NewForm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCarName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCarName.SelectedIndexChanged

    End Sub
End Class
