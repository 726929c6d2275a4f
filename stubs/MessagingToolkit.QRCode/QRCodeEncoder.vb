' Stand-in for the MessagingToolkit QR code encoder: QRCodeEncoder.Encode draws the QR code
' through ZXing.Net.
Imports System.Drawing
Imports ZXing
Imports ZXing.QrCode.Internal

Namespace MessagingToolkit.QRCode.Codec

    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        ''' <summary>
        ''' Encode never reads this property, so ZXing picks the mode from the content, while the
        ''' MessagingToolkit encoder follows the mode set here.
        ''' </summary>
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M
        ''' <summary>Pixels per module.</summary>
        Public Property QRCodeScale As Integer = 4
        ''' <summary>Symbol version 1 to 40; 0 picks the smallest that fits.</summary>
        Public Property QRCodeVersion As Integer = 0
        Public Property QRCodeForegroundColor As Color = Color.Black
        Public Property QRCodeBackgroundColor As Color = Color.White

        Public Function Encode(content As String) As Bitmap
            Return Encode(content, System.Text.Encoding.UTF8)
        End Function

        Public Function Encode(content As String, encoding As System.Text.Encoding) As Bitmap
            Dim hints As New Dictionary(Of EncodeHintType, Object) From {
                {EncodeHintType.CHARACTER_SET, encoding.WebName},
                {EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.forBits({1, 0, 3, 2}(QRCodeErrorCorrect))},
                {EncodeHintType.MARGIN, 1}}
            If QRCodeVersion > 0 Then hints.Add(EncodeHintType.QR_VERSION, QRCodeVersion)
            Dim m = New MultiFormatWriter().encode(content, BarcodeFormat.QR_CODE, 0, 0, hints)
            Dim s = Math.Max(QRCodeScale, 1)
            Dim bmp As New Bitmap(m.Width * s, m.Height * s)
            Using g = Graphics.FromImage(bmp), br As New SolidBrush(QRCodeForegroundColor)
                g.Clear(QRCodeBackgroundColor)
                For y As Integer = 0 To m.Height - 1
                    For x As Integer = 0 To m.Width - 1
                        If m(x, y) Then g.FillRectangle(br, x * s, y * s, s, s)
                    Next
                Next
            End Using
            Return bmp
        End Function
    End Class

End Namespace
