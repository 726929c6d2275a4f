Imports System.Data.SqlClient
''' <summary>
''' Profit of one item per sales document of this branch (ItemNo, or the item given to GetItem).
''' </summary>
Public Class FrmProfitItems
    Dim ItemNoR As String = ItemNo

    Public Function GetItem(ByVal Item As String)
        ItemNoR = Item
        Return Nothing
    End Function

    Private Sub FrmProfitItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Text = ItemNoR
        Dim Ad As New SqlDataAdapter("Select InvNo,DateGr,FrmValue,Round(NetQuantity,2) as NetQuantity,Round(NetTotal,2) as NetTotal,Round(NetCostPriceTotal,2) as NetCostPriceTotal,Round(Profit,2) as Profit from ViewProfitItems where BranchID=@BranchID and ItemID=@ItemID Order By DateGr", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad.SelectCommand.Parameters.AddWithValue("@ItemID", ItemNoR)
        Dim Tb As New DataTable
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub
End Class
