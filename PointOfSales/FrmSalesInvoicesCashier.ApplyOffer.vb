' Applies a sales offer to the cashier invoice grid for the item being entered. GetOffer reads one
' offer row that is valid on the invoice date from the invoice view. For a bonus offer it adds,
' updates or removes a free-goods line in the TbD table behind DGVINVOICE; for a price offer it
' fills the price and discount boxes. A free line is tied to its paid line through SGroNo ("FR"
' plus the paid row's index) and St 2, and IsValis and IsValisOffer find those rows, so a repeated
' call edits the existing free line rather than adding a second one.
Imports PointOfSales.ClsMain

Partial Public Class FrmSalesInvoicesCashier


#Region "SqlQueryOffer"

    ''' <summary>
    ''' ItemsID, UnitID and TypeID only filter the offer query. BatchNo is compared with the offer's
    ''' batch, written into the ItemSpID column of new free rows and passed to IsValisOffer.
    ''' Quantities and the rows that are edited come from the form's combo boxes instead, so those
    ''' combos need to show the same item the offer was queried for.
    ''' </summary>
    Sub GetOffer(ByVal ItemsID As String, ByVal UnitID As String, ByVal TypeID As String, ByVal BatchNo As String)
        Dim Sqlconn As New SqlClient.SqlConnection
        Dim Comm As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            Dim ItemName As String = ""
            ' Chooses which name column is returned under the alias ItemNameSp. That alias is
            ' later shown as the name of a free line for a different item.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemNameSp"
            Else
                If currentLanguage = "en-Us" Then
                    ItemName = "ItemNameSpEng"
                End If
            End If
            Dim QtyOff As String = ""
            Dim QtyOfferTotal As String = ""
            Dim QtyOfferTotalEdit As String = ""
            Dim X As Integer = 0
            Dim EditQty As Integer = 0
            ' Exit Sub inside Try still runs the Finally block, so disposing and closing happen
            ' even when offers are switched off.
            If OfferItems = "0" Then Exit Sub

            Sqlconn.ConnectionString = SqlConstring
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            Comm.Connection = Sqlconn

            ' The name column is joined into the SQL text because a column name can't be a
            ' parameter, while every value goes in as a parameter. An offer matches only if DateGr
            ' <= invoice date <= DateEnd, inclusive at both ends. The date is sent as the picker's
            ' text for the server to convert.
            Comm.CommandText = "Select InvoiceID,ItemID,ItemName,UnitID,ItemSpID," + ItemName + " as ItemNameSp,UnitSpID,PayType,QuantityBouns,Quantity,Price,DiscountDetails,NetDetails,AmountVan,BatchNo,StatsTax from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID" + " and FinancialID=@FinancialID" + " and FrmValue=21 and ItemID=@ItemID" + " and UnitID=@UnitID" + " and DateEnd>=@InvoiceDate" + " and DateGr<=@InvoiceDate" + " and PayType=@PayType" + ""
            Comm.Parameters.AddWithValue("@BranchID", BranchID)
            Comm.Parameters.AddWithValue("@FinancialID", FinancialID)
            Comm.Parameters.AddWithValue("@ItemID", ItemsID)
            Comm.Parameters.AddWithValue("@UnitID", UnitID)
            Comm.Parameters.AddWithValue("@InvoiceDate", DTInvoice.Text)
            Comm.Parameters.AddWithValue("@PayType", TypeID)
            dr = Comm.ExecuteReader()
            ' Only the first row read is used. The query has no ORDER BY, so when several offers
            ' match, the one applied is whichever the server returns first.
            If dr.Read() Then
                ' PayType 1 is a bonus offer. PayType 0, handled at the end of the method, only
                ' changes price and discount. The query already limited PayType to TypeID, so the
                ' caller's TypeID decides the branch.
                If dr("PayType").ToString = 1 Then
                    ' The free goods are the same item, unit and batch as the purchase. The
                    ' purchased quantity is then split between the paid row and a free row.
                    If dr("ItemID").ToString = dr("ItemSpID").ToString And dr("UnitID").ToString = dr("UnitSpID").ToString And dr("BatchNo").ToString = BatchNo Then
                        ' An offer whose bonus is larger than its qualifying quantity is ignored,
                        ' and nothing changes.
                        If Val(dr("QuantityBouns").ToString) <= Val(dr("Quantity").ToString) Then
                            QtyOfferTotal = Math.Round(Val(SumQtyOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)), 2)
                            ' The \ operator rounds both sides to whole numbers before dividing.
                            ' For example, a total of 7 with Quantity 3 and QuantityBouns 1 gives
                            ' 7 \ 3 = 2, times 1 = 2 free units. A zero Quantity throws, and the
                            ' method then ends through the Catch, which shows the error, with
                            ' nothing changed.
                            QtyOfferTotalEdit = Math.Round(Math.Truncate(Val(QtyOfferTotal)) \ dr("Quantity").ToString, 0) * Val(dr("QuantityBouns").ToString)
                            ' Paid units are the total minus the free units. With a total of 7 and
                            ' 2 free, QtyOff is 5.
                            QtyOff = Math.Round(Val(QtyOfferTotal) - Val(QtyOfferTotalEdit), 2)
                            ' X is the grid index of the paid row. It is used both to edit that
                            ' row and to build the link tag, so X = 3 gives "FR3".
                            X = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)
                            ' IsValisOffer gives "" when no free row exists yet for this item.
                            ' Otherwise it gives that row's index, which is read into EditQty
                            ' below.
                            If IsValisOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, CmbItemNo.Text, BatchNo) = "" Then
                                ' With no free units earned yet, no free row is created and the
                                ' paid row is left as it was.
                                If QtyOfferTotalEdit <> 0 Then
                                    Dim pwd As DataRow
                                    pwd = TbD.NewRow
                                    pwd("ItemID") = CmbItemNo.Text
                                    If CmbBatchNo.SelectedValue = "" Then
                                        pwd("CmbItemNameD") = CmbItemName.Text
                                    Else
                                        pwd("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                                    End If
                                    pwd("UnitID") = CmbUnitName.SelectedValue
                                    pwd("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                    ' The free row carries the number of free units and the offer
                                    ' price. Its QuantityS holds the bonus count, PriceS is 0, and
                                    ' St "2" with SGroNo mark it as belonging to row X.
                                    pwd("Quantity") = Val(QtyOfferTotalEdit)
                                    pwd("QuantityBouns") = 0
                                    pwd("Price") = Math.Round(Val(dr("Price").ToString), 3)
                                    pwd("TotalDetails") = Math.Round(Val(pwd("Quantity")) * Val(pwd("Price")), 3)
                                    pwd("DiscountDetails") = Math.Round(Val(pwd("Quantity")) * Val(dr("DiscountDetails").ToString), 3)
                                    pwd("TaxDetails") = Math.Round(Val(pwd("TotalDetails") - Val(pwd("DiscountDetails"))) * Val(dr("AmountVan").ToString) * 0.01, 3)
                                    pwd("TaxPerItem") = Math.Round(Val(dr("AmountVan").ToString), 3)
                                    pwd("NetDetails") = Math.Round(Val(pwd("TotalDetails")) - Val(pwd("DiscountDetails")) + Val(pwd("TaxDetails")), 3)
                                    pwd("QuantityFull") = Val(TxtQtyFill.Text).ToString
                                    ' Cost and other prices are looked up for the purchased item,
                                    ' because the free goods here are the same item.
                                    pwd("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                                    pwd("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                                    pwd("OfferItem") = pwd("ItemID")
                                    pwd("ProductItem") = 0
                                    pwd("SerialNo") = ""
                                    pwd("NotesItem") = ""
                                    pwd("BatchNo") = CmbBatchNo.SelectedValue
                                    pwd("ItemSpID") = BatchNo
                                    pwd("SNo") = 0
                                    pwd("QuantityS") = Val(dr("QuantityBouns").ToString)
                                    pwd("PriceS") = 0
                                    pwd("St") = "2"
                                    pwd("SGroNo") = "FR" & X
                                    pwd("StatsTax") = Val(dr("StatsTax").ToString)
                                    TbD.Rows.Add(pwd)
                                    ' Rebinding shows the new row before the paid row's cells are
                                    ' edited through the grid.
                                    DGVINVOICE.DataSource = TbD
                                    ' QtyOff is 0 when every unit is free, e.g. Quantity 1 and
                                    ' QuantityBouns 1. The paid row then keeps its values and gets
                                    ' no link tag.
                                    If QtyOff <> 0 Then
                                        DGVINVOICE.Rows(X).Cells("Quantity").Value = Val(QtyOff)
                                        DGVINVOICE.Rows(X).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(X).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(X).Cells("Price").Value), 3)
                                        ' The paid row keeps a share of its discount equal to
                                        ' QtyOff / QtyOfferTotal. A discount of 14 with 5 of 7
                                        ' units paid becomes 10. QtyOfferTotal can't be 0 here,
                                        ' since QtyOff is non-zero only when the total is.
                                        DGVINVOICE.Rows(X).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(X).Cells("DiscountDetails").Value) * Val(QtyOff) / Val(QtyOfferTotal), 3)
                                        ' AmountVan is a percentage. A total of 20, a discount of
                                        ' 2 and an AmountVan of 15 give tax (20 - 2) * 15 * 0.01 =
                                        ' 2.7.
                                        DGVINVOICE.Rows(X).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(X).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(X).Cells("DiscountDetails").Value)) * Val(dr("AmountVan").ToString) * 0.01, 3)
                                        DGVINVOICE.Rows(X).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(X).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(X).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(X).Cells("TaxDetails").Value), 3)
                                        DGVINVOICE.Rows(X).Cells("SGroNo").Value = "FR" & X
                                        DGVINVOICE.Rows(X).Cells("St").Value = 2
                                        ' On the paid row, QuantityS holds the qualifying
                                        ' quantity, while the free row holds the bonus count.
                                        DGVINVOICE.Rows(X).Cells("QuantityS").Value = Val(dr("Quantity").ToString)
                                    End If
                                End If
                            Else
                                ' A free row already exists, so the paid row is recalculated in
                                ' place from its current cells before the free row is changed.
                                If QtyOff <> 0 Then
                                    DGVINVOICE.Rows(X).Cells("Quantity").Value = Val(QtyOff)
                                    DGVINVOICE.Rows(X).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(X).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(X).Cells("Price").Value), 3)
                                    DGVINVOICE.Rows(X).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(X).Cells("DiscountDetails").Value) * Val(QtyOff) / Val(QtyOfferTotal), 3)
                                    DGVINVOICE.Rows(X).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(X).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(X).Cells("DiscountDetails").Value)) * Val(dr("AmountVan").ToString) * 0.01, 3)
                                    DGVINVOICE.Rows(X).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(X).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(X).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(X).Cells("TaxDetails").Value), 3)
                                End If
                                ' The same lookup as in the If above, now read as the free row's
                                ' index.
                                EditQty = IsValisOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, CmbItemNo.Text, BatchNo)
                                ' The free row is refreshed from the offer price and per-unit
                                ' discount using the new free quantity.
                                If QtyOfferTotalEdit <> 0 Then
                                    DGVINVOICE.Rows(EditQty).Cells("Quantity").Value = Val(QtyOfferTotalEdit)
                                    DGVINVOICE.Rows(EditQty).Cells("Price").Value = Math.Round(Val(dr("Price").ToString), 3)
                                    DGVINVOICE.Rows(EditQty).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(EditQty).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(EditQty).Cells("Price").Value), 3)
                                    DGVINVOICE.Rows(EditQty).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(EditQty).Cells("Quantity").Value) * Val(dr("DiscountDetails").ToString), 3)
                                    DGVINVOICE.Rows(EditQty).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(EditQty).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(EditQty).Cells("DiscountDetails").Value)) * Val(dr("AmountVan").ToString) * 0.01, 3)
                                    DGVINVOICE.Rows(EditQty).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(EditQty).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(EditQty).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(EditQty).Cells("TaxDetails").Value), 3)
                                Else
                                    ' Once no units are earned any more, the free row is dropped
                                    ' and the paid row's link fields are reset to their unlinked
                                    ' values.
                                    DGVINVOICE.Rows.RemoveAt(EditQty)
                                    DGVINVOICE.Rows(X).Cells("SGroNo").Value = ""
                                    DGVINVOICE.Rows(X).Cells("St").Value = 0
                                    DGVINVOICE.Rows(X).Cells("QuantityS").Value = 0
                                End If
                                ' ClearText runs only on this path, where a free row already
                                ' existed, and not after a new free row is added.
                                ClearText()
                            End If
                        End If
                    Else
                        ' The free goods are a different item (ItemSpID, UnitSpID and the offer's
                        ' batch). The paid row keeps its full quantity and is only tagged as
                        ' linked.
                        If Val(dr("QuantityBouns").ToString) <= Val(dr("Quantity").ToString) Then
                            ' The same floor-and-multiply rule as for same-item offers: a sum of
                            ' 10, Quantity 4 and QuantityBouns 2 give 10 \ 4 = 2, times 2 = 4 free
                            ' units.
                            QtyOfferTotalEdit = Math.Round(Math.Truncate(Val(SumQtyOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))) \ dr("Quantity").ToString, 0) * Val(dr("QuantityBouns").ToString)
                            X = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)
                            ' The existing free row is searched by the offered item's IDs, not by
                            ' the combo values.
                            If IsValisOffer(dr("ItemSpID").ToString, dr("UnitSpID").ToString, CmbWarehoseName.SelectedValue, dr("BatchNo").ToString, CmbItemNo.Text, BatchNo) = "" Then
                                If QtyOfferTotalEdit <> 0 Then
                                    Dim pwd1 As DataRow
                                    pwd1 = TbD.NewRow
                                    pwd1("ItemID") = dr("ItemSpID").ToString
                                    If dr("BatchNo").ToString = "" Then
                                        pwd1("CmbItemNameD") = dr("ItemNameSp").ToString
                                    Else
                                        pwd1("CmbItemNameD") = dr("ItemNameSp").ToString + " # " + dr("BatchNo").ToString
                                    End If
                                    pwd1("UnitID") = dr("UnitSpID").ToString
                                    pwd1("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                    pwd1("Quantity") = Val(QtyOfferTotalEdit)
                                    pwd1("QuantityBouns") = 0
                                    pwd1("Price") = Math.Round(Val(dr("Price").ToString), 3)
                                    pwd1("TotalDetails") = Math.Round(Val(pwd1("Quantity")) * Val(pwd1("Price")), 3)
                                    pwd1("DiscountDetails") = Math.Round(Val(pwd1("Quantity")) * Val(dr("DiscountDetails").ToString), 3)
                                    pwd1("TaxDetails") = Math.Round(Val(pwd1("TotalDetails") - Val(pwd1("DiscountDetails"))) * Val(dr("AmountVan").ToString) * 0.01, 3)
                                    pwd1("TaxPerItem") = Math.Round(Val(dr("AmountVan").ToString), 3)
                                    pwd1("NetDetails") = Math.Round(Val(pwd1("TotalDetails")) - Val(pwd1("DiscountDetails")) + Val(pwd1("TaxDetails")), 3)
                                    pwd1("QuantityFull") = Val(TxtQtyFill.Text).ToString
                                    ' Prices are looked up for the offered item stored in pwd1,
                                    ' not for the item in the combo.
                                    pwd1("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CStr(pwd1("ItemID")), CStr(pwd1("UnitID")), BranchID, 2)), 3)
                                    pwd1("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CStr(pwd1("ItemID")), CStr(pwd1("UnitID")), BranchID, PriceSalesman)), 3)
                                    pwd1("OfferItem") = dr("ItemID").ToString
                                    pwd1("ProductItem") = 0
                                    pwd1("SerialNo") = ""
                                    pwd1("NotesItem") = ""
                                    pwd1("BatchNo") = dr("BatchNo").ToString
                                    pwd1("ItemSpID") = BatchNo
                                    pwd1("SNo") = 0
                                    pwd1("QuantityS") = Val(dr("QuantityBouns").ToString)
                                    pwd1("PriceS") = 0
                                    pwd1("St") = "2"
                                    pwd1("SGroNo") = "FR" & X
                                    pwd1("StatsTax") = Val(dr("StatsTax").ToString)
                                    TbD.Rows.Add(pwd1)
                                    DGVINVOICE.DataSource = TbD
                                    ' Tagging happens after rebinding so that it reaches the paid
                                    ' row in the grid as well as the new free row.
                                    DGVINVOICE.Rows(X).Cells("SGroNo").Value = "FR" & X
                                    DGVINVOICE.Rows(X).Cells("St").Value = 2
                                    DGVINVOICE.Rows(X).Cells("QuantityS").Value = Val(dr("Quantity").ToString)
                                End If
                            Else
                                ' EditQty is the index of the existing free row for the offered
                                ' item.
                                EditQty = IsValisOffer(dr("ItemSpID").ToString, dr("UnitSpID").ToString, CmbWarehoseName.SelectedValue, dr("BatchNo").ToString, CmbItemNo.Text, BatchNo)
                                If QtyOfferTotalEdit <> 0 Then
                                    DGVINVOICE.Rows(EditQty).Cells("Quantity").Value = Val(QtyOfferTotalEdit)
                                    DGVINVOICE.Rows(EditQty).Cells("Price").Value = Math.Round(Val(dr("Price").ToString), 3)
                                    DGVINVOICE.Rows(EditQty).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(EditQty).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(EditQty).Cells("Price").Value), 3)
                                    DGVINVOICE.Rows(EditQty).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(EditQty).Cells("Quantity").Value) * Val(dr("DiscountDetails").ToString), 3)
                                    DGVINVOICE.Rows(EditQty).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(EditQty).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(EditQty).Cells("DiscountDetails").Value)) * Val(dr("AmountVan").ToString) * 0.01, 3)
                                    DGVINVOICE.Rows(EditQty).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(EditQty).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(EditQty).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(EditQty).Cells("TaxDetails").Value), 3)
                                Else
                                    ' The free line is removed when the purchased quantity no
                                    ' longer earns any free units, and the paid row is unlinked.
                                    DGVINVOICE.Rows.RemoveAt(EditQty)
                                    DGVINVOICE.Rows(X).Cells("SGroNo").Value = ""
                                    DGVINVOICE.Rows(X).Cells("St").Value = 0
                                    DGVINVOICE.Rows(X).Cells("QuantityS").Value = 0
                                End If
                                ClearText()
                            End If
                        End If
                    End If
                Else
                    ' A price offer fills the entry boxes instead of the grid. The discount is the
                    ' per-unit discount times the typed quantity, so 0.5 * 4 gives 2.
                    If dr("PayType").ToString = 0 Then
                        TxtPrice.Text = Val(dr("Price").ToString)
                        TxtDiscountItems.Text = Math.Round(Val(dr("DiscountDetails").ToString) * Val(TxtQty.Text), 3)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, from the connection, the query or a divide by a zero Quantity, is shown
            ' here, and nothing further is changed.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            ' These closes run whether or not an exception occurs.
            Comm.Dispose()
            ' dr is still Nothing if the method left before ExecuteReader or if that call failed,
            ' so it is closed only when it exists. Closing a connection that was never opened
            ' doesn't throw.
            If dr IsNot Nothing Then dr.Close()
            Sqlconn.Close()
        End Try
    End Sub

#End Region

End Class
