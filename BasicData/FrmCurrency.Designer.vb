<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCurrency
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCurrency))
        Me.LisBSearch = New System.Windows.Forms.ListBox
        Me.TxtCurrNameArb = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCurNo = New System.Windows.Forms.TextBox
        Me.TxtTransferPrice = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmbCurrType = New System.Windows.Forms.ComboBox
        Me.TxtCurrPartArb = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtCurrCodeArb = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtCurrNameEng = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCurrPartEng = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCurrCodeEng = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.BtnUndo = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnNew = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LisBSearch
        '
        resources.ApplyResources(Me.LisBSearch, "LisBSearch")
        Me.LisBSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LisBSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LisBSearch.FormattingEnabled = True
        Me.LisBSearch.Name = "LisBSearch"
        '
        'TxtCurrNameArb
        '
        resources.ApplyResources(Me.TxtCurrNameArb, "TxtCurrNameArb")
        Me.TxtCurrNameArb.BackColor = System.Drawing.Color.White
        Me.TxtCurrNameArb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurrNameArb.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrNameArb.Name = "TxtCurrNameArb"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Name = "Label14"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'TxtCurNo
        '
        resources.ApplyResources(Me.TxtCurNo, "TxtCurNo")
        Me.TxtCurNo.BackColor = System.Drawing.Color.White
        Me.TxtCurNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurNo.ForeColor = System.Drawing.Color.Maroon
        Me.TxtCurNo.Name = "TxtCurNo"
        '
        'TxtTransferPrice
        '
        resources.ApplyResources(Me.TxtTransferPrice, "TxtTransferPrice")
        Me.TxtTransferPrice.BackColor = System.Drawing.Color.White
        Me.TxtTransferPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTransferPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtTransferPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtTransferPrice.Name = "TxtTransferPrice"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Name = "Label11"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'CmbCurrType
        '
        resources.ApplyResources(Me.CmbCurrType, "CmbCurrType")
        Me.CmbCurrType.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCurrType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrType.ForeColor = System.Drawing.Color.Black
        Me.CmbCurrType.FormattingEnabled = True
        Me.CmbCurrType.Items.AddRange(New Object() {resources.GetString("CmbCurrType.Items"), resources.GetString("CmbCurrType.Items1")})
        Me.CmbCurrType.Name = "CmbCurrType"
        '
        'TxtCurrPartArb
        '
        resources.ApplyResources(Me.TxtCurrPartArb, "TxtCurrPartArb")
        Me.TxtCurrPartArb.BackColor = System.Drawing.Color.White
        Me.TxtCurrPartArb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurrPartArb.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrPartArb.Name = "TxtCurrPartArb"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'TxtCurrCodeArb
        '
        resources.ApplyResources(Me.TxtCurrCodeArb, "TxtCurrCodeArb")
        Me.TxtCurrCodeArb.BackColor = System.Drawing.Color.White
        Me.TxtCurrCodeArb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurrCodeArb.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrCodeArb.Name = "TxtCurrCodeArb"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'TxtCurrNameEng
        '
        resources.ApplyResources(Me.TxtCurrNameEng, "TxtCurrNameEng")
        Me.TxtCurrNameEng.BackColor = System.Drawing.Color.White
        Me.TxtCurrNameEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurrNameEng.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrNameEng.Name = "TxtCurrNameEng"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'TxtCurrPartEng
        '
        resources.ApplyResources(Me.TxtCurrPartEng, "TxtCurrPartEng")
        Me.TxtCurrPartEng.BackColor = System.Drawing.Color.White
        Me.TxtCurrPartEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurrPartEng.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrPartEng.Name = "TxtCurrPartEng"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'TxtCurrCodeEng
        '
        resources.ApplyResources(Me.TxtCurrCodeEng, "TxtCurrCodeEng")
        Me.TxtCurrCodeEng.BackColor = System.Drawing.Color.White
        Me.TxtCurrCodeEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurrCodeEng.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrCodeEng.Name = "TxtCurrCodeEng"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Name = "Label7"
        '
        'BtnUndo
        '
        resources.ApplyResources(Me.BtnUndo, "BtnUndo")
        Me.BtnUndo.BackColor = System.Drawing.Color.Transparent
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = My.Resources.Resources.undo_32x32
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        resources.ApplyResources(Me.BtnNew, "BtnNew")
        Me.BtnNew.BackColor = System.Drawing.Color.Transparent
        Me.BtnNew.ForeColor = System.Drawing.Color.Black
        Me.BtnNew.Image = My.Resources.Resources.add_32x32
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        resources.ApplyResources(Me.BtnDelete, "BtnDelete")
        Me.BtnDelete.BackColor = System.Drawing.Color.Transparent
        Me.BtnDelete.ForeColor = System.Drawing.Color.Black
        Me.BtnDelete.Image = My.Resources.Resources.delete_32x32
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        resources.ApplyResources(Me.BtnEdit, "BtnEdit")
        Me.BtnEdit.BackColor = System.Drawing.Color.Transparent
        Me.BtnEdit.ForeColor = System.Drawing.Color.Black
        Me.BtnEdit.Image = My.Resources.Resources.edit_32x32
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'FrmCurrency
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.TxtCurrCodeEng)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtCurrPartEng)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtCurrNameEng)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtCurrCodeArb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCurrPartArb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LisBSearch)
        Me.Controls.Add(Me.CmbCurrType)
        Me.Controls.Add(Me.TxtTransferPrice)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtCurrNameArb)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCurNo)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmCurrency"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LisBSearch As System.Windows.Forms.ListBox
    Friend WithEvents TxtCurrNameArb As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCurNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtTransferPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbCurrType As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCurrPartArb As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCurrCodeArb As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCurrNameEng As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCurrPartEng As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCurrCodeEng As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
