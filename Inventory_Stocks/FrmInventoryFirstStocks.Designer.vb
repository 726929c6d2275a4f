<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInventoryFirstStocks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInventoryFirstStocks))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TxtIDDe = New System.Windows.Forms.TextBox()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.TxtID = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnInventoryBarcodeNo = New System.Windows.Forms.Button()
        Me.BtnInventorySearchItems = New System.Windows.Forms.Button()
        Me.BtnInventoryDevice = New System.Windows.Forms.Button()
        Me.groupBox2 = New System.Windows.Forms.Panel()
        Me.barcode = New System.Windows.Forms.PictureBox()
        Me.TxtImageLog = New System.Windows.Forms.TextBox()
        Me.lblEncodingTime = New System.Windows.Forms.Label()
        Me.txtEncoded = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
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
        Me.TxtCountItemNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTotalQty = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Units = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WarehouseID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WareHouse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.rowguid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        CType(Me.barcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.DGVINVOICE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemID, Me.ItemName, Me.Units, Me.WarehouseID, Me.WareHouse, Me.BatchNo, Me.QuantityIn, Me.CostPrice, Me.Delete, Me.rowguid, Me.E})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGVINVOICE.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVINVOICE.RowHeadersVisible = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVINVOICE.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVINVOICE.VirtualMode = True
        '
        'TxtID
        '
        Me.TxtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtID, "TxtID")
        Me.TxtID.Name = "TxtID"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.BtnInventoryBarcodeNo)
        Me.Panel2.Controls.Add(Me.DGVINVOICE)
        Me.Panel2.Controls.Add(Me.BtnInventorySearchItems)
        Me.Panel2.Controls.Add(Me.BtnInventoryDevice)
        Me.Panel2.Controls.Add(Me.TxtID)
        Me.Panel2.Controls.Add(Me.TxtIDDe)
        Me.Panel2.Controls.Add(Me.groupBox2)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'BtnInventoryBarcodeNo
        '
        Me.BtnInventoryBarcodeNo.BackColor = System.Drawing.Color.Transparent
        Me.BtnInventoryBarcodeNo.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnInventoryBarcodeNo, "BtnInventoryBarcodeNo")
        Me.BtnInventoryBarcodeNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnInventoryBarcodeNo.Image = My.Resources.Resources.Glyphish_Glyphish_195_barcode
        Me.BtnInventoryBarcodeNo.Name = "BtnInventoryBarcodeNo"
        Me.BtnInventoryBarcodeNo.UseVisualStyleBackColor = False
        '
        'BtnInventorySearchItems
        '
        Me.BtnInventorySearchItems.BackColor = System.Drawing.Color.Transparent
        Me.BtnInventorySearchItems.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnInventorySearchItems, "BtnInventorySearchItems")
        Me.BtnInventorySearchItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnInventorySearchItems.Image = My.Resources.Resources.Search
        Me.BtnInventorySearchItems.Name = "BtnInventorySearchItems"
        Me.BtnInventorySearchItems.UseVisualStyleBackColor = False
        '
        'BtnInventoryDevice
        '
        Me.BtnInventoryDevice.BackColor = System.Drawing.Color.Transparent
        Me.BtnInventoryDevice.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnInventoryDevice, "BtnInventoryDevice")
        Me.BtnInventoryDevice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnInventoryDevice.Image = My.Resources.Resources.Glyphish_Glyphish_32_iphone
        Me.BtnInventoryDevice.Name = "BtnInventoryDevice"
        Me.BtnInventoryDevice.UseVisualStyleBackColor = False
        '
        'groupBox2
        '
        Me.groupBox2.BackColor = System.Drawing.Color.White
        Me.groupBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.groupBox2.Controls.Add(Me.barcode)
        Me.groupBox2.Controls.Add(Me.TxtImageLog)
        resources.ApplyResources(Me.groupBox2, "groupBox2")
        Me.groupBox2.Name = "groupBox2"
        '
        'barcode
        '
        Me.barcode.BackColor = System.Drawing.SystemColors.Control
        Me.barcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.barcode, "barcode")
        Me.barcode.Name = "barcode"
        Me.barcode.TabStop = False
        '
        'TxtImageLog
        '
        Me.TxtImageLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtImageLog, "TxtImageLog")
        Me.TxtImageLog.ForeColor = System.Drawing.Color.Navy
        Me.TxtImageLog.Name = "TxtImageLog"
        '
        'lblEncodingTime
        '
        resources.ApplyResources(Me.lblEncodingTime, "lblEncodingTime")
        Me.lblEncodingTime.Name = "lblEncodingTime"
        '
        'txtEncoded
        '
        resources.ApplyResources(Me.txtEncoded, "txtEncoded")
        Me.txtEncoded.Name = "txtEncoded"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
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
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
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
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ItemID"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ItemName"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Units"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "WarehouseID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "WareHouse"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "BatchNo"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Teal
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "QuantityIn"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "CostPrice"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "rowguid"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "E"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'TxtCountItemNo
        '
        Me.TxtCountItemNo.BackColor = System.Drawing.Color.LightYellow
        Me.TxtCountItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtCountItemNo, "TxtCountItemNo")
        Me.TxtCountItemNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtCountItemNo.Name = "TxtCountItemNo"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'TxtTotalQty
        '
        Me.TxtTotalQty.BackColor = System.Drawing.Color.LightYellow
        Me.TxtTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTotalQty, "TxtTotalQty")
        Me.TxtTotalQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTotalQty.Name = "TxtTotalQty"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Navy
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Units
        '
        Me.Units.DataPropertyName = "Units"
        resources.ApplyResources(Me.Units, "Units")
        Me.Units.Name = "Units"
        Me.Units.ReadOnly = True
        Me.Units.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'WarehouseID
        '
        Me.WarehouseID.DataPropertyName = "WarehouseID"
        resources.ApplyResources(Me.WarehouseID, "WarehouseID")
        Me.WarehouseID.Name = "WarehouseID"
        '
        'WareHouse
        '
        Me.WareHouse.DataPropertyName = "WareHouse"
        resources.ApplyResources(Me.WareHouse, "WareHouse")
        Me.WareHouse.Name = "WareHouse"
        Me.WareHouse.ReadOnly = True
        Me.WareHouse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Teal
        Me.BatchNo.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.ReadOnly = True
        Me.BatchNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityIn
        '
        Me.QuantityIn.DataPropertyName = "QuantityIn"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.QuantityIn.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.QuantityIn, "QuantityIn")
        Me.QuantityIn.Name = "QuantityIn"
        Me.QuantityIn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CostPrice
        '
        Me.CostPrice.DataPropertyName = "CostPrice"
        resources.ApplyResources(Me.CostPrice, "CostPrice")
        Me.CostPrice.Name = "CostPrice"
        '
        'Delete
        '
        Me.Delete.DataPropertyName = "Delete"
        resources.ApplyResources(Me.Delete, "Delete")
        Me.Delete.Image = My.Resources.Resources.error_32x32
        Me.Delete.Name = "Delete"
        '
        'rowguid
        '
        Me.rowguid.DataPropertyName = "rowguid"
        resources.ApplyResources(Me.rowguid, "rowguid")
        Me.rowguid.Name = "rowguid"
        '
        'E
        '
        Me.E.DataPropertyName = "E"
        resources.ApplyResources(Me.E, "E")
        Me.E.Name = "E"
        '
        'FrmInventoryFirstStocks
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.TxtCountItemNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtTotalQty)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.lblEncodingTime)
        Me.Controls.Add(Me.txtEncoded)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmInventoryFirstStocks"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        CType(Me.barcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtIDDe As System.Windows.Forms.TextBox
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnInventoryDevice As System.Windows.Forms.Button
    Friend WithEvents BtnInventorySearchItems As System.Windows.Forms.Button
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents groupBox2 As System.Windows.Forms.Panel
    Friend WithEvents barcode As System.Windows.Forms.PictureBox
    Friend WithEvents TxtImageLog As System.Windows.Forms.TextBox
    Friend WithEvents lblEncodingTime As System.Windows.Forms.Label
    Friend WithEvents txtEncoded As System.Windows.Forms.Label
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnInventoryBarcodeNo As System.Windows.Forms.Button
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
    Friend WithEvents TxtCountItemNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Units As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WareHouse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityIn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents rowguid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents E As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
