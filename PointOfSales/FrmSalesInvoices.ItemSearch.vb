''' <summary>
''' F5 on the item number or name: the item search, started with what was typed.
''' </summary>
Partial Public Class FrmSalesInvoices
    Private Sub ItemFillCombo(ByVal ItemNo As String, ByVal ItemName As String)
        Dim FrmH As New BasicData.FrmSearchItemsAll
        FrmH.GETITEMSNO(ItemName, ItemNo)
        FrmH.ShowDialog()
        If FrmH.ItemSearchNo.Trim = "" Then Exit Sub
        CmbItemNo.Text = FrmH.ItemSearchNo
        CmbItemName.Text = FrmH.ItemSearchName
        WareID = FrmH.WareSearchNo
        TxtTaxPerItem.Text = Val(FrmH.ItemTax) * Val(ProTax)
        CmbUnitName.Focus()
        CmbBatchNo.SelectedValue = FrmH.BacthSearchNo
    End Sub
End Class
