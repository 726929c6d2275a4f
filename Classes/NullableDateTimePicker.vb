Imports System.ComponentModel
Imports System.Globalization
''' <summary>
''' A date picker that may be empty: Value is Nothing and Text is the blank mask ("    /  /  ") then;
''' otherwise Text is the date as yyyy/MM/dd (the time as HH:mm for the time pickers 3 to 5).
''' Delete or Backspace empties it.
''' </summary>
Public Class NullableDateTimePicker
    Inherits UserControl
    ''' <summary>
    ''' A CustomFormat of one space makes the inner picker look blank. The Value setter switches it
    ''' to Mask once a date is present.
    ''' </summary>
    Private WithEvents Dtp As New DateTimePicker With {.Dock = DockStyle.Fill, .Format = DateTimePickerFormat.Custom, .CustomFormat = " "}
    ''' <summary>
    ''' Nothing means empty. The inner picker always holds some date, so this field is the real
    ''' value.
    ''' </summary>
    Private mValue As Date?
    Protected Mask As String = "yyyy/MM/dd"
    ''' <summary>
    ''' True while Value pushes a date into Dtp, so Dtp_ValueChanged does not feed it straight back
    ''' into Value.
    ''' </summary>
    Private Setting As Boolean

    Public Sub New()
        Controls.Add(Dtp)
        Height = Dtp.PreferredHeight
    End Sub

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Value As Date?
        Get
            Return mValue
        End Get
        Set(ByVal v As Date?)
            ' Date masks drop the time part, while the HH:mm pickers keep the full date and time.
            ' An empty value leaves Dtp.Value unchanged and only blanks the display.
            mValue = If(v.HasValue AndAlso Mask <> "HH:mm", v.Value.Date, v)
            Setting = True
            If v.HasValue Then Dtp.Value = v.Value
            Dtp.CustomFormat = If(v.HasValue, Mask, " ")
            Setting = False
            ' Raised on every assignment, even when the value did not change.
            OnTextChanged(EventArgs.Empty)
        End Set
    End Property

    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            ' Each word character of Mask becomes a space: yyyy/MM/dd gives four spaces, slash,
            ' two spaces, slash, two spaces, and HH:mm gives two spaces, colon, two spaces.
            Return If(mValue.HasValue, mValue.Value.ToString(Mask, CultureInfo.InvariantCulture), System.Text.RegularExpressions.Regex.Replace(Mask, "\w", " "))
        End Get
        Set(ByVal v As String)
            Dim D As Date
            ' Exact invariant formats are tried first, then a culture-dependent parse. Text that
            ' matches neither, including an empty string, empties the control.
            If Date.TryParseExact(v, {"yyyy/MM/dd", "yyyy-MM-dd", "yyyy/M/d", "yyyy/MM/dd HH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, D) OrElse Date.TryParse(v, D) Then
                Value = D
            Else
                Value = Nothing
            End If
        End Set
    End Property

    Private Sub Dtp_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Dtp.ValueChanged
        If Not Setting Then Value = Dtp.Value
    End Sub

    Private Sub Dtp_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Dtp.KeyDown
        ' The value is emptied before the key is passed on, so KeyDown handlers on this control
        ' already see Nothing.
        If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then Value = Nothing
        OnKeyDown(e)
    End Sub

    Private Sub Dtp_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Dtp.KeyUp
        OnKeyUp(e)
    End Sub

    Private Sub Dtp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Dtp.Click
        OnClick(e)
    End Sub

    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        ' Transparent or partly transparent colours are not passed to the inner picker.
        If BackColor.A = 255 Then Dtp.BackColor = BackColor
    End Sub
End Class

Public Class NullableDateTimePicker1
    Inherits NullableDateTimePicker
End Class

Public Class NullableDateTimePicker2
    Inherits NullableDateTimePicker
End Class

Public Class NullableDateTimePicker3
    Inherits NullableDateTimePicker
    Public Sub New()
        ' Mask is set before any Value, so this picker keeps the time and its empty text is the
        ' HH:mm blank mask.
        Mask = "HH:mm"
    End Sub
End Class

Public Class NullableDateTimePicker4
    Inherits NullableDateTimePicker
    Public Sub New()
        Mask = "HH:mm"
    End Sub
End Class

Public Class NullableDateTimePicker5
    Inherits NullableDateTimePicker
    Public Sub New()
        Mask = "HH:mm"
    End Sub
End Class
