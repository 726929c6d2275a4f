<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmItemAlternative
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmItemAlternative))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbItemName = New System.Windows.Forms.ComboBox()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.CmbItemNo = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TxtNotesA = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbItemsMainNo = New System.Windows.Forms.ComboBox()
        Me.CmbItemMainName = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmbGruopName = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnExport = New System.Windows.Forms.Button()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbItemNameD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlterNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbItemName
        '
        resources.ApplyResources(Me.CmbItemName, "CmbItemName")
        Me.CmbItemName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbItemName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemName.BackColor = System.Drawing.Color.White
        Me.CmbItemName.FormattingEnabled = True
        Me.CmbItemName.Name = "CmbItemName"
        Me.ToolTip1.SetToolTip(Me.CmbItemName, resources.GetString("CmbItemName.ToolTip"))
        '
        'DGVINVOICE
        '
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AllowUserToResizeColumns = False
        Me.DGVINVOICE.AllowUserToResizeRows = False
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.ColumnHeadersVisible = False
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.S, Me.ItemID, Me.CmbItemNameD, Me.AlterNotes, Me.Delete})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 30
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ToolTip1.SetToolTip(Me.DGVINVOICE, resources.GetString("DGVINVOICE.ToolTip"))
        '
        'CmbItemNo
        '
        resources.ApplyResources(Me.CmbItemNo, "CmbItemNo")
        Me.CmbItemNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbItemNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemNo.BackColor = System.Drawing.Color.White
        Me.CmbItemNo.FormattingEnabled = True
        Me.CmbItemNo.Name = "CmbItemNo"
        Me.ToolTip1.SetToolTip(Me.CmbItemNo, resources.GetString("CmbItemNo.ToolTip"))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DGVINVOICE)
        Me.Panel2.Controls.Add(Me.TxtNotesA)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.CmbItemNo)
        Me.Panel2.Controls.Add(Me.CmbItemName)
        Me.Panel2.Controls.Add(Me.BtnAddItem)
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'TxtNotesA
        '
        resources.ApplyResources(Me.TxtNotesA, "TxtNotesA")
        Me.TxtNotesA.BackColor = System.Drawing.Color.White
        Me.TxtNotesA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNotesA.ForeColor = System.Drawing.Color.Black
        Me.TxtNotesA.Name = "TxtNotesA"
        Me.ToolTip1.SetToolTip(Me.TxtNotesA, resources.GetString("TxtNotesA.ToolTip"))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'BtnAddItem
        '
        resources.ApplyResources(Me.BtnAddItem, "BtnAddItem")
        Me.BtnAddItem.BackColor = System.Drawing.Color.White
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Black
        Me.BtnAddItem.Image = My.Resources.Resources.down_32
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.ToolTip1.SetToolTip(Me.BtnAddItem, resources.GetString("BtnAddItem.ToolTip"))
        Me.BtnAddItem.UseVisualStyleBackColor = False
        '
        'CmbItemsMainNo
        '
        resources.ApplyResources(Me.CmbItemsMainNo, "CmbItemsMainNo")
        Me.CmbItemsMainNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbItemsMainNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemsMainNo.BackColor = System.Drawing.SystemColors.Control
        Me.CmbItemsMainNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemsMainNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbItemsMainNo.FormattingEnabled = True
        Me.CmbItemsMainNo.Name = "CmbItemsMainNo"
        Me.ToolTip1.SetToolTip(Me.CmbItemsMainNo, resources.GetString("CmbItemsMainNo.ToolTip"))
        '
        'CmbItemMainName
        '
        resources.ApplyResources(Me.CmbItemMainName, "CmbItemMainName")
        Me.CmbItemMainName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbItemMainName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemMainName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbItemMainName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemMainName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbItemMainName.FormattingEnabled = True
        Me.CmbItemMainName.Name = "CmbItemMainName"
        Me.ToolTip1.SetToolTip(Me.CmbItemMainName, resources.GetString("CmbItemMainName.ToolTip"))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'CmbGruopName
        '
        resources.ApplyResources(Me.CmbGruopName, "CmbGruopName")
        Me.CmbGruopName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbGruopName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGruopName.FormattingEnabled = True
        Me.CmbGruopName.Name = "CmbGruopName"
        Me.ToolTip1.SetToolTip(Me.CmbGruopName, resources.GetString("CmbGruopName.ToolTip"))
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Name = "Panel3"
        Me.ToolTip1.SetToolTip(Me.Panel3, resources.GetString("Panel3.ToolTip"))
        '
        'BtnExport
        '
        resources.ApplyResources(Me.BtnExport, "BtnExport")
        Me.BtnExport.BackColor = System.Drawing.Color.Transparent
        Me.BtnExport.ForeColor = System.Drawing.Color.Black
        Me.BtnExport.Image = My.Resources.Resources.Backup_restore_icon
        Me.BtnExport.Name = "BtnExport"
        Me.ToolTip1.SetToolTip(Me.BtnExport, resources.GetString("BtnExport.ToolTip"))
        Me.BtnExport.UseVisualStyleBackColor = False
        '
        'BtnUndo
        '
        resources.ApplyResources(Me.BtnUndo, "BtnUndo")
        Me.BtnUndo.BackColor = System.Drawing.Color.Transparent
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = My.Resources.Resources.undo_32x32
        Me.BtnUndo.Name = "BtnUndo"
        Me.ToolTip1.SetToolTip(Me.BtnUndo, resources.GetString("BtnUndo.ToolTip"))
        Me.BtnUndo.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.ToolTip1.SetToolTip(Me.BtnExit, resources.GetString("BtnExit.ToolTip"))
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        resources.ApplyResources(Me.BtnDelete, "BtnDelete")
        Me.BtnDelete.BackColor = System.Drawing.Color.Transparent
        Me.BtnDelete.ForeColor = System.Drawing.Color.Black
        Me.BtnDelete.Image = My.Resources.Resources.delete_32x32
        Me.BtnDelete.Name = "BtnDelete"
        Me.ToolTip1.SetToolTip(Me.BtnDelete, resources.GetString("BtnDelete.ToolTip"))
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        resources.ApplyResources(Me.BtnEdit, "BtnEdit")
        Me.BtnEdit.BackColor = System.Drawing.Color.Transparent
        Me.BtnEdit.ForeColor = System.Drawing.Color.Black
        Me.BtnEdit.Image = My.Resources.Resources.edit_32x32
        Me.BtnEdit.Name = "BtnEdit"
        Me.ToolTip1.SetToolTip(Me.BtnEdit, resources.GetString("BtnEdit.ToolTip"))
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.ToolTip1.SetToolTip(Me.BtnSave, resources.GetString("BtnSave.ToolTip"))
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn2, "DataGridViewImageColumn2")
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        '
        'S
        '
        Me.S.DataPropertyName = "S"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        Me.S.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.ReadOnly = True
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Navy
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbItemNameD
        '
        Me.CmbItemNameD.DataPropertyName = "CmbItemNameD"
        resources.ApplyResources(Me.CmbItemNameD, "CmbItemNameD")
        Me.CmbItemNameD.Name = "CmbItemNameD"
        Me.CmbItemNameD.ReadOnly = True
        Me.CmbItemNameD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CmbItemNameD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AlterNotes
        '
        Me.AlterNotes.DataPropertyName = "AlterNotes"
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AlterNotes.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.AlterNotes, "AlterNotes")
        Me.AlterNotes.Name = "AlterNotes"
        Me.AlterNotes.ReadOnly = True
        Me.AlterNotes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Delete
        '
        Me.Delete.DataPropertyName = "Delete"
        resources.ApplyResources(Me.Delete, "Delete")
        Me.Delete.Image = My.Resources.Resources.error_32x32
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
        '
        'FrmItemAlternative
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.CmbGruopName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbItemMainName)
        Me.Controls.Add(Me.CmbItemsMainNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnExport)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmItemAlternative"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents CmbItemName As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents BtnExport As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents CmbItemNo As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbItemsMainNo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbItemMainName As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbGruopName As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TxtNotesA As System.Windows.Forms.TextBox
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlterNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
End Class
