''' <summary>
''' Received from a branch (FrmValue 6) document.
''' </summary>
Public Class FrmReceivesBranches
    Inherits FrmStockDocument

    Public Sub New()
        DocFrmValue = 6
        Me.Name = "FrmReceivesBranches"
    End Sub
End Class
