<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCopyItems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCopyItems))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbBranchTo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbWarehouseTo = New System.Windows.Forms.ComboBox()
        Me.BtnRun = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.RbUnitPrice = New System.Windows.Forms.RadioButton()
        Me.RbUnitNotPrice = New System.Windows.Forms.RadioButton()
        Me.DataGridViewU = New System.Windows.Forms.DataGridView()
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Units = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPriceCostOpen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPriceCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPriceAverage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitSalesPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitMinSalesPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitWholePrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitDefaut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColorID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SizeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RbUnitCopyItems = New System.Windows.Forms.RadioButton()
        Me.CmbWarehouseFrom = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbBranchFrom = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ChAddBacthNo = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChUpdatePriceSales = New System.Windows.Forms.CheckBox()
        Me.CmbItemToNo = New System.Windows.Forms.TextBox()
        Me.CmbItemFromNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbItemName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbGroups = New System.Windows.Forms.ComboBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVINVOICE
        '
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.AllowUserToAddRows = false
        Me.DGVINVOICE.AllowUserToDeleteRows = false
        Me.DGVINVOICE.AllowUserToResizeColumns = false
        Me.DGVINVOICE.AllowUserToResizeRows = false
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11,Byte),Integer), CType(CType(67,Byte),Integer), CType(CType(123,Byte),Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 11!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.ItemID, Me.ItemName})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGVINVOICE.EnableHeadersVisualStyles = false
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = true
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVINVOICE.RowHeadersVisible = false
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11,Byte),Integer), CType(CType(67,Byte),Integer), CType(CType(123,Byte),Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        Me.Sr.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Sr, "Sr")
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = true
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = true
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = true
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbBranchTo
        '
        resources.ApplyResources(Me.CmbBranchTo, "CmbBranchTo")
        Me.CmbBranchTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbBranchTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBranchTo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbBranchTo.FormattingEnabled = true
        Me.CmbBranchTo.Name = "CmbBranchTo"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label2.Name = "Label2"
        '
        'CmbWarehouseTo
        '
        resources.ApplyResources(Me.CmbWarehouseTo, "CmbWarehouseTo")
        Me.CmbWarehouseTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbWarehouseTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWarehouseTo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbWarehouseTo.FormattingEnabled = true
        Me.CmbWarehouseTo.Name = "CmbWarehouseTo"
        '
        'BtnRun
        '
        resources.ApplyResources(Me.BtnRun, "BtnRun")
        Me.BtnRun.BackColor = System.Drawing.Color.Transparent
        Me.BtnRun.ForeColor = System.Drawing.Color.Black
        Me.BtnRun.Image = My.Resources.Resources.save_32x32
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.UseVisualStyleBackColor = false
        '
        'BtnExit
        '
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = false
        '
        'RbUnitPrice
        '
        resources.ApplyResources(Me.RbUnitPrice, "RbUnitPrice")
        Me.RbUnitPrice.Checked = true
        Me.RbUnitPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.RbUnitPrice.Name = "RbUnitPrice"
        Me.RbUnitPrice.TabStop = true
        Me.RbUnitPrice.UseVisualStyleBackColor = true
        '
        'RbUnitNotPrice
        '
        resources.ApplyResources(Me.RbUnitNotPrice, "RbUnitNotPrice")
        Me.RbUnitNotPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.RbUnitNotPrice.Name = "RbUnitNotPrice"
        Me.RbUnitNotPrice.UseVisualStyleBackColor = true
        '
        'DataGridViewU
        '
        resources.ApplyResources(Me.DataGridViewU, "DataGridViewU")
        Me.DataGridViewU.AllowUserToAddRows = false
        Me.DataGridViewU.AllowUserToDeleteRows = false
        Me.DataGridViewU.AllowUserToOrderColumns = true
        Me.DataGridViewU.AllowUserToResizeColumns = false
        Me.DataGridViewU.AllowUserToResizeRows = false
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LemonChiffon
        Me.DataGridViewU.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewU.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewU.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridViewU.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(11,Byte),Integer), CType(CType(67,Byte),Integer), CType(CType(123,Byte),Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Times New Roman", 11!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UnitID, Me.ItemID1, Me.Units, Me.Qty, Me.UnitPriceCostOpen, Me.UnitPriceCost, Me.UnitPriceAverage, Me.UnitSalesPrice, Me.UnitMinSalesPrice, Me.UnitWholePrice, Me.UnitBarcode, Me.UnitDefaut, Me.ColorID, Me.SizeID, Me.BatchNo})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Times New Roman", 11!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewU.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewU.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewU.EnableHeadersVisualStyles = false
        Me.DataGridViewU.GridColor = System.Drawing.Color.Gray
        Me.DataGridViewU.MultiSelect = false
        Me.DataGridViewU.Name = "DataGridViewU"
        Me.DataGridViewU.ReadOnly = true
        Me.DataGridViewU.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewU.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewU.RowHeadersVisible = false
        Me.DataGridViewU.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewU.RowTemplate.Height = 35
        Me.DataGridViewU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.UnitID, "UnitID")
        Me.UnitID.Name = "UnitID"
        Me.UnitID.ReadOnly = true
        '
        'ItemID1
        '
        Me.ItemID1.DataPropertyName = "ItemID1"
        resources.ApplyResources(Me.ItemID1, "ItemID1")
        Me.ItemID1.Name = "ItemID1"
        Me.ItemID1.ReadOnly = true
        '
        'Units
        '
        Me.Units.DataPropertyName = "Units"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Navy
        Me.Units.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Units, "Units")
        Me.Units.Name = "Units"
        Me.Units.ReadOnly = true
        '
        'Qty
        '
        Me.Qty.DataPropertyName = "Qty"
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Qty.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Qty, "Qty")
        Me.Qty.Name = "Qty"
        Me.Qty.ReadOnly = true
        '
        'UnitPriceCostOpen
        '
        Me.UnitPriceCostOpen.DataPropertyName = "UnitPriceCostOpen"
        resources.ApplyResources(Me.UnitPriceCostOpen, "UnitPriceCostOpen")
        Me.UnitPriceCostOpen.Name = "UnitPriceCostOpen"
        Me.UnitPriceCostOpen.ReadOnly = true
        Me.UnitPriceCostOpen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitPriceCost
        '
        Me.UnitPriceCost.DataPropertyName = "UnitPriceCost"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.UnitPriceCost.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.UnitPriceCost, "UnitPriceCost")
        Me.UnitPriceCost.Name = "UnitPriceCost"
        Me.UnitPriceCost.ReadOnly = true
        '
        'UnitPriceAverage
        '
        Me.UnitPriceAverage.DataPropertyName = "UnitPriceAverage"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.UnitPriceAverage.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.UnitPriceAverage, "UnitPriceAverage")
        Me.UnitPriceAverage.Name = "UnitPriceAverage"
        Me.UnitPriceAverage.ReadOnly = true
        '
        'UnitSalesPrice
        '
        Me.UnitSalesPrice.DataPropertyName = "UnitSalesPrice"
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.UnitSalesPrice.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.UnitSalesPrice, "UnitSalesPrice")
        Me.UnitSalesPrice.Name = "UnitSalesPrice"
        Me.UnitSalesPrice.ReadOnly = true
        '
        'UnitMinSalesPrice
        '
        Me.UnitMinSalesPrice.DataPropertyName = "UnitMinSalesPrice"
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.UnitMinSalesPrice.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.UnitMinSalesPrice, "UnitMinSalesPrice")
        Me.UnitMinSalesPrice.Name = "UnitMinSalesPrice"
        Me.UnitMinSalesPrice.ReadOnly = true
        '
        'UnitWholePrice
        '
        Me.UnitWholePrice.DataPropertyName = "UnitWholePrice"
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.UnitWholePrice.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.UnitWholePrice, "UnitWholePrice")
        Me.UnitWholePrice.Name = "UnitWholePrice"
        Me.UnitWholePrice.ReadOnly = true
        '
        'UnitBarcode
        '
        Me.UnitBarcode.DataPropertyName = "UnitBarcode"
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Navy
        Me.UnitBarcode.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.UnitBarcode, "UnitBarcode")
        Me.UnitBarcode.Name = "UnitBarcode"
        Me.UnitBarcode.ReadOnly = true
        '
        'UnitDefaut
        '
        Me.UnitDefaut.DataPropertyName = "UnitDefaut"
        resources.ApplyResources(Me.UnitDefaut, "UnitDefaut")
        Me.UnitDefaut.Name = "UnitDefaut"
        Me.UnitDefaut.ReadOnly = true
        '
        'ColorID
        '
        Me.ColorID.DataPropertyName = "ColorID"
        resources.ApplyResources(Me.ColorID, "ColorID")
        Me.ColorID.Name = "ColorID"
        Me.ColorID.ReadOnly = true
        '
        'SizeID
        '
        Me.SizeID.DataPropertyName = "SizeID"
        resources.ApplyResources(Me.SizeID, "SizeID")
        Me.SizeID.Name = "SizeID"
        Me.SizeID.ReadOnly = true
        '
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.ReadOnly = true
        '
        'RbUnitCopyItems
        '
        resources.ApplyResources(Me.RbUnitCopyItems, "RbUnitCopyItems")
        Me.RbUnitCopyItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.RbUnitCopyItems.Name = "RbUnitCopyItems"
        Me.RbUnitCopyItems.UseVisualStyleBackColor = true
        '
        'CmbWarehouseFrom
        '
        resources.ApplyResources(Me.CmbWarehouseFrom, "CmbWarehouseFrom")
        Me.CmbWarehouseFrom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbWarehouseFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWarehouseFrom.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbWarehouseFrom.FormattingEnabled = true
        Me.CmbWarehouseFrom.Name = "CmbWarehouseFrom"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label3.Name = "Label3"
        '
        'CmbBranchFrom
        '
        resources.ApplyResources(Me.CmbBranchFrom, "CmbBranchFrom")
        Me.CmbBranchFrom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbBranchFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBranchFrom.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbBranchFrom.FormattingEnabled = true
        Me.CmbBranchFrom.Name = "CmbBranchFrom"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label4.Name = "Label4"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ChAddBacthNo)
        Me.Panel2.Name = "Panel2"
        '
        'ChAddBacthNo
        '
        resources.ApplyResources(Me.ChAddBacthNo, "ChAddBacthNo")
        Me.ChAddBacthNo.BackColor = System.Drawing.Color.Transparent
        Me.ChAddBacthNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.ChAddBacthNo.Name = "ChAddBacthNo"
        Me.ChAddBacthNo.UseVisualStyleBackColor = false
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChUpdatePriceSales)
        Me.Panel1.Name = "Panel1"
        '
        'ChUpdatePriceSales
        '
        resources.ApplyResources(Me.ChUpdatePriceSales, "ChUpdatePriceSales")
        Me.ChUpdatePriceSales.BackColor = System.Drawing.Color.Transparent
        Me.ChUpdatePriceSales.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.ChUpdatePriceSales.Name = "ChUpdatePriceSales"
        Me.ChUpdatePriceSales.UseVisualStyleBackColor = false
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
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.LightGray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label6.Name = "Label6"
        Me.Label6.Tag = ""
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.LightGray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label7.Name = "Label7"
        Me.Label7.Tag = ""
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
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label8.Name = "Label8"
        Me.Label8.Tag = ""
        '
        'CmbGroups
        '
        resources.ApplyResources(Me.CmbGroups, "CmbGroups")
        Me.CmbGroups.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGroups.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGroups.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGroups.DropDownWidth = 153
        Me.CmbGroups.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbGroups.FormattingEnabled = true
        Me.CmbGroups.Items.AddRange(New Object() {resources.GetString("CmbGroups.Items"), resources.GetString("CmbGroups.Items1"), resources.GetString("CmbGroups.Items2")})
        Me.CmbGroups.Name = "CmbGroups"
        '
        'BtnShow
        '
        resources.ApplyResources(Me.BtnShow, "BtnShow")
        Me.BtnShow.BackColor = System.Drawing.Color.Transparent
        Me.BtnShow.ForeColor = System.Drawing.Color.Black
        Me.BtnShow.Image = My.Resources.Resources.lens_32x32
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.UseVisualStyleBackColor = false
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(11,Byte),Integer), CType(CType(67,Byte),Integer), CType(CType(123,Byte),Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11,Byte),Integer), CType(CType(67,Byte),Integer), CType(CType(123,Byte),Integer))
        Me.Panel3.Name = "Panel3"
        '
        'FrmCopyItems
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CmbGroups)
        Me.Controls.Add(Me.CmbItemName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbItemToNo)
        Me.Controls.Add(Me.CmbItemFromNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbBranchFrom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbWarehouseFrom)
        Me.Controls.Add(Me.RbUnitCopyItems)
        Me.Controls.Add(Me.RbUnitNotPrice)
        Me.Controls.Add(Me.RbUnitPrice)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbWarehouseTo)
        Me.Controls.Add(Me.BtnRun)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbBranchTo)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.DataGridViewU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = false
        Me.Name = "FrmCopyItems"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents CmbBranchTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbWarehouseTo As System.Windows.Forms.ComboBox
    Friend WithEvents RbUnitPrice As System.Windows.Forms.RadioButton
    Friend WithEvents RbUnitNotPrice As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewU As System.Windows.Forms.DataGridView
    Friend WithEvents RbUnitCopyItems As System.Windows.Forms.RadioButton
    Friend WithEvents CmbWarehouseFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbBranchFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Units As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCostOpen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceAverage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitSalesPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitMinSalesPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitWholePrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitDefaut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SizeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ChAddBacthNo As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ChUpdatePriceSales As System.Windows.Forms.CheckBox
    Friend WithEvents CmbItemToNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbItemFromNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbItemName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
