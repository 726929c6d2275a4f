' Sets up the special offers form on load by showing the branch code, filling the unit and
' warehouse lists in the current language, applying settings, linking item autocomplete and
' picking the first invoice type.
Imports Classes


Partial Public Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form


    Private Sub FrmSpecialOffers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '======================================================================Add Branch Code


        Me.LblBrCode.Text = BranchCodeNo

        '=============================================================

        If currentLanguage = "ar-Sa" Then
            ' Only ar-Sa and en-Us are handled, so any other language leaves both combo boxes
            ' unfilled.
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", Me.CmbUnitD)
                               
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
           

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", Me.CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            ' flipflop runs only for English, after both lists are filled.
            flipflop()
        End If
        GetSetting()

        ' Each call pairs an item-number box with its item-name box for the current BranchID.
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        Clsmain.SetAutoComplete(CmbItemSpNo, CmbItemSpName, BranchID)
        ' Setting index 0 throws unless CmbTypeInvoice already holds at least one item.
        Me.CmbTypeInvoice.SelectedIndex = 0
        '=============================================================
    End Sub
End Class
