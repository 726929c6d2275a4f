''' <summary>
''' Shown while a long job runs.
''' </summary>
Public Class FrmPleaseWait
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedSingle
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(260, 70)
        Controls.Add(New Label With {.Text = "Please wait...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub

    ''' <summary>
    ''' Refresh paints the label as soon as the form first appears, so the text shows even if the
    ''' caller's long job starts at once.
    ''' </summary>
    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        Refresh()
    End Sub
End Class
