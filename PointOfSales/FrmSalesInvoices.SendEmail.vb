' Sends sales-invoice emails over SMTP and hosts a few small form event handlers. The cashier
' email builds an HTML receipt from the invoice grid and totals, and shows a logo and a QR image
' through linked resources. The other email attaches a PDF given by path under a banner with two
' text cells. Both read sender address, password and host from Clsmain, use port 587 with SSL, and
' end in a success or SendError message box. Two menu handlers check for an internet connection
' and ask for confirmation before calling a send routine.
Imports System.Net.Mail
Imports System.IO
Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

#Region "Email"
    ''' <summary>
    ''' Builds an HTML copy of the invoice open on the form and mails it to the customer's stored
    ''' address. Any exception, including SMTP failures, lands in the outer Catch and shows the same
    ''' SendError message.
    ''' </summary>
    Public Sub SendSalesInvoiceCashierEmail()
        Try
            Dim TpName As String = ""
            ' Index 0 of the invoice type combo picks the first label and any other index picks
            ' the second; the label is printed next to the invoice date in the body.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                TpName = "نقدي"
            Else
                TpName = "آجل"
            End If
            ' Email Customer
            Dim ToEmail As String = ""
            ' A non-zero selected customer is looked up in ProviderCustomers for the current
            ' BranchID; with no customer selected, the address comes from CustomersPoints by the
            ' card number held in NewCardNo.
            If CmbNameCustomers.SelectedValue <> 0 Then
                ToEmail = Clsmain.GetEnter6("ProviderCustomers", "EMail", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "BranchID", BranchID)
            Else
                ToEmail = Clsmain.GetEnter4("CustomersPoints", "PoCustomerEmail", "PoCustomerCardNo", NewCardNo)
            End If
            ' With no customer address the user is told to select one and nothing is sent.
            If ToEmail = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectEmailCustomer"), Clsmain.GetMsg("HeaderRepN"))
                Return
            End If
            Dim ArEMailCom(2) As Object
            ' The declared size is discarded, because the array is replaced by whatever
            ' GetEmailData returns. Indexes 0 to 2 are read, so a shorter result throws and ends
            ' in the SendError message.
            ArEMailCom = Clsmain.GetEmailData()
            Dim EmpName As String = ArEMailCom(0)
            Dim EmailFrom As String = ArEMailCom(1)
            Dim Empass As String = ArEMailCom(2)
            ' A blank sender address exits without any message to the user.
            If EmailFrom = "" Or ToEmail = "" Then
                Exit Sub
            End If
            Dim AdQrCode(0) As Object
            ' The QR image bytes are fetched for the invoice's record ID in TxtID and read from
            ' element 0 further down.
            AdQrCode = Clsmain.GetQrCodeIn(TxtID.Text)
            ' Fixed file names mean every send overwrites the images left by the previous one.
            Dim ImageFrom As String = "C:\Images\" & "LogIn.png"
            If Not Directory.Exists("C:\Images") Then
                Directory.CreateDirectory("C:\Images")
            End If

            Dim ImageFrom1 As String = "C:\Images\" & "InQR.png"
            If Not Directory.Exists("C:\Images") Then
                Directory.CreateDirectory("C:\Images")
            End If
            Try
                ' Both image writes swallow their own errors, except file write failures, which go
                ' to the outer handler. If the bytes are Nothing, the LinkedResource below reads
                ' whatever LogIn.png or InQR.png already holds. If the file does not exist, it
                ' throws and the outer handler shows SendError.
                Dim bytes1 = DirectCast(ObInformation(0), Byte())
                If Not (bytes1 Is Nothing) Then
                    Using streamm As New FileStream(ImageFrom, FileMode.Create, FileAccess.Write)
                        streamm.Write(bytes1, 0, bytes1.Length)
                        streamm.Flush()
                        streamm.Close()
                    End Using
                End If
            Catch ex As IOException
                Throw
            Catch ex As UnauthorizedAccessException
                Throw
            Catch ex As Exception
            End Try
            Try
                ' The QR bytes are cast straight to Byte(). An element of another type raises
                ' InvalidCastException, which the general Catch below swallows.
                Dim bytes2 = DirectCast(AdQrCode(0), Byte())
                If Not (bytes2 Is Nothing) Then
                    Using stream1 As New FileStream(ImageFrom1, FileMode.Create, FileAccess.Write)
                        stream1.Write(bytes2, 0, bytes2.Length)
                        stream1.Flush()
                        stream1.Close()
                    End Using
                End If
            Catch ex As IOException
                Throw
            Catch ex As UnauthorizedAccessException
                Throw
            Catch ex As Exception
            End Try
            Dim body As String
            body = Nothing
            Dim image As New LinkedResource(ImageFrom, _
        "image/png")
            ' This ContentId must match the cid:Image1 reference in the body, or the logo will not
            ' appear inline. The same holds for Image2 and the QR image.
            image.ContentId = "Image1"
            Dim image1 As New LinkedResource(ImageFrom1, _
        "image/png")
            image1.ContentId = "Image2"
            Dim mailMessage As New MailMessage()
            mailMessage.From = New MailAddress(EmailFrom)
            ' The customer address is added through CC, and the message gets no To recipient.
            mailMessage.CC.Add(ToEmail)
            ' The subject joins branch code and invoice number with a hyphen, so branch 02 with
            ' invoice 15 gives SalesInvoiceNo02-15.
            mailMessage.Subject = "SalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text
            mailMessage.Priority = MailPriority.High
            body = ""
            body = body + "<html><body>" + "<p></p>"
            body = body + "<table  width='100%' border='1' bgcolor='white' align=center>"
            body = body + "<tr>"
            body = body + "<td colspan='3' height='40'><b><center><font color='#1C8DFF' font size=5>( Tax Invoice فاتورة ضريبية )</font></center></b></td>"
            body = body + "</tr>"
            body = body + "<tr>"

            body = body + "<td colspan='3'><center><img src=cid:Image1 alt='image description' height='120Px' width='150Px' ></center></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            ' ObInformation(1), company data and ObInformation(3) are concatenated into the HTML
            ' exactly as returned.
            body = body + "<td colspan='3'><center><b><font size=5 color='Red'>" & ObInformation(1) & "</font></b></center><center><b><font size=4>" & Clsmain.GetCampanyData() & "</font></b></center><center><b><font size=4>الرقم الضريبي : " & ObInformation(3) & "</font></b></center></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            body = body + "<td colspan='3'><center><b><font size=5> " & BranchCodeNo & "-" & TxtInvoiceNo.Text & " : رقم الفاتورة </font></b></center><center><font size=4> تاريخ الفاتورة : " & DTInvoice.Text & " " & TxtTime.Text & " | " & TpName & " </font></center><center><font size=4> أسم العميل : " & CmbNameCustomers.Text & " </font></center></td>"
            body = body + "</tr>"
            ' <!-- Header begin -->
            body = body + "<tr>"
            body = body + "<td align='center' width='23%' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=4>المجموع</font></b></td>"
            body = body + "<td align='center' width='26%' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=4>الكميهXالسعر</font></b></td>"
            body = body + "<td align='center' width='51%' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=4>أسم الصنف</font></b></td>"
            body = body + "</tr>"
            ' Each committed grid row becomes one table row. The uncommitted new row at the bottom
            ' is skipped, so its empty cells never reach ToString.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    body = body + "<tr>"
                    ' Val reads the leading number of the text, so "12.5" gives 12.5 and an empty
                    ' string gives 0. A cell whose Value is Nothing throws on ToString and ends in
                    ' SendError.
                    body = body + "<td align='center' width='23%'><span font size=4>" & Val(row.Cells("NetDetails").Value.ToString()) & "</span></td>"
                    body = body + "<td align='center' width='26%'><span font size=4>" & Val(row.Cells("Quantity").Value) & "X" & Val(row.Cells("Price").Value.ToString()) & "</span></td>"
                    body = body + "<td align='center' width='51%'><span font size=4>" & row.Cells("CmbItemNameD").Value.ToString() & "</span></td>"
                    body = body + "</tr>"
                End If
            Next
            body = body + "<tr>"
            body = body + "<td colspan='3' align='center' bgcolor='#6699FF'><b><font color:'#FFFF99' font size=5>Total المجموع</font></b></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            ' The total and tax lines take Val of the textboxes, so a formatted value such as
            ' "1,250.00" stops at the comma and prints 1.
            body = body + "<td height='40' align='Left' colspan='3'><b><font style='color:#1C8DFF' size=5>المجموع شامل الضريبة = " & Val(TxtNet.Text) & "</font></b></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            body = body + "<td height='40' align='Left' colspan='3'><b><font style='color:#1C8DFF' size=4>ضريبة القيمة المضافة (" & TxtTaxPer.Text & "%) = " & Val(TxtTaxTotal.Text) & "</font></b></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            body = body + "<td height='35' colspan='3' bgcolor='#1C8DFF'><b><center><font  size=4>الاسعار شاملة ضريبة القيمة المضافة</font></b></center></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            ' UserNameEnter is shown as the user who issued the invoice.
            body = body + "<td height='35' colspan='3'><b><center><font color='Red' size=5> المستخدم : " & UserNameEnter & " </font></b></center></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            body = body + "<td colspan='3'><center><img src=cid:Image2 alt='image description' height='120Px' width='120Px'></center></td>"
            body = body + "</tr>"
            body = body + "<tr>"
            body = body + "<td height='30' colspan='3'><b><center><font color='Red' size=4> www.vendor-site.example </font></b></center></td>"
            body = body + "</tr>"
            body = body + "</table></body></html>"
            ' Passing Nothing for the encoding leaves the charset to the library default. The
            ' linked images are attached to this HTML view rather than to the message.
            Dim htmlView As AlternateView = AlternateView.
            CreateAlternateViewFromString(body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            ' Attach images
            htmlView.LinkedResources.Add(image)
            htmlView.LinkedResources.Add(image1)

            mailMessage.AlternateViews.Add(htmlView)
            mailMessage.IsBodyHtml = True
            ' The host is derived by Clsmain.GetSMDT from the sender address, so the provider
            ' follows the configured From account.
            Dim smtpClient As New SmtpClient()
            smtpClient.EnableSsl = True
            smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
            smtpClient.UseDefaultCredentials = False
            smtpClient.Credentials = New System.Net.NetworkCredential(EmailFrom, Empass)
            ' The string "587" is converted to the integer port by VB's implicit conversion.
            smtpClient.Port = "587"
            smtpClient.Host = Clsmain.GetSMDT(EmailFrom)
            Try
                smtpClient.Send(mailMessage)
            Finally
                ' Disposed only after Send has finished, because the view and its linked images are
                ' read while the message is being sent.
                htmlView.Dispose()
            End Try
            ' Reached only when Send returns without throwing.
            MsgBox(Clsmain.GetMsg("SendSucced"), MsgBoxStyle.Information, Clsmain.GetMsg("HeaderRepN"))

        Catch ex As Exception
            ' 64 + 0 is MsgBoxStyle.Information combined with the OK-only button set.
            MsgBox(Clsmain.GetMsg("SendError"), 64 + 0, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Mails an existing PDF file, NamPdf, to the address the caller supplies, under a banner built
    ''' from GetEmailTritle. An empty or malformed ToEmail makes To.Add throw, which ends in the
    ''' SendError message. A missing PDF makes File.OpenRead throw, with the same result.
    ''' </summary>
    Public Sub SendSalesInvoiceEmail(ByVal NamPdf As String, ByVal ToEmail As String)
        Try

            Dim body As String = Nothing
            Dim ArEMailCom(2) As Object
            ArEMailCom = Clsmain.GetEmailData()
            Dim EmpName As String = ArEMailCom(0)
            Dim EmailFrom As String = ArEMailCom(1)
            Dim Empass As String = ArEMailCom(2)
            Dim ArTritle(2) As Object
            ' Element 0 holds the banner image bytes or DBNull; elements 1 and 2 fill the two text
            ' cells of the body.
            ArTritle = Clsmain.GetEmailTritle()
            ' Unlike the cashier email, only the sender address is checked here before building
            ' the message.
            If EmailFrom = "" Then
                Exit Sub
            End If
            Dim ImageFrom As String = "C:\Images\" & "BGINVOICE.png"

            If Not Directory.Exists("C:\Images") Then
                Directory.CreateDirectory("C:\Images")
            End If
            Try
                ' A DBNull banner clears ImageFrom, which selects the text-only branch below.
                If Not (IsDBNull(ArTritle(0))) Then
                    Dim bytes1 = DirectCast(ArTritle(0), Byte())
                    If Not (bytes1 Is Nothing) Then
                        Using streamm As New FileStream(ImageFrom, FileMode.Create, FileAccess.Write)
                            streamm.Write(bytes1, 0, bytes1.Length)
                            streamm.Flush()
                            streamm.Close()
                        End Using
                    End If
                Else
                    ImageFrom = ""
                End If
            Catch ex As Exception
            End Try
            ' The two branches build the same message and differ only in the full-width banner row
            ' and its linked resource.
            If ImageFrom = "" Then
                Dim mailMessage As New MailMessage()
                ' EmpName becomes the display name of the sender and is encoded as UTF-8 in the
                ' header.
                mailMessage.From = New MailAddress(EmailFrom, EmpName, System.Text.Encoding.UTF8)
                mailMessage.To.Add(ToEmail)
                mailMessage.Subject = "SalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text
                mailMessage.Priority = MailPriority.High
                body = ""
                body = body + "<html><body>" + "<p></p>"
                body = body + "<table  width='100%' border='0' bgcolor='#CCCCCC' align=center>"
                body = body + "<tr>"
                body = body + "<td align='center' width='50%' style='border: thin solid #333333'><span font size=10 >" & ArTritle(1) & "</span></td>"
                body = body + "<td align='center' width='50%' style='border: thin solid #333333'><span font size=1 >" & ArTritle(2) & "</span></td>"
                body = body + "</tr>"
                body = body + "</table></body></html>"
                Dim htmlView As AlternateView = AlternateView.
                CreateAlternateViewFromString(body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
                mailMessage.AlternateViews.Add(htmlView)
                mailMessage.IsBodyHtml = True
                Dim namFile As FileStream = File.OpenRead(NamPdf)
                ' The attachment name is built from branch code and invoice number, whatever the
                ' file on disk is called, e.g. SalesInvoiceNo02-15.pdf.
                Dim data As Attachment = New Attachment(namFile, "SalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text & ".pdf")
                mailMessage.Attachments.Add(data)
                Dim smtpClient As New SmtpClient()
                smtpClient.EnableSsl = True
                smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
                smtpClient.UseDefaultCredentials = False
                smtpClient.Credentials = New System.Net.NetworkCredential(EmailFrom, Empass)
                smtpClient.Port = "587"
                smtpClient.Host = Clsmain.GetSMDT(EmailFrom)
                Try
                    smtpClient.Send(mailMessage)
                Finally
                    ' The PDF stream is released after Send whether or not it succeeds, so the
                    ' file is not left locked. The view, the message and the client are disposed
                    ' with it.
                    namFile.Dispose()
                    htmlView.Dispose()
                    mailMessage.Dispose()
                    smtpClient.Dispose()
                End Try

            Else
                Dim image As New LinkedResource(ImageFrom, _
           "image/png")
                image.ContentId = "Image1"
                Dim mailMessage As New MailMessage()
                mailMessage.From = New MailAddress(EmailFrom, EmpName, System.Text.Encoding.UTF8)
                mailMessage.To.Add(ToEmail)
                mailMessage.Subject = "SalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text
                mailMessage.Priority = MailPriority.High
                body = ""
                body = body + "<html><body>" + "<p></p>"
                body = body + "<table  width='100%' border='0' bgcolor='#CCCCCC' align=center>"
                ' Add company logo to email
                body = body + "<tr>"
                ' The banner row spans both columns and references the linked resource by
                ' cid:Image1.
                body = body + "<td colspan='2' align=center ><center><img src=cid:Image1 alt='image description' width='100%'></center></td>"
                body = body + "</tr>"
                body = body + "<tr>"
                body = body + "<td align='center' width='50%' style='border: thin solid #333333'><span font size=10 >" & ArTritle(1) & "</span></td>"
                body = body + "<td align='center' width='50%' style='border: thin solid #333333'><span font size=1 >" & ArTritle(2) & "</span></td>"
                body = body + "</tr>"
                body = body + "</table></body></html>"
                Dim htmlView As AlternateView = AlternateView.
                CreateAlternateViewFromString(body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
                ' Attach images
                htmlView.LinkedResources.Add(image)
                mailMessage.AlternateViews.Add(htmlView)
                mailMessage.IsBodyHtml = True

                ' The same attachment handling as the text-only branch applies, and so does the
                ' disposal after Send.
                Dim namFile As FileStream = File.OpenRead(NamPdf)
                Dim data As Attachment = New Attachment(namFile, "SalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text & ".pdf")
                mailMessage.Attachments.Add(data)
                Dim smtpClient As New SmtpClient()
                smtpClient.EnableSsl = True
                smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
                smtpClient.UseDefaultCredentials = False
                smtpClient.Credentials = New System.Net.NetworkCredential(EmailFrom, Empass)
                smtpClient.Port = "587"
                smtpClient.Host = Clsmain.GetSMDT(EmailFrom)
                Try
                    smtpClient.Send(mailMessage)
                Finally
                    namFile.Dispose()
                    htmlView.Dispose()
                    mailMessage.Dispose()
                    smtpClient.Dispose()
                End Try

            End If
            ' Shown once after either branch has sent without an exception.
            MsgBox(Clsmain.GetMsg("SendSucced"), MsgBoxStyle.Information, Clsmain.GetMsg("HeaderRepN"))

        Catch ex As Exception
            MsgBox(Clsmain.GetMsg("SendError"), 64 + 0, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' The internet check runs first, and if it fails nothing happens and no message is shown. The
    ''' confirmation defaults to No and is aligned right; only a Yes answer continues to
    ''' BtnSendEmail_Click.
    ''' </summary>
    Private Sub FrmInvoiceSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmInvoiceSendEmail.Click
        If Clsmain.ConnectToInternet() Then
            Dim MsgS As String
            MsgS = MessageBox.Show(Clsmain.GetMsg("SendEmail"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MsgS = vbYes Then
                BtnSendEmail_Click()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same gate as the invoice menu item, then sends the HTML receipt through
    ''' SendSalesInvoiceCashierEmail.
    ''' </summary>
    Private Sub FrmCashierSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmCashierSendEmail.Click
        If Clsmain.ConnectToInternet() Then
            Dim MsgS As String
            MsgS = MessageBox.Show(Clsmain.GetMsg("SendEmail"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MsgS = vbYes Then
                SendSalesInvoiceCashierEmail()
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Opens the QR viewer only while BtnSave is disabled and the invoice number is not blank. The
    ''' record ID is handed over through the form's ID property. Show is non-modal, so each click
    ''' opens another window.
    ''' </summary>
    Private Sub FrmQrCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmQrCode.Click
        If BtnSave.Enabled = False Then
            If TxtInvoiceNo.Text.Trim <> "" Then
                Dim FrmR As New FrmQRCodeInvoice()
                FrmR.ID = TxtID.Text

                FrmR.Show()

            End If
        End If

    End Sub
    Private Sub Label7_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.MouseHover
        ' The tooltip shows two localized labels with the TxtVat1 and TxtVat0 values, one per
        ' line, anchored to Label7.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & TxtVat1.Text & vbNewLine & Clsmain.GetMsg("NotWithTax") & TxtVat0.Text, Label7)
    End Sub



    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub
End Class
