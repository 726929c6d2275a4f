' Writes the cashier's item entry fields into a line of the return-invoice grid and checks those
' fields before a line is added. EditInvoice fills the target row from the item, unit, warehouse,
' batch, quantity and price controls. It then derives total, discount, tax and net, takes cost and
' other price either from the referenced sales invoice or from current item prices, and finally
' calls EditJoinItems. EditJoinItems rescales the grid rows linked to the same item and batch.
' ValidationsData runs its checks in a fixed order, stopping at the first failure with a message
' and focus on the offending control.
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

#Region "Edit Invoice"
    Function EditInvoice(ByVal ROW As Integer)
        Try

			DGVINVOICE.Rows(ROW).Cells.Item("SerialNo").Value = ModPointOfSales.SerialNoR
			DGVINVOICE.Rows(ROW).Cells.Item("NotesItem").Value = ModPointOfSales.NotesItemR

			DGVINVOICE.Rows(ROW).Cells.Item("EmployeeID").Value = ModPointOfSales.EmpID
			' A non-empty DeleteROW overwrites the row's quantity, discount and tax with the
			' entered values. An empty DeleteROW adds the entered quantity and discount to what
			' the row already holds and recomputes tax from the percentage.
			If DeleteROW <> "" Then
				DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value = CmbItemNo.Text
				If CmbBatchNo.SelectedValue = "" Then
					DGVINVOICE.Rows(ROW).Cells.Item("CmbItemNameD").Value = CmbItemName.Text
				Else
					DGVINVOICE.Rows(ROW).Cells.Item("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
				End If
				DGVINVOICE.Rows(ROW).Cells.Item("UnitID").Value = CmbUnitName.SelectedValue
				' An empty warehouse selection is stored as 0 so the cell never holds an empty
				' value.
				If Len(CmbWarehoseName.SelectedValue) = 0 Then
					DGVINVOICE.Rows(ROW).Cells.Item("WarehouseID").Value = 0
				Else
					DGVINVOICE.Rows(ROW).Cells.Item("WarehouseID").Value = CmbWarehoseName.SelectedValue
				End If
				DGVINVOICE.Rows(ROW).Cells.Item("BatchNo").Value = CmbBatchNo.SelectedValue
				DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value = Val(TxtQty.Text)
				DGVINVOICE.Rows(ROW).Cells.Item("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
				' Total is quantity times price from the values just stored, so both are already
				' rounded to 3 decimals.
				DGVINVOICE.Rows(ROW).Cells.Item("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells.Item("Price").Value), 3)
				DGVINVOICE.Rows(ROW).Cells.Item("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
				DGVINVOICE.Rows(ROW).Cells.Item("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
				DGVINVOICE.Rows(ROW).Cells.Item("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
				' In this branch tax is taken as entered in TxtTaxItem, not recomputed from
				' TaxPerItem.
				DGVINVOICE.Rows(ROW).Cells.Item("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells.Item("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells.Item("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells.Item("TaxDetails").Value), 3)
				DGVINVOICE.Rows(ROW).Cells.Item("QuantityFull").Value = Val(TxtQtyFill.Text)
				' With a sales invoice number, cost and other price come from that invoice's
				' detail line for this item and are scaled by the full quantity. For example, a
				' looked-up ratio of 2.5 with TxtQtyFill 12 gives 30. Without a number, current
				' item prices for the selected unit and branch are used.
				If TxtInvoiceSalesNo.Text.Trim <> "" Then
					DGVINVOICE.Rows(ROW).Cells.Item("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
					DGVINVOICE.Rows(ROW).Cells.Item("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
				Else
					DGVINVOICE.Rows(ROW).Cells.Item("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 3)
					DGVINVOICE.Rows(ROW).Cells.Item("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, ModPointOfSales.PriceSalesman)), 3)
				End If
				DGVINVOICE.Rows(ROW).Cells.Item("SerialNo").Value = ModPointOfSales.SerialNoR
				DGVINVOICE.Rows(ROW).Cells.Item("NotesItem").Value = ModPointOfSales.NotesItemR
				' StatsTax is read per item with selector 10 and rounded to a whole number.
				DGVINVOICE.Rows(ROW).Cells.Item("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value, "", "", 10)), 0)
			Else
				DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value = CmbItemNo.Text
				If CmbBatchNo.SelectedValue = "" Then
					DGVINVOICE.Rows(ROW).Cells.Item("CmbItemNameD").Value = CmbItemName.Text
				Else
					DGVINVOICE.Rows(ROW).Cells.Item("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
				End If
				DGVINVOICE.Rows(ROW).Cells.Item("UnitID").Value = CmbUnitName.SelectedValue
				If Len(CmbWarehoseName.SelectedValue) = 0 Then
					DGVINVOICE.Rows(ROW).Cells.Item("WarehouseID").Value = 0
				Else
					DGVINVOICE.Rows(ROW).Cells.Item("WarehouseID").Value = CmbWarehoseName.SelectedValue
				End If
				DGVINVOICE.Rows(ROW).Cells.Item("BatchNo").Value = CmbBatchNo.SelectedValue
				' Quantity accumulates onto the row's existing quantity instead of replacing it.
				DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value = Math.Round(DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value + Val(TxtQty.Text).ToString, 3)
				DGVINVOICE.Rows(ROW).Cells.Item("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
				DGVINVOICE.Rows(ROW).Cells.Item("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells.Item("Price").Value), 3)
				' Discount also accumulates, so the tax below uses the combined discount.
				DGVINVOICE.Rows(ROW).Cells.Item("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells.Item("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)
				' Tax is a percentage of the discounted total. For example, total 100, discount 10
				' and TaxPerItem 15 give (100 − 10) × 15 × 0.01 = 13.5, and net becomes 103.5.
				DGVINVOICE.Rows(ROW).Cells.Item("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells.Item("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells.Item("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
				DGVINVOICE.Rows(ROW).Cells.Item("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
				DGVINVOICE.Rows(ROW).Cells.Item("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells.Item("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells.Item("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells.Item("TaxDetails").Value), 3)
				DGVINVOICE.Rows(ROW).Cells.Item("QuantityFull").Value = Val(TxtQtyFill.Text)
				If TxtInvoiceSalesNo.Text.Trim <> "" Then
					DGVINVOICE.Rows(ROW).Cells.Item("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
					DGVINVOICE.Rows(ROW).Cells.Item("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
				Else
					DGVINVOICE.Rows(ROW).Cells.Item("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 3)
					DGVINVOICE.Rows(ROW).Cells.Item("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, ModPointOfSales.PriceSalesman)), 3)
				End If
				DGVINVOICE.Rows(ROW).Cells.Item("SerialNo").Value = ModPointOfSales.SerialNoR
				DGVINVOICE.Rows(ROW).Cells.Item("NotesItem").Value = ModPointOfSales.NotesItemR
				DGVINVOICE.Rows(ROW).Cells.Item("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value, "", "", 10)), 0)
			End If
            ' Runs after either branch and passes the row's final quantity, so linked rows follow
            ' the merged amount rather than only the newly entered one. Any exception in the block
            ' above ends the method silently, leaving cells already written in place.
            EditJoinItems(CmbItemNo.Text, CmbBatchNo.SelectedValue, DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Rows whose ProductItem and ItemSpID match the given item and batch get a new quantity of
    ''' QuantityS × Qty. Their total, tax and net are then recomputed with the same formulas as the
    ''' else branch of EditInvoice.
    ''' </summary>
    Sub EditJoinItems(ByVal IteID As String, ByVal BatNo As String, ByVal Qty As String)
        Try
            For Each dr As DataGridViewRow In DGVINVOICE.Rows
                ' Skips the row whose index equals DeleteROW, since RowIndex is compared as text
                ' with that value.
                If DeleteROW <> dr.Cells.Item("ItemID").RowIndex.ToString Then
                    If dr.Cells.Item("ProductItem").Value = IteID And dr.Cells.Item("ItemSpID").Value = BatNo Then
                        ' For example, QuantityS 2 with Qty 3 sets the linked row's quantity to 6.
                        ' The row keeps its own price, discount and tax percentage.
                        dr.Cells.Item("Quantity").Value = Math.Round(Val(dr.Cells.Item("QuantityS").Value) * Val(Qty), 3)
                        dr.Cells.Item("TotalDetails").Value = Math.Round(Val(dr.Cells.Item("Quantity").Value) * Val(dr.Cells.Item("Price").Value), 3)
                        dr.Cells.Item("TaxDetails").Value = Math.Round((Val(dr.Cells.Item("TotalDetails").Value) - Val(dr.Cells.Item("DiscountDetails").Value)) * Val(dr.Cells.Item("TaxPerItem").Value) * 0.01, 3)
                        dr.Cells.Item("NetDetails").Value = Math.Round(Val(dr.Cells.Item("TotalDetails").Value) - Val(dr.Cells.Item("DiscountDetails").Value) + Val(dr.Cells.Item("TaxDetails").Value), 3)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Check Validation Data Details"
    ''' <summary>
    ''' Starts as True and is only set to False by an early Return, so the result is True when every
    ''' check passes.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        ' Permission 285 lets a return proceed without a sales invoice number. Without it, a
        ' missing number clears the entry fields before focusing the invoice box.
        If ClsPer.HasPermission(ModPointOfSales.PermissionString, 285) = True Then
        Else
            If TxtInvoiceSalesNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
                ClearText()
                TxtInvoiceSalesNo.Focus()
                Return False
            End If
        End If
        ' The item number must exist in Items. This is checked before the name, unit and warehouse
        ' fields are checked for emptiness.
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If
        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Return False
        End If
        If CmbWarehoseName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        End If
        ' A zero quantity is rejected here. That guarantees the per-unit price division further
        ' down never divides by zero.
        If Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            Return False
        End If
        ' Price must be strictly positive, while quantity and full quantity only need to be
        ' non-zero.
        If Val(TxtPrice.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPrice.Focus()
            Return False
        End If
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            Return False
        End If
        ' When the entry came from a barcode (BarCodeAdd "True"), focus is left where it is.
        If Val(TxtQty.Text) > 100000 Then
            MessageBox.Show(Clsmain.GetMsg("CheckQunatity"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                TxtQty.Focus()
            End If
            Return False
        End If
        ' Compares the net per unit before tax with the unit cost, both rounded to 2 decimals. For
        ' example, net 115, tax 15 and quantity 4 give 25. Against a cost of 26 this is rejected
        ' unless permission 288 is held.
        If Math.Round((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 2) Then
            If ClsPer.HasPermission(ModPointOfSales.PermissionString, 288) = True Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NotReturnMaxCostN"), Clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus()
                Return False
            End If
        End If
        ' CheckQty returning True means the quantity check failed, so the item number box gets
        ' focus and validation returns False.
        If CheckQty() Then
            CmbItemNo.Focus()
            Return False
        Else

        End If

    End Function
#End Region

    ''' <summary>
    ''' Only delegates to BtnAddItems, so the add logic is shared with other callers of that method.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        BtnAddItems()
    End Sub

End Class
