' Applies a stored item offer to the cashier invoice grid. The grid is bound to the TbD table. The
' offer is read from the invoice view by branch, financial period, item, unit, pay type and
' invoice date, and the current entry controls (item, unit, warehouse and batch combos, plus the
' quantity boxes) feed the calculation. A bonus that is the same product splits the bought
' quantity into paid and free rows; a bonus that is another product adds a free row without
' touching the paid quantity. The paired rows are tied together through SGroNo, St and QuantityS.
' SumQtyOffer, IsValis and IsValisOffer locate quantities and rows, so the combos must still
' describe the item being applied.
Imports Accounting.ClsMain
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports PointOfSales.ClsReportForm

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the first active offer for this item, unit and pay type to the invoice grid. PayType
    ''' 1 adds or updates a free bonus line, and PayType 0 only fills the price and discount entry
    ''' fields. Any exception is shown in a message and ends the method, leaving whatever grid
    ''' edits had already been made.
    ''' </summary>
    Sub GetOffer(ByVal ItemsID As String, ByVal UnitID As String, ByVal TypeID As String, ByVal BatchNo As String)
        ' Declared outside the Try so the Finally block can dispose it; it stays Nothing when the
        ' method exits early on the OfferItems check.
        Dim ConnectionOffer As SqlConnection = Nothing
        Try
            Dim ItemNameSp As String = ""
            ' Only these two culture strings pick a column, and the chosen column is aliased as
            ' ItemNameSp in the query. That alias is the name shown on a bonus line for a
            ' different product.
            If currentLanguage = "ar-Sa" Then
                ItemNameSp = "ItemNameSp"
            ElseIf currentLanguage = "en-Us" Then
                ItemNameSp = "ItemNameSpEng"
            End If
            Dim QuantityBuy As String = ""
            Dim QuantityBonus As String = ""
            Dim Quantityitem As String = ""
            Dim Row1 As Integer = 0
            Dim Row2 As Integer = 0
            ' The offers switch is checked before any connection is opened, so turning offers off
            ' costs no database work.
            If OfferItems = "0" Then Exit Sub
            Dim NotesItems As String = ""


            ConnectionOffer = New SqlConnection
            ConnectionOffer.ConnectionString = SqlConstring
            ConnectionOffer.Open()
            Dim CommandOffer As New SqlCommand
            CommandOffer.Connection = ConnectionOffer
            Dim x As Short = 0
            ' An offer matches only when the invoice date falls between DateGr and DateEnd
            ' inclusive, and only for the requested PayType. The name column is spliced into the
            ' text; every other value goes through parameters.
            CommandOffer.CommandText = "Select InvoiceID,ItemID,ItemName,UnitID,ItemSpID," & ItemNameSp & " as ItemNameSp,UnitSpID,PayType,QuantityBouns,Quantity,Price,DiscountDetails,NetDetails,AmountVan,BatchNo from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=21 and ItemID=@ItemID and UnitID=@UnitID and DateEnd>=@DateInvoice and DateGr<=@DateInvoice and PayType=@PayType"
            CommandOffer.Parameters.AddWithValue("@BranchID", BranchID)
            CommandOffer.Parameters.AddWithValue("@FinancialID", FinancialID)
            CommandOffer.Parameters.AddWithValue("@ItemID", ItemsID)
            CommandOffer.Parameters.AddWithValue("@UnitID", UnitID)
            ' The date is passed as the picker's display text, not as a DateTime value.
            CommandOffer.Parameters.AddWithValue("@DateInvoice", DTInvoice.Text)
            CommandOffer.Parameters.AddWithValue("@PayType", TypeID)
            Dim Reader As SqlDataReader = CommandOffer.ExecuteReader
            ' Only the first returned row is used; the query has no ORDER BY, so when several
            ' offers match, the server's row order decides which one wins.
            If Reader.Read Then
                If CDbl(Reader("PayType").ToString) = 1 Then

                    ' Same item, unit and batch as the offered product means the free goods are
                    ' the very item being sold, so the paid quantity must shrink to make room for
                    ' them.
                    If Reader("ItemID").ToString = Reader("ItemSpID").ToString And Reader("UnitID").ToString = Reader("UnitSpID").ToString And Reader("BatchNo").ToString = BatchNo Then
                        ' An offer whose free quantity exceeds its required quantity is ignored
                        ' entirely.
                        If Val(Reader("QuantityBouns").ToString) <= Val(Reader("Quantity").ToString) Then
                            ' Kept as a string rounded to 2 decimals; it is reused below both to
                            ' derive the paid quantity and to rescale the existing discount.
                            QuantityBuy = Math.Round(Val(SumQtyOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)), 2)
                            ' Buy-X-get-Y. The summed quantity is cut to whole units, then integer-divided by
                            ' the offer's Quantity and multiplied by QuantityBouns. For example,
                            ' 25 bought with an offer of 2 free per 10 gives 25 \ 10 = 2, so 2 * 2
                            ' = 4 free. A zero offer Quantity throws here, before the grid is
                            ' touched.
                            QuantityBonus = CDbl(Math.Round(CDbl(Math.Truncate(Val(QuantityBuy))) \ CDbl(Reader("Quantity").ToString), 0)) * Val(Reader("QuantityBouns").ToString)
                            ' Paid units are the bought total minus the free units. With the
                            ' 25-bought, 4-free case that gives 21 paid, so the two rows still add
                            ' up to 25.
                            Quantityitem = (Math.Round(Val(QuantityBuy) - Val(QuantityBonus), 2))
                            ' Row1 is used directly as a grid row index for the item's own line.
                            Row1 = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)
                            ' An empty result means no bonus row exists yet for this item; any
                            ' other result is later converted and used as that row's index.
                            If IsValisOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, CmbItemNo.Text, BatchNo) = "" Then
                                ' No free units earned (for example 9 bought against a 10-unit
                                ' offer), so no bonus row is created.
                                If CDbl(QuantityBonus) <> 0 Then
                                    Dim newrow As DataRow
                                    newrow = TbD.NewRow()
                                    newrow.Item("ItemID") = Me.CmbItemNo.Text

                                    If CmbBatchNo.SelectedValue = "" Then
                                        newrow.Item("CmbItemNameD") = Me.CmbItemName.Text
                                    Else
                                        newrow.Item("CmbItemNameD") = Me.CmbItemName.Text & " # " & (CmbBatchNo.SelectedValue)
                                    End If
                                    newrow.Item("UnitID") = Me.CmbUnitName.SelectedValue
                                    newrow.Item("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                    newrow.Item("Quantity") = Val(QuantityBonus)
                                    newrow.Item("QuantityBouns") = 0

                                    ' The bonus line uses the offer's price rather than the entry
                                    ' price box.
                                    newrow.Item("Price") = Math.Round(Val(Reader("Price").ToString), 3)
                                    newrow.Item("TotalDetails") = Math.Round(Val(newrow.Item("Quantity")) * Val(newrow.Item("Price")), 3)

                                    ' DiscountDetails in the offer is per unit, so it is
                                    ' multiplied by the bonus quantity.
                                    newrow.Item("DiscountDetails") = Math.Round(Val(newrow.Item("Quantity")) * Val(Reader("DiscountDetails").ToString), 3)

                                    newrow.Item("TaxDetails") = Math.Round((Val(newrow.Item("TotalDetails") - Val(newrow.Item("DiscountDetails")))) * Val(Reader("AmountVan").ToString) * 0.01, 3)
                                    newrow.Item("TaxPerItem") = Math.Round(Val(Reader("AmountVan").ToString), 3)

                                    ' Worked case: 4 free at price 10 with 1 discount per unit
                                    ' gives total 40 and discount 4; AmountVan 15 gives tax (40 -
                                    ' 4) * 0.15 = 5.4 and net 41.4.
                                    newrow.Item("NetDetails") = Math.Round(Val(newrow.Item("TotalDetails")) - Val(newrow.Item("DiscountDetails")) + Val(newrow.Item("TaxDetails")), 3)
                                    newrow.Item("QuantityFull") = (Val(Me.TxtQtyFill.Text)).ToString
                                    ' Cost and salesman prices come from PricsItems with price
                                    ' type 2 and PriceSalesman; here they use the combo item and
                                    ' unit, which match the offered product on this path.
                                    newrow.Item("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                                    newrow.Item("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                                    ' OfferItem records which sold item triggered the bonus; on
                                    ' this path it equals the row's own item.
                                    newrow.Item("OfferItem") = newrow.Item("ItemID")
                                    newrow.Item("ProductItem") = 0

                                    newrow.Item("SerialNo") = ""
                                    newrow.Item("NotesItem") = ""
                                    newrow.Item("BatchNo") = CmbBatchNo.SelectedValue
                                    newrow.Item("ItemSpID") = BatchNo

                                    newrow.Item("SNo") = 0
                                    ' The bonus row carries the offer's free quantity per set,
                                    ' while the paid row carries the required quantity, so the
                                    ' pair keeps the offer ratio.
                                    newrow.Item("QuantityS") = Val(Reader("QuantityBouns").ToString)
                                    newrow.Item("PriceS") = 0

                                    ' St 2 and the FR-plus-index tag are written on both the bonus
                                    ' row and its paid row, which pairs them; removing the bonus
                                    ' resets the paid row to empty and 0.
                                    newrow.Item("St") = "2"
                                    newrow.Item("SGroNo") = "FR" & Row1
                                    Me.TbD.Rows.Add(newrow)
                                    ' The table is reassigned to the grid after the add, so the
                                    ' new row is part of DGVINVOICE before Row1 is indexed below.
                                    Me.DGVINVOICE.DataSource = TbD
                                    ' A paid quantity of zero leaves the paid row untouched. For
                                    ' example, a 10-free-per-10 offer with 20 bought gives 20 free
                                    ' and 0 paid.
                                    If CDbl(Quantityitem) <> 0 Then
                                        Me.DGVINVOICE.Rows(Row1).Cells("Quantity").Value = Val(Quantityitem)
                                        Me.DGVINVOICE.Rows(Row1).Cells("TotalDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row1).Cells("Quantity").Value) * Val(Me.DGVINVOICE.Rows(Row1).Cells("Price").Value), 3)
                                        ' The existing discount is scaled by paid over bought. A
                                        ' discount of 25 on 25 units becomes 25 * 21 / 25 = 21
                                        ' once 4 units turn free.
                                        Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value) * Val(Quantityitem) / Val(QuantityBuy), 3)

                                        ' Tax is recomputed using the offer's AmountVan rate on
                                        ' the reduced total less the rescaled discount.
                                        Me.DGVINVOICE.Rows(Row1).Cells("TaxDetails").Value = Math.Round((Val(Me.DGVINVOICE.Rows(Row1).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value)) * Val(Reader("AmountVan").ToString) * 0.01, 3)
                                        Me.DGVINVOICE.Rows(Row1).Cells("NetDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row1).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value) + Val(Me.DGVINVOICE.Rows(Row1).Cells("TaxDetails").Value), 3)
                                        Me.DGVINVOICE.Rows(Row1).Cells("SGroNo").Value = "FR" & Row1
                                        Me.DGVINVOICE.Rows(Row1).Cells("St").Value = 2
                                        ' The paid row's QuantityS gets the offer's required
                                        ' quantity, the counterpart to QuantityS on the bonus row.
                                        Me.DGVINVOICE.Rows(Row1).Cells("QuantityS").Value = Val(Reader("Quantity").ToString)
                                    End If
                                End If
                            Else
                                ' A bonus row already exists, so the paid row is recalculated in
                                ' place the same way as when the bonus was first added.
                                If CDbl(Quantityitem) <> 0 Then
                                    Me.DGVINVOICE.Rows(Row1).Cells("Quantity").Value = Val(Quantityitem)
                                    Me.DGVINVOICE.Rows(Row1).Cells("TotalDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row1).Cells("Quantity").Value) * Val(Me.DGVINVOICE.Rows(Row1).Cells("Price").Value), 3)
                                    Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value) * Val(Quantityitem) / Val(QuantityBuy), 3)
                                    Me.DGVINVOICE.Rows(Row1).Cells("TaxDetails").Value = Math.Round((Val(Me.DGVINVOICE.Rows(Row1).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value)) * Val(Reader("AmountVan").ToString) * 0.01, 3)

                                    Me.DGVINVOICE.Rows(Row1).Cells("NetDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row1).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row1).Cells("DiscountDetails").Value) + Val(Me.DGVINVOICE.Rows(Row1).Cells("TaxDetails").Value), 3)

                                End If
                                ' The lookup is repeated to get the existing bonus row's index;
                                ' the string result is converted implicitly to an Integer.
                                Row2 = IsValisOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, CmbItemNo.Text, BatchNo)
                                ' A nonzero bonus refreshes the existing row's quantity, price,
                                ' discount, tax and net using the same formulas as for a new bonus
                                ' row.
                                If CDbl(QuantityBonus) <> 0 Then
                                    Me.DGVINVOICE.Rows(Row2).Cells("Quantity").Value = Val(QuantityBonus)
                                    Me.DGVINVOICE.Rows(Row2).Cells("Price").Value = Math.Round(Val(Reader("Price").ToString), 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("TotalDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row2).Cells("Quantity").Value) * Val(Me.DGVINVOICE.Rows(Row2).Cells("Price").Value), 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("DiscountDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row2).Cells("Quantity").Value) * Val(Reader("DiscountDetails").ToString), 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("TaxDetails").Value = Math.Round((Val(Me.DGVINVOICE.Rows(Row2).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row2).Cells("DiscountDetails").Value)) * Val(Reader("AmountVan").ToString) * 0.01, 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("NetDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row2).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row2).Cells("DiscountDetails").Value) + Val(Me.DGVINVOICE.Rows(Row2).Cells("TaxDetails").Value), 3)
                                Else
                                    ' When the recomputed bonus is zero, the free row is dropped
                                    ' and the paid row loses its pairing marks.
                                    Me.DGVINVOICE.Rows.RemoveAt(Row2)
                                    Me.DGVINVOICE.Rows(Row1).Cells("SGroNo").Value = ""
                                    Me.DGVINVOICE.Rows(Row1).Cells("St").Value = 0
                                    Me.DGVINVOICE.Rows(Row1).Cells("QuantityS").Value = 0
                                End If
                                ' The entry fields are cleared only on this update path; the path
                                ' that adds a new bonus row leaves them as they are.
                                ClearText()
                            End If

                        End If

                    Else
                        ' Different-product offer: the free goods are another item
                        ' (ItemSpID/UnitSpID), so the sold row keeps its full quantity.
                        If Val(Reader("QuantityBouns").ToString) <= Val(Reader("Quantity").ToString) Then
                            ' Same formula as the same-item case, applied to the summed quantity
                            ' directly. For example, 30 bought against 3 free per 10 gives 30 \ 10
                            ' * 3 = 9 free of the other item.
                            QuantityBonus = Math.Round(CDbl(Math.Truncate(Val(SumQtyOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)))) \ CDbl(Reader("Quantity").ToString), 0) * Val(Reader("QuantityBouns").ToString)

                            Row1 = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)
                            ' The existing bonus row is searched for by the offered product's
                            ' item, unit and batch rather than by the sold item's.
                            If IsValisOffer(Reader("ItemSpID").ToString, Reader("UnitSpID").ToString, CmbWarehoseName.SelectedValue, Reader("BatchNo").ToString, CmbItemNo.Text, BatchNo) = "" Then
                                If CDbl(QuantityBonus) <> 0 Then
                                    Dim newrow As DataRow
                                    newrow = TbD.NewRow()
                                    ' Item, unit, name and batch of the new line all come from the
                                    ' offer row, not from the entry combos.
                                    newrow.Item("ItemID") = Reader("ItemSpID").ToString

                                    If Reader("BatchNo").ToString = "" Then
                                        newrow.Item("CmbItemNameD") = Reader("ItemNameSp").ToString
                                    Else
                                        newrow.Item("CmbItemNameD") = Reader("ItemNameSp").ToString & " # " & Reader("BatchNo").ToString
                                    End If
                                    newrow.Item("UnitID") = Reader("UnitSpID").ToString
                                    newrow.Item("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                    newrow.Item("Quantity") = Val(QuantityBonus)
                                    newrow.Item("QuantityBouns") = 0

                                    newrow.Item("Price") = Math.Round(Val(Reader("Price").ToString), 3)
                                    newrow.Item("TotalDetails") = Math.Round(Val(newrow.Item("Quantity")) * Val(newrow.Item("Price")), 3)

                                    newrow.Item("DiscountDetails") = Math.Round(Val(newrow.Item("Quantity")) * Val(Reader("DiscountDetails").ToString), 3)

                                    newrow.Item("TaxDetails") = Math.Round((Val(newrow.Item("TotalDetails") - Val(newrow.Item("DiscountDetails")))) * Val(Reader("AmountVan").ToString) * 0.01, 3)
                                    newrow.Item("TaxPerItem") = Math.Round(Val(Reader("AmountVan").ToString), 3)

                                    newrow.Item("NetDetails") = Math.Round(Val(newrow.Item("TotalDetails")) - Val(newrow.Item("DiscountDetails")) + Val(newrow.Item("TaxDetails")), 3)
                                    newrow.Item("QuantityFull") = (Val(Me.TxtQtyFill.Text)).ToString
                                    ' Prices are looked up for the bonus product's own item and
                                    ' unit, which differ from the sold item on this path.
                                    newrow.Item("CostPrice") = Math.Round(Val(Clsmain.PricsItems(newrow.Item("ItemID"), newrow.Item("UnitID"), BranchID, 2)), 3)
                                    newrow.Item("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(newrow.Item("ItemID"), newrow.Item("UnitID"), BranchID, PriceSalesman)), 3)
                                    ' The sold item's ID is stored so the free line can be traced
                                    ' back to the offer that created it.
                                    newrow.Item("OfferItem") = Reader("ItemID").ToString
                                    newrow.Item("ProductItem") = 0

                                    newrow.Item("SerialNo") = ""
                                    newrow.Item("NotesItem") = ""
                                    newrow.Item("BatchNo") = Reader("BatchNo").ToString
                                    newrow.Item("ItemSpID") = BatchNo

                                    newrow.Item("SNo") = 0
                                    newrow.Item("QuantityS") = Val(Reader("QuantityBouns").ToString)
                                    newrow.Item("PriceS") = 0

                                    newrow.Item("St") = "2"
                                    newrow.Item("SGroNo") = "FR" & Row1
                                    Me.TbD.Rows.Add(newrow)
                                    Me.DGVINVOICE.DataSource = TbD


                                    ' The paid row is tagged without any quantity change, because
                                    ' giving a different product does not reduce what was bought.
                                    Me.DGVINVOICE.Rows(Row1).Cells("SGroNo").Value = "FR" & Row1
                                    Me.DGVINVOICE.Rows(Row1).Cells("St").Value = 2
                                    Me.DGVINVOICE.Rows(Row1).Cells("QuantityS").Value = Val(Reader("Quantity").ToString)

                                End If


                            Else
                                ' The existing bonus row is located with the same keys used in the
                                ' check above.
                                Row2 = IsValisOffer(Reader("ItemSpID").ToString, Reader("UnitSpID").ToString, CmbWarehoseName.SelectedValue, Reader("BatchNo").ToString, CmbItemNo.Text, BatchNo)
                                If CDbl(QuantityBonus) <> 0 Then
                                    Me.DGVINVOICE.Rows(Row2).Cells("Quantity").Value = Val(QuantityBonus)
                                    Me.DGVINVOICE.Rows(Row2).Cells("Price").Value = Math.Round(Val(Reader("Price").ToString), 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("TotalDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row2).Cells("Quantity").Value) * Val(Me.DGVINVOICE.Rows(Row2).Cells("Price").Value), 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("DiscountDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row2).Cells("Quantity").Value) * Val(Reader("DiscountDetails").ToString), 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("TaxDetails").Value = Math.Round((Val(Me.DGVINVOICE.Rows(Row2).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row2).Cells("DiscountDetails").Value)) * Val(Reader("AmountVan").ToString) * 0.01, 3)
                                    Me.DGVINVOICE.Rows(Row2).Cells("NetDetails").Value = Math.Round(Val(Me.DGVINVOICE.Rows(Row2).Cells("TotalDetails").Value) - Val(Me.DGVINVOICE.Rows(Row2).Cells("DiscountDetails").Value) + Val(Me.DGVINVOICE.Rows(Row2).Cells("TaxDetails").Value), 3)
                                Else
                                    ' The bonus row is removed and the sold row's pairing marks
                                    ' are reset, mirroring the same-item path.
                                    Me.DGVINVOICE.Rows.RemoveAt(Row2)
                                    Me.DGVINVOICE.Rows(Row1).Cells("SGroNo").Value = ""
                                    Me.DGVINVOICE.Rows(Row1).Cells("St").Value = 0
                                    Me.DGVINVOICE.Rows(Row1).Cells("QuantityS").Value = 0
                                End If
                                ' The entry fields are cleared only after an existing bonus row
                                ' was updated or removed.
                                ClearText()
                            End If

                        End If
                    End If
                Else
                    ' PayType 0 changes no grid rows; it only prefills the entry boxes, and any
                    ' other PayType value does nothing.
                    If CDbl(Reader("PayType").ToString) = 0 Then
                        TxtPrice.Text = Val(Reader("Price").ToString)
                        ' The per-unit offer discount is multiplied by the typed quantity, so 1.5
                        ' per unit with 4 in TxtQty gives 6.
                        TxtDiscountItems.Text = Math.Round(Val(Reader("DiscountDetails").ToString) * Val(TxtQty.Text), 3)

                    End If
                End If

            End If
            ' Reached only when no exception occurred; disposing the connection in the Finally
            ' block also covers the error path.
            Reader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            ' The Nothing check lets the Finally block run safely after the early exit, when no
            ' connection was ever created.
            If ConnectionOffer IsNot Nothing Then ConnectionOffer.Dispose()
        End Try

    End Sub


End Class
