<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCitys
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
        Me.CmbCountry = New System.Windows.Forms.ComboBox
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
        'CmbCountry
        '
        Me.CmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCountry.Location = New System.Drawing.Point(12, 12)
        Me.CmbCountry.Name = "CmbCountry"
        Me.CmbCountry.Size = New System.Drawing.Size(280, 21)
        Me.CmbCountry.TabIndex = 0
        '
        'LblNameArb
        '
        Me.LblNameArb.Location = New System.Drawing.Point(300, 42)
        Me.LblNameArb.Name = "LblNameArb"
        Me.LblNameArb.Size = New System.Drawing.Size(110, 20)
        Me.LblNameArb.TabIndex = 1
        Me.LblNameArb.Text = "الاسم عربي"
        '
        'TxtNameArb
        '
        Me.TxtNameArb.Location = New System.Drawing.Point(12, 39)
        Me.TxtNameArb.Name = "TxtNameArb"
        Me.TxtNameArb.Size = New System.Drawing.Size(280, 20)
        Me.TxtNameArb.TabIndex = 2
        '
        'LblNameEng
        '
        Me.LblNameEng.Location = New System.Drawing.Point(300, 68)
        Me.LblNameEng.Name = "LblNameEng"
        Me.LblNameEng.Size = New System.Drawing.Size(110, 20)
        Me.LblNameEng.TabIndex = 3
        Me.LblNameEng.Text = "الاسم انجليزي"
        '
        'TxtNameEng
        '
        Me.TxtNameEng.Location = New System.Drawing.Point(12, 65)
        Me.TxtNameEng.Name = "TxtNameEng"
        Me.TxtNameEng.Size = New System.Drawing.Size(280, 20)
        Me.TxtNameEng.TabIndex = 4
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(12, 91)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(90, 26)
        Me.BtnAdd.TabIndex = 5
        Me.BtnAdd.Text = "إضافة"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV.Location = New System.Drawing.Point(12, 123)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(400, 260)
        Me.DGV.TabIndex = 6
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(12, 391)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(90, 28)
        Me.BtnOk.TabIndex = 7
        Me.BtnOk.Text = "OK"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(108, 391)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.Text = "Exit"
        '
        'FrmCitys
        '
        Me.ClientSize = New System.Drawing.Size(424, 429)
        Me.Controls.Add(Me.CmbCountry)
        Me.Controls.Add(Me.LblNameArb)
        Me.Controls.Add(Me.TxtNameArb)
        Me.Controls.Add(Me.LblNameEng)
        Me.Controls.Add(Me.TxtNameEng)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "FrmCitys"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "المدن"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents LblNameArb As System.Windows.Forms.Label
    Friend WithEvents TxtNameArb As System.Windows.Forms.TextBox
    Friend WithEvents LblNameEng As System.Windows.Forms.Label
    Friend WithEvents TxtNameEng As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
