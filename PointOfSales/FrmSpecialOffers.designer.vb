Partial Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSpecialOffers))
        Dim DataGridViewCellStyle354 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle355 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle356 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle357 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle358 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle359 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle360 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle361 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle362 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle363 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle364 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle365 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmbItemName = New System.Windows.Forms.ComboBox
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.CmbUnitName = New System.Windows.Forms.ComboBox
        Me.CmbWarehoseName = New System.Windows.Forms.ComboBox
        Me.TxtIDDe = New System.Windows.Forms.TextBox
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InvoiceCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WarehouseID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbWare = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CmbUnitD = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BatchNoSp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityBouns = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityFull = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NetDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rowguid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OfferItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemSpID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantitySpFull = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitSpID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameSp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn
        Me.TxtPrice = New System.Windows.Forms.TextBox
        Me.TxtID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtInvoiceNo = New System.Windows.Forms.TextBox
        Me.CmbItemNo = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CmbBatchNoSp = New System.Windows.Forms.ComboBox
        Me.LblBatchNo = New System.Windows.Forms.Label
        Me.CmbBatchNo = New System.Windows.Forms.ComboBox
        Me.BtnBrowseSp = New System.Windows.Forms.Button
        Me.CmbItemSpNo = New System.Windows.Forms.ComboBox
        Me.CmbItemSpName = New System.Windows.Forms.ComboBox
        Me.CmbUnitSpName = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtQtyBouns = New System.Windows.Forms.TextBox
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.TxtNetItems = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtDiscountItems = New System.Windows.Forms.TextBox
        Me.BtnAddItem = New System.Windows.Forms.Button
        Me.TxtQtyFill = New System.Windows.Forms.Label
        Me.TxtQtySpFill = New System.Windows.Forms.Label
        Me.TxtNameSp = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbTypeInvoice = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.RECORDSLABEL = New System.Windows.Forms.Label
        Me.BtnFirst = New System.Windows.Forms.Button
        Me.BtnLast = New System.Windows.Forms.Button
        Me.BtnPrevious = New System.Windows.Forms.Button
        Me.BtnNext = New System.Windows.Forms.Button
        Me.LisNo = New System.Windows.Forms.ListBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.DTInvoice = New Classes.NullableDateTimePicker2
        Me.DTTo = New Classes.NullableDateTimePicker2
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.BtnFind = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnUndo = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnNew = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.CmbPrice = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtPriceIn = New System.Windows.Forms.TextBox
        Me.TxtQtyIn = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.LblBrCode = New System.Windows.Forms.Label
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbItemName
        '
        Me.CmbItemName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemName.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CmbItemName, "CmbItemName")
        Me.CmbItemName.FormattingEnabled = True
        Me.CmbItemName.Name = "CmbItemName"
        Me.ToolTip1.SetToolTip(Me.CmbItemName, resources.GetString("CmbItemName.ToolTip"))
        '
        'TxtQty
        '
        Me.TxtQty.BackColor = System.Drawing.Color.White
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtQty, "TxtQty")
        Me.TxtQty.ForeColor = System.Drawing.Color.Black
        Me.TxtQty.Name = "TxtQty"
        '
        'CmbUnitName
        '
        Me.CmbUnitName.BackColor = System.Drawing.Color.White
        Me.CmbUnitName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnitName, "CmbUnitName")
        Me.CmbUnitName.ForeColor = System.Drawing.Color.Maroon
        Me.CmbUnitName.FormattingEnabled = True
        Me.CmbUnitName.Name = "CmbUnitName"
        '
        'CmbWarehoseName
        '
        Me.CmbWarehoseName.BackColor = System.Drawing.Color.White
        Me.CmbWarehoseName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbWarehoseName, "CmbWarehoseName")
        Me.CmbWarehoseName.ForeColor = System.Drawing.Color.Navy
        Me.CmbWarehoseName.FormattingEnabled = True
        Me.CmbWarehoseName.Name = "CmbWarehoseName"
        '
        'TxtIDDe
        '
        Me.TxtIDDe.BackColor = System.Drawing.Color.White
        Me.TxtIDDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtIDDe, "TxtIDDe")
        Me.TxtIDDe.ForeColor = System.Drawing.Color.Maroon
        Me.TxtIDDe.Name = "TxtIDDe"
        Me.TxtIDDe.ReadOnly = True
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AllowUserToResizeColumns = False
        Me.DGVINVOICE.AllowUserToResizeRows = False
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle354.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle354.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle354.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle354.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle354.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle354.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle354
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.ColumnHeadersVisible = False
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.S, Me.ItemIDA, Me.ItemNameA, Me.InvoiceCode, Me.ItemID, Me.UnitID, Me.WarehouseID, Me.CmbWare, Me.CmbUnitD, Me.BatchNo, Me.Quantity, Me.BatchNoSp, Me.QuantityBouns, Me.QuantityFull, Me.Price, Me.TotalDetails, Me.DiscountDetails, Me.NetDetails, Me.CostPrice, Me.OtherPrice, Me.rowguid, Me.OfferItem, Me.ProductItem, Me.SerialNo, Me.NotesItem, Me.TaxDetails, Me.TaxPerItem, Me.ItemSpID, Me.QuantitySpFull, Me.UnitSpID, Me.ItemNameSp, Me.ItemName, Me.Delete})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle355.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle355.BackColor = System.Drawing.Color.LemonChiffon
        DataGridViewCellStyle355.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle355.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle355.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle355.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle355.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle355
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle356.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle356.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle356.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle356.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle356.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle356.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle356
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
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
        DataGridViewCellStyle357.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle357.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle357.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle357.ForeColor = System.Drawing.Color.White
        Me.S.DefaultCellStyle = DataGridViewCellStyle357
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.ReadOnly = True
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemIDA
        '
        Me.ItemIDA.DataPropertyName = "ItemIDA"
        resources.ApplyResources(Me.ItemIDA, "ItemIDA")
        Me.ItemIDA.Name = "ItemIDA"
        Me.ItemIDA.ReadOnly = True
        Me.ItemIDA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemNameA
        '
        Me.ItemNameA.DataPropertyName = "ItemNameA"
        DataGridViewCellStyle358.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ItemNameA.DefaultCellStyle = DataGridViewCellStyle358
        resources.ApplyResources(Me.ItemNameA, "ItemNameA")
        Me.ItemNameA.Name = "ItemNameA"
        Me.ItemNameA.ReadOnly = True
        Me.ItemNameA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'InvoiceCode
        '
        Me.InvoiceCode.DataPropertyName = "InvoiceCode"
        resources.ApplyResources(Me.InvoiceCode, "InvoiceCode")
        Me.InvoiceCode.Name = "InvoiceCode"
        Me.InvoiceCode.ReadOnly = True
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle359.ForeColor = System.Drawing.Color.Navy
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle359
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.UnitID, "UnitID")
        Me.UnitID.Name = "UnitID"
        Me.UnitID.ReadOnly = True
        '
        'WarehouseID
        '
        Me.WarehouseID.DataPropertyName = "WarehouseID"
        resources.ApplyResources(Me.WarehouseID, "WarehouseID")
        Me.WarehouseID.Name = "WarehouseID"
        Me.WarehouseID.ReadOnly = True
        '
        'CmbWare
        '
        Me.CmbWare.DataPropertyName = "CmbWare"
        Me.CmbWare.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbWare, "CmbWare")
        Me.CmbWare.Name = "CmbWare"
        Me.CmbWare.ReadOnly = True
        Me.CmbWare.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CmbUnitD
        '
        Me.CmbUnitD.DataPropertyName = "CmbUnitD"
        DataGridViewCellStyle360.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbUnitD.DefaultCellStyle = DataGridViewCellStyle360
        Me.CmbUnitD.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbUnitD, "CmbUnitD")
        Me.CmbUnitD.Name = "CmbUnitD"
        Me.CmbUnitD.ReadOnly = True
        Me.CmbUnitD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.ReadOnly = True
        Me.BatchNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle361.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle361.NullValue = Nothing
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle361
        resources.ApplyResources(Me.Quantity, "Quantity")
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BatchNoSp
        '
        Me.BatchNoSp.DataPropertyName = "BatchNoSp"
        resources.ApplyResources(Me.BatchNoSp, "BatchNoSp")
        Me.BatchNoSp.Name = "BatchNoSp"
        Me.BatchNoSp.ReadOnly = True
        '
        'QuantityBouns
        '
        Me.QuantityBouns.DataPropertyName = "QuantityBouns"
        resources.ApplyResources(Me.QuantityBouns, "QuantityBouns")
        Me.QuantityBouns.Name = "QuantityBouns"
        Me.QuantityBouns.ReadOnly = True
        Me.QuantityBouns.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityFull
        '
        Me.QuantityFull.DataPropertyName = "QuantityFull"
        resources.ApplyResources(Me.QuantityFull, "QuantityFull")
        Me.QuantityFull.Name = "QuantityFull"
        Me.QuantityFull.ReadOnly = True
        '
        'Price
        '
        Me.Price.DataPropertyName = "Price"
        DataGridViewCellStyle362.Format = "N2"
        DataGridViewCellStyle362.NullValue = Nothing
        Me.Price.DefaultCellStyle = DataGridViewCellStyle362
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TotalDetails
        '
        Me.TotalDetails.DataPropertyName = "TotalDetails"
        DataGridViewCellStyle363.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle363.Format = "N2"
        DataGridViewCellStyle363.NullValue = Nothing
        Me.TotalDetails.DefaultCellStyle = DataGridViewCellStyle363
        resources.ApplyResources(Me.TotalDetails, "TotalDetails")
        Me.TotalDetails.Name = "TotalDetails"
        Me.TotalDetails.ReadOnly = True
        Me.TotalDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountDetails
        '
        Me.DiscountDetails.DataPropertyName = "DiscountDetails"
        DataGridViewCellStyle364.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle364.Format = "N2"
        DataGridViewCellStyle364.NullValue = "0"
        Me.DiscountDetails.DefaultCellStyle = DataGridViewCellStyle364
        resources.ApplyResources(Me.DiscountDetails, "DiscountDetails")
        Me.DiscountDetails.Name = "DiscountDetails"
        Me.DiscountDetails.ReadOnly = True
        Me.DiscountDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NetDetails
        '
        Me.NetDetails.DataPropertyName = "NetDetails"
        DataGridViewCellStyle365.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle365.Format = "N2"
        DataGridViewCellStyle365.NullValue = Nothing
        Me.NetDetails.DefaultCellStyle = DataGridViewCellStyle365
        resources.ApplyResources(Me.NetDetails, "NetDetails")
        Me.NetDetails.Name = "NetDetails"
        Me.NetDetails.ReadOnly = True
        Me.NetDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CostPrice
        '
        Me.CostPrice.DataPropertyName = "CostPrice"
        resources.ApplyResources(Me.CostPrice, "CostPrice")
        Me.CostPrice.Name = "CostPrice"
        Me.CostPrice.ReadOnly = True
        '
        'OtherPrice
        '
        Me.OtherPrice.DataPropertyName = "OtherPrice"
        resources.ApplyResources(Me.OtherPrice, "OtherPrice")
        Me.OtherPrice.Name = "OtherPrice"
        Me.OtherPrice.ReadOnly = True
        '
        'rowguid
        '
        Me.rowguid.DataPropertyName = "rowguid"
        resources.ApplyResources(Me.rowguid, "rowguid")
        Me.rowguid.Name = "rowguid"
        Me.rowguid.ReadOnly = True
        '
        'OfferItem
        '
        Me.OfferItem.DataPropertyName = "OfferItem"
        resources.ApplyResources(Me.OfferItem, "OfferItem")
        Me.OfferItem.Name = "OfferItem"
        Me.OfferItem.ReadOnly = True
        '
        'ProductItem
        '
        Me.ProductItem.DataPropertyName = "ProductItem"
        resources.ApplyResources(Me.ProductItem, "ProductItem")
        Me.ProductItem.Name = "ProductItem"
        Me.ProductItem.ReadOnly = True
        '
        'SerialNo
        '
        Me.SerialNo.DataPropertyName = "SerialNo"
        resources.ApplyResources(Me.SerialNo, "SerialNo")
        Me.SerialNo.Name = "SerialNo"
        Me.SerialNo.ReadOnly = True
        '
        'NotesItem
        '
        Me.NotesItem.DataPropertyName = "NotesItem"
        resources.ApplyResources(Me.NotesItem, "NotesItem")
        Me.NotesItem.Name = "NotesItem"
        Me.NotesItem.ReadOnly = True
        '
        'TaxDetails
        '
        Me.TaxDetails.DataPropertyName = "TaxDetails"
        resources.ApplyResources(Me.TaxDetails, "TaxDetails")
        Me.TaxDetails.Name = "TaxDetails"
        Me.TaxDetails.ReadOnly = True
        '
        'TaxPerItem
        '
        Me.TaxPerItem.DataPropertyName = "TaxPerItem"
        resources.ApplyResources(Me.TaxPerItem, "TaxPerItem")
        Me.TaxPerItem.Name = "TaxPerItem"
        Me.TaxPerItem.ReadOnly = True
        '
        'ItemSpID
        '
        Me.ItemSpID.DataPropertyName = "ItemSpID"
        resources.ApplyResources(Me.ItemSpID, "ItemSpID")
        Me.ItemSpID.Name = "ItemSpID"
        Me.ItemSpID.ReadOnly = True
        Me.ItemSpID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantitySpFull
        '
        Me.QuantitySpFull.DataPropertyName = "QuantitySpFull"
        resources.ApplyResources(Me.QuantitySpFull, "QuantitySpFull")
        Me.QuantitySpFull.Name = "QuantitySpFull"
        Me.QuantitySpFull.ReadOnly = True
        Me.QuantitySpFull.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitSpID
        '
        Me.UnitSpID.DataPropertyName = "UnitSpID"
        resources.ApplyResources(Me.UnitSpID, "UnitSpID")
        Me.UnitSpID.Name = "UnitSpID"
        Me.UnitSpID.ReadOnly = True
        Me.UnitSpID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemNameSp
        '
        Me.ItemNameSp.DataPropertyName = "ItemNameSp"
        resources.ApplyResources(Me.ItemNameSp, "ItemNameSp")
        Me.ItemNameSp.Name = "ItemNameSp"
        Me.ItemNameSp.ReadOnly = True
        Me.ItemNameSp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemNameSp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Delete
        '
        Me.Delete.DataPropertyName = "Delete"
        resources.ApplyResources(Me.Delete, "Delete")
        Me.Delete.Image = My.Resources.Resources.error_32x32
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
        '
        'TxtPrice
        '
        Me.TxtPrice.BackColor = System.Drawing.Color.White
        Me.TxtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPrice, "TxtPrice")
        Me.TxtPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtPrice.Name = "TxtPrice"
        '
        'TxtID
        '
        Me.TxtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtID, "TxtID")
        Me.TxtID.Name = "TxtID"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Name = "Label11"
        Me.Label11.Tag = ""
        '
        'TxtInvoiceNo
        '
        Me.TxtInvoiceNo.BackColor = System.Drawing.Color.White
        Me.TxtInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtInvoiceNo, "TxtInvoiceNo")
        Me.TxtInvoiceNo.ForeColor = System.Drawing.Color.Navy
        Me.TxtInvoiceNo.Name = "TxtInvoiceNo"
        Me.TxtInvoiceNo.ReadOnly = True
        '
        'CmbItemNo
        '
        Me.CmbItemNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemNo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CmbItemNo, "CmbItemNo")
        Me.CmbItemNo.FormattingEnabled = True
        Me.CmbItemNo.Name = "CmbItemNo"
        Me.ToolTip1.SetToolTip(Me.CmbItemNo, resources.GetString("CmbItemNo.ToolTip"))
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DGVINVOICE)
        Me.Panel2.Controls.Add(Me.CmbBatchNoSp)
        Me.Panel2.Controls.Add(Me.LblBatchNo)
        Me.Panel2.Controls.Add(Me.CmbBatchNo)
        Me.Panel2.Controls.Add(Me.BtnBrowseSp)
        Me.Panel2.Controls.Add(Me.CmbItemSpNo)
        Me.Panel2.Controls.Add(Me.CmbItemSpName)
        Me.Panel2.Controls.Add(Me.CmbUnitSpName)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TxtQtyBouns)
        Me.Panel2.Controls.Add(Me.BtnBrowse)
        Me.Panel2.Controls.Add(Me.TxtNetItems)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.TxtDiscountItems)
        Me.Panel2.Controls.Add(Me.TxtQty)
        Me.Panel2.Controls.Add(Me.TxtPrice)
        Me.Panel2.Controls.Add(Me.CmbItemNo)
        Me.Panel2.Controls.Add(Me.CmbItemName)
        Me.Panel2.Controls.Add(Me.BtnAddItem)
        Me.Panel2.Controls.Add(Me.CmbWarehoseName)
        Me.Panel2.Controls.Add(Me.CmbUnitName)
        Me.Panel2.Controls.Add(Me.TxtID)
        Me.Panel2.Controls.Add(Me.TxtIDDe)
        Me.Panel2.Controls.Add(Me.TxtQtyFill)
        Me.Panel2.Controls.Add(Me.TxtQtySpFill)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'CmbBatchNoSp
        '
        Me.CmbBatchNoSp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbBatchNoSp.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbBatchNoSp.BackColor = System.Drawing.Color.White
        Me.CmbBatchNoSp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbBatchNoSp, "CmbBatchNoSp")
        Me.CmbBatchNoSp.ForeColor = System.Drawing.Color.Teal
        Me.CmbBatchNoSp.FormattingEnabled = True
        Me.CmbBatchNoSp.Name = "CmbBatchNoSp"
        '
        'LblBatchNo
        '
        Me.LblBatchNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblBatchNo, "LblBatchNo")
        Me.LblBatchNo.ForeColor = System.Drawing.Color.White
        Me.LblBatchNo.Name = "LblBatchNo"
        '
        'CmbBatchNo
        '
        Me.CmbBatchNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbBatchNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbBatchNo.BackColor = System.Drawing.Color.White
        Me.CmbBatchNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbBatchNo, "CmbBatchNo")
        Me.CmbBatchNo.ForeColor = System.Drawing.Color.Teal
        Me.CmbBatchNo.FormattingEnabled = True
        Me.CmbBatchNo.Items.AddRange(New Object() {resources.GetString("CmbBatchNo.Items")})
        Me.CmbBatchNo.Name = "CmbBatchNo"
        '
        'BtnBrowseSp
        '
        Me.BtnBrowseSp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBrowseSp.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnBrowseSp, "BtnBrowseSp")
        Me.BtnBrowseSp.Image = My.Resources.Resources.props
        Me.BtnBrowseSp.Name = "BtnBrowseSp"
        Me.BtnBrowseSp.UseVisualStyleBackColor = False
        '
        'CmbItemSpNo
        '
        Me.CmbItemSpNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemSpNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemSpNo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CmbItemSpNo, "CmbItemSpNo")
        Me.CmbItemSpNo.FormattingEnabled = True
        Me.CmbItemSpNo.Name = "CmbItemSpNo"
        Me.ToolTip1.SetToolTip(Me.CmbItemSpNo, resources.GetString("CmbItemSpNo.ToolTip"))
        '
        'CmbItemSpName
        '
        Me.CmbItemSpName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemSpName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemSpName.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CmbItemSpName, "CmbItemSpName")
        Me.CmbItemSpName.FormattingEnabled = True
        Me.CmbItemSpName.Name = "CmbItemSpName"
        Me.ToolTip1.SetToolTip(Me.CmbItemSpName, resources.GetString("CmbItemSpName.ToolTip"))
        '
        'CmbUnitSpName
        '
        Me.CmbUnitSpName.BackColor = System.Drawing.Color.White
        Me.CmbUnitSpName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnitSpName, "CmbUnitSpName")
        Me.CmbUnitSpName.ForeColor = System.Drawing.Color.Maroon
        Me.CmbUnitSpName.FormattingEnabled = True
        Me.CmbUnitSpName.Name = "CmbUnitSpName"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'TxtQtyBouns
        '
        Me.TxtQtyBouns.BackColor = System.Drawing.Color.White
        Me.TxtQtyBouns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtQtyBouns, "TxtQtyBouns")
        Me.TxtQtyBouns.ForeColor = System.Drawing.Color.Black
        Me.TxtQtyBouns.Name = "TxtQtyBouns"
        '
        'BtnBrowse
        '
        Me.BtnBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnBrowse, "BtnBrowse")
        Me.BtnBrowse.Image = My.Resources.Resources.props
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.UseVisualStyleBackColor = False
        '
        'TxtNetItems
        '
        Me.TxtNetItems.BackColor = System.Drawing.Color.White
        Me.TxtNetItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNetItems, "TxtNetItems")
        Me.TxtNetItems.ForeColor = System.Drawing.Color.Navy
        Me.TxtNetItems.Name = "TxtNetItems"
        Me.TxtNetItems.ReadOnly = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Name = "Label33"
        '
        'TxtDiscountItems
        '
        Me.TxtDiscountItems.BackColor = System.Drawing.Color.White
        Me.TxtDiscountItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtDiscountItems, "TxtDiscountItems")
        Me.TxtDiscountItems.ForeColor = System.Drawing.Color.Maroon
        Me.TxtDiscountItems.Name = "TxtDiscountItems"
        '
        'BtnAddItem
        '
        Me.BtnAddItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnAddItem, "BtnAddItem")
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Transparent
        Me.BtnAddItem.Image = My.Resources.Resources.down_32
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.UseVisualStyleBackColor = False
        '
        'TxtQtyFill
        '
        Me.TxtQtyFill.BackColor = System.Drawing.Color.White
        Me.TxtQtyFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtQtyFill.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TxtQtyFill, "TxtQtyFill")
        Me.TxtQtyFill.Name = "TxtQtyFill"
        '
        'TxtQtySpFill
        '
        Me.TxtQtySpFill.BackColor = System.Drawing.Color.White
        Me.TxtQtySpFill.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQtySpFill.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TxtQtySpFill, "TxtQtySpFill")
        Me.TxtQtySpFill.Name = "TxtQtySpFill"
        '
        'TxtNameSp
        '
        Me.TxtNameSp.BackColor = System.Drawing.Color.White
        Me.TxtNameSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNameSp, "TxtNameSp")
        Me.TxtNameSp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtNameSp.Name = "TxtNameSp"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'CmbTypeInvoice
        '
        Me.CmbTypeInvoice.BackColor = System.Drawing.SystemColors.Control
        Me.CmbTypeInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbTypeInvoice, "CmbTypeInvoice")
        Me.CmbTypeInvoice.ForeColor = System.Drawing.Color.Maroon
        Me.CmbTypeInvoice.FormattingEnabled = True
        Me.CmbTypeInvoice.Items.AddRange(New Object() {resources.GetString("CmbTypeInvoice.Items"), resources.GetString("CmbTypeInvoice.Items1"), resources.GetString("CmbTypeInvoice.Items2")})
        Me.CmbTypeInvoice.Name = "CmbTypeInvoice"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Name = "Label14"
        Me.Label14.Tag = ""
        '
        'RECORDSLABEL
        '
        Me.RECORDSLABEL.BackColor = System.Drawing.Color.White
        Me.RECORDSLABEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.RECORDSLABEL, "RECORDSLABEL")
        Me.RECORDSLABEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RECORDSLABEL.Name = "RECORDSLABEL"
        '
        'BtnFirst
        '
        Me.BtnFirst.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnFirst, "BtnFirst")
        Me.BtnFirst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnFirst.Name = "BtnFirst"
        Me.BtnFirst.UseVisualStyleBackColor = False
        '
        'BtnLast
        '
        Me.BtnLast.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnLast, "BtnLast")
        Me.BtnLast.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.UseVisualStyleBackColor = False
        '
        'BtnPrevious
        '
        Me.BtnPrevious.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPrevious, "BtnPrevious")
        Me.BtnPrevious.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPrevious.Name = "BtnPrevious"
        Me.BtnPrevious.UseVisualStyleBackColor = False
        '
        'BtnNext
        '
        Me.BtnNext.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnNext, "BtnNext")
        Me.BtnNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.UseVisualStyleBackColor = False
        '
        'LisNo
        '
        Me.LisNo.BackColor = System.Drawing.Color.White
        Me.LisNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LisNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LisNo.ForeColor = System.Drawing.Color.Navy
        Me.LisNo.FormattingEnabled = True
        resources.ApplyResources(Me.LisNo, "LisNo")
        Me.LisNo.Name = "LisNo"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Ctrl Search Item"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        '
        'DTInvoice
        '
        Me.DTInvoice.BackColor = System.Drawing.Color.Transparent
        Me.DTInvoice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.DTInvoice, "DTInvoice")
        Me.DTInvoice.Name = "DTInvoice"
        Me.DTInvoice.Value = Nothing
        '
        'DTTo
        '
        Me.DTTo.BackColor = System.Drawing.Color.Transparent
        Me.DTTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.DTTo, "DTTo")
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Value = Nothing
        '
        'BtnSearch
        '
        Me.BtnSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnSearch.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnSearch, "BtnSearch")
        Me.BtnSearch.ForeColor = System.Drawing.Color.Navy
        Me.BtnSearch.Image = My.Resources.Resources.lens_32x32
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.UseVisualStyleBackColor = False
        '
        'BtnFind
        '
        Me.BtnFind.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnFind, "BtnFind")
        Me.BtnFind.ForeColor = System.Drawing.Color.Black
        Me.BtnFind.Image = My.Resources.Resources.lens_32x32
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPrint, "BtnPrint")
        Me.BtnPrint.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Image = My.Resources.Resources.print_32x32
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnUndo
        '
        Me.BtnUndo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnUndo, "BtnUndo")
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = My.Resources.Resources.undo_32x32
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnNew, "BtnNew")
        Me.BtnNew.ForeColor = System.Drawing.Color.Black
        Me.BtnNew.Image = My.Resources.Resources.add_32x32
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnDelete, "BtnDelete")
        Me.BtnDelete.ForeColor = System.Drawing.Color.Black
        Me.BtnDelete.Image = My.Resources.Resources.delete_32x32
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnEdit, "BtnEdit")
        Me.BtnEdit.ForeColor = System.Drawing.Color.Black
        Me.BtnEdit.Image = My.Resources.Resources.edit_32x32
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'CmbPrice
        '
        Me.CmbPrice.BackColor = System.Drawing.SystemColors.Control
        Me.CmbPrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbPrice, "CmbPrice")
        Me.CmbPrice.ForeColor = System.Drawing.Color.Black
        Me.CmbPrice.FormattingEnabled = True
        Me.CmbPrice.Items.AddRange(New Object() {resources.GetString("CmbPrice.Items"), resources.GetString("CmbPrice.Items1")})
        Me.CmbPrice.Name = "CmbPrice"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        Me.Label7.Tag = ""
        '
        'TxtPriceIn
        '
        Me.TxtPriceIn.BackColor = System.Drawing.Color.White
        Me.TxtPriceIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPriceIn, "TxtPriceIn")
        Me.TxtPriceIn.ForeColor = System.Drawing.Color.Navy
        Me.TxtPriceIn.Name = "TxtPriceIn"
        '
        'TxtQtyIn
        '
        Me.TxtQtyIn.BackColor = System.Drawing.Color.White
        Me.TxtQtyIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtQtyIn, "TxtQtyIn")
        Me.TxtQtyIn.ForeColor = System.Drawing.Color.Navy
        Me.TxtQtyIn.Name = "TxtQtyIn"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Name = "Label6"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Name = "Label3"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        '
        'LblBrCode
        '
        Me.LblBrCode.BackColor = System.Drawing.Color.White
        Me.LblBrCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblBrCode, "LblBrCode")
        Me.LblBrCode.ForeColor = System.Drawing.Color.Gray
        Me.LblBrCode.Name = "LblBrCode"
        Me.LblBrCode.Tag = ""
        '
        'FrmSpecialOffers
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.LblBrCode)
        Me.Controls.Add(Me.TxtPriceIn)
        Me.Controls.Add(Me.TxtQtyIn)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbPrice)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DTTo)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.LisNo)
        Me.Controls.Add(Me.DTInvoice)
        Me.Controls.Add(Me.RECORDSLABEL)
        Me.Controls.Add(Me.BtnFirst)
        Me.Controls.Add(Me.BtnLast)
        Me.Controls.Add(Me.BtnPrevious)
        Me.Controls.Add(Me.BtnNext)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbTypeInvoice)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtNameSp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtInvoiceNo)
        Me.Controls.Add(Me.BtnFind)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnEdit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmSpecialOffers"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
