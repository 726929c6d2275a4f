<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTreeAccount
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.TreeViewAccount = New System.Windows.Forms.TreeView()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.TreeViewAccount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewAccount.HideSelection = False
        Me.TreeViewAccount.Name = "TreeViewAccount"
        Me.BtnOK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(400, 32)
        Me.BtnOK.Text = "OK"
        Me.ClientSize = New System.Drawing.Size(400, 500)
        Me.Controls.Add(Me.TreeViewAccount)
        Me.Controls.Add(Me.BtnOK)
        Me.Name = "FrmTreeAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents TreeViewAccount As System.Windows.Forms.TreeView
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
