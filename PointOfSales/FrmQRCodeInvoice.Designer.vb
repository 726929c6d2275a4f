<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmQRCodeInvoice
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.PicQr = New System.Windows.Forms.PictureBox
        Me.PicQr.Name = "PicQr"
        Me.PicQr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicQr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ClientSize = New System.Drawing.Size(300, 300)
        Me.Controls.Add(Me.PicQr)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QR"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents PicQr As System.Windows.Forms.PictureBox
End Class
