''' <summary>
''' Salesman stock out (FrmValue 3) document.
''' </summary>
Public Class FrmSalemanOutStocks
    Inherits FrmStockDocument

    Public Sub New()
        DocFrmValue = 3
        Me.Name = "FrmSalemanOutStocks"
    End Sub
End Class
