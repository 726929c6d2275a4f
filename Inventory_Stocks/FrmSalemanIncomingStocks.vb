''' <summary>
''' Salesman stock in (FrmValue 4) document.
''' </summary>
Public Class FrmSalemanIncomingStocks
    Inherits FrmStockDocument

    Public Sub New()
        DocFrmValue = 4
        Me.Name = "FrmSalemanIncomingStocks"
    End Sub

    ''' <summary>
    ''' Shows the lines of the purchase invoice (its InvoiceCode) that goes into stock.
    ''' </summary>
    Public Function GetOrderID(ByVal OrderID As String)
        OrderNoR = OrderID
        Return Nothing
    End Function
End Class
