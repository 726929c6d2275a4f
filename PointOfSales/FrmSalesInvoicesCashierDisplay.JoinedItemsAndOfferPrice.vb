' Adds a bundled item's component lines to the cashier's invoice grid and applies offers that make
' one unit of the cheapest line in a qualifying group free. loadDispalyItemJoin reads the
' components from View_ItemsJoin and either appends them to TbD, which backs DGVINVOICE, or
' updates the grid rows that IsValisJoin finds for them. GetOfferPrice then passes each offer row
' not yet grouped to IsValisIndexPriceZero or IsValisIndexPriceStand, depending on PriceS. These
' methods share state only through grid cells: SNo is the offer number, St the grouping status,
' and SGroNo the group label. Each changed line has its tax recomputed as (total minus discount)
' times TaxPerItem percent.
Imports System.Data.SqlClient
Imports System.Globalization

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

#Region "loading Datagridview For Add Item To Add Join Item"
    ''' <summary>
    ''' NewR "0" adds fresh component rows; any other value updates the rows already in the grid for
    ''' this bundle. Every error is caught and ignored, so a failed query leaves the grid unchanged.
    ''' </summary>
    Public Sub loadDispalyItemJoin(ByVal ItemID As String, ByVal Qty As String, ByVal WarID As String, ByVal NewR As String, ByVal BatchNo As String)
        Dim Con As New SqlConnection
        Try
            ' A zero bundle quantity is treated as one, so components never get a zero quantity.
            If Qty = "0" Then
                Qty = "1"
            End If
            Dim Item As String = ""
            ' Picks the name column by UI language; it is spliced into the SELECT rather than
            ' bound as a parameter.
            If currentLanguage = "ar-Sa" Then
                Item = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Item = "ItemNameEng"
            End If
            ' The price expression returned here becomes the PriceJ column in the query.
            Dim Pr As String = Clsmain.GetPrice("0")

            Dim CN As String = ""
            Con.ConnectionString = SqlConstring
            Con.Open()
            Dim com As New SqlCommand
            com.Connection = Con
            Dim xxTax As Short = 0

            ' QuantityJ is the per-bundle component quantity times the bundle quantity, formatted
            ' with the invariant culture so a decimal comma never reaches the SQL. For example, 2
            ' per bundle with Qty "3" gives 6.
            com.CommandText = "SELECT ItemID  As ItemIDJ,UnitID as UnitIDJ," & Item & " as ItemName,@WarID as WareHouseIDJ,(Quantity*" & Val(Qty).ToString(CultureInfo.InvariantCulture) & ") as QuantityJ,Quantity, Qty as QuantityFullJ,JoinItem ," & Pr & " as PriceJ,UnitPriceAverage as CostPriceJ,HidePriceJoin,HidePriceMain,AmountVan,BatchNo  FROM View_ItemsJoin " & _
             " where BranchID= @BranchID And JoinItem=@JoinItem and JoinItem in (Select ItemID from items where TypeItems<>5) "
            com.Parameters.AddWithValue("@WarID", If(WarID, ""))
            com.Parameters.AddWithValue("@BranchID", If(BranchID, ""))
            com.Parameters.AddWithValue("@JoinItem", If(ItemID, ""))
            Dim da As SqlDataReader = com.ExecuteReader
            Do While da.Read
                ' Each row the reader returns is one component of the bundle.
                If NewR = "0" Then
                    Dim NewRow As DataRow
                    NewRow = TbD.NewRow
                    NewRow.Item("ItemID") = da("ItemIDJ").ToString
                    If da("BatchNo").ToString = "" Then
                        NewRow.Item("CmbItemNameD") = da("ItemName").ToString
                    Else
                        NewRow.Item("CmbItemNameD") = da("ItemName").ToString & " # " & da("BatchNo").ToString
                    End If
                    NewRow.Item("UnitID") = da("UnitIDJ").ToString
                    NewRow.Item("WarehouseID") = da("WareHouseIDJ").ToString
                    NewRow.Item("Quantity") = da("QuantityJ").ToString
                    NewRow.Item("QuantityBouns") = 0
                    ' When the bundle hides component prices, the line is priced at 0, so its
                    ' total, tax and net are also 0.
                    If Not CBool(da("HidePriceJoin").ToString) Then
                        NewRow.Item("Price") = Math.Round(Val(da("PriceJ").ToString), 3)
                    Else
                        NewRow.Item("Price") = 0
                    End If
                    NewRow.Item("TotalDetails") = Math.Round(Val(NewRow.Item("Quantity")) * Val(NewRow.Item("Price")), 3)
                    NewRow.Item("DiscountDetails") = 0
                    ' AmountVan is a percentage rate. A total of 11 at rate 15 gives tax 1.65 and
                    ' net 12.65. Discount is always 0 on a new line, so it is not subtracted here.
                    NewRow.Item("TaxDetails") = Math.Round((Val(NewRow.Item("TotalDetails") * Val(da("AmountVan").ToString()) * 0.01)), 3)
                    NewRow.Item("TaxPerItem") = Math.Round(Val(da("AmountVan").ToString()), 3)
                    NewRow.Item("NetDetails") = Math.Round(Val(NewRow.Item("TotalDetails")) + Val(NewRow.Item("TaxDetails")), 3)
                    NewRow.Item("QuantityFull") = Val(da("QuantityFullJ").ToString)
                    NewRow.Item("CostPrice") = Math.Round(Val(da("CostPriceJ").ToString), 3)
                    NewRow.Item("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(NewRow.Item("ItemID"), NewRow.Item("UnitID"), BranchID, PriceSalesman)), 3)
                    NewRow.Item("OfferItem") = 0
                    NewRow.Item("ProductItem") = da("JoinItem").ToString
                    NewRow.Item("SerialNo") = ""
                    NewRow.Item("NotesItem") = ""
                    NewRow.Item("BatchNo") = da("BatchNo").ToString()
                    ' ItemSpID keeps the caller's BatchNo, and IsValisJoin matches on it along
                    ' with the item, unit, warehouse and bundle ID in the update branch.
                    NewRow.Item("ItemSpID") = BatchNo

                    ' SNo 0 marks the line as outside any offer, so GetOfferPrice skips component
                    ' lines. QuantityS keeps the per-bundle quantity.
                    NewRow.Item("SNo") = 0
                    NewRow.Item("QuantityS") = Val(da("Quantity").ToString())
                    NewRow.Item("PriceS") = 0
                    NewRow.Item("St") = "0"
                    TbD.Rows.Add(NewRow)
                    DGVINVOICE.DataSource = TbD
                Else
                    ' The returned row index is used directly, so the matching component row must
                    ' already exist in the grid.
                    Dim RowCo As Integer = IsValisJoin(da("ItemIDJ").ToString(), da("UnitIDJ").ToString(), da("WareHouseIDJ").ToString(), da("BatchNo").ToString(), BatchNo, ItemID)
                    DGVINVOICE.Rows(RowCo).Cells("Quantity").Value = Val(da("QuantityJ").ToString())
                    DGVINVOICE.Rows(RowCo).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(RowCo).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(RowCo).Cells("Price").Value), 3)
                    ' Unlike a new row, an existing row may carry a discount, so tax is computed
                    ' on total minus discount.
                    DGVINVOICE.Rows(RowCo).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(RowCo).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(RowCo).Cells("DiscountDetails").Value)) * Val(da("AmountVan").ToString()) * 0.01, 3)
                    DGVINVOICE.Rows(RowCo).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(RowCo).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(RowCo).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(RowCo).Cells("TaxDetails").Value), 3)
                End If
            Loop
        Catch ex As Exception
        Finally
            ' Disposing the connection also ends the open reader.
            Con.Dispose()
        End Try
    End Sub

