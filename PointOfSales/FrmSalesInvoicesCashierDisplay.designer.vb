Partial Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSalesInvoicesCashierDisplay))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmbItemName = New System.Windows.Forms.ComboBox
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.CmbUnitName = New System.Windows.Forms.ComboBox
        Me.CmbWarehoseName = New System.Windows.Forms.ComboBox
        Me.TxtIDDe = New System.Windows.Forms.TextBox
        Me.TxtPrice = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNet = New System.Windows.Forms.TextBox
        Me.CmbItemNo = New System.Windows.Forms.ComboBox
        Me.TxtNetItems = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtQtyFill = New System.Windows.Forms.Label
        Me.LblType = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDiscountAmount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTotals = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtDiscountPer = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.CmbFund = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtQtyTotal = New System.Windows.Forms.TextBox
        Me.CmbNameSalesman = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtCardNo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnBrows = New System.Windows.Forms.Button
        Me.LblCashType = New System.Windows.Forms.Label
        Me.LblInvoiceNo = New System.Windows.Forms.Label
        Me.LblCashType1 = New System.Windows.Forms.Label
        Me.TxtInvoiceNo = New System.Windows.Forms.Label
        Me.LblInvoiceDate = New System.Windows.Forms.Label
        Me.DTInvoice = New System.Windows.Forms.Label
        Me.vbbhb = New System.Windows.Forms.Label
        Me.LblInvoiceDateH = New System.Windows.Forms.Label
        Me.LblUser = New System.Windows.Forms.Label
        Me.LblInvoiceUser = New System.Windows.Forms.Label
        Me.LblInvoiceTime = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TxtDiscountItems = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TxtID = New System.Windows.Forms.TextBox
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
        Me.rowguid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OfferItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemSpID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.St = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SGroNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtDiscountPer1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtTotals1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtDiscountAmount1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtNet1 = New System.Windows.Forms.TextBox
        Me.TxtQtyTotal1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.LblCurrency = New System.Windows.Forms.Label
        Me.LblCurrency1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.LblInvoiceUser1 = New System.Windows.Forms.Label
        Me.TxtTime1 = New System.Windows.Forms.Label
        Me.LblInvoiceDateH1 = New System.Windows.Forms.Label
        Me.DTInvoice1 = New System.Windows.Forms.Label
        Me.TxtInvoiceNo1 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.DataGridViewD = New System.Windows.Forms.DataGridView
        Me.IDD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InvoiceCodeD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbItemNameDD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbUnitDD = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CmbWareD = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.UnitIDD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WarehouseIDD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BatchNoD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityBounsD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityFullD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalDetailsD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountDetailsD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxDetailsD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NetDetailsD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostPriceD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherPriceD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeleteD = New System.Windows.Forms.DataGridViewImageColumn
        Me.rowguidD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OfferItemD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductItemD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SerialNoD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NotesItemD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerItemD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemSpIDD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SNoD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantitySD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceSD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SGroNoD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.TxtTime = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.LblBrCode = New System.Windows.Forms.Label
        Me.LblBatchNo = New System.Windows.Forms.Label
        Me.CmbBatchNo = New System.Windows.Forms.ComboBox
        Me.TxtTaxTotal = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtTaxItem = New System.Windows.Forms.TextBox
        Me.BtnOpenCash = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.CmbTypeInvoice = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.CmbNameCustomers = New System.Windows.Forms.ComboBox
        Me.BtnReturnInvoice = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BtnCashier = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.CmbUserName = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.TxtTaxPerItem = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TxtTaxTotal1 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TxtCustomerBalance = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TsMaxCreditCustomers = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TsPeriodCustomer = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TxtPerCu = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.Panel8.SuspendLayout()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.DataGridViewD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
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
        'TxtPrice
        '
        resources.ApplyResources(Me.TxtPrice, "TxtPrice")
        Me.TxtPrice.BackColor = System.Drawing.Color.White
        Me.TxtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtPrice, resources.GetString("TxtPrice.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.CmbItemNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbItemNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemNo.BackColor = System.Drawing.Color.White
        Me.CmbItemNo.FormattingEnabled = True
        Me.CmbItemNo.Name = "CmbItemNo"
        Me.ToolTip1.SetToolTip(Me.CmbItemNo, resources.GetString("CmbItemNo.ToolTip"))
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
        Me.Label10.ForeColor = System.Drawing.Color.Yellow
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ForeColor = System.Drawing.Color.Yellow
        Me.Label19.Name = "Label19"
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ForeColor = System.Drawing.Color.Yellow
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.ForeColor = System.Drawing.Color.Yellow
        Me.Label18.Name = "Label18"
        Me.ToolTip1.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.ForeColor = System.Drawing.Color.Yellow
        Me.Label29.Name = "Label29"
        Me.ToolTip1.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.ForeColor = System.Drawing.Color.Yellow
        Me.Label32.Name = "Label32"
        Me.ToolTip1.SetToolTip(Me.Label32, resources.GetString("Label32.ToolTip"))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Name = "Label33"
        Me.ToolTip1.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        '
        'TxtQtyFill
        '
        resources.ApplyResources(Me.TxtQtyFill, "TxtQtyFill")
        Me.TxtQtyFill.BackColor = System.Drawing.Color.White
        Me.TxtQtyFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtQtyFill.ForeColor = System.Drawing.Color.White
        Me.TxtQtyFill.Name = "TxtQtyFill"
        Me.ToolTip1.SetToolTip(Me.TxtQtyFill, resources.GetString("TxtQtyFill.ToolTip"))
        '
        'LblType
        '
        resources.ApplyResources(Me.LblType, "LblType")
        Me.LblType.BackColor = System.Drawing.Color.Transparent
        Me.LblType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblType.ForeColor = System.Drawing.Color.Navy
        Me.LblType.Name = "LblType"
        Me.LblType.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblType, resources.GetString("LblType.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.Lime
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'TxtDiscountAmount
        '
        resources.ApplyResources(Me.TxtDiscountAmount, "TxtDiscountAmount")
        Me.TxtDiscountAmount.BackColor = System.Drawing.Color.White
        Me.TxtDiscountAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDiscountAmount.Name = "TxtDiscountAmount"
        Me.ToolTip1.SetToolTip(Me.TxtDiscountAmount, resources.GetString("TxtDiscountAmount.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.Label8.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.Lime
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'TxtDiscountPer
        '
        resources.ApplyResources(Me.TxtDiscountPer, "TxtDiscountPer")
        Me.TxtDiscountPer.BackColor = System.Drawing.Color.White
        Me.TxtDiscountPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDiscountPer.Name = "TxtDiscountPer"
        Me.ToolTip1.SetToolTip(Me.TxtDiscountPer, resources.GetString("TxtDiscountPer.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'CmbFund
        '
        resources.ApplyResources(Me.CmbFund, "CmbFund")
        Me.CmbFund.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbFund.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbFund.BackColor = System.Drawing.SystemColors.Control
        Me.CmbFund.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbFund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFund.ForeColor = System.Drawing.Color.Navy
        Me.CmbFund.FormattingEnabled = True
        Me.CmbFund.Name = "CmbFund"
        Me.ToolTip1.SetToolTip(Me.CmbFund, resources.GetString("CmbFund.ToolTip"))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.ForeColor = System.Drawing.Color.Maroon
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.DarkTurquoise
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'TxtQtyTotal
        '
        resources.ApplyResources(Me.TxtQtyTotal, "TxtQtyTotal")
        Me.TxtQtyTotal.BackColor = System.Drawing.Color.White
        Me.TxtQtyTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQtyTotal.ForeColor = System.Drawing.Color.Navy
        Me.TxtQtyTotal.Name = "TxtQtyTotal"
        Me.TxtQtyTotal.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtQtyTotal, resources.GetString("TxtQtyTotal.ToolTip"))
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
        Me.CmbNameSalesman.Name = "CmbNameSalesman"
        Me.ToolTip1.SetToolTip(Me.CmbNameSalesman, resources.GetString("CmbNameSalesman.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'TxtCardNo
        '
        resources.ApplyResources(Me.TxtCardNo, "TxtCardNo")
        Me.TxtCardNo.BackColor = System.Drawing.Color.White
        Me.TxtCardNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCardNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtCardNo.Name = "TxtCardNo"
        Me.ToolTip1.SetToolTip(Me.TxtCardNo, resources.GetString("TxtCardNo.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'BtnBrows
        '
        resources.ApplyResources(Me.BtnBrows, "BtnBrows")
        Me.BtnBrows.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnBrows.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBrows.Image = My.Resources.Resources.plus_16
        Me.BtnBrows.Name = "BtnBrows"
        Me.ToolTip1.SetToolTip(Me.BtnBrows, resources.GetString("BtnBrows.ToolTip"))
        Me.BtnBrows.UseVisualStyleBackColor = False
        '
        'LblCashType
        '
        resources.ApplyResources(Me.LblCashType, "LblCashType")
        Me.LblCashType.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblCashType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCashType.ForeColor = System.Drawing.Color.Yellow
        Me.LblCashType.Name = "LblCashType"
        Me.LblCashType.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblCashType, resources.GetString("LblCashType.ToolTip"))
        '
        'LblInvoiceNo
        '
        resources.ApplyResources(Me.LblInvoiceNo, "LblInvoiceNo")
        Me.LblInvoiceNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInvoiceNo.ForeColor = System.Drawing.Color.Yellow
        Me.LblInvoiceNo.Name = "LblInvoiceNo"
        Me.LblInvoiceNo.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblInvoiceNo, resources.GetString("LblInvoiceNo.ToolTip"))
        '
        'LblCashType1
        '
        resources.ApplyResources(Me.LblCashType1, "LblCashType1")
        Me.LblCashType1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LblCashType1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCashType1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblCashType1.Name = "LblCashType1"
        Me.LblCashType1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblCashType1, resources.GetString("LblCashType1.ToolTip"))
        '
        'TxtInvoiceNo
        '
        resources.ApplyResources(Me.TxtInvoiceNo, "TxtInvoiceNo")
        Me.TxtInvoiceNo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtInvoiceNo.Name = "TxtInvoiceNo"
        Me.TxtInvoiceNo.Tag = ""
        Me.ToolTip1.SetToolTip(Me.TxtInvoiceNo, resources.GetString("TxtInvoiceNo.ToolTip"))
        '
        'LblInvoiceDate
        '
        resources.ApplyResources(Me.LblInvoiceDate, "LblInvoiceDate")
        Me.LblInvoiceDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblInvoiceDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInvoiceDate.ForeColor = System.Drawing.Color.Yellow
        Me.LblInvoiceDate.Name = "LblInvoiceDate"
        Me.LblInvoiceDate.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblInvoiceDate, resources.GetString("LblInvoiceDate.ToolTip"))
        '
        'DTInvoice
        '
        resources.ApplyResources(Me.DTInvoice, "DTInvoice")
        Me.DTInvoice.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DTInvoice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DTInvoice.Name = "DTInvoice"
        Me.DTInvoice.Tag = ""
        Me.ToolTip1.SetToolTip(Me.DTInvoice, resources.GetString("DTInvoice.ToolTip"))
        '
        'vbbhb
        '
        resources.ApplyResources(Me.vbbhb, "vbbhb")
        Me.vbbhb.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.vbbhb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vbbhb.ForeColor = System.Drawing.Color.Yellow
        Me.vbbhb.Name = "vbbhb"
        Me.vbbhb.Tag = ""
        Me.ToolTip1.SetToolTip(Me.vbbhb, resources.GetString("vbbhb.ToolTip"))
        '
        'LblInvoiceDateH
        '
        resources.ApplyResources(Me.LblInvoiceDateH, "LblInvoiceDateH")
        Me.LblInvoiceDateH.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LblInvoiceDateH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInvoiceDateH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblInvoiceDateH.Name = "LblInvoiceDateH"
        Me.LblInvoiceDateH.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblInvoiceDateH, resources.GetString("LblInvoiceDateH.ToolTip"))
        '
        'LblUser
        '
        resources.ApplyResources(Me.LblUser, "LblUser")
        Me.LblUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUser.ForeColor = System.Drawing.Color.Yellow
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblUser, resources.GetString("LblUser.ToolTip"))
        '
        'LblInvoiceUser
        '
        resources.ApplyResources(Me.LblInvoiceUser, "LblInvoiceUser")
        Me.LblInvoiceUser.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LblInvoiceUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInvoiceUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblInvoiceUser.Name = "LblInvoiceUser"
        Me.LblInvoiceUser.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblInvoiceUser, resources.GetString("LblInvoiceUser.ToolTip"))
        '
        'LblInvoiceTime
        '
        resources.ApplyResources(Me.LblInvoiceTime, "LblInvoiceTime")
        Me.LblInvoiceTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblInvoiceTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInvoiceTime.ForeColor = System.Drawing.Color.Yellow
        Me.LblInvoiceTime.Name = "LblInvoiceTime"
        Me.LblInvoiceTime.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblInvoiceTime, resources.GetString("LblInvoiceTime.ToolTip"))
        '
        'Panel7
        '
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.BackColor = System.Drawing.Color.Maroon
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.ForeColor = System.Drawing.Color.Maroon
        Me.Panel7.Name = "Panel7"
        Me.ToolTip1.SetToolTip(Me.Panel7, resources.GetString("Panel7.ToolTip"))
        '
        'Panel8
        '
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.BackColor = System.Drawing.Color.Maroon
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Panel2)
        Me.Panel8.ForeColor = System.Drawing.Color.Maroon
        Me.Panel8.Name = "Panel8"
        Me.ToolTip1.SetToolTip(Me.Panel8, resources.GetString("Panel8.ToolTip"))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Maroon
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.ForeColor = System.Drawing.Color.Maroon
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'Panel9
        '
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.BackColor = System.Drawing.Color.Maroon
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.ForeColor = System.Drawing.Color.Maroon
        Me.Panel9.Name = "Panel9"
        Me.ToolTip1.SetToolTip(Me.Panel9, resources.GetString("Panel9.ToolTip"))
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackColor = System.Drawing.Color.Maroon
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.ForeColor = System.Drawing.Color.Maroon
        Me.Panel5.Name = "Panel5"
        Me.ToolTip1.SetToolTip(Me.Panel5, resources.GetString("Panel5.ToolTip"))
        '
        'Panel10
        '
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.BackColor = System.Drawing.Color.Maroon
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.ForeColor = System.Drawing.Color.Maroon
        Me.Panel10.Name = "Panel10"
        Me.ToolTip1.SetToolTip(Me.Panel10, resources.GetString("Panel10.ToolTip"))
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackColor = System.Drawing.Color.Maroon
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.ForeColor = System.Drawing.Color.Maroon
        Me.Panel4.Name = "Panel4"
        Me.ToolTip1.SetToolTip(Me.Panel4, resources.GetString("Panel4.ToolTip"))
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.Maroon
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.ForeColor = System.Drawing.Color.Maroon
        Me.Panel3.Name = "Panel3"
        Me.ToolTip1.SetToolTip(Me.Panel3, resources.GetString("Panel3.ToolTip"))
        '
        'TxtID
        '
        resources.ApplyResources(Me.TxtID, "TxtID")
        Me.TxtID.BackColor = System.Drawing.Color.White
        Me.TxtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtID.ForeColor = System.Drawing.Color.Maroon
        Me.TxtID.Name = "TxtID"
        Me.TxtID.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtID, resources.GetString("TxtID.ToolTip"))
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
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.ColumnHeadersVisible = False
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.InvoiceCode, Me.S, Me.ItemID, Me.CmbItemNameD, Me.CmbUnitD, Me.CmbWare, Me.UnitID, Me.WarehouseID, Me.BatchNo, Me.Quantity, Me.QuantityBouns, Me.QuantityFull, Me.Price, Me.TotalDetails, Me.DiscountDetails, Me.TaxDetails, Me.NetDetails, Me.CostPrice, Me.OtherPrice, Me.Delete, Me.rowguid, Me.OfferItem, Me.ProductItem, Me.SerialNo, Me.NotesItem, Me.TaxPerItem, Me.ItemSpID, Me.SNo, Me.QuantityS, Me.PriceS, Me.St, Me.SGroNo})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVINVOICE.RowHeadersVisible = False
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DGVINVOICE.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVINVOICE.RowTemplate.Height = 30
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        Me.S.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.ReadOnly = True
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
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
        Me.CmbWare.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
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
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.Price.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TotalDetails
        '
        Me.TotalDetails.DataPropertyName = "TotalDetails"
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.TotalDetails.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.TotalDetails, "TotalDetails")
        Me.TotalDetails.Name = "TotalDetails"
        Me.TotalDetails.ReadOnly = True
        Me.TotalDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountDetails
        '
        Me.DiscountDetails.DataPropertyName = "DiscountDetails"
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle18.Format = "N2"
        Me.DiscountDetails.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.DiscountDetails, "DiscountDetails")
        Me.DiscountDetails.Name = "DiscountDetails"
        Me.DiscountDetails.ReadOnly = True
        Me.DiscountDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxDetails
        '
        Me.TaxDetails.DataPropertyName = "TaxDetails"
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.TaxDetails.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.TaxDetails, "TaxDetails")
        Me.TaxDetails.Name = "TaxDetails"
        Me.TaxDetails.ReadOnly = True
        Me.TaxDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NetDetails
        '
        Me.NetDetails.DataPropertyName = "NetDetails"
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.NetDetails.DefaultCellStyle = DataGridViewCellStyle20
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
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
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
        'SNo
        '
        Me.SNo.DataPropertyName = "SNo"
        resources.ApplyResources(Me.SNo, "SNo")
        Me.SNo.Name = "SNo"
        Me.SNo.ReadOnly = True
        '
        'QuantityS
        '
        Me.QuantityS.DataPropertyName = "QuantityS"
        resources.ApplyResources(Me.QuantityS, "QuantityS")
        Me.QuantityS.Name = "QuantityS"
        Me.QuantityS.ReadOnly = True
        '
        'PriceS
        '
        Me.PriceS.DataPropertyName = "PriceS"
        resources.ApplyResources(Me.PriceS, "PriceS")
        Me.PriceS.Name = "PriceS"
        Me.PriceS.ReadOnly = True
        '
        'St
        '
        Me.St.DataPropertyName = "St"
        resources.ApplyResources(Me.St, "St")
        Me.St.Name = "St"
        Me.St.ReadOnly = True
        '
        'SGroNo
        '
        Me.SGroNo.DataPropertyName = "SGroNo"
        resources.ApplyResources(Me.SGroNo, "SGroNo")
        Me.SGroNo.Name = "SGroNo"
        Me.SGroNo.ReadOnly = True
        '
        'Panel11
        '
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.BackColor = System.Drawing.Color.Maroon
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.ForeColor = System.Drawing.Color.Maroon
        Me.Panel11.Name = "Panel11"
        Me.ToolTip1.SetToolTip(Me.Panel11, resources.GetString("Panel11.ToolTip"))
        '
        'Panel12
        '
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.BackColor = System.Drawing.Color.Maroon
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.ForeColor = System.Drawing.Color.Maroon
        Me.Panel12.Name = "Panel12"
        Me.ToolTip1.SetToolTip(Me.Panel12, resources.GetString("Panel12.ToolTip"))
        '
        'Panel13
        '
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.BackColor = System.Drawing.Color.Maroon
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.ForeColor = System.Drawing.Color.Maroon
        Me.Panel13.Name = "Panel13"
        Me.ToolTip1.SetToolTip(Me.Panel13, resources.GetString("Panel13.ToolTip"))
        '
        'Panel14
        '
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.BackColor = System.Drawing.Color.Maroon
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.ForeColor = System.Drawing.Color.Maroon
        Me.Panel14.Name = "Panel14"
        Me.ToolTip1.SetToolTip(Me.Panel14, resources.GetString("Panel14.ToolTip"))
        '
        'Panel15
        '
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.BackColor = System.Drawing.Color.Maroon
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.ForeColor = System.Drawing.Color.Maroon
        Me.Panel15.Name = "Panel15"
        Me.ToolTip1.SetToolTip(Me.Panel15, resources.GetString("Panel15.ToolTip"))
        '
        'Panel16
        '
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.BackColor = System.Drawing.Color.Maroon
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.ForeColor = System.Drawing.Color.Maroon
        Me.Panel16.Name = "Panel16"
        Me.ToolTip1.SetToolTip(Me.Panel16, resources.GetString("Panel16.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.Color.Lime
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'TxtDiscountPer1
        '
        resources.ApplyResources(Me.TxtDiscountPer1, "TxtDiscountPer1")
        Me.TxtDiscountPer1.BackColor = System.Drawing.Color.White
        Me.TxtDiscountPer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountPer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDiscountPer1.Name = "TxtDiscountPer1"
        Me.ToolTip1.SetToolTip(Me.TxtDiscountPer1, resources.GetString("TxtDiscountPer1.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'TxtTotals1
        '
        resources.ApplyResources(Me.TxtTotals1, "TxtTotals1")
        Me.TxtTotals1.BackColor = System.Drawing.Color.White
        Me.TxtTotals1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotals1.ForeColor = System.Drawing.Color.Black
        Me.TxtTotals1.Name = "TxtTotals1"
        Me.TxtTotals1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTotals1, resources.GetString("TxtTotals1.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.ForeColor = System.Drawing.Color.Lime
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'TxtDiscountAmount1
        '
        resources.ApplyResources(Me.TxtDiscountAmount1, "TxtDiscountAmount1")
        Me.TxtDiscountAmount1.BackColor = System.Drawing.Color.White
        Me.TxtDiscountAmount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountAmount1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDiscountAmount1.Name = "TxtDiscountAmount1"
        Me.ToolTip1.SetToolTip(Me.TxtDiscountAmount1, resources.GetString("TxtDiscountAmount1.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Name = "Label17"
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'TxtNet1
        '
        resources.ApplyResources(Me.TxtNet1, "TxtNet1")
        Me.TxtNet1.BackColor = System.Drawing.Color.White
        Me.TxtNet1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNet1.ForeColor = System.Drawing.Color.Black
        Me.TxtNet1.Name = "TxtNet1"
        Me.TxtNet1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtNet1, resources.GetString("TxtNet1.ToolTip"))
        '
        'TxtQtyTotal1
        '
        resources.ApplyResources(Me.TxtQtyTotal1, "TxtQtyTotal1")
        Me.TxtQtyTotal1.BackColor = System.Drawing.Color.White
        Me.TxtQtyTotal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQtyTotal1.ForeColor = System.Drawing.Color.Navy
        Me.TxtQtyTotal1.Name = "TxtQtyTotal1"
        Me.TxtQtyTotal1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtQtyTotal1, resources.GetString("TxtQtyTotal1.ToolTip"))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.ForeColor = System.Drawing.Color.DarkTurquoise
        Me.Label20.Name = "Label20"
        Me.ToolTip1.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        '
        'LblCurrency
        '
        resources.ApplyResources(Me.LblCurrency, "LblCurrency")
        Me.LblCurrency.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LblCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCurrency.Name = "LblCurrency"
        Me.ToolTip1.SetToolTip(Me.LblCurrency, resources.GetString("LblCurrency.ToolTip"))
        '
        'LblCurrency1
        '
        resources.ApplyResources(Me.LblCurrency1, "LblCurrency1")
        Me.LblCurrency1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.LblCurrency1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCurrency1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCurrency1.Name = "LblCurrency1"
        Me.ToolTip1.SetToolTip(Me.LblCurrency1, resources.GetString("LblCurrency1.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.Yellow
        Me.Label21.Name = "Label21"
        Me.ToolTip1.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.Yellow
        Me.Label22.Name = "Label22"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.ForeColor = System.Drawing.Color.Yellow
        Me.Label23.Name = "Label23"
        Me.ToolTip1.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.ForeColor = System.Drawing.Color.Yellow
        Me.Label24.Name = "Label24"
        Me.ToolTip1.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.ForeColor = System.Drawing.Color.Yellow
        Me.Label25.Name = "Label25"
        Me.ToolTip1.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.ForeColor = System.Drawing.Color.Yellow
        Me.Label26.Name = "Label26"
        Me.ToolTip1.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        '
        'LblInvoiceUser1
        '
        resources.ApplyResources(Me.LblInvoiceUser1, "LblInvoiceUser1")
        Me.LblInvoiceUser1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LblInvoiceUser1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInvoiceUser1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblInvoiceUser1.Name = "LblInvoiceUser1"
        Me.LblInvoiceUser1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblInvoiceUser1, resources.GetString("LblInvoiceUser1.ToolTip"))
        '
        'TxtTime1
        '
        resources.ApplyResources(Me.TxtTime1, "TxtTime1")
        Me.TxtTime1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtTime1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTime1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTime1.Name = "TxtTime1"
        Me.TxtTime1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.TxtTime1, resources.GetString("TxtTime1.ToolTip"))
        '
        'LblInvoiceDateH1
        '
        resources.ApplyResources(Me.LblInvoiceDateH1, "LblInvoiceDateH1")
        Me.LblInvoiceDateH1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LblInvoiceDateH1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInvoiceDateH1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblInvoiceDateH1.Name = "LblInvoiceDateH1"
        Me.LblInvoiceDateH1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblInvoiceDateH1, resources.GetString("LblInvoiceDateH1.ToolTip"))
        '
        'DTInvoice1
        '
        resources.ApplyResources(Me.DTInvoice1, "DTInvoice1")
        Me.DTInvoice1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DTInvoice1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTInvoice1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DTInvoice1.Name = "DTInvoice1"
        Me.DTInvoice1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.DTInvoice1, resources.GetString("DTInvoice1.ToolTip"))
        '
        'TxtInvoiceNo1
        '
        resources.ApplyResources(Me.TxtInvoiceNo1, "TxtInvoiceNo1")
        Me.TxtInvoiceNo1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtInvoiceNo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceNo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtInvoiceNo1.Name = "TxtInvoiceNo1"
        Me.TxtInvoiceNo1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.TxtInvoiceNo1, resources.GetString("TxtInvoiceNo1.ToolTip"))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.ForeColor = System.Drawing.Color.Yellow
        Me.Label36.Name = "Label36"
        Me.Label36.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label36, resources.GetString("Label36.ToolTip"))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.ForeColor = System.Drawing.Color.Yellow
        Me.Label37.Name = "Label37"
        Me.Label37.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label37, resources.GetString("Label37.ToolTip"))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.ForeColor = System.Drawing.Color.Yellow
        Me.Label38.Name = "Label38"
        Me.Label38.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label38, resources.GetString("Label38.ToolTip"))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.ForeColor = System.Drawing.Color.Yellow
        Me.Label39.Name = "Label39"
        Me.Label39.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.ForeColor = System.Drawing.Color.Yellow
        Me.Label40.Name = "Label40"
        Me.Label40.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        '
        'DataGridViewD
        '
        resources.ApplyResources(Me.DataGridViewD, "DataGridViewD")
        Me.DataGridViewD.AllowUserToAddRows = False
        Me.DataGridViewD.AllowUserToResizeColumns = False
        Me.DataGridViewD.AllowUserToResizeRows = False
        Me.DataGridViewD.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewD.ColumnHeadersVisible = False
        Me.DataGridViewD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDD, Me.InvoiceCodeD, Me.SD, Me.ItemIDD, Me.CmbItemNameDD, Me.CmbUnitDD, Me.CmbWareD, Me.UnitIDD, Me.WarehouseIDD, Me.BatchNoD, Me.QuantityD, Me.QuantityBounsD, Me.QuantityFullD, Me.PriceD, Me.TotalDetailsD, Me.DiscountDetailsD, Me.TaxDetailsD, Me.NetDetailsD, Me.CostPriceD, Me.OtherPriceD, Me.DeleteD, Me.rowguidD, Me.OfferItemD, Me.ProductItemD, Me.SerialNoD, Me.NotesItemD, Me.TaxPerItemD, Me.ItemSpIDD, Me.SNoD, Me.QuantitySD, Me.PriceSD, Me.StD, Me.SGroNoD})
        Me.DataGridViewD.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewD.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewD.EnableHeadersVisualStyles = False
        Me.DataGridViewD.GridColor = System.Drawing.Color.Gray
        Me.DataGridViewD.Name = "DataGridViewD"
        Me.DataGridViewD.ReadOnly = True
        Me.DataGridViewD.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewD.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewD.RowHeadersVisible = False
        Me.DataGridViewD.RowTemplate.Height = 30
        Me.DataGridViewD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ToolTip1.SetToolTip(Me.DataGridViewD, resources.GetString("DataGridViewD.ToolTip"))
        '
        'IDD
        '
        Me.IDD.DataPropertyName = "ID"
        resources.ApplyResources(Me.IDD, "IDD")
        Me.IDD.Name = "IDD"
        Me.IDD.ReadOnly = True
        '
        'InvoiceCodeD
        '
        Me.InvoiceCodeD.DataPropertyName = "InvoiceCode"
        resources.ApplyResources(Me.InvoiceCodeD, "InvoiceCodeD")
        Me.InvoiceCodeD.Name = "InvoiceCodeD"
        Me.InvoiceCodeD.ReadOnly = True
        '
        'SD
        '
        Me.SD.DataPropertyName = "S"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        Me.SD.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.SD, "SD")
        Me.SD.Name = "SD"
        Me.SD.ReadOnly = True
        Me.SD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemIDD
        '
        Me.ItemIDD.DataPropertyName = "ItemID"
        resources.ApplyResources(Me.ItemIDD, "ItemIDD")
        Me.ItemIDD.Name = "ItemIDD"
        Me.ItemIDD.ReadOnly = True
        Me.ItemIDD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbItemNameDD
        '
        Me.CmbItemNameDD.DataPropertyName = "CmbItemNameD"
        resources.ApplyResources(Me.CmbItemNameDD, "CmbItemNameDD")
        Me.CmbItemNameDD.Name = "CmbItemNameDD"
        Me.CmbItemNameDD.ReadOnly = True
        Me.CmbItemNameDD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CmbItemNameDD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbUnitDD
        '
        Me.CmbUnitDD.DataPropertyName = "CmbUnitD"
        Me.CmbUnitDD.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbUnitDD, "CmbUnitDD")
        Me.CmbUnitDD.Name = "CmbUnitDD"
        Me.CmbUnitDD.ReadOnly = True
        Me.CmbUnitDD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CmbWareD
        '
        Me.CmbWareD.DataPropertyName = "CmbWare"
        Me.CmbWareD.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbWareD, "CmbWareD")
        Me.CmbWareD.Name = "CmbWareD"
        Me.CmbWareD.ReadOnly = True
        Me.CmbWareD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'UnitIDD
        '
        Me.UnitIDD.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.UnitIDD, "UnitIDD")
        Me.UnitIDD.Name = "UnitIDD"
        Me.UnitIDD.ReadOnly = True
        '
        'WarehouseIDD
        '
        Me.WarehouseIDD.DataPropertyName = "WarehouseID"
        resources.ApplyResources(Me.WarehouseIDD, "WarehouseIDD")
        Me.WarehouseIDD.Name = "WarehouseIDD"
        Me.WarehouseIDD.ReadOnly = True
        '
        'BatchNoD
        '
        Me.BatchNoD.DataPropertyName = "BatchNo"
        resources.ApplyResources(Me.BatchNoD, "BatchNoD")
        Me.BatchNoD.Name = "BatchNoD"
        Me.BatchNoD.ReadOnly = True
        '
        'QuantityD
        '
        Me.QuantityD.DataPropertyName = "Quantity"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.NullValue = Nothing
        Me.QuantityD.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.QuantityD, "QuantityD")
        Me.QuantityD.Name = "QuantityD"
        Me.QuantityD.ReadOnly = True
        Me.QuantityD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityBounsD
        '
        Me.QuantityBounsD.DataPropertyName = "QuantityBouns"
        resources.ApplyResources(Me.QuantityBounsD, "QuantityBounsD")
        Me.QuantityBounsD.Name = "QuantityBounsD"
        Me.QuantityBounsD.ReadOnly = True
        '
        'QuantityFullD
        '
        Me.QuantityFullD.DataPropertyName = "QuantityFull"
        resources.ApplyResources(Me.QuantityFullD, "QuantityFullD")
        Me.QuantityFullD.Name = "QuantityFullD"
        Me.QuantityFullD.ReadOnly = True
        '
        'PriceD
        '
        Me.PriceD.DataPropertyName = "Price"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.PriceD.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.PriceD, "PriceD")
        Me.PriceD.Name = "PriceD"
        Me.PriceD.ReadOnly = True
        Me.PriceD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TotalDetailsD
        '
        Me.TotalDetailsD.DataPropertyName = "TotalDetails"
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.TotalDetailsD.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.TotalDetailsD, "TotalDetailsD")
        Me.TotalDetailsD.Name = "TotalDetailsD"
        Me.TotalDetailsD.ReadOnly = True
        Me.TotalDetailsD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountDetailsD
        '
        Me.DiscountDetailsD.DataPropertyName = "DiscountDetails"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle7.Format = "N2"
        Me.DiscountDetailsD.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.DiscountDetailsD, "DiscountDetailsD")
        Me.DiscountDetailsD.Name = "DiscountDetailsD"
        Me.DiscountDetailsD.ReadOnly = True
        Me.DiscountDetailsD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxDetailsD
        '
        Me.TaxDetailsD.DataPropertyName = "TaxDetails"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.TaxDetailsD.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.TaxDetailsD, "TaxDetailsD")
        Me.TaxDetailsD.Name = "TaxDetailsD"
        Me.TaxDetailsD.ReadOnly = True
        Me.TaxDetailsD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NetDetailsD
        '
        Me.NetDetailsD.DataPropertyName = "NetDetails"
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.NetDetailsD.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.NetDetailsD, "NetDetailsD")
        Me.NetDetailsD.Name = "NetDetailsD"
        Me.NetDetailsD.ReadOnly = True
        Me.NetDetailsD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CostPriceD
        '
        Me.CostPriceD.DataPropertyName = "CostPrice"
        resources.ApplyResources(Me.CostPriceD, "CostPriceD")
        Me.CostPriceD.Name = "CostPriceD"
        Me.CostPriceD.ReadOnly = True
        '
        'OtherPriceD
        '
        Me.OtherPriceD.DataPropertyName = "OtherPrice"
        resources.ApplyResources(Me.OtherPriceD, "OtherPriceD")
        Me.OtherPriceD.Name = "OtherPriceD"
        Me.OtherPriceD.ReadOnly = True
        '
        'DeleteD
        '
        Me.DeleteD.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DeleteD, "DeleteD")
        Me.DeleteD.Name = "DeleteD"
        Me.DeleteD.ReadOnly = True
        '
        'rowguidD
        '
        Me.rowguidD.DataPropertyName = "rowguid"
        resources.ApplyResources(Me.rowguidD, "rowguidD")
        Me.rowguidD.Name = "rowguidD"
        Me.rowguidD.ReadOnly = True
        '
        'OfferItemD
        '
        Me.OfferItemD.DataPropertyName = "OfferItem"
        resources.ApplyResources(Me.OfferItemD, "OfferItemD")
        Me.OfferItemD.Name = "OfferItemD"
        Me.OfferItemD.ReadOnly = True
        '
        'ProductItemD
        '
        Me.ProductItemD.DataPropertyName = "ProductItem"
        resources.ApplyResources(Me.ProductItemD, "ProductItemD")
        Me.ProductItemD.Name = "ProductItemD"
        Me.ProductItemD.ReadOnly = True
        '
        'SerialNoD
        '
        Me.SerialNoD.DataPropertyName = "SerialNo"
        resources.ApplyResources(Me.SerialNoD, "SerialNoD")
        Me.SerialNoD.Name = "SerialNoD"
        Me.SerialNoD.ReadOnly = True
        '
        'NotesItemD
        '
        Me.NotesItemD.DataPropertyName = "NotesItem"
        resources.ApplyResources(Me.NotesItemD, "NotesItemD")
        Me.NotesItemD.Name = "NotesItemD"
        Me.NotesItemD.ReadOnly = True
        '
        'TaxPerItemD
        '
        Me.TaxPerItemD.DataPropertyName = "TaxPerItem"
        resources.ApplyResources(Me.TaxPerItemD, "TaxPerItemD")
        Me.TaxPerItemD.Name = "TaxPerItemD"
        Me.TaxPerItemD.ReadOnly = True
        '
        'ItemSpIDD
        '
        Me.ItemSpIDD.DataPropertyName = "ItemSpID"
        resources.ApplyResources(Me.ItemSpIDD, "ItemSpIDD")
        Me.ItemSpIDD.Name = "ItemSpIDD"
        Me.ItemSpIDD.ReadOnly = True
        '
        'SNoD
        '
        Me.SNoD.DataPropertyName = "SNo"
        resources.ApplyResources(Me.SNoD, "SNoD")
        Me.SNoD.Name = "SNoD"
        Me.SNoD.ReadOnly = True
        '
        'QuantitySD
        '
        Me.QuantitySD.DataPropertyName = "QuantityS"
        resources.ApplyResources(Me.QuantitySD, "QuantitySD")
        Me.QuantitySD.Name = "QuantitySD"
        Me.QuantitySD.ReadOnly = True
        '
        'PriceSD
        '
        Me.PriceSD.DataPropertyName = "PriceS"
        resources.ApplyResources(Me.PriceSD, "PriceSD")
        Me.PriceSD.Name = "PriceSD"
        Me.PriceSD.ReadOnly = True
        '
        'StD
        '
        Me.StD.DataPropertyName = "St"
        resources.ApplyResources(Me.StD, "StD")
        Me.StD.Name = "StD"
        Me.StD.ReadOnly = True
        '
        'SGroNoD
        '
        Me.SGroNoD.DataPropertyName = "SGroNo"
        resources.ApplyResources(Me.SGroNoD, "SGroNoD")
        Me.SGroNoD.Name = "SGroNoD"
        Me.SGroNoD.ReadOnly = True
        '
        'Panel17
        '
        resources.ApplyResources(Me.Panel17, "Panel17")
        Me.Panel17.BackColor = System.Drawing.Color.Maroon
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.ForeColor = System.Drawing.Color.Maroon
        Me.Panel17.Name = "Panel17"
        Me.ToolTip1.SetToolTip(Me.Panel17, resources.GetString("Panel17.ToolTip"))
        '
        'TxtTime
        '
        resources.ApplyResources(Me.TxtTime, "TxtTime")
        Me.TxtTime.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.Tag = ""
        Me.ToolTip1.SetToolTip(Me.TxtTime, resources.GetString("TxtTime.ToolTip"))
        '
        'Panel18
        '
        resources.ApplyResources(Me.Panel18, "Panel18")
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel18.Controls.Add(Me.LblBrCode)
        Me.Panel18.Controls.Add(Me.LblBatchNo)
        Me.Panel18.Controls.Add(Me.CmbBatchNo)
        Me.Panel18.Controls.Add(Me.DGVINVOICE)
        Me.Panel18.Controls.Add(Me.TxtTaxTotal)
        Me.Panel18.Controls.Add(Me.Label30)
        Me.Panel18.Controls.Add(Me.TxtTaxItem)
        Me.Panel18.Controls.Add(Me.BtnOpenCash)
        Me.Panel18.Controls.Add(Me.Label28)
        Me.Panel18.Controls.Add(Me.CmbTypeInvoice)
        Me.Panel18.Controls.Add(Me.Label27)
        Me.Panel18.Controls.Add(Me.CmbNameCustomers)
        Me.Panel18.Controls.Add(Me.CmbUnitName)
        Me.Panel18.Controls.Add(Me.Panel8)
        Me.Panel18.Controls.Add(Me.Panel3)
        Me.Panel18.Controls.Add(Me.BtnReturnInvoice)
        Me.Panel18.Controls.Add(Me.Panel9)
        Me.Panel18.Controls.Add(Me.BtnDelete)
        Me.Panel18.Controls.Add(Me.Panel7)
        Me.Panel18.Controls.Add(Me.Panel5)
        Me.Panel18.Controls.Add(Me.Panel10)
        Me.Panel18.Controls.Add(Me.Panel4)
        Me.Panel18.Controls.Add(Me.LblUser)
        Me.Panel18.Controls.Add(Me.LblCashType)
        Me.Panel18.Controls.Add(Me.LblCashType1)
        Me.Panel18.Controls.Add(Me.LblInvoiceNo)
        Me.Panel18.Controls.Add(Me.LblInvoiceDate)
        Me.Panel18.Controls.Add(Me.vbbhb)
        Me.Panel18.Controls.Add(Me.LblInvoiceTime)
        Me.Panel18.Controls.Add(Me.TxtInvoiceNo)
        Me.Panel18.Controls.Add(Me.DTInvoice)
        Me.Panel18.Controls.Add(Me.LblInvoiceDateH)
        Me.Panel18.Controls.Add(Me.TxtTime)
        Me.Panel18.Controls.Add(Me.LblInvoiceUser)
        Me.Panel18.Controls.Add(Me.Panel1)
        Me.Panel18.Controls.Add(Me.Label19)
        Me.Panel18.Controls.Add(Me.CmbItemNo)
        Me.Panel18.Controls.Add(Me.LblCurrency)
        Me.Panel18.Controls.Add(Me.CmbItemName)
        Me.Panel18.Controls.Add(Me.Label29)
        Me.Panel18.Controls.Add(Me.TxtQty)
        Me.Panel18.Controls.Add(Me.Label32)
        Me.Panel18.Controls.Add(Me.Label13)
        Me.Panel18.Controls.Add(Me.TxtPrice)
        Me.Panel18.Controls.Add(Me.Label18)
        Me.Panel18.Controls.Add(Me.TxtDiscountItems)
        Me.Panel18.Controls.Add(Me.Label10)
        Me.Panel18.Controls.Add(Me.Label1)
        Me.Panel18.Controls.Add(Me.TxtNetItems)
        Me.Panel18.Controls.Add(Me.Label2)
        Me.Panel18.Controls.Add(Me.TxtNet)
        Me.Panel18.Controls.Add(Me.Label3)
        Me.Panel18.Controls.Add(Me.TxtDiscountAmount)
        Me.Panel18.Controls.Add(Me.PictureBox1)
        Me.Panel18.Controls.Add(Me.Label6)
        Me.Panel18.Controls.Add(Me.BtnBrows)
        Me.Panel18.Controls.Add(Me.TxtTotals)
        Me.Panel18.Controls.Add(Me.BtnCashier)
        Me.Panel18.Controls.Add(Me.Label7)
        Me.Panel18.Controls.Add(Me.TxtDiscountPer)
        Me.Panel18.Controls.Add(Me.TxtCardNo)
        Me.Panel18.Controls.Add(Me.PictureBox2)
        Me.Panel18.Controls.Add(Me.Label9)
        Me.Panel18.Controls.Add(Me.Label8)
        Me.Panel18.Controls.Add(Me.CmbUserName)
        Me.Panel18.Controls.Add(Me.Label16)
        Me.Panel18.Controls.Add(Me.Label14)
        Me.Panel18.Controls.Add(Me.TxtQtyTotal)
        Me.Panel18.Controls.Add(Me.CmbNameSalesman)
        Me.Panel18.Controls.Add(Me.Label4)
        Me.Panel18.Controls.Add(Me.CmbFund)
        Me.Panel18.Controls.Add(Me.LblType)
        Me.Panel18.Controls.Add(Me.BtnSave)
        Me.Panel18.Controls.Add(Me.BtnAdd)
        Me.Panel18.Controls.Add(Me.BtnExit)
        Me.Panel18.Controls.Add(Me.TxtTaxPerItem)
        Me.Panel18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel18.Name = "Panel18"
        Me.ToolTip1.SetToolTip(Me.Panel18, resources.GetString("Panel18.ToolTip"))
        '
        'LblBrCode
        '
        resources.ApplyResources(Me.LblBrCode, "LblBrCode")
        Me.LblBrCode.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LblBrCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBrCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblBrCode.Name = "LblBrCode"
        Me.LblBrCode.Tag = ""
        Me.ToolTip1.SetToolTip(Me.LblBrCode, resources.GetString("LblBrCode.ToolTip"))
        '
        'LblBatchNo
        '
        resources.ApplyResources(Me.LblBatchNo, "LblBatchNo")
        Me.LblBatchNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBatchNo.ForeColor = System.Drawing.Color.Yellow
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
        'TxtTaxTotal
        '
        resources.ApplyResources(Me.TxtTaxTotal, "TxtTaxTotal")
        Me.TxtTaxTotal.BackColor = System.Drawing.Color.White
        Me.TxtTaxTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTaxTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTaxTotal.Name = "TxtTaxTotal"
        Me.TxtTaxTotal.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTaxTotal, resources.GetString("TxtTaxTotal.ToolTip"))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.ForeColor = System.Drawing.Color.Yellow
        Me.Label30.Name = "Label30"
        Me.ToolTip1.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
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
        'BtnOpenCash
        '
        resources.ApplyResources(Me.BtnOpenCash, "BtnOpenCash")
        Me.BtnOpenCash.BackColor = System.Drawing.Color.Transparent
        Me.BtnOpenCash.ForeColor = System.Drawing.Color.Black
        Me.BtnOpenCash.Image = My.Resources.Resources.key
        Me.BtnOpenCash.Name = "BtnOpenCash"
        Me.ToolTip1.SetToolTip(Me.BtnOpenCash, resources.GetString("BtnOpenCash.ToolTip"))
        Me.BtnOpenCash.UseVisualStyleBackColor = False
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Name = "Label28"
        Me.Label28.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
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
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Name = "Label27"
        Me.Label27.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label27, resources.GetString("Label27.ToolTip"))
        '
        'CmbNameCustomers
        '
        resources.ApplyResources(Me.CmbNameCustomers, "CmbNameCustomers")
        Me.CmbNameCustomers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbNameCustomers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbNameCustomers.BackColor = System.Drawing.SystemColors.Control
        Me.CmbNameCustomers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameCustomers.DropDownWidth = 258
        Me.CmbNameCustomers.ForeColor = System.Drawing.Color.Navy
        Me.CmbNameCustomers.FormattingEnabled = True
        Me.CmbNameCustomers.Name = "CmbNameCustomers"
        Me.ToolTip1.SetToolTip(Me.CmbNameCustomers, resources.GetString("CmbNameCustomers.ToolTip"))
        '
        'BtnReturnInvoice
        '
        resources.ApplyResources(Me.BtnReturnInvoice, "BtnReturnInvoice")
        Me.BtnReturnInvoice.BackColor = System.Drawing.Color.Transparent
        Me.BtnReturnInvoice.ForeColor = System.Drawing.Color.Black
        Me.BtnReturnInvoice.Image = My.Resources.Resources.trackback_32x32
        Me.BtnReturnInvoice.Name = "BtnReturnInvoice"
        Me.ToolTip1.SetToolTip(Me.BtnReturnInvoice, resources.GetString("BtnReturnInvoice.ToolTip"))
        Me.BtnReturnInvoice.UseVisualStyleBackColor = False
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
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.ico52
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'BtnCashier
        '
        resources.ApplyResources(Me.BtnCashier, "BtnCashier")
        Me.BtnCashier.BackColor = System.Drawing.Color.Transparent
        Me.BtnCashier.ForeColor = System.Drawing.Color.Black
        Me.BtnCashier.Image = My.Resources.Resources.print_32x32
        Me.BtnCashier.Name = "BtnCashier"
        Me.ToolTip1.SetToolTip(Me.BtnCashier, resources.GetString("BtnCashier.ToolTip"))
        Me.BtnCashier.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.LogoIn
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, resources.GetString("PictureBox2.ToolTip"))
        '
        'CmbUserName
        '
        resources.ApplyResources(Me.CmbUserName, "CmbUserName")
        Me.CmbUserName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbUserName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbUserName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbUserName.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbUserName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUserName.ForeColor = System.Drawing.Color.Navy
        Me.CmbUserName.FormattingEnabled = True
        Me.CmbUserName.Name = "CmbUserName"
        Me.ToolTip1.SetToolTip(Me.CmbUserName, resources.GetString("CmbUserName.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Name = "Label14"
        Me.Label14.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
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
        'BtnAdd
        '
        resources.ApplyResources(Me.BtnAdd, "BtnAdd")
        Me.BtnAdd.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdd.ForeColor = System.Drawing.Color.Black
        Me.BtnAdd.Image = My.Resources.Resources.add_32x32
        Me.BtnAdd.Name = "BtnAdd"
        Me.ToolTip1.SetToolTip(Me.BtnAdd, resources.GetString("BtnAdd.ToolTip"))
        Me.BtnAdd.UseVisualStyleBackColor = False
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
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.PictureBox3)
        Me.Panel6.Controls.Add(Me.TxtTaxTotal1)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.Panel16)
        Me.Panel6.Controls.Add(Me.LblCurrency1)
        Me.Panel6.Controls.Add(Me.Panel14)
        Me.Panel6.Controls.Add(Me.Panel11)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.Panel13)
        Me.Panel6.Controls.Add(Me.TxtQtyTotal1)
        Me.Panel6.Controls.Add(Me.Panel15)
        Me.Panel6.Controls.Add(Me.DataGridViewD)
        Me.Panel6.Controls.Add(Me.Panel17)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.TxtDiscountPer1)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.Label24)
        Me.Panel6.Controls.Add(Me.TxtTotals1)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Controls.Add(Me.TxtDiscountAmount1)
        Me.Panel6.Controls.Add(Me.Label40)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.Label26)
        Me.Panel6.Controls.Add(Me.TxtNet1)
        Me.Panel6.Controls.Add(Me.Label39)
        Me.Panel6.Controls.Add(Me.PictureBox22)
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Controls.Add(Me.Label37)
        Me.Panel6.Controls.Add(Me.TxtInvoiceNo1)
        Me.Panel6.Controls.Add(Me.LblInvoiceUser1)
        Me.Panel6.Controls.Add(Me.DTInvoice1)
        Me.Panel6.Controls.Add(Me.TxtTime1)
        Me.Panel6.Controls.Add(Me.LblInvoiceDateH1)
        Me.Panel6.Name = "Panel6"
        Me.ToolTip1.SetToolTip(Me.Panel6, resources.GetString("Panel6.ToolTip"))
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = My.Resources.Resources.LogoIn
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, resources.GetString("PictureBox3.ToolTip"))
        '
        'TxtTaxTotal1
        '
        resources.ApplyResources(Me.TxtTaxTotal1, "TxtTaxTotal1")
        Me.TxtTaxTotal1.BackColor = System.Drawing.Color.White
        Me.TxtTaxTotal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTaxTotal1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTaxTotal1.Name = "TxtTaxTotal1"
        Me.TxtTaxTotal1.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.TxtTaxTotal1, resources.GetString("TxtTaxTotal1.ToolTip"))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.ForeColor = System.Drawing.Color.Yellow
        Me.Label31.Name = "Label31"
        Me.ToolTip1.SetToolTip(Me.Label31, resources.GetString("Label31.ToolTip"))
        '
        'PictureBox22
        '
        resources.ApplyResources(Me.PictureBox22, "PictureBox22")
        Me.PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox22.Image = My.Resources.Resources.LogoIn
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox22, resources.GetString("PictureBox22.ToolTip"))
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel8, Me.TxtCustomerBalance, Me.ToolStripStatusLabel12, Me.TsMaxCreditCustomers, Me.ToolStripStatusLabel10, Me.TsPeriodCustomer, Me.ToolStripStatusLabel19, Me.TxtPerCu})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.SizingGrip = False
        Me.ToolTip1.SetToolTip(Me.StatusStrip1, resources.GetString("StatusStrip1.ToolTip"))
        '
        'ToolStripStatusLabel2
        '
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel8
        '
        resources.ApplyResources(Me.ToolStripStatusLabel8, "ToolStripStatusLabel8")
        Me.ToolStripStatusLabel8.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel8.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        '
        'TxtCustomerBalance
        '
        resources.ApplyResources(Me.TxtCustomerBalance, "TxtCustomerBalance")
        Me.TxtCustomerBalance.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TxtCustomerBalance.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TxtCustomerBalance.Name = "TxtCustomerBalance"
        '
        'ToolStripStatusLabel12
        '
        resources.ApplyResources(Me.ToolStripStatusLabel12, "ToolStripStatusLabel12")
        Me.ToolStripStatusLabel12.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel12.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        '
        'TsMaxCreditCustomers
        '
        resources.ApplyResources(Me.TsMaxCreditCustomers, "TsMaxCreditCustomers")
        Me.TsMaxCreditCustomers.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TsMaxCreditCustomers.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TsMaxCreditCustomers.ForeColor = System.Drawing.Color.Maroon
        Me.TsMaxCreditCustomers.Name = "TsMaxCreditCustomers"
        '
        'ToolStripStatusLabel10
        '
        resources.ApplyResources(Me.ToolStripStatusLabel10, "ToolStripStatusLabel10")
        Me.ToolStripStatusLabel10.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel10.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        '
        'TsPeriodCustomer
        '
        resources.ApplyResources(Me.TsPeriodCustomer, "TsPeriodCustomer")
        Me.TsPeriodCustomer.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TsPeriodCustomer.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TsPeriodCustomer.ForeColor = System.Drawing.Color.Maroon
        Me.TsPeriodCustomer.Name = "TsPeriodCustomer"
        '
        'ToolStripStatusLabel19
        '
        resources.ApplyResources(Me.ToolStripStatusLabel19, "ToolStripStatusLabel19")
        Me.ToolStripStatusLabel19.BackColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel19.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel19.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        '
        'TxtPerCu
        '
        resources.ApplyResources(Me.TxtPerCu, "TxtPerCu")
        Me.TxtPerCu.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TxtPerCu.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.TxtPerCu.ForeColor = System.Drawing.Color.Maroon
        Me.TxtPerCu.Name = "TxtPerCu"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Disc")
        Me.ImageList1.Images.SetKeyName(1, "Dele")
        Me.ImageList1.Images.SetKeyName(2, "")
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
        Me.DataGridViewImageColumn2.ReadOnly = True
        '
        'FrmSalesInvoicesCashierDisplay
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TxtID)
        Me.Controls.Add(Me.TxtIDDe)
        Me.Controls.Add(Me.TxtQtyFill)
        Me.Controls.Add(Me.CmbWarehoseName)
        Me.Controls.Add(Me.StatusStrip1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmSalesInvoicesCashierDisplay"
        Me.ShowIcon = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Panel8.ResumeLayout(False)
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        CType(Me.DataGridViewD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
