' Prepares the return-purchases invoice form on load: it applies colours, shows the branch code,
' fills the unit, provider, fund and warehouse lists from the name columns for the current
' language, then loads settings, autocomplete, other lists and currency before choosing the first
' invoice and return types.
Imports System.Net.Mail

Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    Private Sub FrmReturnPurchasesInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        LblBrCodeR.Text = BranchCodeNo

        ' Only the exact strings "ar-Sa" and "en-Us" match, so any other value leaves these four
        ' lists unfilled and skips flipflop.
        If currentLanguage = "ar-Sa" Then
            Call Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Call Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Call Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", CStr(1), CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Call Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Call Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Call Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Call Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", CStr(1), CmbWare)
            Call flipflop()
        End If

        Call GetSetting()
        Call Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        Call FillComboBoxes()
        Call GetCyrrency()
        ' Setting index 0 throws if a list has no items, so each list must already hold at least
        ' one entry.
        CmbTypeInvoice.SelectedIndex = 0
        CmbTypeReturn.SelectedIndex = 0
    End Sub

End Class