#End Region

#Region "Active Detors"
    ''' <summary>
    ''' T "D" first clears all offer grouping except rows with St "2", then regroups the whole grid.
    ''' Other values only group rows still at St 0.
    ''' </summary>
    Public Sub GetOfferPrice(ByVal T As String)
        If T = "D" Then
            For Each Dgvr As DataGridViewRow In DGVINVOICE.Rows
                ' Offer rows have their discount cleared and tax and net recomputed, so a changed
                ' quantity or price never keeps a stale free unit.
                If Dgvr.Cells("St").Value <> "2" Then
                    Dgvr.Cells("St").Value = 0
                    Dgvr.Cells("SGroNo").Value = ""
                    If Val(Dgvr.Cells("SNo").Value) <> 0 Then
                        Dgvr.Cells("DiscountDetails").Value = 0
                        Dgvr.Cells("TaxDetails").Value = Math.Round((Val(Dgvr.Cells("TotalDetails").Value) - Val(Dgvr.Cells("DiscountDetails").Value)) * Val(Dgvr.Cells("TaxPerItem").Value) * 0.01, 3)
                        Dgvr.Cells("NetDetails").Value = Math.Round(Val(Dgvr.Cells("TotalDetails").Value) - Val(Dgvr.Cells("DiscountDetails").Value) + Val(Dgvr.Cells("TaxDetails").Value), 3)

                    End If
                End If
            Next
        End If
        ' The St check runs again for each row, so rows already marked by an earlier call in this
        ' loop are not regrouped.
        For Each Dgvr As DataGridViewRow In DGVINVOICE.Rows
            If Val(Dgvr.Cells("SNo").Value) <> 0 Then
                If Val(Dgvr.Cells("St").Value) = 0 Then
                    ' PriceS 0 selects the free-unit rule; any other value goes to
                    ' IsValisIndexPriceStand.
                    If Val(Dgvr.Cells("PriceS").Value) = 0 Then
                        IsValisIndexPriceZero(Dgvr.Cells("SNo").Value)
                    Else
                        IsValisIndexPriceStand(Dgvr.Cells("SNo").Value)
                    End If
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Groups ungrouped rows of offer SNo in grid order until their quantities reach the row's
    ''' QuantityS. Then it discounts the cheapest row in the group by its unit price and starts a
    ''' new group. The function sets no return value, and it swallows errors.
    ''' </summary>
    Public Function IsValisIndexPriceZero(ByVal SNo As String) As String
        Try
            Dim SumQty As String = "0"
            Dim RowsIndex As String = ""
            Dim MinPrice As String = "0"
            Dim MinRow As String = "0"
            For Each Dgvr As DataGridViewRow In DGVINVOICE.Rows
                ' Only rows not yet grouped take part, so a row never belongs to two groups.
                If Dgvr.Cells("St").Value = 0 Then
                    If Val(Dgvr.Cells("SNo").Value) = CDbl(SNo) Then
                        SumQty = Val(Dgvr.Cells("Quantity").Value) + Val(SumQty)
                        ' Row indexes are collected as an "&"-separated string, for example "0&2".
                        If RowsIndex = "" Then
                            RowsIndex = Dgvr.Cells("ItemID").RowIndex.ToString
                        Else
                            RowsIndex = RowsIndex & "&" & Dgvr.Cells("ItemID").RowIndex.ToString
                        End If
                        ' Example with QuantityS 3: row 0 (quantity 1, price 10) gives sum 1,
                        ' which is too few. Row 2 (quantity 2, price 4) brings the sum to 3, which
                        ' completes group "0&2".
                        If Val(SumQty) >= Val(Dgvr.Cells("QuantityS").Value) Then
                            Dim ArrRows As Array = RowsIndex.Split("&"c)
                            For I As Integer = 0 To ArrRows.Length - 1
                                If I = 0 Then
                                    MinPrice = Val(DGVINVOICE.Rows(ArrRows(0)).Cells("Price").Value)
                                End If
                                ' With >=, the later of two equally cheap rows receives the
                                ' discount.
                                If Val(MinPrice) >= Val(DGVINVOICE.Rows(ArrRows(I)).Cells("Price").Value) Then
                                    MinPrice = Val(DGVINVOICE.Rows(ArrRows(I)).Cells("Price").Value)
                                    MinRow = ArrRows(I)
                                End If
                                DGVINVOICE.Rows(ArrRows(I)).Cells("St").Value = 1
                                ' Every row in the group gets St 1 and a label built from the
                                ' first row's index. In the example, the label is "PZ0".
                                DGVINVOICE.Rows(ArrRows(I)).Cells("SGroNo").Value = "PZ" & ArrRows(0)
                            Next
                            ' The discount is one unit's price, not the line total. In the
                            ' example, row 2 gets a discount of 4 while its total stays 8.
                            DGVINVOICE.Rows(CInt(MinRow)).Cells("DiscountDetails").Value = MinPrice
                            DGVINVOICE.Rows(CInt(MinRow)).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(CInt(MinRow)).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(CInt(MinRow)).Cells("DiscountDetails").Value)) * Val(DGVINVOICE.Rows(CInt(MinRow)).Cells("TaxPerItem").Value) * 0.01, 3)
                            DGVINVOICE.Rows(CInt(MinRow)).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(CInt(MinRow)).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(CInt(MinRow)).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(CInt(MinRow)).Cells("TaxDetails").Value), 3)
                            ' Resetting the accumulators lets the same scan form further groups
                            ' from the remaining rows. Leftover rows that never reach QuantityS
                            ' stay at St 0.
                            SumQty = 0
                            MinPrice = 0
                            MinRow = 0
                            RowsIndex = ""
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
#End Region
End Class
