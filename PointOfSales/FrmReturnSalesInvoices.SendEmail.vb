' Emails a return sales invoice PDF to one recipient over SMTP, and adds a VAT tooltip and two
' empty event handlers to the form. Sender details and the email header come from Clsmain. Stored
' header image bytes are first written to C:\Images\BGINVOICE.png. The message body is then built
' as an HTML table, with that image shown inline when it was written. The PDF file is attached and
' the outcome is reported through a localized message box.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports Classes
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Imports System.Text

Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NamPdf is the path of an existing PDF that is read as the attachment. Every exception is
    ''' caught here and shown as the SendError message, so callers never see a failure.
    ''' </summary>
    Public Sub SendSalesInvoiceEmail(ByVal NamPdf As String, ByVal ToEmail As String)
        Try
            Dim PathImg As String, Body As String = Nothing
            Dim Arr(2)
            ' Index 0 is used as the display name, index 1 as the sender address and SMTP login,
            ' and index 2 as the password.
            Arr = Clsmain.GetEmailData()
            Dim UserName As String = Arr(0)
            Dim MailSender As String = Arr(1)
            Dim Pwd As String = Arr(2)
            Dim Arr1(2)
            ' Index 0 holds the header image bytes or DBNull. Indexes 1 and 2 hold the texts
            ' placed in the two table cells.
            Arr1 = Clsmain.GetEmailTritle
            ' An empty sender ends the method with no message box at all.
            If MailSender = "" Then Exit Sub
            PathImg = "C:\Images\BGINVOICE.png"
            ' FileStream cannot create a missing folder, so the folder is made first.
            If Directory.Exists("C:\Images") = False Then
                Directory.CreateDirectory("C:\Images")
            End If
            Try
                '=========================== write path image
                If IsDBNull(Arr1(0)) = False Then
                    Dim MyData As Byte()
                    ' If the value is not a byte array, the cast throws. The inner Catch then
                    ' clears PathImg, and sending continues without the image.
                    MyData = CType(Arr1(0), Byte())
                    If Not (MyData Is Nothing) Then
                        ' FileMode.Create overwrites the image written by any earlier send.
                        Using fs As New FileStream(PathImg, FileMode.Create, System.IO.FileAccess.Write)
                            fs.Write(MyData, 0, MyData.Length)
                            fs.Flush()
                            fs.Close()
                        End Using
                    End If
                Else
                    PathImg = ""
                End If
            Catch ex As Exception
                PathImg = ""
            End Try

            ' PathImg is cleared when no image is stored or when writing the file fails, so the
            ' image branch is taken only with a freshly written file.
            If PathImg = "" Then
                Dim mail As New MailMessage()
                mail.From = New MailAddress(MailSender, UserName, System.Text.Encoding.UTF8)
                mail.To.Add(ToEmail)
                ' For BranchCodeNo 2 and invoice text 15, this gives ReturnSalesInvoiceNo2-15. The
                ' attachment reuses that name with .pdf added.
                mail.Subject = "ReturnSalesInvoiceNo" & ModPointOfSales.BranchCodeNo & "-" & TxtInvoiceNo.Text
                mail.Priority = MailPriority.High
                Body = ""
                Body = Body & "<html><body><p></p>"

                Body = Body & "<table  width='100%' border='0' bgcolor='#CCCCCC' align=center>"
                ' Column 1 row 1 and 2
                Body = Body & "<tr>"
                Body = Body & "<td align='center' width='50%' style='border: thin solid #333333'><span font size=10 >" & Arr1(1) & "</span></td>"
                Body = Body & "<td align='center' width='50%' style='border: thin solid #333333'><span font size=1 >" & Arr1(2) & "</span></td>"
                Body = Body & "</tr>"
                'End Column 1 row 1 and 2
                Body = Body & "</table></body></html>"

                ' mail.Body is never set, so this HTML view is the only body content.
                Dim HtmlView As AlternateView = AlternateView.CreateAlternateViewFromString(Body, Nothing, "text/html")
                mail.AlternateViews.Add(HtmlView)
                ' Add HTML to e-mail
                mail.IsBodyHtml = True

                ' Create an instance of the Attachment class to read from a stream '
                Dim tf As FileStream = File.OpenRead(NamPdf)
                Try
                ' If the PDF is missing, File.OpenRead throws before this Try. The outer Catch
                ' then shows SendError.
                Dim at As New Attachment(tf, "ReturnSalesInvoiceNo" & ModPointOfSales.BranchCodeNo & "-" & TxtInvoiceNo.Text & ".pdf")
                ' Add the attachment '
                mail.Attachments.Add(at)
                Dim sm As New SmtpClient()
                ' Connects with SSL on port 587, using a host that GetSMDT looks up from the
                ' sender address.
                sm.EnableSsl = True
                sm.DeliveryMethod = SmtpDeliveryMethod.Network
                sm.UseDefaultCredentials = False
                sm.Credentials = New Net.NetworkCredential(MailSender, Pwd)
                ' The string is converted to an Integer implicitly.
                sm.Port = "587"
                sm.Host = Clsmain.GetSMDT(MailSender)
                sm.Send(mail)
                Finally
                ' Runs whether Send succeeds or throws. Any exception still reaches the outer
                ' Catch after the stream and view are disposed.
                tf.Dispose()
                HtmlView.Dispose()
                End Try
            Else
                ' The ContentId Image1 matches cid:Image1 in the img tag. This lets mail clients
                ' show the file inside the table instead of as an attachment.
                Dim imgLink As New LinkedResource(PathImg, "image/png")
                imgLink.ContentId = "Image1"
                Dim mail As New MailMessage()
                mail.From = New MailAddress(MailSender, UserName, System.Text.Encoding.UTF8)
                mail.To.Add(ToEmail)
                mail.Subject = "ReturnSalesInvoiceNo" & ModPointOfSales.BranchCodeNo & "-" & TxtInvoiceNo.Text
                mail.Priority = MailPriority.High
                Body = ""
                Body = Body & "<html><body><p></p>"
                Body = Body & "<table  width='100%' border='0' bgcolor='#CCCCCC' align=center>"
                Body = Body & "<tr>"
                Body = Body & "<td colspan='2' align=center ><center><img src=cid:Image1 alt='image description' width='100%'></center></td>"
                Body = Body & "</tr>"
                Body = Body & "<tr>"
                ' Column 1 row 1 and 2
                Body = Body & "<td align='center' width='50%' style='border: thin solid #333333'><span font size=10 >" & Arr1(1) & "</span></td>"
                Body = Body & "<td align='center' width='50%' style='border: thin solid #333333'><span font size=1 >" & Arr1(2) & "</span></td>"
                Body = Body & "</tr>"
                'End Column 1 row 1 and 2
                Body = Body & "</table></body></html>"

                Dim HtmlView As AlternateView = AlternateView.CreateAlternateViewFromString(Body, Nothing, "text/html")
                ' Linking the resource to the HTML view, not to the message, is what resolves the
                ' cid reference.
                HtmlView.LinkedResources.Add(imgLink)
                mail.AlternateViews.Add(HtmlView)
                ' Add HTML to e-mail
                mail.IsBodyHtml = True

                ' Create an instance of the Attachment class to read from a stream '
                Dim tf As FileStream = File.OpenRead(NamPdf)
                Try
                Dim at As New Attachment(tf, "ReturnSalesInvoiceNo" & ModPointOfSales.BranchCodeNo & "-" & TxtInvoiceNo.Text & ".pdf")
                ' Add the attachment '
                mail.Attachments.Add(at)

                Dim sm As New SmtpClient()
                sm.EnableSsl = True
                sm.DeliveryMethod = SmtpDeliveryMethod.Network
                sm.UseDefaultCredentials = False
                sm.Credentials = New Net.NetworkCredential(MailSender, Pwd)
                sm.Port = "587"
                sm.Host = Clsmain.GetSMDT(MailSender)
                sm.Send(mail)
                Finally
                tf.Dispose()
                HtmlView.Dispose()
                End Try
            End If

            ' Reached only after Send returns without throwing in either branch.
            MsgBox(Clsmain.GetMsg("SendSucced"), MsgBoxStyle.Information, Clsmain.GetMsg("HeaderRepN"))
        Catch ex As Exception
            ' Catches every failure, including a bad address, an unreadable PDF or an SMTP
            ' rejection, with the same message.
            MsgBox(Clsmain.GetMsg("SendError"), MsgBoxStyle.Information, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    Private Sub Label7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseHover
        ' Shows the two VAT values from TxtVat1 and TxtVat0 on separate lines, each after a
        ' localized label.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") + TxtVat1.Text + vbNewLine + Clsmain.GetMsg("NotWithTax") + TxtVat0.Text, Label7)
    End Sub


    ''' <summary>
    ''' Wired to the unit combo box but performs no work.
    ''' </summary>
    Private Sub CmbUnitName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Wired to the invoice number box but performs no work.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_TextChanged(sender As Object, e As EventArgs) Handles TxtInvoiceSalesNo.TextChanged

    End Sub
End Class
