''' <summary>
''' Shows the QR code image saved with an invoice (AllInvoices.QrCode of invoice code ID).
''' </summary>
Public Class FrmQRCodeInvoice
    Dim Clsmain As New Classes.ClsClasses
    Public ID As String = ""

    Private Sub FrmQRCodeInvoice_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            Dim Qr = Clsmain.GetQrCodeIn(ID)
            Dim Bytes = TryCast(Qr(0), Byte())
            If Bytes IsNot Nothing AndAlso Bytes.Length > 0 Then
                PicQr.Image = Image.FromStream(New IO.MemoryStream(Bytes))
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
