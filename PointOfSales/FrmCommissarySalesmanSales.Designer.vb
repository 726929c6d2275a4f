<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCommissarySalesmanSales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCommissarySalesmanSales))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.PageNoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateGr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NetQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NetTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NetCostPriceTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Profit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RetQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrmValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PayType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CmbNameSalesman = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbGroups = New System.Windows.Forms.ComboBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbTypeInvoice = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DUOrder = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmbWarehouse = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbEmpName = New System.Windows.Forms.ComboBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTFrom = New Classes.NullableDateTimePicker1()
        Me.DTTo = New Classes.NullableDateTimePicker1()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelCostCenter = New System.Windows.Forms.Label()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.ToTime = New Classes.NullableDateTimePicker4()
        Me.FromTime = New Classes.NullableDateTimePicker3()
        Me.ChKStartBalance = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChCom = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CmbItemName = New System.Windows.Forms.TextBox()
        Me.CmbItemNo = New System.Windows.Forms.TextBox()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AllowUserToResizeColumns = False
        Me.DGVINVOICE.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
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
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PageNoID, Me.Sr, Me.ItemID, Me.ItemName, Me.InvoiceID, Me.DateGr, Me.NetQuantity, Me.NetTotal, Me.NetCostPriceTotal, Me.Profit, Me.RetQuantity, Me.FrmValue, Me.PayType})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'PageNoID
        '
        Me.PageNoID.DataPropertyName = "PageNoID"
        resources.ApplyResources(Me.PageNoID, "PageNoID")
        Me.PageNoID.Name = "PageNoID"
        Me.PageNoID.ReadOnly = True
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        Me.Sr.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Sr, "Sr")
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Navy
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Navy
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'InvoiceID
        '
        Me.InvoiceID.DataPropertyName = "InvoiceID"
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Maroon
        Me.InvoiceID.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.InvoiceID, "InvoiceID")
        Me.InvoiceID.Name = "InvoiceID"
        Me.InvoiceID.ReadOnly = True
        Me.InvoiceID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DateGr
        '
        Me.DateGr.DataPropertyName = "DateGr"
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Maroon
        Me.DateGr.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.DateGr, "DateGr")
        Me.DateGr.Name = "DateGr"
        Me.DateGr.ReadOnly = True
        Me.DateGr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NetQuantity
        '
        Me.NetQuantity.DataPropertyName = "NetQuantity"
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle19.NullValue = Nothing
        Me.NetQuantity.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.NetQuantity, "NetQuantity")
        Me.NetQuantity.Name = "NetQuantity"
        Me.NetQuantity.ReadOnly = True
        Me.NetQuantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NetTotal
        '
        Me.NetTotal.DataPropertyName = "NetTotal"
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.NetTotal.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.NetTotal, "NetTotal")
        Me.NetTotal.Name = "NetTotal"
        Me.NetTotal.ReadOnly = True
        Me.NetTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NetCostPriceTotal
        '
        Me.NetCostPriceTotal.DataPropertyName = "NetCostPriceTotal"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.NetCostPriceTotal.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.NetCostPriceTotal, "NetCostPriceTotal")
        Me.NetCostPriceTotal.Name = "NetCostPriceTotal"
        Me.NetCostPriceTotal.ReadOnly = True
        Me.NetCostPriceTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Profit
        '
        Me.Profit.DataPropertyName = "Profit"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Profit.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Profit, "Profit")
        Me.Profit.Name = "Profit"
        Me.Profit.ReadOnly = True
        Me.Profit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'RetQuantity
        '
        Me.RetQuantity.DataPropertyName = "RetQuantity"
        resources.ApplyResources(Me.RetQuantity, "RetQuantity")
        Me.RetQuantity.Name = "RetQuantity"
        Me.RetQuantity.ReadOnly = True
        '
        'FrmValue
        '
        Me.FrmValue.DataPropertyName = "FrmValue"
        resources.ApplyResources(Me.FrmValue, "FrmValue")
        Me.FrmValue.Name = "FrmValue"
        Me.FrmValue.ReadOnly = True
        '
        'PayType
        '
        Me.PayType.DataPropertyName = "PayType"
        resources.ApplyResources(Me.PayType, "PayType")
        Me.PayType.Name = "PayType"
        Me.PayType.ReadOnly = True
        Me.PayType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.LightGray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Name = "Label12"
        Me.Label12.Tag = ""
        '
        'CmbNameSalesman
        '
        resources.ApplyResources(Me.CmbNameSalesman, "CmbNameSalesman")
        Me.CmbNameSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbNameSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbNameSalesman.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbNameSalesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameSalesman.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbNameSalesman.FormattingEnabled = True
        Me.CmbNameSalesman.Name = "CmbNameSalesman"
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
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        Me.Label3.Tag = ""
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        '
        'CmbGroups
        '
        resources.ApplyResources(Me.CmbGroups, "CmbGroups")
        Me.CmbGroups.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGroups.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGroups.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGroups.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbGroups.FormattingEnabled = True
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
        Me.BtnShow.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        resources.ApplyResources(Me.BtnPrint, "BtnPrint")
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrint.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Image = My.Resources.Resources.print_32x32
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.UseVisualStyleBackColor = False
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
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'CmbTypeInvoice
        '
        resources.ApplyResources(Me.CmbTypeInvoice, "CmbTypeInvoice")
        Me.CmbTypeInvoice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbTypeInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeInvoice.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbTypeInvoice.FormattingEnabled = True
        Me.CmbTypeInvoice.Items.AddRange(New Object() {resources.GetString("CmbTypeInvoice.Items"), resources.GetString("CmbTypeInvoice.Items1"), resources.GetString("CmbTypeInvoice.Items2")})
        Me.CmbTypeInvoice.Name = "CmbTypeInvoice"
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
        'DUOrder
        '
        resources.ApplyResources(Me.DUOrder, "DUOrder")
        Me.DUOrder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DUOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DUOrder.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.DUOrder.FormattingEnabled = True
        Me.DUOrder.Items.AddRange(New Object() {resources.GetString("DUOrder.Items"), resources.GetString("DUOrder.Items1"), resources.GetString("DUOrder.Items2"), resources.GetString("DUOrder.Items3"), resources.GetString("DUOrder.Items4"), resources.GetString("DUOrder.Items5"), resources.GetString("DUOrder.Items6"), resources.GetString("DUOrder.Items7"), resources.GetString("DUOrder.Items8"), resources.GetString("DUOrder.Items9"), resources.GetString("DUOrder.Items10")})
        Me.DUOrder.Name = "DUOrder"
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
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.LightGray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Name = "Label13"
        Me.Label13.Tag = ""
        '
        'CmbWarehouse
        '
        resources.ApplyResources(Me.CmbWarehouse, "CmbWarehouse")
        Me.CmbWarehouse.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbWarehouse.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbWarehouse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWarehouse.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbWarehouse.FormattingEnabled = True
        Me.CmbWarehouse.Name = "CmbWarehouse"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.LightGray
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Name = "Label11"
        Me.Label11.Tag = ""
        '
        'CmbEmpName
        '
        resources.ApplyResources(Me.CmbEmpName, "CmbEmpName")
        Me.CmbEmpName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbEmpName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbEmpName.FormattingEnabled = True
        Me.CmbEmpName.Name = "CmbEmpName"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "PageNoID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Sr"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold)
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ItemID"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ItemName"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "InvoiceID"
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Maroon
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "DateGr"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Maroon
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "NetQuantity"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "NetTotal"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "NetCostPriceTotal"
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Profit"
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "RetQuantity"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "FrmValue"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DTFrom
        '
        resources.ApplyResources(Me.DTFrom, "DTFrom")
        Me.DTFrom.BackColor = System.Drawing.Color.Transparent
        Me.DTFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Value = Nothing
        '
        'DTTo
        '
        resources.ApplyResources(Me.DTTo, "DTTo")
        Me.DTTo.BackColor = System.Drawing.Color.Transparent
        Me.DTTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Value = Nothing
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
        'LabelCostCenter
        '
        resources.ApplyResources(Me.LabelCostCenter, "LabelCostCenter")
        Me.LabelCostCenter.BackColor = System.Drawing.Color.LightGray
        Me.LabelCostCenter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCostCenter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LabelCostCenter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCostCenter.Name = "LabelCostCenter"
        Me.LabelCostCenter.Tag = ""
        '
        'CmbCostCenter
        '
        resources.ApplyResources(Me.CmbCostCenter, "CmbCostCenter")
        Me.CmbCostCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbCostCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCostCenter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbCostCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCostCenter.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbCostCenter.FormattingEnabled = True
        Me.CmbCostCenter.Name = "CmbCostCenter"
        '
        'ToTime
        '
        resources.ApplyResources(Me.ToTime, "ToTime")
        Me.ToTime.BackColor = System.Drawing.Color.Transparent
        Me.ToTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToTime.Name = "ToTime"
        Me.ToTime.Value = Nothing
        '
        'FromTime
        '
        resources.ApplyResources(Me.FromTime, "FromTime")
        Me.FromTime.BackColor = System.Drawing.Color.Transparent
        Me.FromTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromTime.Name = "FromTime"
        Me.FromTime.Value = Nothing
        '
        'ChKStartBalance
        '
        resources.ApplyResources(Me.ChKStartBalance, "ChKStartBalance")
        Me.ChKStartBalance.BackColor = System.Drawing.Color.LightGray
        Me.ChKStartBalance.Checked = True
        Me.ChKStartBalance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChKStartBalance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChKStartBalance.Name = "ChKStartBalance"
        Me.ChKStartBalance.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChKStartBalance)
        Me.Panel1.Name = "Panel1"
        '
        'ChCom
        '
        resources.ApplyResources(Me.ChCom, "ChCom")
        Me.ChCom.BackColor = System.Drawing.Color.LightGray
        Me.ChCom.Checked = True
        Me.ChCom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChCom.Name = "ChCom"
        Me.ChCom.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ChCom)
        Me.Panel2.Name = "Panel2"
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
        'CmbItemNo
        '
        resources.ApplyResources(Me.CmbItemNo, "CmbItemNo")
        Me.CmbItemNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItemNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CmbItemNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CmbItemNo.ForeColor = System.Drawing.Color.Navy
        Me.CmbItemNo.Name = "CmbItemNo"
        '
        'FrmCommissarySalesmanSales
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CmbItemName)
        Me.Controls.Add(Me.CmbItemNo)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.ToTime)
        Me.Controls.Add(Me.FromTime)
        Me.Controls.Add(Me.LabelCostCenter)
        Me.Controls.Add(Me.CmbCostCenter)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CmbEmpName)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CmbWarehouse)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmbTypeInvoice)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DUOrder)
        Me.Controls.Add(Me.DTTo)
        Me.Controls.Add(Me.DTFrom)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbGroups)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.CmbNameSalesman)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmCommissarySalesmanSales"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CmbNameSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents DTFrom As Classes.NullableDateTimePicker1
    Friend WithEvents DTTo As Classes.NullableDateTimePicker1
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbTypeInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DUOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CmbWarehouse As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CmbEmpName As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelCostCenter As System.Windows.Forms.Label
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents ToTime As Classes.NullableDateTimePicker4
    Friend WithEvents FromTime As Classes.NullableDateTimePicker3
    Friend WithEvents PageNoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateGr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetCostPriceTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Profit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RetQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrmValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChKStartBalance As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ChCom As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CmbItemName As System.Windows.Forms.TextBox
    Friend WithEvents CmbItemNo As System.Windows.Forms.TextBox
End Class
