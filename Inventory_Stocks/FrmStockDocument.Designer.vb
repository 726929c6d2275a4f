<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmStockDocument
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblDoc = New System.Windows.Forms.Label()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblDoc.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblDoc.Name = "LblDoc"
        Me.LblDoc.Size = New System.Drawing.Size(700, 60)
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.LblDoc)
        Me.Name = "FrmStockDocument"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents LblDoc As System.Windows.Forms.Label
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
End Class
