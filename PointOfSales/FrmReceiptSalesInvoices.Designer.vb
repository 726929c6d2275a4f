Partial Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReceiptSalesInvoices))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmbItemName = New System.Windows.Forms.ComboBox
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.CmbUnitName = New System.Windows.Forms.ComboBox
        Me.CmbWarehoseName = New System.Windows.Forms.ComboBox
        Me.TxtIDDe = New System.Windows.Forms.TextBox
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InvoiceCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbItemNameD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbUnitD = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CmbWare = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WarehouseID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityBouns = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityFull = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NetDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn
        Me.PerDis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OfferItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmployeeID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatsTax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TxtPrice = New System.Windows.Forms.TextBox
        Me.TxtID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtInvoiceNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNet = New System.Windows.Forms.TextBox
        Me.CmbItemNo = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LblBatchNo = New System.Windows.Forms.Label
        Me.CmbBatchNo = New System.Windows.Forms.ComboBox
        Me.TxtBounsQty = New System.Windows.Forms.TextBox
        Me.LblQtyBouns = New System.Windows.Forms.Label
        Me.TxtTaxItem = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.TxtNetItems = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtDiscountItems = New System.Windows.Forms.TextBox
        Me.BtnAddItem = New System.Windows.Forms.Button
        Me.TxtQtyFill = New System.Windows.Forms.Label
        Me.TxtTaxPerItem = New System.Windows.Forms.TextBox
        Me.TxtTime = New System.Windows.Forms.TextBox
        Me.CmbNameCustomers = New System.Windows.Forms.ComboBox
        Me.TxtNote = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDiscountAmount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTotals = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtDiscountPer = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.CmbNameSalesman = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtInvoiceSalesNo = New System.Windows.Forms.TextBox
        Me.LblCu = New System.Windows.Forms.Label
        Me.RECORDSLABEL = New System.Windows.Forms.Label
        Me.BtnFirst = New System.Windows.Forms.Button
        Me.BtnLast = New System.Windows.Forms.Button
        Me.BtnPrevious = New System.Windows.Forms.Button
        Me.BtnNext = New System.Windows.Forms.Button
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.BtnFind = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnUndo = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnNew = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.LisNo = New System.Windows.Forms.ListBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbPrice = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.CmbTypeInvoice = New System.Windows.Forms.ComboBox
        Me.DTInvoice = New Classes.NullableDateTimePicker2
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.BtnOption = New System.Windows.Forms.ToolStripMenuItem
        Me.TSDeliveryReport = New System.Windows.Forms.ToolStripMenuItem
        Me.CmbCarName = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtTaxTotal = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtTaxPer = New System.Windows.Forms.TextBox
        Me.TxtNameSale = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.LblBrCode = New System.Windows.Forms.Label
        Me.LblBrCode1 = New System.Windows.Forms.Label
        Me.TxtVat0 = New System.Windows.Forms.TextBox
        Me.TxtVat1 = New System.Windows.Forms.TextBox
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbItemName
        '
        resources.ApplyResources(Me.CmbItemName, "CmbItemName")
        Me.CmbItemName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemName.BackColor = System.Drawing.Color.White
        Me.CmbItemName.FormattingEnabled = True
        Me.CmbItemName.Name = "CmbItemName"
        Me.ToolTip1.SetToolTip(Me.CmbItemName, resources.GetString("CmbItemName.ToolTip"))
        '
        'TxtQty
        '
        resources.ApplyResources(Me.TxtQty, "TxtQty")
        Me.TxtQty.BackColor = System.Drawing.Color.White
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.ForeColor = System.Drawing.Color.Black
        Me.TxtQty.Name = "TxtQty"
        Me.ToolTip1.SetToolTip(Me.TxtQty, resources.GetString("TxtQty.ToolTip"))
        '
        'CmbUnitName
        '
        resources.ApplyResources(Me.CmbUnitName, "CmbUnitName")
        Me.CmbUnitName.BackColor = System.Drawing.Color.White
        Me.CmbUnitName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUnitName.ForeColor = System.Drawing.Color.Maroon
        Me.CmbUnitName.FormattingEnabled = True
        Me.CmbUnitName.Name = "CmbUnitName"
        Me.ToolTip1.SetToolTip(Me.CmbUnitName, resources.GetString("CmbUnitName.ToolTip"))
        '
        'CmbWarehoseName
        '
        resources.ApplyResources(Me.CmbWarehoseName, "CmbWarehoseName")
        Me.CmbWarehoseName.BackColor = System.Drawing.Color.White
        Me.CmbWarehoseName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWarehoseName.ForeColor = System.Drawing.Color.Navy
        Me.CmbWarehoseName.FormattingEnabled = True
        Me.CmbWarehoseName.Name = "CmbWarehoseName"
        Me.ToolTip1.SetToolTip(Me.CmbWarehoseName, resources.GetString("CmbWarehoseName.ToolTip"))
        '
        'TxtIDDe
        '
        resources.ApplyResources(Me.TxtIDDe, "TxtIDDe")
        Me.TxtIDDe.BackColor = System.Drawing.Color.White
        Me.TxtIDDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIDDe.ForeColor = System.Drawing.Color.Maroon
        Me.TxtIDDe.Name = "TxtIDDe"
        Me.TxtIDDe.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtIDDe, resources.GetString("TxtIDDe.ToolTip"))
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
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.ColumnHeadersVisible = False
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.InvoiceCode, Me.S, Me.ItemID, Me.CmbItemNameD, Me.CmbUnitD, Me.CmbWare, Me.UnitID, Me.WarehouseID, Me.BatchNo, Me.Quantity, Me.QuantityBouns, Me.QuantityFull, Me.Price, Me.TotalDetails, Me.DiscountDetails, Me.TaxDetails, Me.NetDetails, Me.CostPrice, Me.OtherPrice, Me.Delete, Me.PerDis, Me.OfferItem, Me.ProductItem, Me.SerialNo, Me.NotesItem, Me.TaxPerItem, Me.EmployeeID, Me.StatsTax})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ToolTip1.SetToolTip(Me.DGVINVOICE, resources.GetString("DGVINVOICE.ToolTip"))
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        '
        'InvoiceCode
        '
        Me.InvoiceCode.DataPropertyName = "InvoiceCode"
        resources.ApplyResources(Me.InvoiceCode, "InvoiceCode")
        Me.InvoiceCode.Name = "InvoiceCode"
        Me.InvoiceCode.ReadOnly = True
        '
        'S
        '
        Me.S.DataPropertyName = "S"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        Me.S.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.ReadOnly = True
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Navy
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle14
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
        'CmbUnitD
        '
        Me.CmbUnitD.DataPropertyName = "CmbUnitD"
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbUnitD.DefaultCellStyle = DataGridViewCellStyle15
        Me.CmbUnitD.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbUnitD, "CmbUnitD")
        Me.CmbUnitD.Name = "CmbUnitD"
        Me.CmbUnitD.ReadOnly = True
        Me.CmbUnitD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CmbWare
        '
        Me.CmbWare.DataPropertyName = "CmbWare"
        Me.CmbWare.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbWare, "CmbWare")
        Me.CmbWare.Name = "CmbWare"
        Me.CmbWare.ReadOnly = True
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
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.ReadOnly = True
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Quantity, "Quantity")
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityBouns
        '
        Me.QuantityBouns.DataPropertyName = "QuantityBouns"
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.QuantityBouns.DefaultCellStyle = DataGridViewCellStyle17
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
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.Price.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TotalDetails
        '
        Me.TotalDetails.DataPropertyName = "TotalDetails"
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.TotalDetails.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.TotalDetails, "TotalDetails")
        Me.TotalDetails.Name = "TotalDetails"
        Me.TotalDetails.ReadOnly = True
        Me.TotalDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountDetails
        '
        Me.DiscountDetails.DataPropertyName = "DiscountDetails"
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle20.Format = "N2"
        Me.DiscountDetails.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.DiscountDetails, "DiscountDetails")
        Me.DiscountDetails.Name = "DiscountDetails"
        Me.DiscountDetails.ReadOnly = True
        Me.DiscountDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxDetails
        '
        Me.TaxDetails.DataPropertyName = "TaxDetails"
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.TaxDetails.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.TaxDetails, "TaxDetails")
        Me.TaxDetails.Name = "TaxDetails"
        Me.TaxDetails.ReadOnly = True
        Me.TaxDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NetDetails
        '
        Me.NetDetails.DataPropertyName = "NetDetails"
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.NetDetails.DefaultCellStyle = DataGridViewCellStyle2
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
        'Delete
        '
        Me.Delete.DataPropertyName = "Delete"
        resources.ApplyResources(Me.Delete, "Delete")
        Me.Delete.Image = CType(resources.GetObject("Delete.Image"), System.Drawing.Image)
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
        '
        'PerDis
        '
        Me.PerDis.DataPropertyName = "PerDis"
        resources.ApplyResources(Me.PerDis, "PerDis")
        Me.PerDis.Name = "PerDis"
        Me.PerDis.ReadOnly = True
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
        'TaxPerItem
        '
        Me.TaxPerItem.DataPropertyName = "TaxPerItem"
        resources.ApplyResources(Me.TaxPerItem, "TaxPerItem")
        Me.TaxPerItem.Name = "TaxPerItem"
        Me.TaxPerItem.ReadOnly = True
        '
        'EmployeeID
        '
        Me.EmployeeID.DataPropertyName = "EmployeeID"
        resources.ApplyResources(Me.EmployeeID, "EmployeeID")
        Me.EmployeeID.Name = "EmployeeID"
        Me.EmployeeID.ReadOnly = True
        '
        'StatsTax
        '
        Me.StatsTax.DataPropertyName = "StatsTax"
        resources.ApplyResources(Me.StatsTax, "StatsTax")
        Me.StatsTax.Name = "StatsTax"
        Me.StatsTax.ReadOnly = True
        '
        'TxtPrice
        '
        resources.ApplyResources(Me.TxtPrice, "TxtPrice")
        Me.TxtPrice.BackColor = System.Drawing.Color.White
        Me.TxtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtPrice.Name = "TxtPrice"
        Me.ToolTip1.SetToolTip(Me.TxtPrice, resources.GetString("TxtPrice.ToolTip"))
        '
        'TxtID
        '
        resources.ApplyResources(Me.TxtID, "TxtID")
        Me.TxtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtID.Name = "TxtID"
        Me.ToolTip1.SetToolTip(Me.TxtID, resources.GetString("TxtID.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        Me.Label11.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'TxtInvoiceNo
        '
        resources.ApplyResources(Me.TxtInvoiceNo, "TxtInvoiceNo")
        Me.TxtInvoiceNo.BackColor = System.Drawing.Color.White
        Me.TxtInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceNo.ForeColor = System.Drawing.Color.Navy
        Me.TxtInvoiceNo.Name = "TxtInvoiceNo"
        Me.TxtInvoiceNo.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtInvoiceNo, resources.GetString("TxtInvoiceNo.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'TxtNet
        '
        resources.ApplyResources(Me.TxtNet, "TxtNet")
        Me.TxtNet.BackColor = System.Drawing.Color.White
        Me.TxtNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNet.ForeColor = System.Drawing.Color.Black
        Me.TxtNet.Name = "TxtNet"
        Me.TxtNet.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtNet, resources.GetString("TxtNet.ToolTip"))
        '
        'CmbItemNo
        '
        resources.ApplyResources(Me.CmbItemNo, "CmbItemNo")
        Me.CmbItemNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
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
        Me.Panel2.Controls.Add(Me.LblBatchNo)
        Me.Panel2.Controls.Add(Me.CmbBatchNo)
        Me.Panel2.Controls.Add(Me.TxtBounsQty)
        Me.Panel2.Controls.Add(Me.LblQtyBouns)
        Me.Panel2.Controls.Add(Me.DGVINVOICE)
        Me.Panel2.Controls.Add(Me.TxtTaxItem)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.BtnBrowse)
        Me.Panel2.Controls.Add(Me.TxtNetItems)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.TxtDiscountItems)
        Me.Panel2.Controls.Add(Me.TxtQty)
        Me.Panel2.Controls.Add(Me.TxtPrice)
        Me.Panel2.Controls.Add(Me.CmbItemNo)
        Me.Panel2.Controls.Add(Me.CmbItemName)
        Me.Panel2.Controls.Add(Me.BtnAddItem)
        Me.Panel2.Controls.Add(Me.CmbWarehoseName)
        Me.Panel2.Controls.Add(Me.CmbUnitName)
        Me.Panel2.Controls.Add(Me.TxtIDDe)
        Me.Panel2.Controls.Add(Me.TxtID)
        Me.Panel2.Controls.Add(Me.TxtQtyFill)
        Me.Panel2.Controls.Add(Me.TxtTaxPerItem)
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'LblBatchNo
        '
        resources.ApplyResources(Me.LblBatchNo, "LblBatchNo")
        Me.LblBatchNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBatchNo.ForeColor = System.Drawing.Color.White
        Me.LblBatchNo.Name = "LblBatchNo"
        Me.ToolTip1.SetToolTip(Me.LblBatchNo, resources.GetString("LblBatchNo.ToolTip"))
        '
        'CmbBatchNo
        '
        resources.ApplyResources(Me.CmbBatchNo, "CmbBatchNo")
        Me.CmbBatchNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbBatchNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbBatchNo.BackColor = System.Drawing.Color.White
        Me.CmbBatchNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBatchNo.ForeColor = System.Drawing.Color.Teal
        Me.CmbBatchNo.FormattingEnabled = True
        Me.CmbBatchNo.Name = "CmbBatchNo"
        Me.ToolTip1.SetToolTip(Me.CmbBatchNo, resources.GetString("CmbBatchNo.ToolTip"))
        '
        'TxtBounsQty
        '
        resources.ApplyResources(Me.TxtBounsQty, "TxtBounsQty")
        Me.TxtBounsQty.BackColor = System.Drawing.Color.White
        Me.TxtBounsQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBounsQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtBounsQty.Name = "TxtBounsQty"
        Me.ToolTip1.SetToolTip(Me.TxtBounsQty, resources.GetString("TxtBounsQty.ToolTip"))
        '
        'LblQtyBouns
        '
        resources.ApplyResources(Me.LblQtyBouns, "LblQtyBouns")
        Me.LblQtyBouns.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblQtyBouns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblQtyBouns.ForeColor = System.Drawing.Color.White
        Me.LblQtyBouns.Name = "LblQtyBouns"
        Me.ToolTip1.SetToolTip(Me.LblQtyBouns, resources.GetString("LblQtyBouns.ToolTip"))
        '
        'TxtTaxItem
        '
        resources.ApplyResources(Me.TxtTaxItem, "TxtTaxItem")
        Me.TxtTaxItem.BackColor = System.Drawing.Color.White
        Me.TxtTaxItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTaxItem.ForeColor = System.Drawing.Color.Green
        Me.TxtTaxItem.Name = "TxtTaxItem"
        Me.TxtTaxItem.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTaxItem, resources.GetString("TxtTaxItem.ToolTip"))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'BtnBrowse
        '
        resources.ApplyResources(Me.BtnBrowse, "BtnBrowse")
        Me.BtnBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.ToolTip1.SetToolTip(Me.BtnBrowse, resources.GetString("BtnBrowse.ToolTip"))
        Me.BtnBrowse.UseVisualStyleBackColor = False
        '
        'TxtNetItems
        '
        resources.ApplyResources(Me.TxtNetItems, "TxtNetItems")
        Me.TxtNetItems.BackColor = System.Drawing.Color.White
        Me.TxtNetItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNetItems.ForeColor = System.Drawing.Color.Navy
        Me.TxtNetItems.Name = "TxtNetItems"
        Me.TxtNetItems.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtNetItems, resources.GetString("TxtNetItems.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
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
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.ToolTip1.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.ToolTip1.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.ToolTip1.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.ToolTip1.SetToolTip(Me.Label31, resources.GetString("Label31.ToolTip"))
        '
        'TxtDiscountItems
        '
        resources.ApplyResources(Me.TxtDiscountItems, "TxtDiscountItems")
        Me.TxtDiscountItems.BackColor = System.Drawing.Color.White
        Me.TxtDiscountItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountItems.ForeColor = System.Drawing.Color.Maroon
        Me.TxtDiscountItems.Name = "TxtDiscountItems"
        Me.ToolTip1.SetToolTip(Me.TxtDiscountItems, resources.GetString("TxtDiscountItems.ToolTip"))
        '
        'BtnAddItem
        '
        resources.ApplyResources(Me.BtnAddItem, "BtnAddItem")
        Me.BtnAddItem.BackColor = System.Drawing.Color.White
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Black
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.ToolTip1.SetToolTip(Me.BtnAddItem, resources.GetString("BtnAddItem.ToolTip"))
        Me.BtnAddItem.UseVisualStyleBackColor = False
        '
        'TxtQtyFill
        '
        resources.ApplyResources(Me.TxtQtyFill, "TxtQtyFill")
        Me.TxtQtyFill.BackColor = System.Drawing.Color.White
        Me.TxtQtyFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtQtyFill.ForeColor = System.Drawing.Color.Black
        Me.TxtQtyFill.Name = "TxtQtyFill"
        Me.ToolTip1.SetToolTip(Me.TxtQtyFill, resources.GetString("TxtQtyFill.ToolTip"))
        '
        'TxtTaxPerItem
        '
        resources.ApplyResources(Me.TxtTaxPerItem, "TxtTaxPerItem")
        Me.TxtTaxPerItem.BackColor = System.Drawing.Color.White
        Me.TxtTaxPerItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTaxPerItem.ForeColor = System.Drawing.Color.Green
        Me.TxtTaxPerItem.Name = "TxtTaxPerItem"
        Me.TxtTaxPerItem.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTaxPerItem, resources.GetString("TxtTaxPerItem.ToolTip"))
        '
        'TxtTime
        '
        resources.ApplyResources(Me.TxtTime, "TxtTime")
        Me.TxtTime.BackColor = System.Drawing.Color.White
        Me.TxtTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTime, resources.GetString("TxtTime.ToolTip"))
        '
        'CmbNameCustomers
        '
        resources.ApplyResources(Me.CmbNameCustomers, "CmbNameCustomers")
        Me.CmbNameCustomers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbNameCustomers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbNameCustomers.BackColor = System.Drawing.SystemColors.Control
        Me.CmbNameCustomers.ForeColor = System.Drawing.Color.Navy
        Me.CmbNameCustomers.FormattingEnabled = True
        Me.CmbNameCustomers.Name = "CmbNameCustomers"
        Me.ToolTip1.SetToolTip(Me.CmbNameCustomers, resources.GetString("CmbNameCustomers.ToolTip"))
        '
        'TxtNote
        '
        resources.ApplyResources(Me.TxtNote, "TxtNote")
        Me.TxtNote.BackColor = System.Drawing.Color.White
        Me.TxtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNote.ForeColor = System.Drawing.Color.Black
        Me.TxtNote.Name = "TxtNote"
        Me.ToolTip1.SetToolTip(Me.TxtNote, resources.GetString("TxtNote.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'TxtDiscountAmount
        '
        resources.ApplyResources(Me.TxtDiscountAmount, "TxtDiscountAmount")
        Me.TxtDiscountAmount.BackColor = System.Drawing.Color.White
        Me.TxtDiscountAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountAmount.ForeColor = System.Drawing.Color.Black
        Me.TxtDiscountAmount.Name = "TxtDiscountAmount"
        Me.TxtDiscountAmount.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtDiscountAmount, resources.GetString("TxtDiscountAmount.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'TxtTotals
        '
        resources.ApplyResources(Me.TxtTotals, "TxtTotals")
        Me.TxtTotals.BackColor = System.Drawing.Color.White
        Me.TxtTotals.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotals.ForeColor = System.Drawing.Color.Black
        Me.TxtTotals.Name = "TxtTotals"
        Me.TxtTotals.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTotals, resources.GetString("TxtTotals.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'TxtDiscountPer
        '
        resources.ApplyResources(Me.TxtDiscountPer, "TxtDiscountPer")
        Me.TxtDiscountPer.BackColor = System.Drawing.Color.White
        Me.TxtDiscountPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountPer.ForeColor = System.Drawing.Color.Black
        Me.TxtDiscountPer.Name = "TxtDiscountPer"
        Me.TxtDiscountPer.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtDiscountPer, resources.GetString("TxtDiscountPer.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'CmbNameSalesman
        '
        resources.ApplyResources(Me.CmbNameSalesman, "CmbNameSalesman")
        Me.CmbNameSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbNameSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbNameSalesman.BackColor = System.Drawing.SystemColors.Control
        Me.CmbNameSalesman.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbNameSalesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameSalesman.ForeColor = System.Drawing.Color.Navy
        Me.CmbNameSalesman.FormattingEnabled = True
        Me.CmbNameSalesman.Items.AddRange(New Object() {resources.GetString("CmbNameSalesman.Items"), resources.GetString("CmbNameSalesman.Items1"), resources.GetString("CmbNameSalesman.Items2")})
        Me.CmbNameSalesman.Name = "CmbNameSalesman"
        Me.ToolTip1.SetToolTip(Me.CmbNameSalesman, resources.GetString("CmbNameSalesman.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Khaki
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        Me.Label17.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'TxtInvoiceSalesNo
        '
        resources.ApplyResources(Me.TxtInvoiceSalesNo, "TxtInvoiceSalesNo")
        Me.TxtInvoiceSalesNo.BackColor = System.Drawing.Color.White
        Me.TxtInvoiceSalesNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceSalesNo.ForeColor = System.Drawing.Color.Navy
        Me.TxtInvoiceSalesNo.Name = "TxtInvoiceSalesNo"
        Me.ToolTip1.SetToolTip(Me.TxtInvoiceSalesNo, resources.GetString("TxtInvoiceSalesNo.ToolTip"))
        '
        'LblCu
        '
        resources.ApplyResources(Me.LblCu, "LblCu")
        Me.LblCu.BackColor = System.Drawing.Color.Transparent
        Me.LblCu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCu.ForeColor = System.Drawing.Color.Black
        Me.LblCu.Name = "LblCu"
        Me.LblCu.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblCu, resources.GetString("LblCu.ToolTip"))
        '
        'RECORDSLABEL
        '
        resources.ApplyResources(Me.RECORDSLABEL, "RECORDSLABEL")
        Me.RECORDSLABEL.BackColor = System.Drawing.Color.White
        Me.RECORDSLABEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RECORDSLABEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RECORDSLABEL.Name = "RECORDSLABEL"
        Me.ToolTip1.SetToolTip(Me.RECORDSLABEL, resources.GetString("RECORDSLABEL.ToolTip"))
        '
        'BtnFirst
        '
        resources.ApplyResources(Me.BtnFirst, "BtnFirst")
        Me.BtnFirst.BackColor = System.Drawing.Color.Transparent
        Me.BtnFirst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnFirst.Name = "BtnFirst"
        Me.ToolTip1.SetToolTip(Me.BtnFirst, resources.GetString("BtnFirst.ToolTip"))
        Me.BtnFirst.UseVisualStyleBackColor = False
        '
        'BtnLast
        '
        resources.ApplyResources(Me.BtnLast, "BtnLast")
        Me.BtnLast.BackColor = System.Drawing.Color.Transparent
        Me.BtnLast.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnLast.Name = "BtnLast"
        Me.ToolTip1.SetToolTip(Me.BtnLast, resources.GetString("BtnLast.ToolTip"))
        Me.BtnLast.UseVisualStyleBackColor = False
        '
        'BtnPrevious
        '
        resources.ApplyResources(Me.BtnPrevious, "BtnPrevious")
        Me.BtnPrevious.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrevious.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPrevious.Name = "BtnPrevious"
        Me.ToolTip1.SetToolTip(Me.BtnPrevious, resources.GetString("BtnPrevious.ToolTip"))
        Me.BtnPrevious.UseVisualStyleBackColor = False
        '
        'BtnNext
        '
        resources.ApplyResources(Me.BtnNext, "BtnNext")
        Me.BtnNext.BackColor = System.Drawing.Color.Transparent
        Me.BtnNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnNext.Name = "BtnNext"
        Me.ToolTip1.SetToolTip(Me.BtnNext, resources.GetString("BtnNext.ToolTip"))
        Me.BtnNext.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        '
        'BtnFind
        '
        resources.ApplyResources(Me.BtnFind, "BtnFind")
        Me.BtnFind.BackColor = System.Drawing.Color.Transparent
        Me.BtnFind.ForeColor = System.Drawing.Color.Black
        Me.BtnFind.Image = My.Resources.Resources.lens_32x32
        Me.BtnFind.Name = "BtnFind"
        Me.ToolTip1.SetToolTip(Me.BtnFind, resources.GetString("BtnFind.ToolTip"))
        Me.BtnFind.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        resources.ApplyResources(Me.BtnPrint, "BtnPrint")
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrint.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Image = My.Resources.Resources.print_32x32
        Me.BtnPrint.Name = "BtnPrint"
        Me.ToolTip1.SetToolTip(Me.BtnPrint, resources.GetString("BtnPrint.ToolTip"))
        Me.BtnPrint.UseVisualStyleBackColor = False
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
        'BtnNew
        '
        resources.ApplyResources(Me.BtnNew, "BtnNew")
        Me.BtnNew.BackColor = System.Drawing.Color.Transparent
        Me.BtnNew.ForeColor = System.Drawing.Color.Black
        Me.BtnNew.Image = My.Resources.Resources.add_32x32
        Me.BtnNew.Name = "BtnNew"
        Me.ToolTip1.SetToolTip(Me.BtnNew, resources.GetString("BtnNew.ToolTip"))
        Me.BtnNew.UseVisualStyleBackColor = False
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
        'LisNo
        '
        resources.ApplyResources(Me.LisNo, "LisNo")
        Me.LisNo.BackColor = System.Drawing.Color.White
        Me.LisNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LisNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LisNo.ForeColor = System.Drawing.Color.Navy
        Me.LisNo.FormattingEnabled = True
        Me.LisNo.Name = "LisNo"
        Me.ToolTip1.SetToolTip(Me.LisNo, resources.GetString("LisNo.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'CmbPrice
        '
        resources.ApplyResources(Me.CmbPrice, "CmbPrice")
        Me.CmbPrice.BackColor = System.Drawing.SystemColors.Control
        Me.CmbPrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrice.ForeColor = System.Drawing.Color.Maroon
        Me.CmbPrice.FormattingEnabled = True
        Me.CmbPrice.Items.AddRange(New Object() {resources.GetString("CmbPrice.Items"), resources.GetString("CmbPrice.Items1"), resources.GetString("CmbPrice.Items2"), resources.GetString("CmbPrice.Items3"), resources.GetString("CmbPrice.Items4"), resources.GetString("CmbPrice.Items5")})
        Me.CmbPrice.Name = "CmbPrice"
        Me.ToolTip1.SetToolTip(Me.CmbPrice, resources.GetString("CmbPrice.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Name = "Label14"
        Me.Label14.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'CmbTypeInvoice
        '
        resources.ApplyResources(Me.CmbTypeInvoice, "CmbTypeInvoice")
        Me.CmbTypeInvoice.BackColor = System.Drawing.SystemColors.Control
        Me.CmbTypeInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeInvoice.ForeColor = System.Drawing.Color.Maroon
        Me.CmbTypeInvoice.FormattingEnabled = True
        Me.CmbTypeInvoice.Items.AddRange(New Object() {resources.GetString("CmbTypeInvoice.Items"), resources.GetString("CmbTypeInvoice.Items1")})
        Me.CmbTypeInvoice.Name = "CmbTypeInvoice"
        Me.ToolTip1.SetToolTip(Me.CmbTypeInvoice, resources.GetString("CmbTypeInvoice.ToolTip"))
        '
        'DTInvoice
        '
        resources.ApplyResources(Me.DTInvoice, "DTInvoice")
        Me.DTInvoice.BackColor = System.Drawing.Color.Transparent
        Me.DTInvoice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTInvoice.Name = "DTInvoice"
        Me.ToolTip1.SetToolTip(Me.DTInvoice, resources.GetString("DTInvoice.ToolTip"))
        Me.DTInvoice.Value = Nothing
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.BackColor = System.Drawing.Color.Beige
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnOption})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolTip1.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        '
        'BtnOption
        '
        resources.ApplyResources(Me.BtnOption, "BtnOption")
        Me.BtnOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSDeliveryReport})
        Me.BtnOption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnOption.Name = "BtnOption"
        '
        'TSDeliveryReport
        '
        resources.ApplyResources(Me.TSDeliveryReport, "TSDeliveryReport")
        Me.TSDeliveryReport.Name = "TSDeliveryReport"
        '
        'CmbCarName
        '
        resources.ApplyResources(Me.CmbCarName, "CmbCarName")
        Me.CmbCarName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCarName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCarName.ForeColor = System.Drawing.Color.Navy
        Me.CmbCarName.FormattingEnabled = True
        Me.CmbCarName.Name = "CmbCarName"
        Me.ToolTip1.SetToolTip(Me.CmbCarName, resources.GetString("CmbCarName.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Name = "Label21"
        Me.Label21.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'TxtTaxTotal
        '
        resources.ApplyResources(Me.TxtTaxTotal, "TxtTaxTotal")
        Me.TxtTaxTotal.BackColor = System.Drawing.Color.White
        Me.TxtTaxTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTaxTotal.ForeColor = System.Drawing.Color.Red
        Me.TxtTaxTotal.Name = "TxtTaxTotal"
        Me.TxtTaxTotal.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTaxTotal, resources.GetString("TxtTaxTotal.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'TxtTaxPer
        '
        resources.ApplyResources(Me.TxtTaxPer, "TxtTaxPer")
        Me.TxtTaxPer.BackColor = System.Drawing.Color.White
        Me.TxtTaxPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTaxPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTaxPer.Name = "TxtTaxPer"
        Me.TxtTaxPer.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTaxPer, resources.GetString("TxtTaxPer.ToolTip"))
        '
        'TxtNameSale
        '
        resources.ApplyResources(Me.TxtNameSale, "TxtNameSale")
        Me.TxtNameSale.BackColor = System.Drawing.Color.White
        Me.TxtNameSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNameSale.ForeColor = System.Drawing.Color.Black
        Me.TxtNameSale.Name = "TxtNameSale"
        Me.ToolTip1.SetToolTip(Me.TxtNameSale, resources.GetString("TxtNameSale.ToolTip"))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Name = "Label28"
        Me.ToolTip1.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
        '
        'LblBrCode
        '
        resources.ApplyResources(Me.LblBrCode, "LblBrCode")
        Me.LblBrCode.BackColor = System.Drawing.Color.White
        Me.LblBrCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBrCode.ForeColor = System.Drawing.Color.Gray
        Me.LblBrCode.Name = "LblBrCode"
        Me.LblBrCode.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblBrCode, resources.GetString("LblBrCode.ToolTip"))
        '
        'LblBrCode1
        '
        resources.ApplyResources(Me.LblBrCode1, "LblBrCode1")
        Me.LblBrCode1.BackColor = System.Drawing.Color.White
        Me.LblBrCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBrCode1.ForeColor = System.Drawing.Color.Gray
        Me.LblBrCode1.Name = "LblBrCode1"
        Me.LblBrCode1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblBrCode1, resources.GetString("LblBrCode1.ToolTip"))
        '
        'TxtVat0
        '
        resources.ApplyResources(Me.TxtVat0, "TxtVat0")
        Me.TxtVat0.BackColor = System.Drawing.Color.White
        Me.TxtVat0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVat0.ForeColor = System.Drawing.Color.Black
        Me.TxtVat0.Name = "TxtVat0"
        Me.TxtVat0.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtVat0, resources.GetString("TxtVat0.ToolTip"))
        '
        'TxtVat1
        '
        resources.ApplyResources(Me.TxtVat1, "TxtVat1")
        Me.TxtVat1.BackColor = System.Drawing.Color.White
        Me.TxtVat1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVat1.ForeColor = System.Drawing.Color.Black
        Me.TxtVat1.Name = "TxtVat1"
        Me.TxtVat1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtVat1, resources.GetString("TxtVat1.ToolTip"))
        '
        'FrmReceiptSalesInvoices
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.TxtVat0)
        Me.Controls.Add(Me.TxtVat1)
        Me.Controls.Add(Me.LblBrCode1)
        Me.Controls.Add(Me.LblBrCode)
        Me.Controls.Add(Me.TxtNameSale)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtTaxPer)
        Me.Controls.Add(Me.TxtTaxTotal)
        Me.Controls.Add(Me.CmbCarName)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LisNo)
        Me.Controls.Add(Me.DTInvoice)
        Me.Controls.Add(Me.RECORDSLABEL)
        Me.Controls.Add(Me.BtnFirst)
        Me.Controls.Add(Me.BtnLast)
        Me.Controls.Add(Me.BtnPrevious)
        Me.Controls.Add(Me.BtnNext)
        Me.Controls.Add(Me.CmbNameCustomers)
        Me.Controls.Add(Me.TxtNote)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblCu)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TxtInvoiceSalesNo)
        Me.Controls.Add(Me.CmbNameSalesman)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.CmbTypeInvoice)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtDiscountPer)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtTotals)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtDiscountAmount)
        Me.Controls.Add(Me.CmbPrice)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtTime)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtInvoiceNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNet)
        Me.Controls.Add(Me.BtnFind)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnEdit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmReceiptSalesInvoices"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
