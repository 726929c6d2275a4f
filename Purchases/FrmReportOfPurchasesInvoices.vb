''' <summary>
''' The purchase invoices (FrmValue 12) of this branch and year; a double-click opens one.
''' </summary>
Public Class FrmReportOfPurchasesInvoices
    Inherits Accounting.FrmShowDocument
    Protected FrmValue As Integer = 12

    Public Sub GetTypeAddjR(ByVal T As Integer)
        ShowRows("Select a.InvoiceID,a.InvoiceCode,a.DateGr,p.PCName,p.PCNameEng,a.CustomerName,a.TotalInv,a.DiscountInv,a.TaxAmount,a.NetInv from AllInvoices a left join ProviderCustomers p on p.ProviderCustomerID=a.PrCuID and p.FrmValueCust=1 and p.BranchID=a.BranchID where a.FrmValue=@p0 and a.BranchID=@p1 and a.FinancialID=@p2 Order by a.InvoiceCode", FrmValue, BranchID, FinancialID)
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
        Dim Frm As Object = If(FrmValue = 12, New FrmPurchaseInvoices, CType(New FrmReturnPurchasesInvoices, Form))
        Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub
End Class

''' <summary>
''' The return purchase invoices (FrmValue 13), listed and opened as the purchase invoices are.
''' </summary>
Public Class FrmReportOfReturnPurchasesInvoices
    Inherits FrmReportOfPurchasesInvoices
    Public Sub New()
        FrmValue = 13
    End Sub
End Class
