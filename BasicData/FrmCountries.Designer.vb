<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCountries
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
        Me.LblNameArb = New System.Windows.Forms.Label
        Me.TxtNameArb = New System.Windows.Forms.TextBox
        Me.LblNameEng = New System.Windows.Forms.Label
        Me.TxtNameEng = New System.Windows.Forms.TextBox
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNameArb
        '
        Me.LblNameArb.Location = New System.Drawing.Point(300, 15)
        Me.LblNameArb.Name = "LblNameArb"
        Me.LblNameArb.Size = New System.Drawing.Size(110, 20)
        Me.LblNameArb.TabIndex = 0
        Me.LblNameArb.Text = "الاسم عربي"
        '
        'TxtNameArb
        '
        Me.TxtNameArb.Location = New System.Drawing.Point(12, 12)
        Me.TxtNameArb.Name = "TxtNameArb"
        Me.TxtNameArb.Size = New System.Drawing.Size(280, 20)
        Me.TxtNameArb.TabIndex = 1
        '
        'LblNameEng
        '
        Me.LblNameEng.Location = New System.Drawing.Point(300, 41)
        Me.LblNameEng.Name = "LblNameEng"
        Me.LblNameEng.Size = New System.Drawing.Size(110, 20)
        Me.LblNameEng.TabIndex = 2
        Me.LblNameEng.Text = "الاسم انجليزي"
        '
        'TxtNameEng
        '
        Me.TxtNameEng.Location = New System.Drawing.Point(12, 38)
        Me.TxtNameEng.Name = "TxtNameEng"
        Me.TxtNameEng.Size = New System.Drawing.Size(280, 20)
        Me.TxtNameEng.TabIndex = 3
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(12, 64)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(90, 26)
        Me.BtnAdd.TabIndex = 4
        Me.BtnAdd.Text = "إضافة"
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
        Me.DGV.Size = New System.Drawing.Size(400, 260)
        Me.DGV.TabIndex = 5
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(12, 364)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(90, 28)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "OK"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(108, 364)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "Exit"
        '
        'FrmCountries
        '
        Me.ClientSize = New System.Drawing.Size(424, 402)
        Me.Controls.Add(Me.LblNameArb)
        Me.Controls.Add(Me.TxtNameArb)
        Me.Controls.Add(Me.LblNameEng)
        Me.Controls.Add(Me.TxtNameEng)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "FrmCountries"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "الدول"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LblNameArb As System.Windows.Forms.Label
    Friend WithEvents TxtNameArb As System.Windows.Forms.TextBox
    Friend WithEvents LblNameEng As System.Windows.Forms.Label
    Friend WithEvents TxtNameEng As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
