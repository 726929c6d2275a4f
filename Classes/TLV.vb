Imports MessagingToolkit.QRCode.Codec
''' <summary>
''' Invoice QR code: tags 1 to 5 (seller, tax number, time stamp, total, tax) each written as
''' tag byte, length byte and UTF-8 value, the whole in Base64, drawn as a PNG image.
''' </summary>
Public Class TLV
    Friend Shared Function ToText(ByVal ParamArray Values() As Object) As String
        Dim Ms As New IO.MemoryStream
        For I As Integer = 0 To Values.Length - 1
            Dim B() As Byte = System.Text.Encoding.UTF8.GetBytes(Convert.ToString(Values(I)))
            Ms.WriteByte(CByte(I + 1))
            Ms.WriteByte(CByte(B.Length))
            Ms.Write(B, 0, B.Length)
        Next
        Return Convert.ToBase64String(Ms.ToArray)
    End Function

    Public Function toQrCode(ByVal SellerName As Object, ByVal TaxNo As Object, ByVal TimeStamp As Object, ByVal Total As Object, ByVal Tax As Object) As Byte()
        Dim Ms As New IO.MemoryStream
        Using Bmp = New QRCodeEncoder().Encode(ToText(SellerName, TaxNo, TimeStamp, Total, Tax))
            Bmp.Save(Ms, Imaging.ImageFormat.Png)
        End Using
        Return Ms.ToArray
    End Function
End Class
