Partial Class FrmCustomers
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbSearch = New System.Windows.Forms.ComboBox
        Me.TxtSearch = New System.Windows.Forms.TextBox
        Me.LisBSearch = New System.Windows.Forms.ListBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCustomerNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCustomerNameArb = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtCustomerNameEng = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.TxtAccountNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtCustomerContactArb = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCustomerAddressArb = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.BtnCountry = New System.Windows.Forms.Button
        Me.CmbCountry = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.BtnCity = New System.Windows.Forms.Button
        Me.CmbCity = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtMobile = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TxtPhone = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtFax = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TxtEmail = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtPOBox = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtZip = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbNameSalesman = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CmbCustomerGroup = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNotes = New System.Windows.Forms.TextBox
        Me.BtnReportStatment = New System.Windows.Forms.Button
        Me.BtnReportOpeningBalance = New System.Windows.Forms.Button
        Me.BtnReportPurchasesMovement = New System.Windows.Forms.Button
        Me.BtnPurchasesPriceItems = New System.Windows.Forms.Button
        Me.BtnDebitLimieCustomer = New System.Windows.Forms.Button
        Me.BtnPrintCard = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.CmbPrice = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtDiscountCash = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtBarcodeNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbType = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtTaxNo = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtIdnitityNo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ChAddTax = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.TxtOpenBal = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.TxtDebitBal = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.TxtCreditBal = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.TxtCurBal = New System.Windows.Forms.Label
        Me.BtnBranchCustomer = New System.Windows.Forms.Button
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView
        Me.BtnNew = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnUndo = New System.Windows.Forms.Button
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnArchive = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtCustomerID = New System.Windows.Forms.TextBox
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PCName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PCPerson = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mobile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.CmbSearch)
        Me.GroupBox3.Controls.Add(Me.TxtSearch)
        Me.GroupBox3.Controls.Add(Me.LisBSearch)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(260, 520)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Search by"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbSearch
        '
        Me.CmbSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSearch.FormattingEnabled = True
        Me.CmbSearch.Items.AddRange(New Object() {"Customer No", "Name", "Tax No"})
        Me.CmbSearch.Location = New System.Drawing.Point(92, 20)
        Me.CmbSearch.Name = "CmbSearch"
        Me.CmbSearch.Size = New System.Drawing.Size(160, 21)
        Me.CmbSearch.TabIndex = 1
        '
        'TxtSearch
        '
        Me.TxtSearch.Location = New System.Drawing.Point(8, 48)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(244, 20)
        Me.TxtSearch.TabIndex = 2
        '
        'LisBSearch
        '
        Me.LisBSearch.FormattingEnabled = True
        Me.LisBSearch.IntegralHeight = False
        Me.LisBSearch.Location = New System.Drawing.Point(8, 76)
        Me.LisBSearch.Name = "LisBSearch"
        Me.LisBSearch.Size = New System.Drawing.Size(244, 432)
        Me.LisBSearch.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.Location = New System.Drawing.Point(276, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(716, 520)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtCustomerNo)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtCustomerNameArb)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtCustomerNameEng)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.BtnBrowse)
        Me.TabPage1.Controls.Add(Me.TxtAccountNo)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtCustomerContactArb)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtCustomerAddressArb)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.BtnCountry)
        Me.TabPage1.Controls.Add(Me.CmbCountry)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.BtnCity)
        Me.TabPage1.Controls.Add(Me.CmbCity)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.TxtMobile)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.TxtPhone)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtFax)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.TxtEmail)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.TxtPOBox)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.TxtZip)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.CmbNameSalesman)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.CmbCustomerGroup)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtNotes)
        Me.TabPage1.Controls.Add(Me.BtnReportStatment)
        Me.TabPage1.Controls.Add(Me.BtnReportOpeningBalance)
        Me.TabPage1.Controls.Add(Me.BtnReportPurchasesMovement)
        Me.TabPage1.Controls.Add(Me.BtnPurchasesPriceItems)
        Me.TabPage1.Controls.Add(Me.BtnDebitLimieCustomer)
        Me.TabPage1.Controls.Add(Me.BtnPrintCard)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(708, 494)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Customer"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Controls.Add(Me.CmbPrice)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.TxtDiscountCash)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Controls.Add(Me.TxtBarcodeNo)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.CmbType)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.TxtTaxNo)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.TxtIdnitityNo)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(708, 494)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Sales and tax"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BtnBranchCustomer)
        Me.TabPage2.Controls.Add(Me.DGVINVOICE)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(708, 494)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Branches"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(592, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 21)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Customer No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustomerNo
        '
        Me.TxtCustomerNo.Location = New System.Drawing.Point(392, 12)
        Me.TxtCustomerNo.Name = "TxtCustomerNo"
        Me.TxtCustomerNo.ReadOnly = True
        Me.TxtCustomerNo.Size = New System.Drawing.Size(194, 20)
        Me.TxtCustomerNo.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(592, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 21)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Name (Arabic)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustomerNameArb
        '
        Me.TxtCustomerNameArb.Location = New System.Drawing.Point(392, 40)
        Me.TxtCustomerNameArb.Name = "TxtCustomerNameArb"
        Me.TxtCustomerNameArb.Size = New System.Drawing.Size(194, 20)
        Me.TxtCustomerNameArb.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(592, 68)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 21)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Name (English)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustomerNameEng
        '
        Me.TxtCustomerNameEng.Location = New System.Drawing.Point(392, 68)
        Me.TxtCustomerNameEng.Name = "TxtCustomerNameEng"
        Me.TxtCustomerNameEng.Size = New System.Drawing.Size(194, 20)
        Me.TxtCustomerNameEng.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(592, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 21)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Account No"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(392, 95)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(30, 23)
        Me.BtnBrowse.TabIndex = 7
        Me.BtnBrowse.Text = "..."
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'TxtAccountNo
        '
        Me.TxtAccountNo.Location = New System.Drawing.Point(426, 96)
        Me.TxtAccountNo.Name = "TxtAccountNo"
        Me.TxtAccountNo.Size = New System.Drawing.Size(160, 20)
        Me.TxtAccountNo.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(592, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 21)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Contact person"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustomerContactArb
        '
        Me.TxtCustomerContactArb.Location = New System.Drawing.Point(392, 124)
        Me.TxtCustomerContactArb.Name = "TxtCustomerContactArb"
        Me.TxtCustomerContactArb.Size = New System.Drawing.Size(194, 20)
        Me.TxtCustomerContactArb.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(592, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 21)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Address"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustomerAddressArb
        '
        Me.TxtCustomerAddressArb.Location = New System.Drawing.Point(392, 152)
        Me.TxtCustomerAddressArb.Name = "TxtCustomerAddressArb"
        Me.TxtCustomerAddressArb.Size = New System.Drawing.Size(194, 20)
        Me.TxtCustomerAddressArb.TabIndex = 12
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(592, 180)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(108, 21)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Country"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCountry
        '
        Me.BtnCountry.Location = New System.Drawing.Point(392, 179)
        Me.BtnCountry.Name = "BtnCountry"
        Me.BtnCountry.Size = New System.Drawing.Size(30, 23)
        Me.BtnCountry.TabIndex = 14
        Me.BtnCountry.Text = "+"
        Me.BtnCountry.UseVisualStyleBackColor = True
        '
        'CmbCountry
        '
        Me.CmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCountry.FormattingEnabled = True
        Me.CmbCountry.Location = New System.Drawing.Point(426, 180)
        Me.CmbCountry.Name = "CmbCountry"
        Me.CmbCountry.Size = New System.Drawing.Size(160, 21)
        Me.CmbCountry.TabIndex = 15
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(592, 208)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(108, 21)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "City"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCity
        '
        Me.BtnCity.Location = New System.Drawing.Point(392, 207)
        Me.BtnCity.Name = "BtnCity"
        Me.BtnCity.Size = New System.Drawing.Size(30, 23)
        Me.BtnCity.TabIndex = 17
        Me.BtnCity.Text = "+"
        Me.BtnCity.UseVisualStyleBackColor = True
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.FormattingEnabled = True
        Me.CmbCity.Location = New System.Drawing.Point(426, 208)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(160, 21)
        Me.CmbCity.TabIndex = 18
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(236, 12)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(108, 21)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Mobile"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtMobile
        '
        Me.TxtMobile.Location = New System.Drawing.Point(8, 12)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(222, 20)
        Me.TxtMobile.TabIndex = 20
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(236, 40)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(108, 21)
        Me.Label40.TabIndex = 21
        Me.Label40.Text = "Phone"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPhone
        '
        Me.TxtPhone.Location = New System.Drawing.Point(8, 40)
        Me.TxtPhone.Name = "TxtPhone"
        Me.TxtPhone.Size = New System.Drawing.Size(222, 20)
        Me.TxtPhone.TabIndex = 22
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(236, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 21)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Fax"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtFax
        '
        Me.TxtFax.Location = New System.Drawing.Point(8, 68)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(222, 20)
        Me.TxtFax.TabIndex = 24
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(236, 96)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(108, 21)
        Me.Label41.TabIndex = 25
        Me.Label41.Text = "E-mail"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(8, 96)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(222, 20)
        Me.TxtEmail.TabIndex = 26
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(236, 124)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 21)
        Me.Label37.TabIndex = 27
        Me.Label37.Text = "P.O. Box"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPOBox
        '
        Me.TxtPOBox.Location = New System.Drawing.Point(8, 124)
        Me.TxtPOBox.Name = "TxtPOBox"
        Me.TxtPOBox.Size = New System.Drawing.Size(222, 20)
        Me.TxtPOBox.TabIndex = 28
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(236, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 21)
        Me.Label36.TabIndex = 29
        Me.Label36.Text = "Zip code"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtZip
        '
        Me.TxtZip.Location = New System.Drawing.Point(8, 152)
        Me.TxtZip.Name = "TxtZip"
        Me.TxtZip.Size = New System.Drawing.Size(222, 20)
        Me.TxtZip.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(236, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 21)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Salesman"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbNameSalesman
        '
        Me.CmbNameSalesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameSalesman.FormattingEnabled = True
        Me.CmbNameSalesman.Location = New System.Drawing.Point(8, 180)
        Me.CmbNameSalesman.Name = "CmbNameSalesman"
        Me.CmbNameSalesman.Size = New System.Drawing.Size(222, 21)
        Me.CmbNameSalesman.TabIndex = 32
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(236, 208)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 21)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Customer group"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbCustomerGroup
        '
        Me.CmbCustomerGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCustomerGroup.FormattingEnabled = True
        Me.CmbCustomerGroup.Location = New System.Drawing.Point(8, 208)
        Me.CmbCustomerGroup.Name = "CmbCustomerGroup"
        Me.CmbCustomerGroup.Size = New System.Drawing.Size(222, 21)
        Me.CmbCustomerGroup.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(592, 236)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 21)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Notes"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNotes
        '
        Me.TxtNotes.Location = New System.Drawing.Point(8, 236)
        Me.TxtNotes.Multiline = True
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(578, 56)
        Me.TxtNotes.TabIndex = 36
        '
        'BtnReportStatment
        '
        Me.BtnReportStatment.Location = New System.Drawing.Point(8, 310)
        Me.BtnReportStatment.Name = "BtnReportStatment"
        Me.BtnReportStatment.Size = New System.Drawing.Size(110, 28)
        Me.BtnReportStatment.TabIndex = 37
        Me.BtnReportStatment.Text = "Statement"
        Me.BtnReportStatment.UseVisualStyleBackColor = True
        '
        'BtnReportOpeningBalance
        '
        Me.BtnReportOpeningBalance.Location = New System.Drawing.Point(124, 310)
        Me.BtnReportOpeningBalance.Name = "BtnReportOpeningBalance"
        Me.BtnReportOpeningBalance.Size = New System.Drawing.Size(110, 28)
        Me.BtnReportOpeningBalance.TabIndex = 38
        Me.BtnReportOpeningBalance.Text = "Opening balance"
        Me.BtnReportOpeningBalance.UseVisualStyleBackColor = True
        '
        'BtnReportPurchasesMovement
        '
        Me.BtnReportPurchasesMovement.Location = New System.Drawing.Point(240, 310)
        Me.BtnReportPurchasesMovement.Name = "BtnReportPurchasesMovement"
        Me.BtnReportPurchasesMovement.Size = New System.Drawing.Size(110, 28)
        Me.BtnReportPurchasesMovement.TabIndex = 39
        Me.BtnReportPurchasesMovement.Text = "Sales movement"
        Me.BtnReportPurchasesMovement.UseVisualStyleBackColor = True
        '
        'BtnPurchasesPriceItems
        '
        Me.BtnPurchasesPriceItems.Location = New System.Drawing.Point(356, 310)
        Me.BtnPurchasesPriceItems.Name = "BtnPurchasesPriceItems"
        Me.BtnPurchasesPriceItems.Size = New System.Drawing.Size(110, 28)
        Me.BtnPurchasesPriceItems.TabIndex = 40
        Me.BtnPurchasesPriceItems.Text = "Item prices"
        Me.BtnPurchasesPriceItems.UseVisualStyleBackColor = True
        '
        'BtnDebitLimieCustomer
        '
        Me.BtnDebitLimieCustomer.Location = New System.Drawing.Point(472, 310)
        Me.BtnDebitLimieCustomer.Name = "BtnDebitLimieCustomer"
        Me.BtnDebitLimieCustomer.Size = New System.Drawing.Size(110, 28)
        Me.BtnDebitLimieCustomer.TabIndex = 41
        Me.BtnDebitLimieCustomer.Text = "Debit limit"
        Me.BtnDebitLimieCustomer.UseVisualStyleBackColor = True
        '
        'BtnPrintCard
        '
        Me.BtnPrintCard.Location = New System.Drawing.Point(588, 310)
        Me.BtnPrintCard.Name = "BtnPrintCard"
        Me.BtnPrintCard.Size = New System.Drawing.Size(110, 28)
        Me.BtnPrintCard.TabIndex = 42
        Me.BtnPrintCard.Text = "Print card"
        Me.BtnPrintCard.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(592, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 21)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Price"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPrice
        '
        Me.CmbPrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrice.FormattingEnabled = True
        Me.CmbPrice.Items.AddRange(New Object() {"Sales price", "Cost price", "Average price", "Minimum price", "Wholesale price", "Customer price"})
        Me.CmbPrice.Location = New System.Drawing.Point(392, 12)
        Me.CmbPrice.Name = "CmbPrice"
        Me.CmbPrice.Size = New System.Drawing.Size(194, 21)
        Me.CmbPrice.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(592, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 21)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Discount %"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDiscountCash
        '
        Me.TxtDiscountCash.Location = New System.Drawing.Point(392, 40)
        Me.TxtDiscountCash.Name = "TxtDiscountCash"
        Me.TxtDiscountCash.Size = New System.Drawing.Size(194, 20)
        Me.TxtDiscountCash.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(592, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 21)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Barcode No"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBarcodeNo
        '
        Me.TxtBarcodeNo.Location = New System.Drawing.Point(392, 68)
        Me.TxtBarcodeNo.Name = "TxtBarcodeNo"
        Me.TxtBarcodeNo.Size = New System.Drawing.Size(194, 20)
        Me.TxtBarcodeNo.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(592, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 21)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbType
        '
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {"Individual", "Company"})
        Me.CmbType.Location = New System.Drawing.Point(392, 96)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(194, 21)
        Me.CmbType.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(236, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 21)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Tax No"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTaxNo
        '
        Me.TxtTaxNo.Location = New System.Drawing.Point(8, 12)
        Me.TxtTaxNo.Name = "TxtTaxNo"
        Me.TxtTaxNo.Size = New System.Drawing.Size(222, 20)
        Me.TxtTaxNo.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(236, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 21)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Identity No"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIdnitityNo
        '
        Me.TxtIdnitityNo.Location = New System.Drawing.Point(8, 40)
        Me.TxtIdnitityNo.Name = "TxtIdnitityNo"
        Me.TxtIdnitityNo.Size = New System.Drawing.Size(222, 20)
        Me.TxtIdnitityNo.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(236, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 21)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Tax"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ChAddTax)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(8, 66)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(222, 26)
        Me.Panel2.TabIndex = 13
        '
        'ChAddTax
        '
        Me.ChAddTax.Location = New System.Drawing.Point(6, 2)
        Me.ChAddTax.Name = "ChAddTax"
        Me.ChAddTax.Size = New System.Drawing.Size(200, 20)
        Me.ChAddTax.TabIndex = 0
        Me.ChAddTax.Text = "Add tax to invoices"
        Me.ChAddTax.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.TxtOpenBal)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.TxtDebitBal)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Controls.Add(Me.TxtCreditBal)
        Me.GroupBox4.Controls.Add(Me.Label66)
        Me.GroupBox4.Controls.Add(Me.TxtCurBal)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 130)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(692, 80)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Balance"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(12, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(160, 20)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Opening balance"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtOpenBal
        '
        Me.TxtOpenBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOpenBal.Location = New System.Drawing.Point(12, 44)
        Me.TxtOpenBal.Name = "TxtOpenBal"
        Me.TxtOpenBal.Size = New System.Drawing.Size(160, 22)
        Me.TxtOpenBal.TabIndex = 1
        Me.TxtOpenBal.Text = "0"
        Me.TxtOpenBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(182, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(160, 20)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Debit"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtDebitBal
        '
        Me.TxtDebitBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDebitBal.Location = New System.Drawing.Point(182, 44)
        Me.TxtDebitBal.Name = "TxtDebitBal"
        Me.TxtDebitBal.Size = New System.Drawing.Size(160, 22)
        Me.TxtDebitBal.TabIndex = 3
        Me.TxtDebitBal.Text = "0"
        Me.TxtDebitBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(352, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(160, 20)
        Me.Label62.TabIndex = 4
        Me.Label62.Text = "Credit"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCreditBal
        '
        Me.TxtCreditBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditBal.Location = New System.Drawing.Point(352, 44)
        Me.TxtCreditBal.Name = "TxtCreditBal"
        Me.TxtCreditBal.Size = New System.Drawing.Size(160, 22)
        Me.TxtCreditBal.TabIndex = 5
        Me.TxtCreditBal.Text = "0"
        Me.TxtCreditBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(522, 20)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(160, 20)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "Current balance"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCurBal
        '
        Me.TxtCurBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurBal.Location = New System.Drawing.Point(522, 44)
        Me.TxtCurBal.Name = "TxtCurBal"
        Me.TxtCurBal.Size = New System.Drawing.Size(160, 22)
        Me.TxtCurBal.TabIndex = 7
        Me.TxtCurBal.Text = "0"
        Me.TxtCurBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnBranchCustomer
        '
        Me.BtnBranchCustomer.Location = New System.Drawing.Point(8, 8)
        Me.BtnBranchCustomer.Name = "BtnBranchCustomer"
        Me.BtnBranchCustomer.Size = New System.Drawing.Size(160, 28)
        Me.BtnBranchCustomer.TabIndex = 0
        Me.BtnBranchCustomer.Text = "Customer branches"
        Me.BtnBranchCustomer.UseVisualStyleBackColor = True
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AutoGenerateColumns = False
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.ID, Me.PCName, Me.PCPerson, Me.Mobile})
        Me.DGVINVOICE.Location = New System.Drawing.Point(8, 44)
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.Size = New System.Drawing.Size(692, 436)
        Me.DGVINVOICE.TabIndex = 1
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(8, 536)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 30)
        Me.BtnNew.TabIndex = 2
        Me.BtnNew.Text = "New"
        Me.BtnNew.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(104, 536)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(90, 30)
        Me.BtnEdit.TabIndex = 3
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(200, 536)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 30)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnUndo
        '
        Me.BtnUndo.Location = New System.Drawing.Point(296, 536)
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.Size = New System.Drawing.Size(90, 30)
        Me.BtnUndo.TabIndex = 5
        Me.BtnUndo.Text = "Undo"
        Me.BtnUndo.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(392, 536)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(90, 30)
        Me.BtnDelete.TabIndex = 6
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(488, 536)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(90, 30)
        Me.BtnPrint.TabIndex = 7
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnArchive
        '
        Me.BtnArchive.Location = New System.Drawing.Point(584, 536)
        Me.BtnArchive.Name = "BtnArchive"
        Me.BtnArchive.Size = New System.Drawing.Size(90, 30)
        Me.BtnArchive.TabIndex = 8
        Me.BtnArchive.Text = "Archive"
        Me.BtnArchive.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(680, 536)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 30)
        Me.BtnExit.TabIndex = 9
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(790, 541)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 21)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "ID"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustomerID
        '
        Me.TxtCustomerID.Location = New System.Drawing.Point(856, 541)
        Me.TxtCustomerID.Name = "TxtCustomerID"
        Me.TxtCustomerID.ReadOnly = True
        Me.TxtCustomerID.Size = New System.Drawing.Size(136, 20)
        Me.TxtCustomerID.TabIndex = 11
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        Me.Sr.HeaderText = "No"
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.Width = 50
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'PCName
        '
        Me.PCName.DataPropertyName = "PCName"
        Me.PCName.HeaderText = "Branch"
        Me.PCName.Name = "PCName"
        Me.PCName.ReadOnly = True
        Me.PCName.Width = 260
        '
        'PCPerson
        '
        Me.PCPerson.DataPropertyName = "PCPerson"
        Me.PCPerson.HeaderText = "Contact"
        Me.PCPerson.Name = "PCPerson"
        Me.PCPerson.ReadOnly = True
        Me.PCPerson.Width = 200
        '
        'Mobile
        '
        Me.Mobile.DataPropertyName = "Mobile"
        Me.Mobile.HeaderText = "Mobile"
        Me.Mobile.Name = "Mobile"
        Me.Mobile.ReadOnly = True
        Me.Mobile.Width = 130
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'FrmCustomers
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 576)
        Me.Controls.Add(Me.TxtCustomerID)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnArchive)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmCustomers"
        Me.Text = "Customers"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LisBSearch As System.Windows.Forms.ListBox
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustomerNameArb As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustomerContactArb As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCustomerAddressArb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtCustomerNo As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtZip As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtPOBox As System.Windows.Forms.TextBox
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtPhone As System.Windows.Forms.TextBox
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents TxtCustomerID As System.Windows.Forms.TextBox
    Friend WithEvents CmbNameSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnCountry As System.Windows.Forms.Button
    Friend WithEvents BtnCity As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbSearch As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbCustomerGroup As System.Windows.Forms.ComboBox
    Friend WithEvents BtnBranchCustomer As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CmbPrice As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDiscountCash As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtBarcodeNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnPrintCard As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
