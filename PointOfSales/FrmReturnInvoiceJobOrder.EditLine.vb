' Edits lines of the return invoice grid DGVINVOICE from the entry controls, and checks those
' entries before they are accepted. EditInvoice writes one row, then calls EditJoinItems to
' rescale the rows tied to that item and batch, and finally clears the inputs. SumQty and
' EditJoinItems both skip the row whose index text equals the shared DeleteROW field. EditInvoice
' uses whether DeleteROW is empty to choose between replacing a row's quantity and adding to it.
' ValidationsData runs its checks in order and stops at the first failure, showing a message and
' focusing the control involved.
Imports Classes
Imports System.Data.SqlClient
Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up the returned quantity for one item, warehouse and batch across the grid. Any
    ''' exception is passed on to the caller, so no partial sum is returned.
    ''' </summary>
    Public Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        Try
            SumQty = 0

            For Each Row As DataGridViewRow In DGVINVOICE.Rows

                ' DeleteROW is compared as text with the row index, so only a row whose index
                ' string matches exactly is skipped; an empty DeleteROW skips nothing.
                If Not DeleteROW = Row.Cells("ItemID").RowIndex.ToString Then

                    If Row.Cells("ItemID").Value = i And Row.Cells("WareHouseID").Value = i1 And Row.Cells("BatchNo").Value = i2 Then

                        ' Each matching row adds Quantity times QuantityFull, e.g. rows 2×12 and
                        ' 1×6 give 30; Val turns blank or non-numeric cells into 0, so such rows
                        ' add nothing.
                        SumQty = Val(Row.Cells("Quantity").Value) * Val(Row.Cells("QuantityFull").Value) + Val(SumQty)

                    End If

                End If

            Next
        Catch ex As Exception
            Throw
        End Try

    End Function
    Public Function EditInvoice(ByVal ROW As Integer)

        Dim OldValues() As Object = Nothing

        Try

            ' Every cell is snapshotted first so the Catch block can put the row back as it was if
            ' a later step throws.
            ReDim OldValues(DGVINVOICE.Rows(ROW).Cells.Count - 1)
            For c As Integer = 0 To OldValues.Length - 1
                OldValues(c) = DGVINVOICE.Rows(ROW).Cells(c).Value
            Next

            ' A non-empty DeleteROW takes the replace branch, where quantity and tax come from the
            ' inputs as typed; an empty one takes the merge branch below, which adds to the
            ' existing quantity and recomputes tax.
            If Not DeleteROW = "" Then

                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text

                ' When a batch is selected, the shown name becomes "name # batch".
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
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                ' Net is total minus the row's existing DiscountDetails plus tax; this method
                ' never sets the discount cell, so whatever it held is kept.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' The fourth argument 2 selects the price used as cost, the same one
                ' ValidationsData compares against; OtherPrice uses PriceSalesman instead.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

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

                ' The entered quantity is added to what the row already holds: 3 plus an entry of
                ' 2 gives 5.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)

                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                ' Tax is recomputed as a percentage of total less discount, e.g. (50 − 5) × 15 ×
                ' 0.01 = 6.75, giving net 51.75; the replace branch copies TxtTaxItem instead.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

            End If

            ' The row's final quantity is passed on so linked rows are scaled to it. EditJoinItems
            ' catches and reports its own errors, so a failure there does not reach the Catch
            ' below and the row is not restored.
            EditJoinItems(CmbItemNo.Text, CmbBatchNo.SelectedValue, DGVINVOICE.Rows(ROW).Cells("Quantity").Value)

            ' ClearText runs only if every step above succeeds. An exception restores the row,
            ' shows a message and leaves the entry fields filled.
            ClearText()

        Catch ex As Exception
            ' OldValues stays Nothing if the ReDim itself fails, for example when ROW is out of
            ' range, and then no restore is attempted.
            If OldValues IsNot Nothing Then
                For c As Integer = 0 To OldValues.Length - 1
                    DGVINVOICE.Rows(ROW).Cells(c).Value = OldValues(c)
                Next
            End If
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try


    End Function
    Public Sub EditJoinItems(ByVal IteID As String, ByVal BatNo As String, ByVal Qty As String)
        Try
            ' Linked rows are those whose ProductItem equals the item ID and whose ItemSpID equals
            ' the batch number; each one, except the DeleteROW row, is rescaled and its money
            ' columns are recomputed.
            For Each Row As DataGridViewRow In DGVINVOICE.Rows

                If Not DeleteROW = Row.Cells("ItemID").RowIndex.ToString Then

                    If Row.Cells("ProductItem").Value = IteID And Row.Cells("ItemSpID").Value = BatNo Then

                        ' Quantity becomes SpeciaQty times the parent quantity, e.g. 2 × 5 = 10.
                        ' It is set, not added, so repeated calls give the same result.
                        Row.Cells("Quantity").Value = Math.Round(Val(Row.Cells("SpeciaQty").Value) * Val(Qty), 3)
                        Row.Cells("TotalDetails").Value = Math.Round(Val(Row.Cells("Quantity").Value) * Val(Row.Cells("Price").Value), 3)
                        ' Tax uses the row's own TaxPerItem rate, with the same formula as the
                        ' merge branch of EditInvoice.
                        Row.Cells("TaxDetails").Value = Math.Round((Val(Row.Cells("TotalDetails").Value) - Val(Row.Cells("DiscountDetails").Value)) * Val(Row.Cells("TaxPerItem").Value) * 0.01, 3)
                        Row.Cells("NetDetails").Value = Math.Round(Val(Row.Cells("TotalDetails").Value) - Val(Row.Cells("DiscountDetails").Value) + Val(Row.Cells("TaxDetails").Value), 3)

                    End If

                End If
            Next

        Catch ex As Exception
            ' Errors are shown here and not rethrown, so the caller carries on to ClearText.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Public Function ValidationsData() As Boolean

        Dim ClsP As ClsPermissions
        Dim CostPrice As Double


        ' The result starts True, and each failing branch sets it False, so only the first failing
        ' check is reported.
        ValidationsData = True

        If TxtInvoiceSalesNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectSalesInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceSalesNo.Focus()
            ValidationsData = False

        ElseIf Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False

        ElseIf Not Len(CmbItemName.Text) > 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False


        ElseIf Not Len(CmbUnitName.Text) > 0 Then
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

        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False

        ElseIf CheckQty() = True Then
            TxtQty.Focus()
            ValidationsData = False

        Else



            ClsP = New ClsPermissions

            ' Cost is rounded to 2 places here, while the grid stores it to 3.
            CostPrice = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2)

            ' Unit price net of tax is compared with cost, e.g. (115 − 15) / 4 = 25, which is
            ' below a cost of 26. The earlier check rules out a zero TxtQty at this point.
            If Math.Round((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text), 2) < CostPrice Then

                ' Permission 288 lets a below-cost return through; the empty Then branch leaves
                ' the result True.
                If ClsP.HasPermission(PermissionString, 288) = True Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NotReturnMaxCostN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False
                End If

            Else

            End If

        End If

    End Function

End Class
