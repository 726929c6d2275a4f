<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDeleteItemCashier
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtPassword = New System.Windows.Forms.TextBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.Label1.Name = "Label1"
        Me.TxtPassword.Name = "TxtPassword"
        Me.BtnOk.Name = "BtnOk"
        Me.Label1.SetBounds(12, 15, 90, 20)
        Me.Label1.Text = "Password"
        Me.TxtPassword.SetBounds(105, 12, 150, 24)
        Me.TxtPassword.UseSystemPasswordChar = True
        Me.BtnOk.SetBounds(105, 45, 150, 28)
        Me.BtnOk.Text = "OK"
        Me.ClientSize = New System.Drawing.Size(270, 85)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TxtPassword, Me.BtnOk})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Approval"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
End Class
