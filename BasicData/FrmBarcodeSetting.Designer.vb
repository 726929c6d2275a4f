<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBarcodeSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBarcodeSetting))
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CmbBacthNo = New System.Windows.Forms.ComboBox()
        Me.TxtItemNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbUnit = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbBarcodeAlign = New System.Windows.Forms.ComboBox()
        Me.lblEncodingTime = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.cbEncodeType = New System.Windows.Forms.ComboBox()
        Me.txtEncoded = New System.Windows.Forms.TextBox()
        Me.cbRotateFlip = New System.Windows.Forms.ComboBox()
        Me.ChOther = New System.Windows.Forms.CheckBox()
        Me.ChCurr = New System.Windows.Forms.CheckBox()
        Me.ChWeight = New System.Windows.Forms.CheckBox()
        Me.ChExpireDate = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtHeightG = New System.Windows.Forms.TextBox()
        Me.txtWidthG = New System.Windows.Forms.TextBox()
        Me.ChPrice = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.ChItemName = New System.Windows.Forms.CheckBox()
        Me.TxtBelow = New System.Windows.Forms.TextBox()
        Me.ChkTextInBarcode = New System.Windows.Forms.CheckBox()
        Me.CkShowItemNo = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtOtherData = New System.Windows.Forms.TextBox()
        Me.LblWeight = New System.Windows.Forms.Label()
        Me.lblCategoryID = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblBarcodeNote = New System.Windows.Forms.Label()
        Me.lblBarcodeName = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.PMain = New System.Windows.Forms.Panel()
        Me.LblOtherDate = New System.Windows.Forms.Label()
        Me.LblExpired = New System.Windows.Forms.Label()
        Me.barcodeNew = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.groupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PMain.SuspendLayout()
        CType(Me.barcodeNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBox1
        '
        Me.groupBox1.BackColor = System.Drawing.Color.Transparent
        Me.groupBox1.Controls.Add(Me.Label14)
        Me.groupBox1.Controls.Add(Me.CmbBacthNo)
        Me.groupBox1.Controls.Add(Me.TxtItemNo)
        Me.groupBox1.Controls.Add(Me.Label5)
        Me.groupBox1.Controls.Add(Me.CmbUnit)
        Me.groupBox1.Controls.Add(Me.Label4)
        Me.groupBox1.Controls.Add(Me.Label1)
        Me.groupBox1.Controls.Add(Me.Label9)
        Me.groupBox1.Controls.Add(Me.cbBarcodeAlign)
        Me.groupBox1.Controls.Add(Me.lblEncodingTime)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Controls.Add(Me.cbEncodeType)
        Me.groupBox1.Controls.Add(Me.txtEncoded)
        Me.groupBox1.Controls.Add(Me.cbRotateFlip)
        resources.ApplyResources(Me.groupBox1, "groupBox1")
        Me.groupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Name = "Label14"
        '
        'CmbBacthNo
        '
        Me.CmbBacthNo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmbBacthNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbBacthNo, "CmbBacthNo")
        Me.CmbBacthNo.ForeColor = System.Drawing.Color.Black
        Me.CmbBacthNo.FormattingEnabled = True
        Me.CmbBacthNo.Name = "CmbBacthNo"
        '
        'TxtItemNo
        '
        Me.TxtItemNo.BackColor = System.Drawing.Color.White
        Me.TxtItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtItemNo, "TxtItemNo")
        Me.TxtItemNo.ForeColor = System.Drawing.Color.Black
        Me.TxtItemNo.Name = "TxtItemNo"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'CmbUnit
        '
        Me.CmbUnit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnit, "CmbUnit")
        Me.CmbUnit.ForeColor = System.Drawing.Color.Black
        Me.CmbUnit.FormattingEnabled = True
        Me.CmbUnit.Name = "CmbUnit"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Name = "Label9"
        '
        'cbBarcodeAlign
        '
        Me.cbBarcodeAlign.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cbBarcodeAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbBarcodeAlign, "cbBarcodeAlign")
        Me.cbBarcodeAlign.ForeColor = System.Drawing.Color.Navy
        Me.cbBarcodeAlign.FormattingEnabled = True
        Me.cbBarcodeAlign.Items.AddRange(New Object() {resources.GetString("cbBarcodeAlign.Items"), resources.GetString("cbBarcodeAlign.Items1"), resources.GetString("cbBarcodeAlign.Items2")})
        Me.cbBarcodeAlign.Name = "cbBarcodeAlign"
        '
        'lblEncodingTime
        '
        resources.ApplyResources(Me.lblEncodingTime, "lblEncodingTime")
        Me.lblEncodingTime.Name = "lblEncodingTime"
        '
        'label3
        '
        Me.label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.label3, "label3")
        Me.label3.ForeColor = System.Drawing.Color.Navy
        Me.label3.Name = "label3"
        '
        'cbEncodeType
        '
        Me.cbEncodeType.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cbEncodeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbEncodeType, "cbEncodeType")
        Me.cbEncodeType.ForeColor = System.Drawing.Color.Navy
        Me.cbEncodeType.FormattingEnabled = True
        Me.cbEncodeType.Items.AddRange(New Object() {resources.GetString("cbEncodeType.Items"), resources.GetString("cbEncodeType.Items1"), resources.GetString("cbEncodeType.Items2"), resources.GetString("cbEncodeType.Items3"), resources.GetString("cbEncodeType.Items4"), resources.GetString("cbEncodeType.Items5"), resources.GetString("cbEncodeType.Items6"), resources.GetString("cbEncodeType.Items7"), resources.GetString("cbEncodeType.Items8"), resources.GetString("cbEncodeType.Items9"), resources.GetString("cbEncodeType.Items10"), resources.GetString("cbEncodeType.Items11"), resources.GetString("cbEncodeType.Items12"), resources.GetString("cbEncodeType.Items13"), resources.GetString("cbEncodeType.Items14"), resources.GetString("cbEncodeType.Items15"), resources.GetString("cbEncodeType.Items16"), resources.GetString("cbEncodeType.Items17"), resources.GetString("cbEncodeType.Items18"), resources.GetString("cbEncodeType.Items19"), resources.GetString("cbEncodeType.Items20"), resources.GetString("cbEncodeType.Items21"), resources.GetString("cbEncodeType.Items22"), resources.GetString("cbEncodeType.Items23"), resources.GetString("cbEncodeType.Items24")})
        Me.cbEncodeType.Name = "cbEncodeType"
        '
        'txtEncoded
        '
        Me.txtEncoded.BackColor = System.Drawing.Color.Linen
        Me.txtEncoded.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEncoded, "txtEncoded")
        Me.txtEncoded.Name = "txtEncoded"
        Me.txtEncoded.ReadOnly = True
        Me.txtEncoded.TabStop = False
        '
        'cbRotateFlip
        '
        Me.cbRotateFlip.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cbRotateFlip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbRotateFlip, "cbRotateFlip")
        Me.cbRotateFlip.ForeColor = System.Drawing.Color.Navy
        Me.cbRotateFlip.FormattingEnabled = True
        Me.cbRotateFlip.Name = "cbRotateFlip"
        '
        'ChOther
        '
        resources.ApplyResources(Me.ChOther, "ChOther")
        Me.ChOther.Checked = True
        Me.ChOther.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChOther.ForeColor = System.Drawing.Color.Navy
        Me.ChOther.Name = "ChOther"
        Me.ChOther.UseVisualStyleBackColor = True
        '
        'ChCurr
        '
        resources.ApplyResources(Me.ChCurr, "ChCurr")
        Me.ChCurr.Checked = True
        Me.ChCurr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCurr.ForeColor = System.Drawing.Color.Navy
        Me.ChCurr.Name = "ChCurr"
        Me.ChCurr.UseVisualStyleBackColor = True
        '
        'ChWeight
        '
        resources.ApplyResources(Me.ChWeight, "ChWeight")
        Me.ChWeight.Checked = True
        Me.ChWeight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChWeight.ForeColor = System.Drawing.Color.Navy
        Me.ChWeight.Name = "ChWeight"
        Me.ChWeight.UseVisualStyleBackColor = True
        '
        'ChExpireDate
        '
        resources.ApplyResources(Me.ChExpireDate, "ChExpireDate")
        Me.ChExpireDate.Checked = True
        Me.ChExpireDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChExpireDate.ForeColor = System.Drawing.Color.Navy
        Me.ChExpireDate.Name = "ChExpireDate"
        Me.ChExpireDate.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txtHeightG)
        Me.GroupBox4.Controls.Add(Me.txtWidthG)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Name = "Label8"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Name = "Label13"
        '
        'txtHeightG
        '
        Me.txtHeightG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHeightG, "txtHeightG")
        Me.txtHeightG.ForeColor = System.Drawing.Color.Navy
        Me.txtHeightG.Name = "txtHeightG"
        '
        'txtWidthG
        '
        Me.txtWidthG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtWidthG, "txtWidthG")
        Me.txtWidthG.ForeColor = System.Drawing.Color.Navy
        Me.txtWidthG.Name = "txtWidthG"
        '
        'ChPrice
        '
        resources.ApplyResources(Me.ChPrice, "ChPrice")
        Me.ChPrice.Checked = True
        Me.ChPrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPrice.ForeColor = System.Drawing.Color.Navy
        Me.ChPrice.Name = "ChPrice"
        Me.ChPrice.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.label6)
        Me.GroupBox5.Controls.Add(Me.label7)
        Me.GroupBox5.Controls.Add(Me.txtHeight)
        Me.GroupBox5.Controls.Add(Me.txtWidth)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Name = "Label11"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Name = "Label2"
        '
        'label6
        '
        Me.label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.label6, "label6")
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.Name = "label6"
        '
        'label7
        '
        Me.label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.label7, "label7")
        Me.label7.ForeColor = System.Drawing.Color.Black
        Me.label7.Name = "label7"
        '
        'txtHeight
        '
        Me.txtHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHeight, "txtHeight")
        Me.txtHeight.ForeColor = System.Drawing.Color.Navy
        Me.txtHeight.Name = "txtHeight"
        '
        'txtWidth
        '
        Me.txtWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtWidth, "txtWidth")
        Me.txtWidth.ForeColor = System.Drawing.Color.Navy
        Me.txtWidth.Name = "txtWidth"
        '
        'ChItemName
        '
        resources.ApplyResources(Me.ChItemName, "ChItemName")
        Me.ChItemName.Checked = True
        Me.ChItemName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChItemName.ForeColor = System.Drawing.Color.Navy
        Me.ChItemName.Name = "ChItemName"
        Me.ChItemName.UseVisualStyleBackColor = True
        '
        'TxtBelow
        '
        Me.TxtBelow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBelow, "TxtBelow")
        Me.TxtBelow.Name = "TxtBelow"
        '
        'ChkTextInBarcode
        '
        resources.ApplyResources(Me.ChkTextInBarcode, "ChkTextInBarcode")
        Me.ChkTextInBarcode.Checked = True
        Me.ChkTextInBarcode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTextInBarcode.ForeColor = System.Drawing.Color.Navy
        Me.ChkTextInBarcode.Name = "ChkTextInBarcode"
        Me.ChkTextInBarcode.UseVisualStyleBackColor = True
        '
        'CkShowItemNo
        '
        resources.ApplyResources(Me.CkShowItemNo, "CkShowItemNo")
        Me.CkShowItemNo.Checked = True
        Me.CkShowItemNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkShowItemNo.ForeColor = System.Drawing.Color.Navy
        Me.CkShowItemNo.Name = "CkShowItemNo"
        Me.CkShowItemNo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.TxtOtherData)
        Me.GroupBox3.Controls.Add(Me.TxtBelow)
        Me.GroupBox3.Controls.Add(Me.CkShowItemNo)
        Me.GroupBox3.Controls.Add(Me.ChOther)
        Me.GroupBox3.Controls.Add(Me.ChItemName)
        Me.GroupBox3.Controls.Add(Me.ChPrice)
        Me.GroupBox3.Controls.Add(Me.ChkTextInBarcode)
        Me.GroupBox3.Controls.Add(Me.ChCurr)
        Me.GroupBox3.Controls.Add(Me.ChExpireDate)
        Me.GroupBox3.Controls.Add(Me.ChWeight)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Name = "Label16"
        '
        'TxtOtherData
        '
        Me.TxtOtherData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtOtherData, "TxtOtherData")
        Me.TxtOtherData.Name = "TxtOtherData"
        '
        'LblWeight
        '
        resources.ApplyResources(Me.LblWeight, "LblWeight")
        Me.LblWeight.BackColor = System.Drawing.Color.White
        Me.LblWeight.ForeColor = System.Drawing.Color.Black
        Me.LblWeight.Name = "LblWeight"
        '
        'lblCategoryID
        '
        resources.ApplyResources(Me.lblCategoryID, "lblCategoryID")
        Me.lblCategoryID.BackColor = System.Drawing.Color.White
        Me.lblCategoryID.ForeColor = System.Drawing.Color.Black
        Me.lblCategoryID.Name = "lblCategoryID"
        '
        'lblPrice
        '
        resources.ApplyResources(Me.lblPrice, "lblPrice")
        Me.lblPrice.BackColor = System.Drawing.Color.White
        Me.lblPrice.ForeColor = System.Drawing.Color.Black
        Me.lblPrice.Name = "lblPrice"
        '
        'lblBarcodeNote
        '
        resources.ApplyResources(Me.lblBarcodeNote, "lblBarcodeNote")
        Me.lblBarcodeNote.BackColor = System.Drawing.Color.White
        Me.lblBarcodeNote.ForeColor = System.Drawing.Color.Black
        Me.lblBarcodeNote.Name = "lblBarcodeNote"
        '
        'lblBarcodeName
        '
        resources.ApplyResources(Me.lblBarcodeName, "lblBarcodeName")
        Me.lblBarcodeName.BackColor = System.Drawing.Color.White
        Me.lblBarcodeName.ForeColor = System.Drawing.Color.Black
        Me.lblBarcodeName.Name = "lblBarcodeName"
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
        'PMain
        '
        Me.PMain.BackColor = System.Drawing.Color.White
        Me.PMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PMain.Controls.Add(Me.LblOtherDate)
        Me.PMain.Controls.Add(Me.LblExpired)
        Me.PMain.Controls.Add(Me.LblWeight)
        Me.PMain.Controls.Add(Me.lblCategoryID)
        Me.PMain.Controls.Add(Me.barcodeNew)
        Me.PMain.Controls.Add(Me.lblPrice)
        Me.PMain.Controls.Add(Me.lblBarcodeName)
        Me.PMain.Controls.Add(Me.lblBarcodeNote)
        resources.ApplyResources(Me.PMain, "PMain")
        Me.PMain.Name = "PMain"
        '
        'LblOtherDate
        '
        resources.ApplyResources(Me.LblOtherDate, "LblOtherDate")
        Me.LblOtherDate.BackColor = System.Drawing.Color.White
        Me.LblOtherDate.ForeColor = System.Drawing.Color.Black
        Me.LblOtherDate.Name = "LblOtherDate"
        '
        'LblExpired
        '
        resources.ApplyResources(Me.LblExpired, "LblExpired")
        Me.LblExpired.BackColor = System.Drawing.Color.White
        Me.LblExpired.ForeColor = System.Drawing.Color.Black
        Me.LblExpired.Name = "LblExpired"
        '
        'barcodeNew
        '
        Me.barcodeNew.BackColor = System.Drawing.Color.Transparent
        Me.barcodeNew.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.barcodeNew, "barcodeNew")
        Me.barcodeNew.Name = "barcodeNew"
        Me.barcodeNew.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.PMain)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'FrmBarcodeSetting
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.groupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmBarcodeSetting"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.PMain.ResumeLayout(False)
        Me.PMain.PerformLayout()
        CType(Me.barcodeNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents CmbUnit As System.Windows.Forms.ComboBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents ChPrice As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents txtHeight As System.Windows.Forms.TextBox
    Private WithEvents txtWidth As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents cbBarcodeAlign As System.Windows.Forms.ComboBox
    Private WithEvents ChItemName As System.Windows.Forms.CheckBox
    Public WithEvents TxtBelow As System.Windows.Forms.TextBox
    Private WithEvents lblEncodingTime As System.Windows.Forms.Label
    Private WithEvents ChkTextInBarcode As System.Windows.Forms.CheckBox
    Private WithEvents CkShowItemNo As System.Windows.Forms.CheckBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents cbEncodeType As System.Windows.Forms.ComboBox
    Private WithEvents txtEncoded As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents cbRotateFlip As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategoryID As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents lblBarcodeNote As System.Windows.Forms.Label
    Friend WithEvents lblBarcodeName As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents txtHeightG As System.Windows.Forms.TextBox
    Private WithEvents txtWidthG As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemNo As System.Windows.Forms.TextBox
    Friend WithEvents LblWeight As System.Windows.Forms.Label
    Friend WithEvents PMain As System.Windows.Forms.Panel
    Private WithEvents barcodeNew As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblExpired As System.Windows.Forms.Label
    Friend WithEvents LblOtherDate As System.Windows.Forms.Label
    Private WithEvents ChWeight As System.Windows.Forms.CheckBox
    Private WithEvents ChExpireDate As System.Windows.Forms.CheckBox
    Private WithEvents ChOther As System.Windows.Forms.CheckBox
    Private WithEvents ChCurr As System.Windows.Forms.CheckBox
    Public WithEvents TxtOtherData As System.Windows.Forms.TextBox
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents CmbBacthNo As System.Windows.Forms.ComboBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
End Class
