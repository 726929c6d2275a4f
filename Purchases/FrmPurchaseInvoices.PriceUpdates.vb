' Writes prices from the purchase invoice grid back into the UnitsItems table for the form's
' BranchID. UpdateAllPrice and UpdatePriceCostOnly both take each row's net minus tax over
' Quantity as a unit cost and scale it by 1 + AmPrice. They then call FillGridUnit to load that
' item's units into the shared TbU table and issue one UPDATE per unit. UpdatePriceInvoice sets
' the invoice's UpdatePrice flag, while SumQtyRepet and GetQuantity read item quantities from the
' grid and from the Quantity table.
Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets UnitSalesPrice by adding the UniteCost percentage on top of the AmPrice markup. For
    ''' example, Net 110, Tax 10 and Quantity 4 give a cost of 25. AmPrice 0.1 raises that to 27.5,
    ''' and a UniteCost of 20 raises it to 33. With QuantityFull 12, a unit with Qty 12 gets 33 and
    ''' a unit with Qty 1 gets 2.75.
    ''' </summary>
    Sub UpdateAllPrice(ByVal AmPrice As Double)
        Dim Rslt As Integer
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cn
        Cmd.CommandType = CommandType.Text
        Try
            Cmd.Parameters.Clear()
            Dim CostPrice, newResult, UniteCost As Double
            CostPrice = 0
            UniteCost = 0
            newResult = 0
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If R.IsNewRow = False Then
                    UniteCost = Val(Clsmain.PricsItems(R.Cells("ItemID").Value.ToString, R.Cells("UnitID").Value.ToString, BranchID, 5))
                    ' This division runs before the zero checks below; a Double divided by zero
                    ' gives Infinity or NaN rather than an error, and that value is unused for
                    ' rows the check skips.
                    CostPrice = (Val(R.Cells("NetDetails").Value.ToString) - Val(R.Cells("TaxDetails").Value.ToString)) / Val(R.Cells("Quantity").Value)
                    newResult = Val(CostPrice + (CostPrice * (AmPrice)))
                    ' Rows are skipped when UniteCost, Quantity or QuantityFull is zero.
                    If Not UniteCost = 0 AndAlso Val(R.Cells("Quantity").Value) <> 0 AndAlso Val(R.Cells("QuantityFull").Value) <> 0 Then
                        ' FillGridUnit replaces the contents of TbU, so the unit loop must run
                        ' right after it for this item.
                        FillGridUnit(R.Cells("ItemID").Value.ToString)
                        Dim y As Integer
                        For y = 0 To TbU.Rows.Count - 1
                            Cmd.Parameters.Clear()
                            ' The price is rounded to three decimals and placed in the SQL text,
                            ' while the keys are passed as parameters.
                            Cmd.CommandText = "Update UnitsItems Set " _
                                & "UnitSalesPrice=" & Math.Round(Val(newResult + newResult * UniteCost * 0.01) / Val(R.Cells("QuantityFull").Value) * Val(TbU.Rows(y)("Qty")), 3) & " where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                            Cmd.Parameters.AddWithValue("@ItemID", R.Cells("ItemID").Value.ToString)
                            Cmd.Parameters.AddWithValue("@UnitID", TbU.Rows(y)("UnitID"))
                            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                            ' Rslt keeps only the count from the most recent update.
                            Rslt = Cmd.ExecuteNonQuery()
                        Next


                    End If
                End If

            Next
            If Rslt > 0 Then
            Else

            End If
        Catch ex As Exception
            ' Updates already executed stay applied, because no transaction wraps the loop.
            MsgBox(ex.Message)
        Finally
            ' The connection is opened before Try, so an open failure propagates to the caller
            ' instead of reaching this handler.
            Cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same calculation as UpdateAllPrice, but with no percent step and no UniteCost check, so every
    ''' unit of every row with a non-zero Quantity and QuantityFull gets a new UnitPriceCost.
    ''' </summary>
    Sub UpdatePriceCostOnly(ByVal AmPrice As Double)
        Dim Rslt As Integer
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cn
        Cmd.CommandType = CommandType.Text
        Try
            Cmd.Parameters.Clear()
            Dim CostPrice As Double
            CostPrice = 0
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                ' Zero quantities are filtered here, before the division on the next line.
                If R.IsNewRow = False AndAlso Val(R.Cells("Quantity").Value) <> 0 AndAlso Val(R.Cells("QuantityFull").Value) <> 0 Then
                    CostPrice = (Val(R.Cells("NetDetails").Value.ToString) - Val(R.Cells("TaxDetails").Value.ToString)) / Val(R.Cells("Quantity").Value)

                    FillGridUnit(R.Cells("ItemID").Value.ToString)
                    Dim y As Integer
                    For y = 0 To TbU.Rows.Count - 1
                        Cmd.Parameters.Clear()
                        ' For example, cost 25 with AmPrice 0 and QuantityFull 12 gives 12.5 for a
                        ' unit whose Qty is 6.
                        Cmd.CommandText = "Update UnitsItems Set " _
                         & "UnitPriceCost=" & Math.Round((Val(CostPrice + (CostPrice * (AmPrice)))) / Val(R.Cells("QuantityFull").Value) * Val(TbU.Rows(y)("Qty")), 3) & " where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                        Cmd.Parameters.AddWithValue("@ItemID", R.Cells("ItemID").Value.ToString)
                        Cmd.Parameters.AddWithValue("@UnitID", TbU.Rows(y)("UnitID"))
                        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                        Rslt = Cmd.ExecuteNonQuery()
                    Next


                End If

            Next
            If Rslt > 0 Then
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets UpdatePrice to 1 on the AllInvoices row whose InvoiceCode matches TxtID and whose
    ''' FrmValue is 12; any error is silently ignored.
    ''' </summary>
    Sub UpdatePriceInvoice()
        Try
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cn
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Update AllInvoices set UpdatePrice=1 where InvoiceCode=@InvoiceCode and FrmValue=12"
            Cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim q As Integer = Cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads TbU with every UnitsItems row for the item and branch, and keeps the adapter in AdU;
    ''' it returns no value.
    ''' </summary>
    Public Function FillGridUnit(ByVal ItemID As String)
        AdU = New SqlDataAdapter("Select * from UnitsItems where ItemID =@ItemID and BranchID=@BranchID", SqlConstring)
        AdU.SelectCommand.Parameters.AddWithValue("@ItemID", If(ItemID, String.Empty))
        AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ' The builder derives insert, update and delete commands for AdU from its select
        ' statement.
        cmdU = New SqlCommandBuilder(AdU)
        TbU.Clear()
        AdU.Fill(TbU)

    End Function

    ''' <summary>
    ''' Returns the total base quantity (Quantity × QuantityFull) of item i in the grid rows after
    ''' index i1. For example, later rows of 2 × 12 and 1 × 1 give 25. On an error, the sum
    ''' accumulated so far is returned.
    ''' </summary>
    Public Function SumQtyRepet(ByVal i As String, ByVal i1 As Integer)
        Try
            SumQtyRepet = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.Index > i1 And r.Cells("ItemID").Value = i Then SumQtyRepet = Val(r.Cells("Quantity").Value) * Val(r.Cells("QuantityFull").Value) + Val(SumQtyRepet)
            Next

        Catch ex As Exception

        End Try
    End Function

    Function GetQuantity(ByVal ItemR As String) As String
        Try

            GetQuantity = "0"

            Dim sqlcn As New SqlConnection
            sqlcn.ConnectionString = SqlConstring
            Dim Sqlcmd As New SqlCommand
            Sqlcmd.Connection = sqlcn
            sqlcn.Open()
            ' SUM over no matching rows yields NULL, which Val turns into 0, so the result is "0".
            Sqlcmd.CommandText = "SELECT sum(QuantityAv) As Quantity  FROM Quantity Where  ItemID=@ItemID and BranchID=@BranchID "
            Sqlcmd.Parameters.AddWithValue("@ItemID", If(ItemR, String.Empty))
            Sqlcmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim rs As SqlDataReader = Sqlcmd.ExecuteReader

            ' The numeric total from Val is returned as a string.
            If rs.Read Then GetQuantity = Val(rs("Quantity").ToString)
            rs.Close()
            sqlcn.Close()
        Catch ex As Exception

        End Try
    End Function


End Class
