<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTreeAccountCopyBranch
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.CmbBranchName = New System.Windows.Forms.ComboBox()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.CmbBranchName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBranchName.Location = New System.Drawing.Point(12, 12)
        Me.CmbBranchName.Name = "CmbBranchName"
        Me.CmbBranchName.Size = New System.Drawing.Size(260, 24)
        Me.BtnCopy.Location = New System.Drawing.Point(12, 48)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(260, 32)
        Me.BtnCopy.Text = "Copy"
        Me.ClientSize = New System.Drawing.Size(284, 92)
        Me.Controls.Add(Me.CmbBranchName)
        Me.Controls.Add(Me.BtnCopy)
        Me.Name = "FrmTreeAccountCopyBranch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents CmbBranchName As System.Windows.Forms.ComboBox
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
End Class
