' On load, fills the warehouse list for the current branch in the display language, runs further
' setup, blanks the barcode image and selects the first currency.
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    Private Sub FrmItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
        End If
        FillCom()
        ArchiveFiles()
        GetSetting()
        'barcode
        Dim bm As New Bitmap(1, 1)
        ' A one-pixel bitmap in the form's back colour makes the barcode box look empty.
        bm.SetPixel(0, 0, Me.BackColor)
        Me.barcode.Image = bm
        ' Index 0 raises an exception if the currency list has no items.
        Me.CmbCurrency.SelectedIndex = 0

    End Sub


End Class
