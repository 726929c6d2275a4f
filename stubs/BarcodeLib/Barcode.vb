' Stand-in for the BarcodeLib barcode library: the members the barcode forms use, drawing the bars
' through ZXing.Net, and Standard 2 of 5 (which ZXing cannot write) itself. The other types ZXing cannot
' write (Code 11, PostNet, Telepen, UPC supplements) throw NotSupportedException.
Imports System.Drawing
Imports ZXing

Namespace BarcodeLib

    Public Enum TYPE
        UNSPECIFIED
        UPCA
        UPCE
        UPC_SUPPLEMENTAL_2DIGIT
        UPC_SUPPLEMENTAL_5DIGIT
        EAN13
        EAN8
        Interleaved2of5
        Standard2of5
        Industrial2of5
        CODE39
        CODE39Extended
        Codabar
        PostNet
        BOOKLAND
        ISBN
        JAN13
        MSI_Mod10
        MSI_2Mod10
        MSI_Mod11
        MSI_Mod11_Mod10
        Modified_Plessey
        CODE11
        USD8
        UCC12
        UCC13
        LOGMARS
        CODE128
        CODE128A
        CODE128B
        CODE128C
        ITF14
        CODE93
        TELEPEN
        FIM
        PHARMACODE
    End Enum

    Public Enum AlignmentPositions
        CENTER
        LEFT
        RIGHT
    End Enum

    Public Enum LabelPositions
        TOPLEFT
        TOPCENTER
        TOPRIGHT
        BOTTOMLEFT
        BOTTOMCENTER
        BOTTOMRIGHT
    End Enum

    Public Class Barcode
        Public Property IncludeLabel As Boolean
        Public Property Alignment As AlignmentPositions = AlignmentPositions.CENTER
        Public Property LabelPosition As LabelPositions = LabelPositions.BOTTOMCENTER
        Public Property RotateFlipType As RotateFlipType = RotateFlipType.RotateNoneFlipNone
        Public Property LabelFont As New Font("Arial", 9, FontStyle.Bold)
        ''' <summary>Text printed as the label in place of the encoded data, when set.</summary>
        Public Property Txtbelow As String = ""
        ''' <summary>The bars of the last code, as "1" (bar) and "0" (space).</summary>
        Public ReadOnly Property EncodedValue As String = ""
        ''' <summary>Milliseconds the last Encode took.</summary>
        Public ReadOnly Property EncodingTime As Double

        Private Shared Function Format(t As TYPE) As BarcodeFormat
            Select Case t
                Case TYPE.UPCA, TYPE.UCC12 : Return BarcodeFormat.UPC_A
                Case TYPE.UPCE : Return BarcodeFormat.UPC_E
                Case TYPE.EAN13, TYPE.JAN13, TYPE.BOOKLAND, TYPE.ISBN, TYPE.UCC13 : Return BarcodeFormat.EAN_13
                Case TYPE.EAN8 : Return BarcodeFormat.EAN_8
                Case TYPE.Interleaved2of5, TYPE.ITF14 : Return BarcodeFormat.ITF
                Case TYPE.CODE39, TYPE.CODE39Extended, TYPE.LOGMARS : Return BarcodeFormat.CODE_39
                Case TYPE.Codabar : Return BarcodeFormat.CODABAR
                ' The four MSI kinds map to one ZXing format with nothing else passed, so they
                ' give the same bars here, where BarcodeLib appends the check digits each kind
                ' names.
                Case TYPE.MSI_Mod10, TYPE.MSI_2Mod10, TYPE.MSI_Mod11, TYPE.MSI_Mod11_Mod10 : Return BarcodeFormat.MSI
                Case TYPE.Modified_Plessey : Return BarcodeFormat.PLESSEY
                ' CODE128A, B and C all map to one format, so the character subset is not forced
                ' here as it is in BarcodeLib.
                Case TYPE.CODE128, TYPE.CODE128A, TYPE.CODE128B, TYPE.CODE128C : Return BarcodeFormat.CODE_128
                Case TYPE.CODE93 : Return BarcodeFormat.CODE_93
                ' USD8, FIM, PHARMACODE and UNSPECIFIED also land here and throw; BarcodeLib draws
                ' the first three.
                Case Else : Throw New NotSupportedException("Barcode type " & t.ToString() & " is not supported.")
            End Select
        End Function

        ''' <summary>
        ''' Standard (industrial) 2 of 5, digits only: each digit is five bars, two of them wide (three
        ''' modules), with a narrow space after each bar; start wide-wide-narrow, stop wide-narrow-wide.
        ''' </summary>
        Private Shared Function Standard2of5(Data As String) As Boolean()
            If Data = "" OrElse Data.Any(Function(c) c < "0"c OrElse c > "9"c) Then Throw New ArgumentException("Standard 2 of 5 encodes digits only.")
            Dim digits = {"nnwwn", "wnnnw", "nwnnw", "wwnnn", "nnwnw", "wnwnn", "nwwnn", "nnnww", "wnnwn", "nwnwn"}
            Dim row As New List(Of Boolean)
            For Each bar In "wwn" & String.Concat(Data.Select(Function(c) digits(AscW(c) - AscW("0"c)))) & "wnw"
                row.AddRange(Enumerable.Repeat(True, If(bar = "w"c, 3, 1)))
                row.Add(False)
            Next
            row.RemoveAt(row.Count - 1)
            Return row.ToArray()
        End Function

        Public Function Encode(iType As TYPE, StringToEncode As String, ForeColor As Color, BackColor As Color, Width As Integer, Height As Integer) As Image
            Dim sw = Stopwatch.StartNew()
            Dim bars As Boolean() = If(iType = TYPE.Standard2of5, Standard2of5(StringToEncode), Nothing)
            If bars Is Nothing Then
                Dim m = New MultiFormatWriter().encode(StringToEncode, Format(iType), 0, 0)
                bars = Enumerable.Range(0, m.Width).Select(Function(x) m(x, m.Height \ 2)).ToArray()
            End If
            _EncodedValue = String.Concat(bars.Select(Function(bar) If(bar, "1"c, "0"c)))

            Dim label As String = If(String.IsNullOrEmpty(Txtbelow), StringToEncode, Txtbelow)
            Dim bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
            Using g = Graphics.FromImage(bmp)
                g.Clear(BackColor)
                Dim labelH As Integer = 0
                If IncludeLabel Then labelH = CInt(Math.Ceiling(g.MeasureString(label, LabelFont).Height))
                Dim top As Boolean = LabelPosition <= LabelPositions.TOPRIGHT
                Dim barsH = Math.Max(Height - labelH, 1)
                Dim module1 = Math.Max(Width \ Math.Max(bars.Length, 1), 1)
                Dim barsW = module1 * bars.Length
                Dim left = If(Alignment = AlignmentPositions.LEFT, 0, If(Alignment = AlignmentPositions.RIGHT, Width - barsW, (Width - barsW) \ 2))
                Using br As New SolidBrush(ForeColor)
                    For x As Integer = 0 To bars.Length - 1
                        If bars(x) Then g.FillRectangle(br, left + x * module1, If(top, labelH, 0), module1, barsH)
                    Next
                    If IncludeLabel Then
                        Dim sf As New StringFormat With {.Alignment = If(LabelPosition = LabelPositions.TOPLEFT OrElse LabelPosition = LabelPositions.BOTTOMLEFT, StringAlignment.Near,
                            If(LabelPosition = LabelPositions.TOPRIGHT OrElse LabelPosition = LabelPositions.BOTTOMRIGHT, StringAlignment.Far, StringAlignment.Center))}
                        g.DrawString(label, LabelFont, br, New RectangleF(0, If(top, 0, barsH), Width, labelH), sf)
                    End If
                End Using
            End Using
            bmp.RotateFlip(RotateFlipType)
            _EncodingTime = sw.Elapsed.TotalMilliseconds
            Return bmp
        End Function
    End Class

End Namespace
