''' <summary>
''' The data set the printing forms fill, table by table, by the names the report layouts read.
''' </summary>
Public Class DSReport
    Inherits DataSet

    Public Sub New()
        MyBase.New("DSReport")
        For Each n In {"ViewAllInvoice_InvoiceDetails", "ViewCompanyData", "ViewIndexOfItems", "ViewChartOfAccountCustomer", "Tab", "InventoryOfCash1", "T", "View_ItemsProductionUnit", "ViewAllMovement"}
            Tables.Add(n)
        Next
    End Sub
End Class
