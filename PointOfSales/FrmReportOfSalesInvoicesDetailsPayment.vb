' Lists invoices from ViewAllInvoice for the current branch and financial period, limited to
' FrmValue 9, 10, 30 and 31 with PayType 0, with optional filters for number range, date-time
' range, fund, user, card number, car and salesman. FillGridSearch turns the filled-in controls
' into a WHERE fragment plus matching SqlParameters and runs one query. That query computes the
' payment columns per FrmValue and adjusts them by voucher sums. The result goes into the shared
' DataSet Tb bound to DGVINVOICE, and ADDTotal then appends a separator row and a totals row.
' Printing hands that same Tb, totals included, to the report without querying again.
Imports BasicData
Imports System.Data.SqlClient
Imports Classes

Public Class FrmReportOfSalesInvoicesDetailsPayment

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Shared by FillGridSearch, ADDTotal, SumTotal and BTNPRINTED, so the report prints whatever
    ''' the last search loaded, including the appended summary rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private WithEvents SmtpServer As New Net.Mail.SmtpClient

    Private Sub FrmReportOfSalesInvoicesDetailsPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PermissionString must be read before FillComboBoxes, which checks it to decide whether
        ' the user combo stays editable.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        FillComboBoxes()
    End Sub

    Public Sub FillComboBoxes()
        Dim DsCombo As New DataSet
        Dim SqlCombo As String
        SqlCombo = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(Me.CmbFund, DsCombo, SqlCombo, "1")
        ' FillGridSearch treats a SelectedValue of 0 as "no filter", so each combo starts at 0 in
        ' the same way.
        CmbFund.SelectedValue = 0

        ' Both display columns are built from TypeCar and PlantNo, so the combo shows the same
        ' text in either language.
        SqlCombo = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(Me.CmbCarName, DsCombo, SqlCombo, "1")
        CmbCarName.SelectedValue = 0

        SqlCombo = "SELECT UserID,UserName,UserName FROM ViewUsersBranch where BranchID= " & BranchID & ""
        Clsmain.filldataset(Me.CmbUserName, DsCombo, SqlCombo, "1")
        CmbUserName.SelectedValue = 0

        SqlCombo = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(Me.CmbNameSalesman, DsCombo, SqlCombo, "1")
        CmbNameSalesman.SelectedValue = 0

        ' Without AllowViewUsersAllUsers, the combo is locked to the logged-in user, so every
        ' search adds a UserID filter for that user only.
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

        ' A non-"0" SalesmanPosID pins the salesman filter in the same way.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub

    Private Sub SetThisFormPermissions()

    End Sub

    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Dim FrmWait As New FrmPleaseWait
        FrmWait.Show()
        Windows.Forms.Application.DoEvents()
        Try
            Dim FindItemIn As String = ""
            Dim D1 As String = ""
            Dim D2 As String = ""
            Dim tstform As String
            Dim TxtR As String
            Dim txtc As String
            Dim FilterParams As New List(Of SqlParameter)

            D1 = FormatBound(DTFrom.Text & " " & FromTime.Text)
            D2 = FormatBound(DTTo.Text & " " & ToTime.Text)


            ' With both numbers entered, a bigint range is used; with only the From number, an
            ' exact match; with only the To number, no number filter at all.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                FindItemIn = " And CAST(InvoiceID as bigint)  BETWEEN CONVERT(bigint, @FromNo) AND CONVERT(bigint, @ToNo)"
                FilterParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                FilterParams.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                FindItemIn = " And InvoiceID  =CONVERT(bigint, @FromNo)"
                FilterParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
            End If

            ' "/  /" is the text of an empty date mask, and the date filter applies only when both
            ' dates are filled in.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                ' The comparison is between strings, so it orders by time only as far as the
                ' stored DateGr and TimeIN text shares the year-first layout FormatBound produces.
                FindItemIn = FindItemIn & " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"
                FilterParams.Add(New SqlParameter("@DateFrom", D1))
                FilterParams.Add(New SqlParameter("@DateTo", D2))
            End If
            FindItemIn = FindItemIn & "  And FrmValue in (9,10,30,31) and PayType=0 "

            ' A SelectedValue of 0 leaves the fund unfiltered.
            If CmbFund.SelectedValue = 0 Then

            Else
                ' One chosen fund matches an invoice if it appears in any of the four account
                ' columns.
                FindItemIn = FindItemIn & "  And (AccCheckID =@Fund or AccCashID=@Fund or CashierID =@Fund or AccChangeID=@Fund)"
                FilterParams.Add(New SqlParameter("@Fund", CmbFund.SelectedValue))
            End If

            If CmbUserName.SelectedValue = 0 Then

            Else
                FindItemIn = FindItemIn & "  And UserID = @UserID"
                FilterParams.Add(New SqlParameter("@UserID", CmbUserName.SelectedValue))
            End If

            If TxtCardNo.Text.Trim <> "" Then
                FindItemIn = FindItemIn & "  And CardNoCustomer =CONVERT(bigint, @CardNo)"
                FilterParams.Add(New SqlParameter("@CardNo", TxtCardNo.Text))
            End If

            ' This keeps only invoices that carry a customer card number.
            If ChShowPoint.Checked = True Then
                FindItemIn = FindItemIn & "  And CardNoCustomer <>''"
            End If
            If CmbCarName.SelectedValue = 0 Then

            Else
                FindItemIn = FindItemIn & "  And CarID = @CarID"
                FilterParams.Add(New SqlParameter("@CarID", CmbCarName.SelectedValue))
            End If
            If CmbNameSalesman.SelectedValue = 0 Then

            Else
                FindItemIn = FindItemIn & "  And SalesManCode= @SalesManCode"
                FilterParams.Add(New SqlParameter("@SalesManCode", CmbNameSalesman.SelectedValue))
            End If

            ' ORDER BY goes last because the whole fragment is appended to the end of the WHERE
            ' clause.
            FindItemIn = FindItemIn & " Order By Cast(InvoiceID as int)"

            ' These three correlated subqueries sum VoucherAmount over vouchers with
            ' FrmValueVoucher 1 that are linked to the invoice by number, branch and financial
            ' period. They yield a value only for FrmValue 9 rows and 0 otherwise. tstform
            ' excludes TypeDoc 4, txtc takes only TypeDoc 4, and TxtR takes both. For example,
            ' vouchers of 100 (TypeDoc 1) and 30 (TypeDoc 4) add 100 to AmountCash, add 30 to
            ' AmountVBank and take 130 off RemainInv.
            tstform = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and TypeDoc <>4 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID and ViewAllInvoice.FrmValue=9),0)"
            txtc = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and TypeDoc =4 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID and ViewAllInvoice.FrmValue=9),0)"
            TxtR = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID and ViewAllInvoice.FrmValue=9),0)"

            ' AmountCash depends on FrmValue. For 30 it is AmountCash; for 31 it is -DiscountInv;
            ' for 10 it is -NetInv when TypeReturn is 0, else 0. For 9 it is AmountCash when
            ' UpdatePrice is 3, else NetInv, plus the voucher sum. A FrmValue 10 row with NetInv
            ' 50 therefore shows AmountCash -50 when TypeReturn is 0. When TypeReturn is 1 it
            ' shows AmountCash 0 and ChangeAmount -50. InvNo is aliased as InvoiceID, and the
            ' double-click handler uses that displayed value.
            Ad = New System.Data.SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY Cast(InvoiceID as int)) as Sr ,Case When FrmValue=9 then N'" & Clsmain.GetMsg("Sales") & "' when FrmValue=10 then N'" & Clsmain.GetMsg("RSales") & "' when FrmValue=30 then N'" & Clsmain.GetMsg("Book") & "' else N'" & Clsmain.GetMsg("RBook") & "' End as MName,InvoiceCode,InvNo as InvoiceID,DateGr,CardNoCustomer,Case When FrmValue=30 then  AmountCash When FrmValue=31 then -1 *DiscountInv  When FrmValue=10 then (Case When TypeReturn=0 then  -1*NetInv else 0 End) else (Case When UpdatePrice=3 then isnull((AmountCash),0) else NetInv End) +" & tstform & " end as AmountCash,isnull(AmountVBank,0)+" & txtc & " as AmountVBank,Case When FrmValue=10 and TypeReturn=1 then  -1*NetInv else isnull(ChangeAmount,0) End  as ChangeAmount,isnull(PointAmount,0) as PointAmount,isnull(RoundAmount,0) as RoundAmount,isnull(RemainInv,0)-" & TxtR & "   as RemainInv,Case when FrmValue=9 then Round(NetInv,2)-BookingAmount+RoundAmount when FrmValue=30 then AmountCash+AmountVBank when FrmValue=31 then -1* DiscountInv else -1*NetInv end as NetInv,ComissCard,FrmValue from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & FindItemIn & " ", SqlConstring)
            ' The parameters match only the placeholders that were added to FindItemIn above.
            Ad.SelectCommand.Parameters.AddRange(FilterParams.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)

            ' Clearing first removes the previous results and their summary rows, so repeated
            ' searches don't pile up rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")

            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")

            ' ADDTotal runs before MoveRow, so the row selected at the end is the last summary
            ' row.
            Call ADDTotal()
            Call MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs even when the search fails, because the Catch above handles the error.
        Clsmain.DBOperation()

        FrmWait.Close()
    End Sub

    ''' <summary>
    ''' Returns "yyyy/MM/dd HH:mm" for text IsDate accepts, and "" otherwise, for example when the
    ''' mask is empty.
    ''' </summary>
    Private Function FormatBound(ByVal S As String) As String
        If IsDate(S) Then Return Format(CDate(S), "yyyy/MM/dd HH:mm")
        Return ""
    End Function

    ''' <summary>
    ''' Selects the InvoiceID cell of the last row; any error, such as a missing column, is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends a separator row with zero amounts and then a totals row. The zeros keep SumTotal's
    ''' sums unchanged, and InvoiceID stays null in both rows so the double-click handler skips
    ''' them. A third row showing the card number is added only when ChShowPoint is checked and a
    ''' card number is entered.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim DRow As DataRow
            DRow = Tb.Tables("ViewAllInvoice").NewRow()
            DRow("InvoiceID") = DBNull.Value
            DRow("DateGr") = "========"
            DRow("MName") = "======"
            DRow("AmountCash") = 0
            DRow("AmountVBank") = 0
            DRow("ChangeAmount") = 0
            DRow("NetInv") = 0
            DRow("RemainInv") = 0
            DRow("PointAmount") = 0
            DRow("ComissCard") = 0
            DRow("FrmValue") = 0
            DRow("RoundAmount") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(DRow)

            DRow = Tb.Tables("ViewAllInvoice").NewRow()

            DRow("DateGr") = Clsmain.GetMsg("TotalN")

            DRow("NetInv") = SumTotal("NetInv")
            DRow("AmountCash") = SumTotal("AmountCash")
            DRow("AmountVBank") = SumTotal("AmountVBank")
            DRow("ChangeAmount") = SumTotal("ChangeAmount")
            DRow("PointAmount") = SumTotal("PointAmount")
            DRow("RemainInv") = SumTotal("RemainInv")
            DRow("RoundAmount") = SumTotal("RoundAmount")
            DRow("ComissCard") = SumTotal("ComissCard")
            DRow("FrmValue") = 0

            Tb.Tables("ViewAllInvoice").Rows.Add(DRow)
            If ChShowPoint.Checked = True And TxtCardNo.Text.Trim <> "" Then
                DRow = Tb.Tables("ViewAllInvoice").NewRow()
                DRow("DateGr") = Clsmain.GetMsg("CardNo")
                DRow("MName") = TxtCardNo.Text
                Tb.Tables("ViewAllInvoice").Rows.Add(DRow)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses DataTable.Compute to sum one column over all loaded rows, then Val and rounding to 2
    ''' places; 12.341 and 7.1 give 19.44. An empty table yields DBNull, whose text Val reads as 0,
    ''' and any error also gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 searches and F4 prints, each only while its button is enabled; Escape closes the form.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F7

                If BtnShow.Enabled = True Then
                    FillGridSearch()
                Else
                End If

            Case Keys.F4

                If BtnPrint.Enabled = True Then
                    Call BTNPRINTED()
                Else
                End If

            Case Keys.Escape
                Me.Close()
        End Select
    End Function

    ''' <summary>
    ''' Matches this form's MDI children by name, ignoring case, then shows and raises the first
    ''' match and returns True; it returns False when nothing matches.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each ChildForm As Form In Me.MdiChildren
            If UCase(ChildForm.Name) = UCase(frm) Then
                NOtOpen = True
                ChildForm.Show()
                ChildForm.BringToFront()
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Opens the form that matches the row's FrmValue and sizes it from the stored width when that
    ''' width isn't "0". It then loads the record that GetInvoiceRef finds for the displayed
    ''' InvoiceID. Summary rows have a null InvoiceID, whose text is "", so they open nothing, and
    ''' errors are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 9 Then
                    Dim frminv As New FrmSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then frminv.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                    frminv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    frminv.MdiParent = Me.MdiParent
                    frminv.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 10 Then
                    Dim frminv As New FrmReturnSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then frminv.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                    frminv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    frminv.MdiParent = Me.MdiParent
                    frminv.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 30 Then
                    Dim frminv As New FrmInvoiceJobOrder
                    If Clsmain.GetSizeWForm("Book") <> "0" Then frminv.Width = CInt(Clsmain.GetSizeWForm("Book"))
                    frminv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    frminv.MdiParent = Me.MdiParent
                    frminv.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 31 Then
                    Dim frminv As New FrmReturnInvoiceJobOrder
                    If Clsmain.GetSizeWForm("RBook") <> "0" Then frminv.Width = CInt(Clsmain.GetSizeWForm("RBook"))
                    frminv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    frminv.MdiParent = Me.MdiParent
                    frminv.Show()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for cell data
    ''' errors.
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
    ''' Prints the rows already in Tb, so the last search decides the content, and the date bounds
    ''' in the caption come from the controls as they are now. currentLanguage chooses the .rpt file
    ''' and caption; any value other than the two handled leaves both empty. Errors are ignored.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim D1 As String
            Dim D2 As String
            D1 = ""
            D2 = ""
            D1 = FormatBound(DTFrom.Text & " " & FromTime.Text)
            D2 = FormatBound(DTTo.Text & " " & ToTime.Text)

            Dim A1 As String = ""
            Dim RPath As String = ""
            Dim caption As String = ""

            If currentLanguage = "ar-Sa" Then
                RPath = Application.StartupPath & "\ReportOfSalesInvoicePayments.rpt"
                caption = "كشف فواتير مجمع الكاشير تفيلي من تاريخ , " & D1 & " إلى تاريخ , " & D2 & ""
            ElseIf currentLanguage = "en-Us" Then
                RPath = Application.StartupPath & "\ReportOfSalesInvoicePaymentsEng.rpt"
                caption = "Report Cash Sales Invoice Details From Date , " & D1 & " To Date , " & D2 & ""
            End If

            Dim RP As New Reports.ClsReport
            RP.SetvaluesForReport(A1, Tb, RPath, "ViewAllInvoice")

            Dim Frm As New Reports.FrmMainReport
            Frm.GetValue(2, caption)
            Frm.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Shared by the three number boxes: it allows only digits, Enter (13), NUL (0) and Backspace
    ''' (8), and drops every other key.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtCardNo.KeyPress, TxtToNo.KeyPress
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) = True) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' Searching on Shown rather than Load lets the form appear before the wait form and the query.
    ''' </summary>
    Private Sub FrmReportOfSalesInvoicesDetailsPayment_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call FillGridSearch()
        SetThisFormPermissions()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub ChShowPoint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChShowPoint.CheckedChanged

    End Sub

    ''' <summary>
    ''' Checking the box moves focus to the card number, which ADDTotal also uses.
    ''' </summary>
    Private Sub ChShowPoint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChShowPoint.Click
        If ChShowPoint.Checked = True Then TxtCardNo.Focus()
    End Sub

    ''' <summary>
    ''' Ctrl opens the search dialog; a NOR of "0" means nothing was picked, and On Error Resume
    ''' Next ignores a value the combo can't take.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "26"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same Ctrl lookup as the salesman combo, for the car combo.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "8"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCarName.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same Ctrl lookup for the user combo; it has no effect while the permission check keeps the
    ''' combo disabled.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "24"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbUserName.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub

End Class
