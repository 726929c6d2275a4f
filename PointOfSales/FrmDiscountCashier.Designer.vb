<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDiscountCashier
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtDiscount = New System.Windows.Forms.TextBox
        Me.TxtPassword = New System.Windows.Forms.TextBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.Label1.Name = "Label1"
        Me.Label2.Name = "Label2"
        Me.TxtDiscount.Name = "TxtDiscount"
        Me.TxtPassword.Name = "TxtPassword"
        Me.BtnOk.Name = "BtnOk"
        Me.Label1.SetBounds(12, 15, 90, 20)
        Me.Label1.Text = "Discount %"
        Me.Label2.SetBounds(12, 45, 90, 20)
        Me.Label2.Text = "Password"
        Me.TxtDiscount.SetBounds(105, 12, 150, 24)
        Me.TxtPassword.SetBounds(105, 42, 150, 24)
        Me.TxtPassword.UseSystemPasswordChar = True
        Me.BtnOk.SetBounds(105, 75, 150, 28)
        Me.BtnOk.Text = "OK"
        Me.ClientSize = New System.Drawing.Size(270, 115)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.TxtDiscount, Me.TxtPassword, Me.BtnOk})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Discount"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
End Class
