<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddQuantity
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.LblTitle.Name = "LblTitle"
        Me.TxtQty.Name = "TxtQty"
        Me.BtnOk.Name = "BtnOk"
        Me.LblTitle.SetBounds(12, 15, 90, 20)
        Me.TxtQty.SetBounds(105, 12, 120, 24)
        Me.BtnOk.SetBounds(105, 45, 120, 28)
        Me.BtnOk.Text = "OK"
        Me.ClientSize = New System.Drawing.Size(240, 85)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblTitle, Me.TxtQty, Me.BtnOk})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quantity"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
End Class
