' Writes the item-entry controls into a row of the return-invoice grid DGVINVOICE, keeps linked
' component rows in step, and checks the entry before a line is accepted. EditInvoice fills the
' target row in one of two modes, chosen by the shared DeleteROW value, then passes the row's
' final quantity to EditJoinItems and finally calls ClearText. DeleteROW is compared with row
' indexes as text, so SumQtyBouns and EditJoinItems both skip the row it names. ValidationsData
' runs its checks in a fixed order and stops at the first failure. SerialNoR, NotesItemR, EmpID,
' BranchID and PriceSalesman are shared values read from outside these methods.
#Region "Imports"

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
#End Region

Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

#Region "Object"

#End Region

#Region "Controls"

#End Region

#Region "Save Data"

    ''' <summary>
    ''' Sums QuantityBouns times QuantityFull over every row whose five key cells match the
    ''' arguments. For example, matching rows with bonus 2 at full 12 and bonus 1 at full 1 give 25.
    ''' There is no declared return type, so the result is an Object. An exception leaves whatever
    ''' total had built up so far.
    ''' </summary>
    Function SumQtyBouns(ByVal It As String, ByVal Wr As String, ByVal Un As String, ByVal Ba As String, ByVal Pr As String)
        Try
            SumQtyBouns = 0
            For Each item As DataGridViewRow In DGVINVOICE.Rows
                ' An empty DeleteROW equals no row index, so every row is counted.
                If DeleteROW = item.Cells("ItemID").RowIndex.ToString Then
                Else
                    If item.Cells("ItemID").Value = It And item.Cells("WareHouseID").Value = Wr And item.Cells("UnitID").Value = Un And item.Cells("BatchNo").Value = Ba And item.Cells("ProductItem").Value = Pr Then
                        ' Val on the running total keeps the sum numeric while the function's
                        ' value is an Object.
                        SumQtyBouns = Val(item.Cells("QuantityBouns").Value) * Val(item.Cells("QuantityFull").Value) + Val(SumQtyBouns)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' ROW is the grid index to write. Any exception is swallowed and nothing is returned.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
            DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            DGVINVOICE.Rows(ROW).Cells("EmployeeID").Value = EmpID
            ' When DeleteROW holds a value, the row's amounts are replaced by the entered ones.
            ' When it is empty, the entered quantity, bonus and discount are added to what the row
            ' already holds.
            If Not DeleteROW = "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                ' An empty batch shows the plain item name. Batch "B7" on item "Pen" shows "Pen #
                ' B7".
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If

                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                ' An empty warehouse selection is stored as 0 rather than left blank.
                If Len(CmbWarehoseName.SelectedValue) = 0 Then
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = 0
                Else
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                End If

                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                ' Total is read back from the cells just written, so it uses the rounded price.
                ' For example, 3 × 2.5 = 7.5.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)

                ' In this mode the tax amount is copied from TxtTaxItem as entered, not recomputed
                ' from the rate.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                ' Net = Total − Discount + Tax. For example, 7.5 − 0.5 + 1.05 = 8.05.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)


                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)

                ' With return type index 0, which is the case where ValidationsData demands a
                ' sales invoice number, cost and other price come from that invoice's line as a
                ' per-full-unit value times TxtQtyFill. A cost of 24 over QuantityFull 12, with
                ' fill 6, gives 12. Other types take prices from PricsItems, with price kind 2 for
                ' cost and PriceSalesman for the other price.
                If CmbTypeReturn.SelectedIndex = 0 Then
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                Else
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                End If

                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

                ' StatsTax is PricsItems kind 10 for the item, rounded to a whole number.
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)

            Else


                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If

                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                If Len(CmbWarehoseName.SelectedValue) = 0 Then
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = 0
                Else
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                End If

                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                ' The entered amount is added to the existing cell value. Existing 4 plus entered
                ' 3 gives 7.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)

                ' Discount also accumulates, so a repeated entry adds its discount to the row.
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)


                ' In this mode tax is recomputed as a percentage of the discounted total. For
                ' example, (17.5 − 1) × 15 × 0.01 = 2.475.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)


                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                If CmbTypeReturn.SelectedIndex = 0 Then
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                Else
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                End If

                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            End If

            ' Runs after the row is complete so that component rows scale by its final quantity.
            ' If an exception occurs earlier, the row is left part-written and ClearText is not
            ' reached.
            EditJoinItems(CmbItemNo.Text, CmbBatchNo.SelectedValue, DGVINVOICE.Rows(ROW).Cells("Quantity").Value)
            ClearText()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Finds rows whose ProductItem equals IteID and whose ItemSpID equals BatNo, skipping the
    ''' DeleteROW row. Each such row's quantity is rescaled, and its total, tax and net are rebuilt
    ''' from the new quantity.
    ''' </summary>
    Sub EditJoinItems(ByVal IteID As String, ByVal BatNo As String, ByVal Qty As String)
        Try
            For Each item As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW = item.Cells("ItemID").RowIndex.ToString Then
                Else
                    If item.Cells("ProductItem").Value = IteID And item.Cells("ItemSpID").Value = BatNo Then
                        ' QuantityS is the component's quantity per parent unit. QuantityS 2 with
                        ' parent quantity 7 gives 14.
                        item.Cells("Quantity").Value = Math.Round(Val(item.Cells("QuantityS").Value) * Val(Qty), 3)
                        item.Cells("TotalDetails").Value = Math.Round(Val(item.Cells("Quantity").Value) * Val(item.Cells("Price").Value), 3)

                        ' Tax uses the row's own stored rate and discount. The discount is not
                        ' rescaled with the quantity.
                        item.Cells("TaxDetails").Value = Math.Round((Val(item.Cells("TotalDetails").Value) - Val(item.Cells("DiscountDetails").Value)) * Val(item.Cells("TaxPerItem").Value) * 0.01, 3)
                        item.Cells("NetDetails").Value = Math.Round(Val(item.Cells("TotalDetails").Value) - Val(item.Cells("DiscountDetails").Value) + Val(item.Cells("TaxDetails").Value), 3)
                    End If
                End If

            Next
        Catch ex As Exception

        End Try



    End Sub

    ''' <summary>
    ''' Returns True unless a check fails. Each failure shows a localized message and moves focus to
    ''' the offending control.
    ''' </summary>
    Function ValidationsData() As Boolean
        ValidationsData = True

        ' A sales invoice number is required only for return type index 0.
        If CmbTypeReturn.SelectedIndex = 0 Then
            If TxtInvoiceSalesNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Focus()
                ValidationsData = False
                Exit Function
            End If
        End If

        ' The item number must be found in Items. An empty lookup result counts as not found.
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
        ElseIf CmbWarehoseName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False

        ElseIf Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPrice.Focus()
            ValidationsData = False
        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
        Else
            Dim Permissions As New Classes.ClsPermissions
            ' Compares the unit net before tax with the price kind 2, both rounded to 2 places.
            ' The quantity cannot be 0 here because of the earlier check. For example, net 11.5
            ' minus tax 1.5 over 5 units gives 2.00. If the kind 2 price is 2.10, the line fails
            ' unless permission 288 is held.
            If Math.Round((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2) Then
                If Permissions.HasPermission(PermissionString, 288) = True Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NotReturnMaxCostN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If
            ' A True result from CheckQty or CheckQtyBouns means the check failed. A bonus failure
            ' also hides the bonus label and box.
            If CheckQty() = True Then
                TxtQty.Focus()
                ValidationsData = False
            ElseIf CheckQtyBouns() = True Then
                TxtBounsQty.Focus()
                LblQtyBouns.Visible = False
                TxtBounsQty.Visible = False
                ValidationsData = False
            End If
        End If
    End Function

#End Region

End Class
