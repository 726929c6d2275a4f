Partial Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReturnInvoiceJobOrder))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmbItemName = New System.Windows.Forms.ComboBox
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.CmbUnitName = New System.Windows.Forms.ComboBox
        Me.CmbWarehoseName = New System.Windows.Forms.ComboBox
        Me.TxtIDDe = New System.Windows.Forms.TextBox
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView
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
        Me.TxtTaxPerItem = New System.Windows.Forms.TextBox
        Me.LblPerTax = New System.Windows.Forms.Label
        Me.TxtTaxItem = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.TxtNetItems = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.BtnAddItem = New System.Windows.Forms.Button
        Me.TxtQtyFill = New System.Windows.Forms.Label
        Me.TxtOfferNo = New System.Windows.Forms.TextBox
        Me.TxtTime = New System.Windows.Forms.TextBox
        Me.LblType = New System.Windows.Forms.Label
        Me.CmbNameCustomers = New System.Windows.Forms.ComboBox
        Me.TxtNote = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTotals = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CmbTypeInvoice = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.CmbNameSalesman = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbFund = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtInvoiceSalesNo = New System.Windows.Forms.TextBox
        Me.LblCu = New System.Windows.Forms.Label
        Me.RECORDSLABEL = New System.Windows.Forms.Label
        Me.BtnFirst = New System.Windows.Forms.Button
        Me.BtnLast = New System.Windows.Forms.Button
        Me.BtnPrevious = New System.Windows.Forms.Button
        Me.BtnNext = New System.Windows.Forms.Button
        Me.DTInvoice = New Classes.NullableDateTimePicker2
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnBrowseGaid = New System.Windows.Forms.Button
        Me.TxtTaxTotal = New System.Windows.Forms.TextBox
        Me.BtnFind = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnUndo = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnNew = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.BtnCashier = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtPayment = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtLoan = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.LblQtyUnit = New System.Windows.Forms.Label
        Me.LblSecurityInNo = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.LblCopyNo = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.LblCustomerBalance = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.LblReturnInNo = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.LblUserNo = New System.Windows.Forms.Label
        Me.LblProfit = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.LblCountNo = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.LbLItemQty = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LblGaidNo = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.LisNo = New System.Windows.Forms.ListBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.LblBrCode = New System.Windows.Forms.Label
        Me.LblBrCode1 = New System.Windows.Forms.Label
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InvoiceCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbItemNameD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BrSer = New System.Windows.Forms.DataGridViewImageColumn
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
        Me.OfferItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemSpID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SpeciaQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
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
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.ColumnHeadersVisible = False
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.InvoiceCode, Me.S, Me.ItemID, Me.CmbItemNameD, Me.BrSer, Me.CmbUnitD, Me.CmbWare, Me.UnitID, Me.WarehouseID, Me.BatchNo, Me.Quantity, Me.QuantityBouns, Me.QuantityFull, Me.Price, Me.TotalDetails, Me.DiscountDetails, Me.TaxDetails, Me.NetDetails, Me.CostPrice, Me.OtherPrice, Me.OfferItem, Me.ProductItem, Me.SerialNo, Me.NotesItem, Me.TaxPerItem, Me.ItemSpID, Me.SpeciaQty, Me.Delete})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'TxtPrice
        '
        Me.TxtPrice.BackColor = System.Drawing.Color.White
        Me.TxtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPrice, "TxtPrice")
        Me.TxtPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.ReadOnly = True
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
        Me.Label5.ForeColor = System.Drawing.Color.Navy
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
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'TxtNet
        '
        Me.TxtNet.BackColor = System.Drawing.Color.White
        Me.TxtNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNet, "TxtNet")
        Me.TxtNet.ForeColor = System.Drawing.Color.Black
        Me.TxtNet.Name = "TxtNet"
        Me.TxtNet.ReadOnly = True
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
        Me.Panel2.Controls.Add(Me.LblBatchNo)
        Me.Panel2.Controls.Add(Me.CmbBatchNo)
        Me.Panel2.Controls.Add(Me.TxtTaxPerItem)
        Me.Panel2.Controls.Add(Me.LblPerTax)
        Me.Panel2.Controls.Add(Me.DGVINVOICE)
        Me.Panel2.Controls.Add(Me.TxtTaxItem)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.BtnBrowse)
        Me.Panel2.Controls.Add(Me.TxtNetItems)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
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
        Me.Panel2.Controls.Add(Me.TxtOfferNo)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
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
        Me.CmbBatchNo.Name = "CmbBatchNo"
        '
        'TxtTaxPerItem
        '
        Me.TxtTaxPerItem.BackColor = System.Drawing.Color.White
        Me.TxtTaxPerItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTaxPerItem, "TxtTaxPerItem")
        Me.TxtTaxPerItem.ForeColor = System.Drawing.Color.Green
        Me.TxtTaxPerItem.Name = "TxtTaxPerItem"
        '
        'LblPerTax
        '
        Me.LblPerTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblPerTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblPerTax, "LblPerTax")
        Me.LblPerTax.ForeColor = System.Drawing.Color.White
        Me.LblPerTax.Name = "LblPerTax"
        '
        'TxtTaxItem
        '
        Me.TxtTaxItem.BackColor = System.Drawing.Color.White
        Me.TxtTaxItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTaxItem, "TxtTaxItem")
        Me.TxtTaxItem.ForeColor = System.Drawing.Color.Green
        Me.TxtTaxItem.Name = "TxtTaxItem"
        Me.TxtTaxItem.ReadOnly = True
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        '
        'BtnBrowse
        '
        Me.BtnBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnBrowse, "BtnBrowse")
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
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        '
        'BtnAddItem
        '
        Me.BtnAddItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnAddItem, "BtnAddItem")
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Black
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.UseVisualStyleBackColor = False
        '
        'TxtQtyFill
        '
        Me.TxtQtyFill.BackColor = System.Drawing.Color.White
        Me.TxtQtyFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtQtyFill.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TxtQtyFill, "TxtQtyFill")
        Me.TxtQtyFill.Name = "TxtQtyFill"
        '
        'TxtOfferNo
        '
        Me.TxtOfferNo.BackColor = System.Drawing.Color.White
        Me.TxtOfferNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtOfferNo, "TxtOfferNo")
        Me.TxtOfferNo.ForeColor = System.Drawing.Color.Green
        Me.TxtOfferNo.Name = "TxtOfferNo"
        Me.TxtOfferNo.ReadOnly = True
        '
        'TxtTime
        '
        Me.TxtTime.BackColor = System.Drawing.Color.White
        Me.TxtTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTime.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.TxtTime, "TxtTime")
        Me.TxtTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.ReadOnly = True
        '
        'LblType
        '
        Me.LblType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblType, "LblType")
        Me.LblType.ForeColor = System.Drawing.Color.Black
        Me.LblType.Name = "LblType"
        Me.LblType.Tag = ""
        '
        'CmbNameCustomers
        '
        Me.CmbNameCustomers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbNameCustomers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbNameCustomers.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CmbNameCustomers, "CmbNameCustomers")
        Me.CmbNameCustomers.ForeColor = System.Drawing.Color.Navy
        Me.CmbNameCustomers.FormattingEnabled = True
        Me.CmbNameCustomers.Items.AddRange(New Object() {resources.GetString("CmbNameCustomers.Items"), resources.GetString("CmbNameCustomers.Items1"), resources.GetString("CmbNameCustomers.Items2")})
        Me.CmbNameCustomers.Name = "CmbNameCustomers"
        '
        'TxtNote
        '
        Me.TxtNote.BackColor = System.Drawing.Color.White
        Me.TxtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNote, "TxtNote")
        Me.TxtNote.ForeColor = System.Drawing.Color.Black
        Me.TxtNote.Name = "TxtNote"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'TxtTotals
        '
        Me.TxtTotals.BackColor = System.Drawing.Color.White
        Me.TxtTotals.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTotals, "TxtTotals")
        Me.TxtTotals.ForeColor = System.Drawing.Color.Black
        Me.TxtTotals.Name = "TxtTotals"
        Me.TxtTotals.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Name = "Label8"
        '
        'CmbTypeInvoice
        '
        Me.CmbTypeInvoice.BackColor = System.Drawing.SystemColors.Control
        Me.CmbTypeInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbTypeInvoice, "CmbTypeInvoice")
        Me.CmbTypeInvoice.ForeColor = System.Drawing.Color.Maroon
        Me.CmbTypeInvoice.FormattingEnabled = True
        Me.CmbTypeInvoice.Items.AddRange(New Object() {resources.GetString("CmbTypeInvoice.Items"), resources.GetString("CmbTypeInvoice.Items1")})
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
        'CmbNameSalesman
        '
        Me.CmbNameSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbNameSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbNameSalesman.BackColor = System.Drawing.SystemColors.Control
        Me.CmbNameSalesman.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbNameSalesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbNameSalesman, "CmbNameSalesman")
        Me.CmbNameSalesman.ForeColor = System.Drawing.Color.Navy
        Me.CmbNameSalesman.FormattingEnabled = True
        Me.CmbNameSalesman.Items.AddRange(New Object() {resources.GetString("CmbNameSalesman.Items"), resources.GetString("CmbNameSalesman.Items1"), resources.GetString("CmbNameSalesman.Items2")})
        Me.CmbNameSalesman.Name = "CmbNameSalesman"
        Me.ToolTip1.SetToolTip(Me.CmbNameSalesman, resources.GetString("CmbNameSalesman.ToolTip"))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        '
        'CmbFund
        '
        Me.CmbFund.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbFund.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbFund.BackColor = System.Drawing.SystemColors.Control
        Me.CmbFund.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbFund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbFund, "CmbFund")
        Me.CmbFund.ForeColor = System.Drawing.Color.Navy
        Me.CmbFund.FormattingEnabled = True
        Me.CmbFund.Items.AddRange(New Object() {resources.GetString("CmbFund.Items"), resources.GetString("CmbFund.Items1"), resources.GetString("CmbFund.Items2")})
        Me.CmbFund.Name = "CmbFund"
        Me.ToolTip1.SetToolTip(Me.CmbFund, resources.GetString("CmbFund.ToolTip"))
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Khaki
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        Me.Label17.Tag = ""
        '
        'TxtInvoiceSalesNo
        '
        Me.TxtInvoiceSalesNo.BackColor = System.Drawing.Color.White
        Me.TxtInvoiceSalesNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtInvoiceSalesNo, "TxtInvoiceSalesNo")
        Me.TxtInvoiceSalesNo.ForeColor = System.Drawing.Color.Navy
        Me.TxtInvoiceSalesNo.Name = "TxtInvoiceSalesNo"
        '
        'LblCu
        '
        Me.LblCu.BackColor = System.Drawing.Color.Transparent
        Me.LblCu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblCu, "LblCu")
        Me.LblCu.ForeColor = System.Drawing.Color.Black
        Me.LblCu.Name = "LblCu"
        Me.LblCu.Tag = ""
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
        'DTInvoice
        '
        Me.DTInvoice.BackColor = System.Drawing.Color.Transparent
        Me.DTInvoice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.DTInvoice, "DTInvoice")
        Me.DTInvoice.Name = "DTInvoice"
        Me.DTInvoice.Value = Nothing
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'BtnBrowseGaid
        '
        Me.BtnBrowseGaid.BackColor = System.Drawing.Color.LightYellow
        Me.BtnBrowseGaid.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnBrowseGaid, "BtnBrowseGaid")
        Me.BtnBrowseGaid.ForeColor = System.Drawing.Color.White
        Me.BtnBrowseGaid.Name = "BtnBrowseGaid"
        Me.ToolTip1.SetToolTip(Me.BtnBrowseGaid, resources.GetString("BtnBrowseGaid.ToolTip"))
        Me.BtnBrowseGaid.UseVisualStyleBackColor = False
        '
        'TxtTaxTotal
        '
        Me.TxtTaxTotal.BackColor = System.Drawing.Color.White
        Me.TxtTaxTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTaxTotal, "TxtTaxTotal")
        Me.TxtTaxTotal.ForeColor = System.Drawing.Color.Red
        Me.TxtTaxTotal.Name = "TxtTaxTotal"
        Me.TxtTaxTotal.ReadOnly = True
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
        'BtnCashier
        '
        Me.BtnCashier.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnCashier, "BtnCashier")
        Me.BtnCashier.ForeColor = System.Drawing.Color.Black
        Me.BtnCashier.Image = My.Resources.Resources.printer_icon
        Me.BtnCashier.Name = "BtnCashier"
        Me.BtnCashier.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'TxtPayment
        '
        Me.TxtPayment.BackColor = System.Drawing.Color.White
        Me.TxtPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPayment, "TxtPayment")
        Me.TxtPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtPayment.Name = "TxtPayment"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Name = "Label2"
        '
        'TxtLoan
        '
        Me.TxtLoan.BackColor = System.Drawing.Color.White
        Me.TxtLoan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLoan, "TxtLoan")
        Me.TxtLoan.ForeColor = System.Drawing.Color.Navy
        Me.TxtLoan.Name = "TxtLoan"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.LblQtyUnit)
        Me.Panel4.Controls.Add(Me.LblSecurityInNo)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.LblCopyNo)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.LblCustomerBalance)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.LblReturnInNo)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.LblUserNo)
        Me.Panel4.Controls.Add(Me.LblProfit)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.LblCountNo)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.LbLItemQty)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.LblGaidNo)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.LisNo)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightGray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Name = "Label12"
        '
        'LblQtyUnit
        '
        Me.LblQtyUnit.BackColor = System.Drawing.Color.White
        Me.LblQtyUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblQtyUnit.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblQtyUnit, "LblQtyUnit")
        Me.LblQtyUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblQtyUnit.Name = "LblQtyUnit"
        '
        'LblSecurityInNo
        '
        Me.LblSecurityInNo.BackColor = System.Drawing.Color.White
        Me.LblSecurityInNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSecurityInNo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblSecurityInNo, "LblSecurityInNo")
        Me.LblSecurityInNo.ForeColor = System.Drawing.Color.Black
        Me.LblSecurityInNo.Name = "LblSecurityInNo"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.LightGray
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label48.Name = "Label48"
        '
        'LblCopyNo
        '
        Me.LblCopyNo.BackColor = System.Drawing.Color.White
        Me.LblCopyNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblCopyNo, "LblCopyNo")
        Me.LblCopyNo.ForeColor = System.Drawing.Color.Teal
        Me.LblCopyNo.Name = "LblCopyNo"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.LightGray
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label46.Name = "Label46"
        '
        'LblCustomerBalance
        '
        Me.LblCustomerBalance.BackColor = System.Drawing.Color.White
        Me.LblCustomerBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCustomerBalance.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LblCustomerBalance, "LblCustomerBalance")
        Me.LblCustomerBalance.ForeColor = System.Drawing.Color.Navy
        Me.LblCustomerBalance.Name = "LblCustomerBalance"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.LightGray
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Name = "Label42"
        '
        'LblReturnInNo
        '
        Me.LblReturnInNo.BackColor = System.Drawing.Color.White
        Me.LblReturnInNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblReturnInNo.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LblReturnInNo, "LblReturnInNo")
        Me.LblReturnInNo.ForeColor = System.Drawing.Color.Purple
        Me.LblReturnInNo.Name = "LblReturnInNo"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.LightGray
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Name = "Label40"
        '
        'LblUserNo
        '
        Me.LblUserNo.BackColor = System.Drawing.Color.White
        Me.LblUserNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUserNo.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LblUserNo, "LblUserNo")
        Me.LblUserNo.ForeColor = System.Drawing.Color.Olive
        Me.LblUserNo.Name = "LblUserNo"
        '
        'LblProfit
        '
        Me.LblProfit.BackColor = System.Drawing.Color.White
        Me.LblProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblProfit, "LblProfit")
        Me.LblProfit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblProfit.Name = "LblProfit"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.LightGray
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Name = "Label38"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.LightGray
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Name = "Label36"
        '
        'LblCountNo
        '
        Me.LblCountNo.BackColor = System.Drawing.Color.White
        Me.LblCountNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblCountNo, "LblCountNo")
        Me.LblCountNo.ForeColor = System.Drawing.Color.Maroon
        Me.LblCountNo.Name = "LblCountNo"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightGray
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Name = "Label20"
        '
        'LbLItemQty
        '
        Me.LbLItemQty.BackColor = System.Drawing.Color.White
        Me.LbLItemQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLItemQty.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LbLItemQty, "LbLItemQty")
        Me.LbLItemQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LbLItemQty.Name = "LbLItemQty"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightGray
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Name = "Label21"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightGray
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Name = "Label9"
        '
        'LblGaidNo
        '
        Me.LblGaidNo.BackColor = System.Drawing.Color.White
        Me.LblGaidNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblGaidNo.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LblGaidNo, "LblGaidNo")
        Me.LblGaidNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblGaidNo.Name = "LblGaidNo"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightGray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label23.Name = "Label23"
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Disc")
        Me.ImageList1.Images.SetKeyName(1, "Dele")
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn2, "DataGridViewImageColumn2")
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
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
        'LblBrCode1
        '
        Me.LblBrCode1.BackColor = System.Drawing.Color.White
        Me.LblBrCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblBrCode1, "LblBrCode1")
        Me.LblBrCode1.ForeColor = System.Drawing.Color.Gray
        Me.LblBrCode1.Name = "LblBrCode1"
        Me.LblBrCode1.Tag = ""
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        Me.S.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.ReadOnly = True
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle12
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
        'BrSer
        '
        Me.BrSer.DataPropertyName = "BrSer"
        resources.ApplyResources(Me.BrSer, "BrSer")
        Me.BrSer.Image = CType(resources.GetObject("BrSer.Image"), System.Drawing.Image)
        Me.BrSer.Name = "BrSer"
        Me.BrSer.ReadOnly = True
        Me.BrSer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CmbUnitD
        '
        Me.CmbUnitD.DataPropertyName = "CmbUnitD"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbUnitD.DefaultCellStyle = DataGridViewCellStyle13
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
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Quantity, "Quantity")
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityBouns
        '
        Me.QuantityBouns.DataPropertyName = "QuantityBouns"
        resources.ApplyResources(Me.QuantityBouns, "QuantityBouns")
        Me.QuantityBouns.Name = "QuantityBouns"
        Me.QuantityBouns.ReadOnly = True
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
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Price.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TotalDetails
        '
        Me.TotalDetails.DataPropertyName = "TotalDetails"
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.TotalDetails.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.TotalDetails, "TotalDetails")
        Me.TotalDetails.Name = "TotalDetails"
        Me.TotalDetails.ReadOnly = True
        Me.TotalDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountDetails
        '
        Me.DiscountDetails.DataPropertyName = "DiscountDetails"
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle17.Format = "N2"
        Me.DiscountDetails.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.DiscountDetails, "DiscountDetails")
        Me.DiscountDetails.Name = "DiscountDetails"
        Me.DiscountDetails.ReadOnly = True
        Me.DiscountDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxDetails
        '
        Me.TaxDetails.DataPropertyName = "TaxDetails"
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.TaxDetails.DefaultCellStyle = DataGridViewCellStyle18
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
        'ItemSpID
        '
        Me.ItemSpID.DataPropertyName = "ItemSpID"
        resources.ApplyResources(Me.ItemSpID, "ItemSpID")
        Me.ItemSpID.Name = "ItemSpID"
        Me.ItemSpID.ReadOnly = True
        '
        'SpeciaQty
        '
        Me.SpeciaQty.DataPropertyName = "SpeciaQty"
        resources.ApplyResources(Me.SpeciaQty, "SpeciaQty")
        Me.SpeciaQty.Name = "SpeciaQty"
        Me.SpeciaQty.ReadOnly = True
        '
        'Delete
        '
        Me.Delete.DataPropertyName = "Delete"
        resources.ApplyResources(Me.Delete, "Delete")
        Me.Delete.Image = CType(resources.GetObject("Delete.Image"), System.Drawing.Image)
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
        '
        'FrmReturnInvoiceJobOrder
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.LblBrCode1)
        Me.Controls.Add(Me.LblBrCode)
        Me.Controls.Add(Me.BtnBrowseGaid)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtLoan)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtPayment)
        Me.Controls.Add(Me.TxtTaxTotal)
        Me.Controls.Add(Me.BtnCashier)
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
        Me.Controls.Add(Me.CmbTypeInvoice)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtTotals)
        Me.Controls.Add(Me.LblType)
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
        Me.Controls.Add(Me.CmbFund)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmReturnInvoiceJobOrder"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
