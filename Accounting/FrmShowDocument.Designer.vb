<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShowDocument
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.DGVINVOICE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Name = "FrmShowDocument"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Protected Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
End Class
