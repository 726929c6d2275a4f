' Builds the return-invoice form's menu actions: a per-unit quantity summary from the invoice
' grid, shortcuts that open related item, voucher, delivery, price and QR forms for the current
' item or invoice, and two ways of emailing the invoice to the customer. FillGridUnit calls
' SumUnit once for each unit row read from MainData and writes the combined text to LblQtyUnit.
' Both email paths first confirm internet access and ask the user, then resolve the recipient
' address in the same way. One path exports a Crystal Reports PDF and passes its path to
' SendSalesInvoiceEmail. The other builds an HTML body with inline logo and QR images and sends it
' over SMTP itself.
Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds Quantity plus QuantityBouns over every grid row whose UnitID equals ID, e.g. rows (2+1)
    ''' and (4+0) for the same unit give 7. The return type is implicit Object; any exception is
    ''' swallowed and whatever was summed so far is returned.
    ''' </summary>
    Public Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("UnitID").Value = ID Then
                    SumUnit = Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Lists, one per line, every unit from MainData (MFrmValue = 1) whose grid total is above
    ''' zero, formatted as "total unitName". Units with a zero total are left out, and an empty
    ''' result leaves the label blank.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim dtUnit As New DataTable
            Dim sd1 As SqlDataAdapter
            Dim scm1 As SqlCommandBuilder
            Dim QtyPrice As String = ""
            ' This local shadows the SumUnit function, so the loop must call the method through
            ' Me.
            Dim SumUnit = ""
            sd1 = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            scm1 = New SqlCommandBuilder(sd1)
            dtUnit.Clear()
            sd1.Fill(dtUnit)
            Dim i As Integer
            For i = 0 To dtUnit.Rows.Count - 1
                SumUnit = Me.SumUnit(dtUnit.Rows(i)("MDCode").ToString)
                If Val(SumUnit) > 0 Then
                    If QtyPrice = "" Then
                        QtyPrice = SumUnit & " " & dtUnit.Rows(i)("MName").ToString
                    Else
                        ' New lines are put in front of the text, so the label shows units in
                        ' reverse query order: units A = 5 then B = 2 give "2 B" above "5 A".
                        QtyPrice = SumUnit & " " & dtUnit.Rows(i)("MName").ToString & vbNewLine & QtyPrice
                    End If
                End If
            Next
            LblQtyUnit.Text = QtyPrice
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        ' With Save enabled the item comes from the entry combo; otherwise it comes from the
        ' current grid row's ItemID.
        If BtnSave.Enabled = True Then
            If CmbItemNo.Text.Trim <> "" Then
                Dim NewFrm As New BasicData.FrmImageItems
                NewFrm.GETITEMSNO(CmbItemNo.Text)
                NewFrm.Show()
            End If
        Else
            If DGVINVOICE.Rows.Count > 0 Then
                Dim NewFrm As New BasicData.FrmImageItems
                NewFrm.GETITEMSNO(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString)
                NewFrm.Show()
            End If
        End If
    End Sub
    Private Sub FrmQrCode_Click(sender As Object, e As EventArgs) Handles FrmQrCode.Click
        ' The QR form opens only when Save is disabled and an invoice number is shown, and it
        ' receives the record ID from TxtID rather than the invoice number.
        If BtnSave.Enabled = True Then
        Else
            If TxtInvoiceNo.Text.Trim <> "" Then
                Dim NewFrmIN As New FrmQRCodeInvoice
                NewFrmIN.ID = TxtID.Text
                NewFrmIN.Show()
            End If
        End If
    End Sub
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Dim FRmVoucher As New Accounting.FrmReportOfVouchersReceipt
        FRmVoucher.MdiParent = Me.MdiParent
        ' The voucher report is keyed by the original sales invoice number, not by this return's
        ' number.
        FRmVoucher.InvID = TxtInvoiceSalesNo.Text
        FRmVoucher.Show()
    End Sub
    Private Sub TSDeliveryReport_Click(sender As Object, e As EventArgs) Handles TSDeliveryReport.Click
        Dim FrmRSID As New FrmReportOfDeliverySalesInvoices
        FrmRSID.MdiParent = Me.MdiParent
        FrmRSID.GetInvo(TxtInvoiceSalesNo.Text)
        FrmRSID.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim FrmPrice As New Purchases.FrmPricePurchaseItems
        FrmPrice.GetItems(CmbItemNo.Text)
        FrmPrice.MdiParent = Me.MdiParent
        FrmPrice.Show()
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' The item number is handed over through the shared ItemsNo variable, which must be set
        ' before the price form is created and shown.
        ItemsNo = CmbItemNo.Text
        Dim FrmPrice As New FrmPriceSalesItems
        FrmPrice.MdiParent = Me.MdiParent
        FrmPrice.Show()
    End Sub
    Private Sub FrmInvoiceSendEmail_Click(sender As Object, e As EventArgs) Handles FrmInvoiceSendEmail.Click
        If Clsmain.ConnectToInternet() = True Then
            ' Button2 (No) is the default, so pressing Enter does not send; nothing happens when
            ' the internet check fails.
            Dim X As String = MessageBox.Show(Clsmain.GetMsg("SendEmail"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If X = vbYes Then
                BtnSendEmail_Click()
            End If
        End If
    End Sub
    Private Sub FrmCashierSendEmail_Click(sender As Object, e As EventArgs) Handles FrmCashierSendEmail.Click
        If Clsmain.ConnectToInternet() = True Then
            Dim X As String = MessageBox.Show(Clsmain.GetMsg("SendEmail"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If X = vbYes Then
                SendSalesInvoiceCashierEmail()
            End If
        End If
    End Sub
    Private Sub BtnSendEmail_Click()
        Try
            Dim Email As String = ""
            ' A selected customer's address comes from ProviderCustomers for the current branch.
            ' With no customer, the address is taken only for return type index 0 with a positive
            ' sales invoice number: the loyalty-card email of the card used when paying that sales
            ' invoice (FrmValue = 1).
            If CmbNameCustomers.SelectedValue <> 0 Then
                Email = Clsmain.GetEnter6("ProviderCustomers", "EMail", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "BranchID", BranchID)
            Else
                If CmbTypeReturn.SelectedIndex = 0 Then
                    If Val(TxtInvoiceSalesNo.Text) > 0 Then
                        Email = Clsmain.MaxAccount("Select PoCustomerEmail from CustomersPoints where PoCustomerCardNo in (Select CardNoCustomer from AllInvoicesDetailsPayment where BranchID=" & BranchID & " and FrmValue=1 and InvoiceID=" & Val(TxtInvoiceSalesNo.Text) & ")")
                    End If
                End If
            End If
            ' An empty address stops the send after prompting the user, before any data is loaded
            ' or any file is written.
            If Email = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectEmailCustomer"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim strSQL As String = ""
            Dim cnSQL As New SqlConnection
            cnSQL.ConnectionString = SqlConstring
            'Start Invoice
            Dim ds As New Reports.DSReport
            ' Fills the ViewAllInvoice_InvoiceDetails table of DSReport with the lines whose
            ' InvoiceCode equals TxtID, ordered by ID. The table names given to Fill must match
            ' the tables the report expects.
            strSQL = "Select InvNo as InvoiceID, RInvNo as ReturnInvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
            Dim da As New SqlDataAdapter(strSQL, cnSQL)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            da.Fill(ds, "ViewAllInvoice_InvoiceDetails")
            'End Invoice
            strSQL = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
            Dim da2 As New SqlDataAdapter(strSQL, cnSQL)
            da2.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            da2.Fill(ds, "ViewCompanyData")
            Dim RptGet As String = ""
            RptGet = System.Windows.Forms.Application.StartupPath & "\SalesReturnInvoicesPdf.rpt"
            ' The report layout is read from the application's startup folder each time, so a
            ' missing .rpt file sends control to the outer Catch.
            Report.Load(RptGet)
            Report.SetDataSource(ds)
            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 1)
            ' Per1 carries the net amount in words for the current language; for any culture other
            ' than these two it is left unset.
            If currentLanguage = "ar-Sa" Then
                SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
            ElseIf currentLanguage = "en-Us" Then
                SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
            End If
            SetParameter(paramFields, "Per2", 0)
            SetParameter(paramFields, "Per3", 0)
            ' Each optional parameter is set in its own Try, so a layout that does not define it
            ' still exports.
            Try
                SetParameter(paramFields, "User", UserNameEnter)
            Catch ex As Exception

            End Try
            Try
                SetParameter(paramFields, "CopyNo", LblCopyNo.Text)
            Catch ex As Exception

            End Try
            Try
                SetParameter(paramFields, "CO", True)
            Catch ex As Exception

            End Try
            Try
                SetParameter(paramFields, "PerBal", Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
            Catch ex As Exception

            End Try

            Try
                SetParameter(paramFields, "DeP", Val(Price3D))
            Catch ex As Exception

            End Try
            Dim DiskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
            Dim objFormatOptions As CrystalDecisions.Shared.PdfRtfWordFormatOptions = New CrystalDecisions.Shared.PdfRtfWordFormatOptions
            If IO.Directory.Exists("C:\DocPdf") Then
            Else
                Dim di As IO.DirectoryInfo = IO.Directory.CreateDirectory("C:\DocPdf")
            End If
            ' The file name joins the branch code and invoice number, e.g. branch "01" and invoice
            ' "45" give C:\DocPdf\ReturnSalesInvoiceNo01-45.pdf. The folder is created first when
            ' it does not exist.
            Dim DestinationPath As String = "C:\DocPdf\" & "ReturnSalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text & ".pdf"
            DiskOpts.DiskFileName = DestinationPath
            Dim CrExportOptions As ExportOptions = Report.ExportOptions
            With CrExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskOpts
                .FormatOptions = objFormatOptions
            End With
            ' The export must finish before sending, because the email is given this file path.
            ' Any failure up to here lands in the Catch, which shows the SendError message.
            Report.Export()
            SendSalesInvoiceEmail(DestinationPath, Email)
        Catch ex As Exception
            MsgBox(Clsmain.GetMsg("SendError"), MsgBoxStyle.Information, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Public Sub SendSalesInvoiceCashierEmail()
        Try
            Dim TypeINV As String = ""
            ' Picks one of two fixed labels for the invoice type from the type combo's index; the
            ' label appears next to the date in the body.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                TypeINV = "نقدي"
            Else
                TypeINV = "آجل"
            End If
            Dim Email As String = ""
            ' Same recipient lookup as the PDF path; an empty result prompts and stops.
            If CmbNameCustomers.SelectedValue <> 0 Then
                Email = Clsmain.GetEnter6("ProviderCustomers", "EMail", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "BranchID", BranchID)
            Else
                If CmbTypeReturn.SelectedIndex = 0 Then
                    If Val(TxtInvoiceSalesNo.Text) > 0 Then
                        Email = Clsmain.MaxAccount("Select PoCustomerEmail from CustomersPoints where PoCustomerCardNo in (Select CardNoCustomer from AllInvoicesDetailsPayment where BranchID=" & BranchID & " and FrmValue=1 and InvoiceID=" & Val(TxtInvoiceSalesNo.Text) & ")")
                    End If
                End If
            End If
            If Email = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectEmailCustomer"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim ObInforEmail(2) As Object
            ' The email settings array is read by position: 0 is kept in sender, 1 is the From
            ' address, which also serves as the SMTP user name, and 2 is its password. No From
            ' address means a silent exit.
            ObInforEmail = Clsmain.GetEmailData
            Dim PassWordEmail As String
            Dim sender As String
            Dim FromMsg As String
            sender = ObInforEmail(0)
            FromMsg = ObInforEmail(1)
            PassWordEmail = ObInforEmail(2)
            If FromMsg = "" Or Email = "" Then
                Exit Sub
            End If
            Dim Obj(0) As Object
            ' Gets the stored QR image bytes for this invoice record; element 0 is written to disk
            ' below.
            Obj = Clsmain.GetQrCodeIn(TxtID.Text)
            Dim filename As String = "C:\Images\LogIn.png"
            If Not Directory.Exists("C:\Images") Then
                Dim IPath As String = "C:\Images"
                Dim objDirectoryInfo As DirectoryInfo = Directory.CreateDirectory(IPath)
            End If
            Dim filenameQR As String = "C:\Images\InQR.png"
            If Not Directory.Exists("C:\Images") Then
                Dim IPath As String = "C:\Images"
                Dim objDirectoryInfo As DirectoryInfo = Directory.CreateDirectory(IPath)
            End If
            Try
                ' Writes the logo bytes held in ObInformation(0) to LogIn.png, overwriting any
                ' earlier copy. A failure here is ignored, so the file left on disk from an
                ' earlier run is what gets embedded.
                Dim arrImage As Byte() = CType(ObInformation(0), Byte())
                If Not arrImage Is Nothing Then
                    Using fs As New FileStream(filename, FileMode.Create, FileAccess.Write)
                        fs.Write(arrImage, 0, arrImage.Length)
                        fs.Flush()
                        fs.Close()
                    End Using
                End If
            Catch ex As Exception

            End Try
            Try
                ' Writes the QR bytes to InQR.png in the same way; a null array leaves the
                ' previous file untouched.
                Dim arrImage As Byte() = CType(Obj(0), Byte())
                If Not arrImage Is Nothing Then
                    Using fs As New FileStream(filenameQR, FileMode.Create, FileAccess.Write)
                        fs.Write(arrImage, 0, arrImage.Length)
                        fs.Flush()
                        fs.Close()
                    End Using
                End If
            Catch ex As Exception

            End Try

            Dim Sbject As String = Nothing
            ' Each linked resource opens its file at once, so if a PNG was never written the
            ' constructor throws and the outer Catch reports SendError. The content IDs must match
            ' the cid: references in the HTML.
            Dim ImageLink As LinkedResource = New LinkedResource(filename, "image/png")
            ImageLink.ContentId = "Image1"
            Dim ImageLinkQR As LinkedResource = New LinkedResource(filenameQR, "image/png")
            ImageLinkQR.ContentId = "Image2"
            Dim email_msg As MailMessage = New MailMessage()
            email_msg.From = New MailAddress(FromMsg)
            ' The customer is added as a CC recipient; no To address is set.
            email_msg.CC.Add(Email)
            email_msg.Subject = "ReturnSalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text
            email_msg.Priority = MailPriority.High
            Sbject = ""
            Sbject = Sbject & "<html><body><p></p>"
            Sbject = Sbject & "<table  width='100%' border='1' bgcolor='white' align=center>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td colspan='3' height='40'><b><center><font color='#1C8DFF' font size=5>( Tax Return Invoice فاتورة مرتجع ضريبية )</font></center></b></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td colspan='3'><center><img src=cid:Image1 alt='image description' height='120Px' width='150Px' ></center></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td colspan='3'><center><b><font size=5 color='Red'>" & ObInformation(1) & "</font></b></center><center><b><font size=4>" & Clsmain.GetCampanyData() & "</font></b></center><center><b><font size=4>الرقم الضريبي : " & ObInformation(3) & "</font></b></center></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td colspan='3'><center><b><font size=5> " & BranchCodeNo & "-" & TxtInvoiceNo.Text & " : رقم الفاتورة </font></b></center><center><font size=4> تاريخ الفاتورة : " & DTInvoice.Text & " " & TxtTime.Text & " | " & TypeINV & " </font></center><center><font size=4> أسم العميل : " & CmbNameCustomers.Text & " </font></center></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td align='center' width='23%' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=4>المجموع</font></b></td>"
            Sbject = Sbject & "<td align='center' width='26%' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=4>الكميهXالسعر</font></b></td>"
            Sbject = Sbject & "<td align='center' width='51%' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=4>أسم الصنف</font></b></td>"
            Sbject = Sbject & "</tr>"
            ' One table row per grid line, skipping the new-row placeholder: net total, quantity X
            ' price, item name. Val gives plain numbers, e.g. Quantity 3 and Price 2.5 show as
            ' "3X2.5" with net 7.5.
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.IsNewRow = False Then
                    Sbject = Sbject & "<tr>"
                    Sbject = Sbject & "<td align='center' width='23%'><span font size=4>" & Val(r.Cells("NetDetails").Value.ToString) & "</span></td>"
                    Sbject = Sbject & "<td align='center' width='26%'><span font size=4>" & Val(r.Cells("Quantity").Value) & "X" & Val(r.Cells("Price").Value.ToString) & "</span></td>"
                    Sbject = Sbject & "<td align='center' width='51%'><span font size=4>" & r.Cells("CmbItemNameD").Value.ToString & "</span></td>"
                    Sbject = Sbject & "</tr>"
                End If
            Next
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td colspan='3' align='center' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=5>Total المجموع</font></b></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            ' The net total and tax amount pass through Val, but the tax rate is inserted exactly
            ' as typed in TxtTaxPer.
            Sbject = Sbject & "<td height='40' align='Left' colspan='3'><b><font style='color:#1C8DFF' size=5>المجموع شامل الضريبة = " & Val(TxtNet.Text) & "</font></b></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td height='40' align='Left' colspan='3'><b><font style='color:#1C8DFF' size=4>ضريبة القيمة المضافة (" & TxtTaxPer.Text & "%) = " & Val(TxtTaxTotal.Text) & "</font></b></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td height='35' colspan='3' bgcolor='#1C8DFF'><b><center><font  size=4>الاسعار شاملة ضريبة القيمة المضافة</font></b></center></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td height='35' colspan='3'><b><center><font color='Red' size=5> المستخدم : " & UserNameEnter & " </font></b></center></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td colspan='3'><center><img src=cid:Image2 alt='image description' height='120Px' width='120Px'></center></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "<tr>"
            Sbject = Sbject & "<td height='30' colspan='3'><b><center><font color='Red' size=4> www.pos-vendor.example </font></b></center></td>"
            Sbject = Sbject & "</tr>"
            Sbject = Sbject & "</table></body></html>"
            ' The HTML goes in as an alternate view so the two images can be linked to it by
            ' content ID.
            Dim MyView As AlternateView = AlternateView.CreateAlternateViewFromString(Sbject, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            MyView.LinkedResources.Add(ImageLink)
            MyView.LinkedResources.Add(ImageLinkQR)
            email_msg.AlternateViews.Add(MyView)
            email_msg.IsBodyHtml = True
            Dim SMTP As New SmtpClient()
            SMTP.EnableSsl = True
            SMTP.DeliveryMethod = SmtpDeliveryMethod.Network
            SMTP.UseDefaultCredentials = False
            ' Port 587 with EnableSsl uses STARTTLS. The host comes from GetSMDT for the From
            ' address, and the login uses that address and password instead of the machine's
            ' default credentials.
            SMTP.Credentials = New System.Net.NetworkCredential(FromMsg, PassWordEmail)
            SMTP.Port = "587"
            SMTP.Host = Clsmain.GetSMDT(FromMsg) 'SMTP
            Try
                SMTP.Send(email_msg)
            Finally
                ' Disposing the message also disposes its view and linked resources, so the
                ' image files are released even when the send fails.
                email_msg.Dispose()
                SMTP.Dispose()
            End Try
            MyView.Dispose()
            ' The success message is reached only when Send returns; any exception from Send skips
            ' it and ends in the outer Catch with SendError.
            MsgBox(Clsmain.GetMsg("SendSucced"), MsgBoxStyle.Information, Clsmain.GetMsg("HeaderRepN"))
        Catch ex As Exception
            MsgBox(Clsmain.GetMsg("SendError"), MsgBoxStyle.Information, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
End Class
