<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDeleteMulteItems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDeleteMulteItems))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.SR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groups = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Units = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityAv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteItems = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BtnSelectAll = New System.Windows.Forms.Button()
        Me.BtnUnselected = New System.Windows.Forms.Button()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.backgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lblTotalRows = New System.Windows.Forms.Label()
        Me.LBLCOUNT = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbGroups = New System.Windows.Forms.ComboBox()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbStats = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbQtyOpenBalance = New System.Windows.Forms.ComboBox()
        Me.CmbQtyActuelBalance = New System.Windows.Forms.ComboBox()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.CmbItemName = New System.Windows.Forms.TextBox()
        Me.CmbItemFromNo = New System.Windows.Forms.TextBox()
        Me.CmbItemToNo = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SR, Me.ItemID, Me.ItemName, Me.Groups, Me.Units, Me.QuantityAv, Me.DeleteItems})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVINVOICE.RowHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGVINVOICE.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'SR
        '
        Me.SR.DataPropertyName = "SR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        Me.SR.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.SR, "SR")
        Me.SR.Name = "SR"
        Me.SR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Navy
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Navy
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Groups
        '
        Me.Groups.DataPropertyName = "Groups"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Maroon
        Me.Groups.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Groups, "Groups")
        Me.Groups.Name = "Groups"
        Me.Groups.ReadOnly = True
        Me.Groups.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Groups.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Units
        '
        Me.Units.DataPropertyName = "Units"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Units.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.Units, "Units")
        Me.Units.Name = "Units"
        Me.Units.ReadOnly = True
        Me.Units.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityAv
        '
        Me.QuantityAv.DataPropertyName = "QuantityAv"
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        Me.QuantityAv.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.QuantityAv, "QuantityAv")
        Me.QuantityAv.Name = "QuantityAv"
        Me.QuantityAv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DeleteItems
        '
        Me.DeleteItems.DataPropertyName = "DeleteItems"
        resources.ApplyResources(Me.DeleteItems, "DeleteItems")
        Me.DeleteItems.Name = "DeleteItems"
        '
        'BtnSelectAll
        '
        resources.ApplyResources(Me.BtnSelectAll, "BtnSelectAll")
        Me.BtnSelectAll.BackColor = System.Drawing.Color.Transparent
        Me.BtnSelectAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSelectAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnSelectAll.Name = "BtnSelectAll"
        Me.BtnSelectAll.UseVisualStyleBackColor = False
        '
        'BtnUnselected
        '
        resources.ApplyResources(Me.BtnUnselected, "BtnUnselected")
        Me.BtnUnselected.BackColor = System.Drawing.Color.Transparent
        Me.BtnUnselected.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUnselected.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnUnselected.Name = "BtnUnselected"
        Me.BtnUnselected.UseVisualStyleBackColor = False
        '
        'progressBar1
        '
        resources.ApplyResources(Me.progressBar1, "progressBar1")
        Me.progressBar1.Name = "progressBar1"
        '
        'backgroundWorker1
        '
        Me.backgroundWorker1.WorkerReportsProgress = True
        Me.backgroundWorker1.WorkerSupportsCancellation = True
        '
        'lblTotalRows
        '
        resources.ApplyResources(Me.lblTotalRows, "lblTotalRows")
        Me.lblTotalRows.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalRows.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalRows.Name = "lblTotalRows"
        '
        'LBLCOUNT
        '
        resources.ApplyResources(Me.LBLCOUNT, "LBLCOUNT")
        Me.LBLCOUNT.BackColor = System.Drawing.Color.Transparent
        Me.LBLCOUNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LBLCOUNT.Name = "LBLCOUNT"
        Me.LBLCOUNT.Tag = ""
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        Me.Label3.Tag = ""
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = ""
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = ""
        '
        'CmbGroups
        '
        resources.ApplyResources(Me.CmbGroups, "CmbGroups")
        Me.CmbGroups.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGroups.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGroups.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGroups.DropDownWidth = 149
        Me.CmbGroups.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbGroups.FormattingEnabled = True
        Me.CmbGroups.Items.AddRange(New Object() {resources.GetString("CmbGroups.Items"), resources.GetString("CmbGroups.Items1"), resources.GetString("CmbGroups.Items2")})
        Me.CmbGroups.Name = "CmbGroups"
        '
        'CmbCompany
        '
        resources.ApplyResources(Me.CmbCompany, "CmbCompany")
        Me.CmbCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCompany.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Name = "CmbCompany"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Name = "Label8"
        Me.Label8.Tag = ""
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.LightGray
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Name = "Label20"
        '
        'CmbStats
        '
        resources.ApplyResources(Me.CmbStats, "CmbStats")
        Me.CmbStats.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbStats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStats.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbStats.FormattingEnabled = True
        Me.CmbStats.Items.AddRange(New Object() {resources.GetString("CmbStats.Items"), resources.GetString("CmbStats.Items1"), resources.GetString("CmbStats.Items2")})
        Me.CmbStats.Name = "CmbStats"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.LightGray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Name = "Label6"
        Me.Label6.Tag = ""
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.LightGray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Name = "Label7"
        Me.Label7.Tag = ""
        '
        'CmbQtyOpenBalance
        '
        resources.ApplyResources(Me.CmbQtyOpenBalance, "CmbQtyOpenBalance")
        Me.CmbQtyOpenBalance.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbQtyOpenBalance.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbQtyOpenBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbQtyOpenBalance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbQtyOpenBalance.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbQtyOpenBalance.FormattingEnabled = True
        Me.CmbQtyOpenBalance.Items.AddRange(New Object() {resources.GetString("CmbQtyOpenBalance.Items"), resources.GetString("CmbQtyOpenBalance.Items1"), resources.GetString("CmbQtyOpenBalance.Items2"), resources.GetString("CmbQtyOpenBalance.Items3")})
        Me.CmbQtyOpenBalance.Name = "CmbQtyOpenBalance"
        '
        'CmbQtyActuelBalance
        '
        resources.ApplyResources(Me.CmbQtyActuelBalance, "CmbQtyActuelBalance")
        Me.CmbQtyActuelBalance.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbQtyActuelBalance.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbQtyActuelBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbQtyActuelBalance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbQtyActuelBalance.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbQtyActuelBalance.FormattingEnabled = True
        Me.CmbQtyActuelBalance.Items.AddRange(New Object() {resources.GetString("CmbQtyActuelBalance.Items"), resources.GetString("CmbQtyActuelBalance.Items1"), resources.GetString("CmbQtyActuelBalance.Items2"), resources.GetString("CmbQtyActuelBalance.Items3")})
        Me.CmbQtyActuelBalance.Name = "CmbQtyActuelBalance"
        '
        'CmbType
        '
        resources.ApplyResources(Me.CmbType, "CmbType")
        Me.CmbType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {resources.GetString("CmbType.Items"), resources.GetString("CmbType.Items1"), resources.GetString("CmbType.Items2"), resources.GetString("CmbType.Items3"), resources.GetString("CmbType.Items4"), resources.GetString("CmbType.Items5"), resources.GetString("CmbType.Items6")})
        Me.CmbType.Name = "CmbType"
        '
        'CmbItemName
        '
        resources.ApplyResources(Me.CmbItemName, "CmbItemName")
        Me.CmbItemName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CmbItemName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CmbItemName.ForeColor = System.Drawing.Color.Maroon
        Me.CmbItemName.Name = "CmbItemName"
        '
        'CmbItemFromNo
        '
        resources.ApplyResources(Me.CmbItemFromNo, "CmbItemFromNo")
        Me.CmbItemFromNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemFromNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CmbItemFromNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbItemFromNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CmbItemFromNo.ForeColor = System.Drawing.Color.Navy
        Me.CmbItemFromNo.Name = "CmbItemFromNo"
        '
        'CmbItemToNo
        '
        resources.ApplyResources(Me.CmbItemToNo, "CmbItemToNo")
        Me.CmbItemToNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemToNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CmbItemToNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbItemToNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CmbItemToNo.ForeColor = System.Drawing.Color.Navy
        Me.CmbItemToNo.Name = "CmbItemToNo"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "SR"
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ItemID"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ItemName"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Groups"
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Maroon
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Units"
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "QuantityAv"
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        'BtnShow
        '
        resources.ApplyResources(Me.BtnShow, "BtnShow")
        Me.BtnShow.BackColor = System.Drawing.Color.Transparent
        Me.BtnShow.ForeColor = System.Drawing.Color.Black
        Me.BtnShow.Image = My.Resources.Resources.lens_32x32
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.UseVisualStyleBackColor = False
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
        'FrmDeleteMulteItems
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CmbItemToNo)
        Me.Controls.Add(Me.CmbItemFromNo)
        Me.Controls.Add(Me.CmbItemName)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.CmbQtyActuelBalance)
        Me.Controls.Add(Me.CmbQtyOpenBalance)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbStats)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbGroups)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTotalRows)
        Me.Controls.Add(Me.LBLCOUNT)
        Me.Controls.Add(Me.BtnSelectAll)
        Me.Controls.Add(Me.BtnUnselected)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.progressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmDeleteMulteItems"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnSelectAll As System.Windows.Forms.Button
    Friend WithEvents BtnUnselected As System.Windows.Forms.Button
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents lblTotalRows As System.Windows.Forms.Label
    Friend WithEvents LBLCOUNT As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbStats As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbQtyOpenBalance As System.Windows.Forms.ComboBox
    Friend WithEvents CmbQtyActuelBalance As System.Windows.Forms.ComboBox
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents SR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Groups As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Units As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityAv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteItems As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CmbItemName As System.Windows.Forms.TextBox
    Friend WithEvents CmbItemFromNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbItemToNo As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
