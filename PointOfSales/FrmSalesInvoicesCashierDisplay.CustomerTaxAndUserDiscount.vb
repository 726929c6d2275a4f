' Sets the tax flag ProTax when the customer box loses focus. When the discount box is read-only,
' it also lets the cashier pick a discount percentage through a FrmDiscountCashier dialog.
Imports BasicData.ClsFunctions
Imports Classes.ClsClasses
Imports Accounting.ClsFunctionsAccount


Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form



    Private Sub CmbNameCustomers_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        ' Invoice type index 0 skips the customer lookup and fixes ProTax at "1".
        If CmbTypeInvoice.SelectedIndex = 0 Then ProTax = "1" : Exit Sub
        ' Val turns the text GetCount7 returns for this branch and customer into a number, so a
        ' non-numeric result gives 0.
        ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CStr(CmbNameCustomers.SelectedValue)))
    End Sub


    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        BtnGetDiscountUser()
    End Sub


    ''' <summary>
    ''' Does nothing while TxtDiscountPer is editable; the dialog's DisPer is written into the box
    ''' before GetDiscountPer runs.
    ''' </summary>
    Public Sub BtnGetDiscountUser()
        If TxtDiscountPer.ReadOnly Then
            Using FrmDiscountCashier As New FrmDiscountCashier
                FrmDiscountCashier.TypeIn = CmbTypeInvoice.SelectedIndex
                FrmDiscountCashier.ShowDialog()
                TxtDiscountPer.Text = FrmDiscountCashier.DisPer
            End Using
            GetDiscountPer()
        End If
    End Sub


    Private Sub CmbBatchNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBatchNo.SelectedIndexChanged

    End Sub


    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub

End Class
