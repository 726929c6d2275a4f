' Builds a cashier summary for the current branch. SumTotalInvoice runs three aggregate queries,
' over invoices, book invoices and receipt vouchers, filtered by the date and time range, user and
' salesman chosen on the form, and keeps each total as text in the form's Cash fields. FillGrid
' turns those fields into labelled rows of the PaymentCashier table in the shared DataSet Tb, adds
' a net line and a final total from SUMTotal, and binds the table to the grid. Printing passes the
' same table to a Crystal report and then mails the grid contents as an HTML table.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports Classes
Public Class FrmReportOfSalesInvoicesTotalPayment
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Shared by FillGrid, SUMTotal and BTNPRINTEDC; its PaymentCashier table is rebuilt on every
    ''' refresh and is what both the grid and the report show.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Replaced with a new client on every SendEmails call.
    ''' </summary>
    Private WithEvents SmtpServer As New SmtpClient

    ''' <summary>
    ''' Totals from SumTotalInvoice, held as text. Each is reset to "0" before the queries and read
    ''' back through Val when the rows are built.
    ''' </summary>
    Dim CashSal As String = ""
    Dim CashSalPay As String = ""
    Dim CashBookCash As String = ""
    Dim CashRet As String = ""
    Dim ReCashBook As String = ""
    Dim RoundAmount As String = ""
    Dim CashNot As String = ""
    Dim CashNotPay As String = ""
    Dim CashBookBank As String = ""
    Dim CashRepl As String = ""

    Dim CashPoint As String = ""
    Dim CashRemain As String = ""


    Private Sub FrmReportOfSalesInvoicesTotalPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loaded before FillComboBoxes because that method checks PermissionString to decide
        ' whether the user list stays open.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        FillComboBoxes()


    End Sub

    ''' <summary>
    ''' Fills the user and salesman lists for the current branch. A selected value of 0 means "no
    ''' filter" in SumTotalInvoice.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim DtCombo As New DataSet
        Dim Str As String

        Str = "SELECT UserID,UserName,UserName FROM ViewUsersBranch where BranchID= " & BranchID & ""
        Clsmain.filldataset(CmbUserName, DtCombo, Str, "1")
        CmbUserName.SelectedValue = 0

        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, DtCombo, Str, "1")
        CmbNameSalesman.SelectedValue = 0


        ' Users without the view-all-users permission are locked to their own ID, so their report
        ' always carries the UserID filter.
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

        ' A salesman bound to this point of sale is fixed as the salesman filter and cannot be
        ' changed.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the totals and rebuilds the grid. The wait form is shown and DoEvents lets it
    ''' paint before the queries block the UI thread. BtnShow stays disabled while this runs and is
    ''' re-enabled on both the success and error paths.
    ''' </summary>
    Private Sub FillGrid()

        Dim FRMP As New FrmPleaseWait
        FRMP.Show()
        Application.DoEvents()
        Try
            SumTotalInvoice()
            BtnShow.Enabled = False
            ' The select supplies the Details, FrmValue and Amount columns that the hand-built
            ' rows below fill; Tb.Clear empties earlier rows so a refresh does not append to the
            ' last result.
            Ad = New SqlDataAdapter("Select '' as Details ,0 as FrmValue,0.00 as Amount from AllInvoices where InID =0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "PaymentCashier")

            Dim DR As DataRow = Nothing
            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesCash")
            ' FrmValue marks how SUMTotal treats a row: 2 is subtracted, 1 and 3 to 7 are added,
            ' and 0 (separators and the net line) is skipped.
            DR("FrmValue") = 1
            ' Cash sales plus cash receipt vouchers plus cash from book invoices, e.g. 100 + 10 +
            ' 5 = 115.
            DR("Amount") = Math.Round(Val(CashSal) + Val(CashSalPay) + Val(CashBookCash), 2)
            Tb.Tables("PaymentCashier").Rows.Add(DR)


            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesRCash")
            DR("FrmValue") = 2
            DR("Amount") = Math.Round(Val(CashRet) + Val(ReCashBook), 2)
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesRound")
            DR("FrmValue") = 3
            DR("Amount") = RoundAmount
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = "========"
            DR("FrmValue") = 0
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesNet")
            DR("FrmValue") = 0
            ' Net cash: sales, vouchers, rounding and book cash minus both return totals, e.g. 100
            ' + 10 + 0.5 + 5 - 20 - 0 = 95.5.
            DR("Amount") = Math.Round(Val(CashSal) + Val(CashSalPay) + Val(RoundAmount) + Val(CashBookCash) - Val(CashRet) - Val(ReCashBook), 2)
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = "========"
            DR("FrmValue") = 0
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesNetwork")
            DR("FrmValue") = 4
            ' Network (bank) takings: card amounts on invoices, voucher amounts with TypeDoc 4,
            ' and bank amounts on book invoices.
            DR("Amount") = Math.Round(Val(CashNot) + Val(CashNotPay) + Val(CashBookBank), 2)
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesChange")
            DR("FrmValue") = 5
            DR("Amount") = CashRepl
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesPoint")
            DR("FrmValue") = 6
            DR("Amount") = CashPoint
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalSalesRemain")
            DR("FrmValue") = 7
            ' Remaining balance minus everything already paid by voucher, e.g. remain 30 with
            ' vouchers 10 and 5 gives 15.
            DR("Amount") = Math.Round(Val(CashRemain) - (Val(CashSalPay) + Val(CashNotPay)), 2)
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = "========"
            DR("FrmValue") = 0
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DR = Tb.Tables("PaymentCashier").NewRow()
            DR("Details") = Clsmain.GetMsg("TotalFinalN")
            DR("FrmValue") = 0
            ' Called before this row is added, so the sum covers only the rows above it.
            DR("Amount") = SUMTotal()
            Tb.Tables("PaymentCashier").Rows.Add(DR)

            DGVINVOICE.DataSource = Tb.Tables("PaymentCashier")

            BtnShow.Enabled = True
        Catch ex As Exception
            BtnShow.Enabled = True
            MsgBox(ex.Message)
        End Try
        Clsmain.DBOperation()
        FRMP.Close()
    End Sub

    ''' <summary>
    ''' Runs one query per pass of the loop and stores its columns in the Cash fields. All three
    ''' passes share the same WHERE additions (FindStr) and parameters. SUM over no matching rows
    ''' gives NULL, which reads back as an empty string, and Val turns that into 0.
    ''' </summary>
    Public Sub SumTotalInvoice()
        Try
            CashSal = "0"
            CashSalPay = "0"
            CashBookCash = "0"
            CashRet = "0"
            ReCashBook = "0"
            RoundAmount = "0"
            CashNot = "0"
            CashNotPay = "0"
            CashBookBank = "0"
            CashRepl = "0"
            CashPoint = "0"
            CashRemain = "0"

            For i = 1 To 3
                Dim FindStr As String
                Dim cmd As SqlCommand
                Dim DR As SqlDataReader
                Dim Cn As SqlConnection

                Dim DtT As String
                Dim DtTT As String

                FindStr = ""
                DtT = ""
                DtTT = ""
                ' Both ends are formatted as "yyyy/MM/dd HH:mm" text because the query compares
                ' them with the string DateGr + ' ' + TimeIN rather than with a date column.
                If IsDate(DTFrom.Text & " " & FromTime.Text) Then DtT = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
                If IsDate(DTTo.Text & " " & ToTime.Text) Then DtTT = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
                ' The date filter is added only when neither masked date box is left at its blank
                ' mask.
                If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                    FindStr = FindStr & " And DateGr +' '+ TimeIN  BETWEEN @DtT AND @DtTT"
                End If
                ' 0 means all users, so the UserID clause is added only for a specific user; the
                ' salesman filter below follows the same rule.
                If CmbUserName.SelectedValue = 0 Then
                Else
                    FindStr = FindStr & "  And UserID = @UserID"
                End If
                If CmbNameSalesman.SelectedValue = 0 Then
                Else
                    FindStr = FindStr & "  And SalesManCode= @SalesManCode"
                End If

                Cn = New SqlConnection
                Cn.ConnectionString = SqlConstring
                Try
                If Cn.State = ConnectionState.Closed Then
                    Cn.Open()
                End If
                cmd = New SqlCommand
                cmd.Connection = Cn
                If i = 1 Then

                    ' Covers rows with FrmValue 9 and 10 paid with PayType 0. FrmValue 9 rows feed
                    ' the sale, network, point, remaining and rounding columns, and CashSal takes
                    ' AmountCash when UpdatePrice is 3, otherwise NetInv. CashRepl adds
                    ' ChangeAmount for every row except FrmValue 10 with TypeReturn 1, which
                    ' subtracts NetInv. CashRet counts only FrmValue 10 rows with TypeReturn 0.
                    cmd.CommandText = "Select sum(Case When FrmValue=9 then  (Case When UpdatePrice=3 then isnull((AmountCash),0) else NetInv End) else 0 end) as CashSal,sum(Case When FrmValue=9 then AmountVBank else 0 end) as CashNot,sum(Case When FrmValue=10 and TypeReturn=1 then -1*NetInv else ChangeAmount end) as CashRepl,sum(Case When FrmValue=9 then PointAmount else 0 end) as CashPoint,sum(Case When FrmValue=9 then RemainInv else 0 end) as CashRemain,sum(Case When FrmValue=9 then RoundAmount else 0 end) as RoundAmount,sum(Case When FrmValue=10 and TypeReturn=0 then NetInv else 0 End ) as CashRet from ViewAllInvoice where  FrmValue in (9,10) And PayType=0 and BranchID =@BranchID " & FindStr & ""

                ElseIf i = 2 Then
                    ' FrmValue 30 rows give the cash and bank amounts; any other row in the set
                    ' (FrmValue 31) contributes its DiscountInv to ReCashBook.
                    cmd.CommandText = "Select sum(case When FrmValue=30 then AmountCash else 0 end) as CashBookCash,sum(case when FrmValue =30 then AmountVBank else 0 end) as CashBookBank, sum(case when FrmValue=30 then 0 else DiscountInv end) as ReCashBook from ViewAllInvoice where  FrmValue in (30,31) And PayType=0 and BranchID =@BranchID " & FindStr & ""

                ElseIf i = 3 Then
                    ' Sums receipt vouchers (FrmValueVoucher 1) tied to FrmValue 9 invoices that
                    ' pass the same filters. TypeDoc 4 amounts go to CashNotPay and all others to
                    ' CashSalPay.
                    cmd.CommandText = "Select sum(case when TypeDoc<>4 then VoucherAmount else 0 end) as CashSalPay,sum(case when TypeDoc<>4 then 0 else VoucherAmount end) as CashNotPay  from ViewAllVouchers_VouchersDetails where  FrmValueVoucher=1 and BranchID =@BranchID and InvoiceNo in (Select InvoiceID from ViewAllInvoice where  FrmValue=9 And PayType=0 and BranchID =@BranchID " & FindStr & ")"

                End If
                ' Every parameter is added on every pass, even when FindStr does not use it. A
                ' Nothing selection is sent as DBNull.
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@DtT", DtT)
                cmd.Parameters.AddWithValue("@DtTT", DtTT)
                cmd.Parameters.AddWithValue("@UserID", If(CmbUserName.SelectedValue, DBNull.Value))
                cmd.Parameters.AddWithValue("@SalesManCode", If(CmbNameSalesman.SelectedValue, DBNull.Value))

                DR = cmd.ExecuteReader

                ' The aggregate query returns a single row; only the columns that belong to the
                ' current pass are read.
                If DR.Read Then
                    If i = 1 Then

                        CashSal = Val(DR("CashSal").ToString)
                        RoundAmount = Val(DR("RoundAmount").ToString)
                        CashNot = Val(DR("CashNot").ToString)
                        CashRepl = Val(DR("CashRepl").ToString)
                        CashPoint = Val(DR("CashPoint").ToString)
                        CashRemain = Val(DR("CashRemain").ToString)
                        CashRet = Val(DR("CashRet").ToString)
                    ElseIf i = 2 Then
                        CashBookCash = Val(DR("CashBookCash").ToString)
                        CashBookBank = Val(DR("CashBookBank").ToString)
                        ReCashBook = Val(DR("ReCashBook").ToString)
                    ElseIf i = 3 Then
                        CashSalPay = Val(DR("CashSalPay").ToString)
                        CashNotPay = Val(DR("CashNotPay").ToString)
                    End If
                End If
                DR.Close()

                Finally
                Cn.Dispose()
                Cn.Close()
                End Try
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the Sr column from 1 over all real rows each time rows are added, so the numbering
    ''' stays continuous after a rebuild.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer = 1
            For Each DR As DataGridViewRow In DGVINVOICE.Rows
                If Not DR.IsNewRow Then
                    DR.Cells("Sr").Value = I
                    I = I + 1
                End If

            Next DR
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Walks the PaymentCashier rows: FrmValue 2 is subtracted, any other non-zero value is added,
    ''' and 0 is skipped. Example: rows 1 to 7 holding 115, 20, 0.5, 50, 0, 0 and 15 give 115 - 20 +
    ''' 0.5 + 50 + 0 + 0 + 15 = 160.5.
    ''' </summary>
    Public Function SUMTotal()
        Dim NET As Object = 0
        For i = 0 To Tb.Tables("PaymentCashier").Rows.Count - 1
            If Val(Tb.Tables("PaymentCashier").Rows.Item(i).Item("FrmValue")) = 2 Then
                NET = Val(NET) - Val(Tb.Tables("PaymentCashier").Rows.Item(i).Item("Amount"))

            ElseIf Val(Tb.Tables("PaymentCashier").Rows.Item(i).Item("FrmValue")) <> 0 Then
                NET = Val(NET) + Val(Tb.Tables("PaymentCashier").Rows.Item(i).Item("Amount"))
            End If

        Next
        Return NET
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' F7 refreshes and F4 prints, but only while the matching button is enabled; Escape closes the
    ''' form. No value is returned, so the function returns False and the key also goes through
    ''' normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGrid()
            End If
        End If


        If keyData = Keys.F4 Then
            If btnPrintCashier.Enabled = True Then
                BTNPRINTEDC()
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Compares names case-insensitively. When a child form matches, it is shown and brought to the
    ''' front and the function returns True; otherwise it returns False.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        Dim ObjChildForm As Form
        For Each ObjChildForm In Me.MdiChildren
            If UCase(ObjChildForm.Name) = UCase(frm) Then
                NOtOpen = True
                ObjChildForm.Show()
                ObjChildForm.BringToFront()
                Exit Function
            End If
        Next
    End Function

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGrid()
    End Sub
    Private Sub FrmReportOfSalesInvoicesTotalPayment_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Fills the grid as soon as the form appears, using the default filters.
        FillGrid()
    End Sub
    Private Sub btnPrintCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCashier.Click
        BTNPRINTEDC()
    End Sub
    ''' <summary>
    ''' Builds the report path, footer and heading for the current UI language, opens the Crystal
    ''' report over Tb's PaymentCashier table, then calls SendEmails, so every print also sends the
    ''' mail. Any exception is swallowed.
    ''' </summary>
    Public Function BTNPRINTEDC()
        Try

            Dim DtT As String
            Dim DtTT As String

            DtT = ""
            DtTT = ""
            If IsDate(DTFrom.Text & " " & FromTime.Text) Then DtT = Format(CDate(DTFrom.Text & " " & FromTime.Text), "yyyy/MM/dd HH:mm")
            If IsDate(DTTo.Text & " " & ToTime.Text) Then DtTT = Format(CDate(DTTo.Text & " " & ToTime.Text), "yyyy/MM/dd HH:mm")
            Dim HeadAduitNote As String = ""
            Dim ReportPath As String = ""
            Dim HeadG As String = ""
            Dim FootedEDC As String = ""
            ' Only "ar-Sa" and "en-Us" set a report path and heading.
            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath & "\SalesInvoicesCashierPaymentTotal.rpt"
                FootedEDC = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
                HeadG = " كشف مجمع مبيعات الكاشير تجميعي  " & vbCrLf & DtT & " - " & DtTT
                HeadG = HeadG & vbCrLf & "البائع : " & CmbNameSalesman.Text & ", المستخدم :" & CmbUserName.Text

            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & "\SalesInvoicesCashierPaymentTotalEng.rpt"
                FootedEDC = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
                HeadG = " Report Of Sales Invoice Cashier Summary  " & vbCrLf & DtT & " - " & DtTT
                HeadG = HeadG & vbCrLf & "Salesman : " & CmbNameSalesman.Text & ", User :" & CmbUserName.Text

            End If

            Dim ObjEDC As New Reports.ClsReport
            ObjEDC.SetvaluesForReport(HeadAduitNote, Tb, ReportPath, "PaymentCashier")
            Dim FrmRptEDC As New Reports.FrmMainReport
            ' The heading carries the formatted date range plus the displayed salesman and user
            ' text, so it matches the filters behind the current grid only if they were not
            ' changed after the last refresh.
            FrmRptEDC.GetValue3(11, FootedEDC, HeadG)
            FrmRptEDC.Show()

            SendEmails()

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Sends the grid contents to the configured mail account, from that same address. GetEmailData
    ''' gives the display name, address and password in that order. Any failure is swallowed, and
    ''' SendAsync returns before delivery completes.
    ''' </summary>
    Public Sub SendEmails()
        Try
            Dim DataSend(2)
            DataSend = Clsmain.GetEmailData()
            Dim myNamemn As String
            Dim myNameAdd As String
            Dim PasswordAdd As String
            myNamemn = DataSend(0)
            myNameAdd = DataSend(1)
            PasswordAdd = DataSend(2)

            ' With no configured address, nothing is sent.
            If myNameAdd = "" Then
                Exit Sub
            End If
            Dim Message As New System.Net.Mail.MailMessage

            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New Net.NetworkCredential(myNameAdd, PasswordAdd)
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(myNameAdd)
            SmtpServer.EnableSsl = True
            Message.From = New System.Net.Mail.MailAddress(myNameAdd, myNamemn, System.Text.Encoding.UTF8)
            Message.To.Add(myNameAdd)
            Dim msg As String = ""
            Message.Subject = "Report Of Sales Invoice Total | إجمالي حركة المبيعات النقدية"

            msg = "<body>Branch Name | أسم الفرع/ " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
            msg = msg & "<body>_______________________"
            msg = msg & "<body>From Date | من تاريخ  " & DTFrom.Text & " - " & FromTime.Text & "To Date | إلى تاريخ " & DTTo.Text & " - " & ToTime.Text
            msg = msg & "<body>_______________________</body>"
            msg = msg & "<table border=1 bgcolor=oldlace   >" & "<tr> " & "<th align=Center > ......  Total | الاجمالي  ...... </th>" & "<th align=Center > .......... Detials | التفاصيل .......... </th>" & "</tr>"
            ' One table row per grid row: the amount rounded to 2 places, then the details text.
            For Each DR As DataGridViewRow In DGVINVOICE.Rows
                msg = msg & "<tr>" & "<td align=Center>" & Math.Round(Val(DR.Cells("Amount").Value.ToString), 2) & "</td>" & "<td align=Center>" & DR.Cells("Details").Value.ToString & "</td>"
            Next

            msg = msg & "</table>"
            Message.Body = msg
            Message.BodyEncoding = System.Text.Encoding.UTF8
            Message.IsBodyHtml = True

            Message.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure

            SmtpServer.EnableSsl = True
            SmtpServer.SendAsync(Message, Nothing)
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' The Ctrl key opens the search dialog. A result other than "0" becomes the selected user; the
    ''' salesman box below works the same way.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "24"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbUserName.SelectedValue = Frm.NOR
                End If
        End Select

    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub


    Private Sub CmbUserName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUserName.SelectedIndexChanged

    End Sub
End Class
