<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmStockDocumentsList
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.CmbTypeEdit = New System.Windows.Forms.ComboBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        Me.SuspendLayout()
        Me.PnlTop.Controls.Add(Me.CmbTypeEdit)
        Me.PnlTop.Controls.Add(Me.BtnShow)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(700, 40)
        Me.CmbTypeEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeEdit.Location = New System.Drawing.Point(10, 9)
        Me.CmbTypeEdit.Name = "CmbTypeEdit"
        Me.CmbTypeEdit.Size = New System.Drawing.Size(200, 21)
        Me.BtnShow.Location = New System.Drawing.Point(220, 8)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(90, 24)
        Me.BtnShow.Text = "Show"
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVINVOICE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.PnlTop)
        Me.Name = "FrmStockDocumentsList"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents PnlTop As System.Windows.Forms.Panel
    Friend WithEvents CmbTypeEdit As System.Windows.Forms.ComboBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
End Class
