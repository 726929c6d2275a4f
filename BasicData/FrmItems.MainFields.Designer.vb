Partial Class FrmItems
    Inherits System.Windows.Forms.Form

    Friend WithEvents groupBox2 As System.Windows.Forms.Panel
    Friend WithEvents barcode As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtUCostSales As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtUAvaragePrice As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TxtManufactureNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtItemNameArb As System.Windows.Forms.TextBox
    Friend WithEvents TxtLocation As System.Windows.Forms.TextBox
    Friend WithEvents TxtExtraDate As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents lblEncodingTime As System.Windows.Forms.Label
    Friend WithEvents txtEncoded As System.Windows.Forms.Label
    Friend WithEvents TxtImageLog As System.Windows.Forms.TextBox
    Friend WithEvents PBImageItem As System.Windows.Forms.PictureBox
    Friend WithEvents BtnDeleteImage As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewU As System.Windows.Forms.DataGridView
    Friend WithEvents TXTBarcode As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnLoadImage As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents CmbUnitItems As System.Windows.Forms.ComboBox
    Friend WithEvents TxtFillQty As System.Windows.Forms.TextBox
End Class
