<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportItems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImportItems))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TxtPath = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbWarehouse = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmbGruopName = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbUnitName = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemNameEng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceSales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MinPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WholePrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityAv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnOpenFile = New System.Windows.Forms.Button()
        Me.BbtCancelDevice = New System.Windows.Forms.Button()
        Me.BtnOkDevice = New System.Windows.Forms.Button()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtPath
        '
        Me.TxtPath.BackColor = System.Drawing.Color.White
        Me.TxtPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPath, "TxtPath")
        Me.TxtPath.ForeColor = System.Drawing.Color.Navy
        Me.TxtPath.Name = "TxtPath"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'CmbWarehouse
        '
        resources.ApplyResources(Me.CmbWarehouse, "CmbWarehouse")
        Me.CmbWarehouse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWarehouse.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbWarehouse.FormattingEnabled = True
        Me.CmbWarehouse.Name = "CmbWarehouse"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.LightGray
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Name = "Label16"
        '
        'CmbGruopName
        '
        resources.ApplyResources(Me.CmbGruopName, "CmbGruopName")
        Me.CmbGruopName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbGruopName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGruopName.DropDownWidth = 156
        Me.CmbGruopName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbGruopName.FormattingEnabled = True
        Me.CmbGruopName.Name = "CmbGruopName"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.LightGray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'CmbUnitName
        '
        resources.ApplyResources(Me.CmbUnitName, "CmbUnitName")
        Me.CmbUnitName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbUnitName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUnitName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbUnitName.FormattingEnabled = True
        Me.CmbUnitName.Name = "CmbUnitName"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.ItemID, Me.ItemName, Me.ItemNameEng, Me.PriceSales, Me.PriceCost, Me.MinPrice, Me.WholePrice, Me.QuantityAv, Me.UnitBarcode})
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gray
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 28
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        Me.Sr.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Sr, "Sr")
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle12.NullValue = Nothing
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemNameEng
        '
        Me.ItemNameEng.DataPropertyName = "ItemNameEng"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Navy
        Me.ItemNameEng.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.ItemNameEng, "ItemNameEng")
        Me.ItemNameEng.Name = "ItemNameEng"
        Me.ItemNameEng.ReadOnly = True
        Me.ItemNameEng.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PriceSales
        '
        Me.PriceSales.DataPropertyName = "PriceSales"
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.PriceSales.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.PriceSales, "PriceSales")
        Me.PriceSales.Name = "PriceSales"
        Me.PriceSales.ReadOnly = True
        Me.PriceSales.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PriceCost
        '
        Me.PriceCost.DataPropertyName = "PriceCost"
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.PriceCost.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.PriceCost, "PriceCost")
        Me.PriceCost.Name = "PriceCost"
        Me.PriceCost.ReadOnly = True
        Me.PriceCost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MinPrice
        '
        Me.MinPrice.DataPropertyName = "MinPrice"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.MinPrice.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.MinPrice, "MinPrice")
        Me.MinPrice.Name = "MinPrice"
        Me.MinPrice.ReadOnly = True
        '
        'WholePrice
        '
        Me.WholePrice.DataPropertyName = "WholePrice"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.WholePrice.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.WholePrice, "WholePrice")
        Me.WholePrice.Name = "WholePrice"
        Me.WholePrice.ReadOnly = True
        '
        'QuantityAv
        '
        Me.QuantityAv.DataPropertyName = "QuantityAv"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.QuantityAv.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.QuantityAv, "QuantityAv")
        Me.QuantityAv.Name = "QuantityAv"
        Me.QuantityAv.ReadOnly = True
        Me.QuantityAv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitBarcode
        '
        Me.UnitBarcode.DataPropertyName = "UnitBarcode"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.UnitBarcode.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.UnitBarcode, "UnitBarcode")
        Me.UnitBarcode.Name = "UnitBarcode"
        Me.UnitBarcode.ReadOnly = True
        '
        'BtnOpenFile
        '
        resources.ApplyResources(Me.BtnOpenFile, "BtnOpenFile")
        Me.BtnOpenFile.BackColor = System.Drawing.Color.Transparent
        Me.BtnOpenFile.ForeColor = System.Drawing.Color.Black
        Me.BtnOpenFile.Image = My.Resources.Resources.Mimetypes_application_vnd_ms_excel_icon
        Me.BtnOpenFile.Name = "BtnOpenFile"
        Me.BtnOpenFile.UseVisualStyleBackColor = False
        '
        'BbtCancelDevice
        '
        resources.ApplyResources(Me.BbtCancelDevice, "BbtCancelDevice")
        Me.BbtCancelDevice.BackColor = System.Drawing.Color.Transparent
        Me.BbtCancelDevice.ForeColor = System.Drawing.Color.Black
        Me.BbtCancelDevice.Image = My.Resources.Resources.Exit_32x32
        Me.BbtCancelDevice.Name = "BbtCancelDevice"
        Me.BbtCancelDevice.UseVisualStyleBackColor = False
        '
        'BtnOkDevice
        '
        resources.ApplyResources(Me.BtnOkDevice, "BtnOkDevice")
        Me.BtnOkDevice.BackColor = System.Drawing.Color.Transparent
        Me.BtnOkDevice.ForeColor = System.Drawing.Color.Black
        Me.BtnOkDevice.Image = My.Resources.Resources.save_32x32
        Me.BtnOkDevice.Name = "BtnOkDevice"
        Me.BtnOkDevice.UseVisualStyleBackColor = False
        '
        'BtnBrowse
        '
        resources.ApplyResources(Me.BtnBrowse, "BtnBrowse")
        Me.BtnBrowse.BackColor = System.Drawing.Color.Transparent
        Me.BtnBrowse.ForeColor = System.Drawing.Color.Black
        Me.BtnBrowse.Image = My.Resources.Resources.lens_32x32
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.UseVisualStyleBackColor = False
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
        'FrmImportItems
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.BtnOpenFile)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbUnitName)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.CmbGruopName)
        Me.Controls.Add(Me.CmbWarehouse)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BbtCancelDevice)
        Me.Controls.Add(Me.BtnOkDevice)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.TxtPath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmImportItems"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BbtCancelDevice As System.Windows.Forms.Button
    Friend WithEvents BtnOkDevice As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents TxtPath As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbWarehouse As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbGruopName As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbUnitName As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnOpenFile As System.Windows.Forms.Button
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameEng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceSales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WholePrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityAv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
