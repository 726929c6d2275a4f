''' <summary>
''' The search of purchase invoices: the purchase and sales invoices report set to purchases.
''' </summary>
Public Class FrmReportOfPurchasesInvoices
    Inherits FrmReportOfPurchase_SalesInvoices

    Public Sub GetTypeAddjR(ByVal T As Integer)
        adjuR = "0"
    End Sub
End Class

''' <summary>
''' The return purchase invoices (FrmValue 13) of this branch and year; a double-click opens one.
''' </summary>
Public Class FrmReportOfReturnPurchasesInvoices
    Inherits Accounting.FrmShowDocument

    Public Sub GetTypeAddjR(ByVal T As Integer)
        ShowRows("Select InvoiceID,InvoiceCode,DateGr,CustomerName,TotalInv,DiscountInv,TaxAmount,NetInv from AllInvoices where FrmValue=13 and BranchID=@p0 and FinancialID=@p1 Order by InvoiceCode", BranchID, FinancialID)
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
        Dim Frm As New FrmReturnPurchasesInvoices
        Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub
End Class
