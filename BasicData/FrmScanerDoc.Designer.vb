<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmScanerDoc
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTitle = New System.Windows.Forms.Label
        Me.TxtTitle = New System.Windows.Forms.TextBox
        Me.LblNotes = New System.Windows.Forms.Label
        Me.TxtNotes = New System.Windows.Forms.TextBox
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.BtnOpen = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.Location = New System.Drawing.Point(400, 15)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(100, 20)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "العنوان"
        '
        'TxtTitle
        '
        Me.TxtTitle.Location = New System.Drawing.Point(12, 12)
        Me.TxtTitle.Name = "TxtTitle"
        Me.TxtTitle.Size = New System.Drawing.Size(380, 20)
        Me.TxtTitle.TabIndex = 1
        '
        'LblNotes
        '
        Me.LblNotes.Location = New System.Drawing.Point(400, 41)
        Me.LblNotes.Name = "LblNotes"
        Me.LblNotes.Size = New System.Drawing.Size(100, 20)
        Me.LblNotes.TabIndex = 2
        Me.LblNotes.Text = "ملاحظات"
        '
        'TxtNotes
        '
        Me.TxtNotes.Location = New System.Drawing.Point(12, 38)
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(380, 20)
        Me.TxtNotes.TabIndex = 3
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(12, 64)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(110, 26)
        Me.BtnAdd.TabIndex = 4
        Me.BtnAdd.Text = "إضافة ملف"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV.Location = New System.Drawing.Point(12, 96)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(490, 260)
        Me.DGV.TabIndex = 5
        '
        'BtnOpen
        '
        Me.BtnOpen.Location = New System.Drawing.Point(12, 364)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(90, 28)
        Me.BtnOpen.TabIndex = 6
        Me.BtnOpen.Text = "فتح"
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(108, 364)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(90, 28)
        Me.BtnDelete.TabIndex = 7
        Me.BtnDelete.Text = "حذف"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(204, 364)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.Text = "Exit"
        '
        'FrmScanerDoc
        '
        Me.ClientSize = New System.Drawing.Size(514, 402)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.TxtTitle)
        Me.Controls.Add(Me.LblNotes)
        Me.Controls.Add(Me.TxtNotes)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnOpen)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "FrmScanerDoc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "أرشيف المستندات"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents TxtTitle As System.Windows.Forms.TextBox
    Friend WithEvents LblNotes As System.Windows.Forms.Label
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOpen As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
