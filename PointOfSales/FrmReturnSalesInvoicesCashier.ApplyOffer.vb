' Recalculates the offer (bonus) line of a return invoice when the quantity of an offer item
' changes in the cashier return form. It reads the original sales invoice line for the chosen item
' and offer state from the database. From the returned quantity it works out how many offer units
' are earned and how many paid units remain. It then either appends a new offer row to TbD or
' rewrites the existing offer row in DGVINVOICE, and adjusts the paid item's row. SumQtyOffer,
' IsValis and IsValisOffer supply the quantity and the grid row positions.
Imports Classes.ClsClasses
Imports System.Data.SqlClient
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    'عرض العروض
    Public Sub GetOffer(ByVal QtySNo As String, ByVal SNo As String, ByVal Off As String, ByVal Pr As String)
        ' The connection is created outside the Try so that the Finally block can close it whether
        ' the work succeeds or throws.
        Dim Sqlcon As New SqlClient.SqlConnection
        Try

            Dim Sumqty As String = ""
            Dim QtyA As String = ""
            Dim Qty As String = ""
            Dim Rows As Integer = 0
            Dim RowsC As Integer = 0
            Dim CountOffer As String = ""
            Dim dt As DataRow
            Sqlcon.ConnectionString = SqlConstring
            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If
            Dim Sqlcmd As New SqlClient.SqlCommand
            Sqlcmd.Connection = Sqlcon
            Dim Sqldr As SqlDataReader
            Dim SerialFlag As Int16 = 0
            ' The lookup is keyed on the current branch, financial year, invoice number typed in
            ' the form, FrmValue 9, the offer item chosen in CmbItemNo, and the offer state passed
            ' in as SNo. Only the first matching row is used.
            Sqlcmd.CommandText = "Select * from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@InvoiceID and FrmValue=9 and OfferItem=@OfferItem and SpeciaState=@SpeciaState"
            Sqlcmd.Parameters.AddWithValue("@BranchID", BranchID)
            Sqlcmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Sqlcmd.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text)
            Sqlcmd.Parameters.AddWithValue("@OfferItem", CmbItemNo.Text)
            Sqlcmd.Parameters.AddWithValue("@SpeciaState", SNo)
            Sqldr = Sqlcmd.ExecuteReader

            If Sqldr.Read Then
                ' Total quantity of this item, unit, warehouse and batch as reported by
                ' SumQtyOffer, rounded to 2 decimals and kept as a string.
                Sumqty = Math.Round(Val(SumQtyOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)), 2)
                ' Offer units earned are whole blocks of QtySNo times the offer quantity per
                ' block. For example, Sumqty 7.6, QtySNo 3 and SpeciaQty 1 give Truncate 7, then 7
                ' \ 3 = 2, so QtyA = 2.
                QtyA = Convert.ToDouble(Math.Round(Math.Truncate(Val(Sumqty)) \ QtySNo, 0)) * Val(Sqldr("SpeciaQty").ToString)

                ' The paid quantity is reduced only when the invoice line's item is its own offer
                ' item with the same unit and batch as selected. Continuing the example, Qty = 7.6
                ' - 2 = 5.6. Otherwise Qty is 0 and the paid row is left alone.
                If Sqldr("ItemID").ToString = Sqldr("OfferItem").ToString And CmbUnitName.SelectedValue = Sqldr("UnitID").ToString And Sqldr("BatchNo").ToString = CmbBatchNo.SelectedValue Then
                    Qty = Math.Round(Val(Sumqty) - Val(QtyA), 2)

                Else
                    Qty = 0
                End If
                ' Rows is the grid index of the paid item's line. It is computed before any row is
                ' appended, so appending at the end does not shift it.
                Rows = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Off, Pr)
                ' An empty result means no offer row exists yet, so one is built. Any other result
                ' is used further down as the grid index of the existing offer row.
                If IsValisOffer(Sqldr("ItemID").ToString, Sqldr("UnitID").ToString, Sqldr("WarehouseID").ToString, Sqldr("BatchNo").ToString, Sqldr("OfferItem").ToString, CmbBatchNo.SelectedValue) = "" Then
                    If QtyA <> 0 Then
                        dt = TbD.NewRow
                        dt("ItemID") = Sqldr("ItemID").ToString
                        If Sqldr("BatchNo").ToString = "" Then
                            dt("CmbItemNameD") = Sqldr("ItemName").ToString
                        Else
                            dt("CmbItemNameD") = Sqldr("ItemNameEng").ToString & " # " & Sqldr("BatchNo").ToString
                        End If
                        dt("UnitID") = Sqldr("UnitID").ToString
                        dt("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        dt("Quantity") = Val(QtyA)
                        dt("QuantityBouns") = 0
                        dt("Price") = Math.Round(Val(Sqldr("Price").ToString), 3)
                        dt("TotalDetails") = Math.Round(Val(dt("Quantity")) * Val(dt("Price")), 3)
                        ' The original line's discount is prorated to the offer quantity. For
                        ' example, discount 10 on quantity 5 with QtyA 2 gives 10 * 2 / 5 = 4.
                        dt("DiscountDetails") = Math.Round(Val(Sqldr("DiscountDetails").ToString) * Val(QtyA) / Val(Sqldr("Quantity").ToString), 3)
                        ' AmountVan is a percentage applied after discount. For example, total 6,
                        ' discount 4 and AmountVan 15 give (6 - 4) * 15 * 0.01 = 0.3, so
                        ' NetDetails becomes 2.3.
                        dt("TaxDetails") = Math.Round(Val(dt("TotalDetails") - Val(dt("DiscountDetails"))) * Val(Sqldr("AmountVan").ToString) * 0.01, 3)
                        dt("TaxPerItem") = Math.Round(Val(Sqldr("AmountVan").ToString), 3)
                        dt("NetDetails") = Math.Round((Val(dt("TotalDetails")) - Val(dt("DiscountDetails"))) + Val(dt("TaxDetails")), 3)
                        dt("QuantityFull") = Val(TxtQtyFill.Text).ToString
                        dt("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        dt("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                        dt("OfferItem") = CmbItemNo.Text
                        dt("ProductItem") = 0
                        dt("SerialNo") = ""
                        dt("NotesItem") = ""
                        dt("BatchNo") = Sqldr("BatchNo").ToString
                        dt("ItemSpID") = CmbBatchNo.SelectedValue
                        dt("SNo") = 0
                        dt("QuantityS") = 0
                        dt("PriceS") = 0
                        dt("St") = SNo
                        dt("StatsTax") = Val(Sqldr("StatsTax").ToString)
                        TbD.Rows.Add(dt)
                        ' The grid is rebound to TbD so that the appended row appears before the
                        ' paid row is edited by index.
                        DGVINVOICE.DataSource = TbD
                        If Qty <> 0 Then
                            DGVINVOICE.Rows(Rows).Cells("Quantity").Value = Val(Qty)
                            DGVINVOICE.Rows(Rows).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rows).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(Rows).Cells("Price").Value), 3)
                            ' The row's current discount is scaled by Qty / Sumqty. Sumqty cannot
                            ' be 0 here, because a zero Sumqty makes both QtyA and Qty zero and
                            ' this block would be skipped.
                            DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value) * Val(Qty) / Val(Sumqty), 3)
                            DGVINVOICE.Rows(Rows).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(Rows).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value)) * Val(Sqldr("AmountVan").ToString) * 0.01, 3)
                            DGVINVOICE.Rows(Rows).Cells("NetDetails").Value = Math.Round((Val(DGVINVOICE.Rows(Rows).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value)) + Val(DGVINVOICE.Rows(Rows).Cells("TaxDetails").Value), 3)
                        End If
                    End If

                Else
                    ' The existing-offer path applies the same paid-row adjustment as the
                    ' new-offer path.
                    If Qty <> 0 Then
                        DGVINVOICE.Rows(Rows).Cells("Quantity").Value = Val(Qty)
                        DGVINVOICE.Rows(Rows).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rows).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(Rows).Cells("Price").Value), 3)
                        DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value) * Val(Qty) / Val(Sumqty), 3)
                        DGVINVOICE.Rows(Rows).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(Rows).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value)) * Val(Sqldr("AmountVan").ToString) * 0.01, 3)
                        DGVINVOICE.Rows(Rows).Cells("NetDetails").Value = Math.Round((Val(DGVINVOICE.Rows(Rows).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rows).Cells("DiscountDetails").Value)) + Val(DGVINVOICE.Rows(Rows).Cells("TaxDetails").Value), 3)
                    End If
                    ' This second lookup passes the selected item number rather than the invoice's
                    ' OfferItem, and its result is used directly as a grid row index.
                    RowsC = IsValisOffer(Sqldr("ItemID").ToString, Sqldr("UnitID").ToString, Sqldr("WarehouseID").ToString, Sqldr("BatchNo").ToString, CmbItemNo.Text, CmbBatchNo.SelectedValue)
                    ' If the offer units are still above zero, the offer row is repriced with the
                    ' same proration as a new row. If they drop to zero, the offer row is removed.
                    If QtyA <> 0 Then
                        DGVINVOICE.Rows(RowsC).Cells("Quantity").Value = Val(QtyA)
                        DGVINVOICE.Rows(RowsC).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(RowsC).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(RowsC).Cells("Price").Value), 3)
                        DGVINVOICE.Rows(RowsC).Cells("DiscountDetails").Value = Math.Round(Val(Sqldr("DiscountDetails").ToString) * Val(QtyA) / Val(Val(Sqldr("Quantity").ToString)), 3)
                        DGVINVOICE.Rows(RowsC).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(RowsC).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(RowsC).Cells("DiscountDetails").Value)) * Val(Sqldr("AmountVan").ToString) * 0.01, 3)
                        DGVINVOICE.Rows(RowsC).Cells("NetDetails").Value = Math.Round((Val(DGVINVOICE.Rows(RowsC).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(RowsC).Cells("DiscountDetails").Value)) + Val(DGVINVOICE.Rows(RowsC).Cells("TaxDetails").Value), 3)

                    Else
                        DGVINVOICE.Rows.RemoveAt(RowsC)

                    End If
                    ' The entry fields are cleared only on this existing-offer path, not after a
                    ' new offer row is appended.
                    ClearText()
                End If
            End If
            ' The reader is closed here even when no row was read. The connection is closed again
            ' in Finally, which covers the exception path.
            Sqlcmd.Dispose()
            Sqldr.Close()
            Sqlcon.Close()
        Catch ex As Exception
            ' Any failure, such as a database error or a bad grid index, is shown to the user as a
            ' message rather than passed to the caller.
            MessageBox.Show(ex.Message)
        Finally
            Sqlcon.Close()
        End Try
    End Sub

End Class
