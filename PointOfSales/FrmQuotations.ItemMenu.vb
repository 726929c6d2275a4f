' Item-menu handlers open item search dialogs and copy the chosen item's number, name, warehouse,
' tax and batch into the quotation entry fields.
Imports Classes.ClsMain.clsMain

Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

#Region "Items"
    '*************************************
    Private Sub MSearchItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSearchItem.Click
        Dim ObjSearch As New BasicData.FrmSearchItems
        ' The current item text is passed to the dialog before it opens, so the search starts from
        ' what the user already typed.
        ObjSearch.GETITEMSNO("SIn", CmbItemNo.Text)
        ObjSearch.ShowDialog()
        ' ItemsNo is read after the dialog closes; empty means nothing was chosen and the fields
        ' stay unchanged.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            CmbItemNo_Leave(sender, e)
            ' ItemsNo is reset so the next search does not reuse this result.
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub
    '************************************
    Private Sub MPriceItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPriceItems.Click
        Try

            Dim ObjSearch As New BasicData.FrmSearchItemsAll
            ObjSearch.GETITEMSNO("", CmbItemNo.Text)
            ObjSearch.ShowDialog()
            If ObjSearch.ItemSearchNo.Trim = "" Then
                CmbItemNo.Focus()
            Else
                CmbItemNo.Text = ObjSearch.ItemSearchNo
                CmbItemName.Text = ObjSearch.ItemSearchName
                WareID = ObjSearch.WareSearchNo
                ' Val turns non-numeric text into 0, so, for example, ItemTax "1" and ProTax "15"
                ' give 15, while a blank ItemTax gives 0.
                TxtTaxPerItem.Text = Val(ObjSearch.ItemTax) * Val(ProTax)
                CmbUnitName.Focus()
                CmbBatchNo.SelectedValue = ObjSearch.BacthSearchNo
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Label7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseHover
        ' The tooltip puts the with-tax and without-tax totals on two lines.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & TxtVat1.Text & vbNewLine & Clsmain.GetMsg("NotWithTax") & TxtVat0.Text, Label7)
    End Sub
    '***************************
    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub TxtNetItems_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNetItems.TextChanged

    End Sub


#End Region

End Class
