' Grid-editing helpers for the sales invoice form. EditInvoice copies the entry controls into a
' DGVINVOICE row and then passes the row's base quantity to loadDispalyItemJoin. ClearText resets
' those controls for the next entry. IsValis and IsValisJoin find an existing matching row, and
' SumQty totals an item's base quantity across rows. DeleteROW is shared state: it chooses between
' overwriting and adding in EditInvoice, and names the row SumQty leaves out.
Option Strict Off
Option Explicit On
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ROW must be a valid grid index. Any exception is swallowed, so a failure partway through can
    ''' leave the row only partly updated.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            ' These three per-row values are written before branching, so both modes take them
            ' from the form fields.
            DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
            DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            DGVINVOICE.Rows(ROW).Cells("EmployeeID").Value = EmpID
            ' A non-empty DeleteROW means replace mode: quantities, discount and tax come straight
            ' from the text boxes. Otherwise it is merge mode: quantities and discount are added
            ' to what the row already holds, and tax is recomputed.
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                ' With a batch selected, the display name gets " # " plus the batch number
                ' appended.
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                ' An empty warehouse selection is stored as 0 rather than blank.
                If Len(CmbWarehoseName.SelectedValue) = 0 Then
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = 0
                Else
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                ' Total is quantity times price, rounded to 3 decimals; for example, 4 × 2.5 = 10.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value)), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                ' Net is total minus discount plus tax, for example 10 − 1 + 0.9 = 9.9.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(TxtPriceCost.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(TxtPriceSalsman.Text), 3)
                ' StatsTax is taken from Clsmain.PricsItems for the item with selector 10, rounded
                ' to a whole number.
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
                ' In merge mode the typed quantity adds to the row's existing one, so 3 already in
                ' the row plus 2 typed gives 5.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value() = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value() = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value)), 3)
                ' Discount also accumulates, so the tax below is based on the merged discount.
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)
                ' If BounsTax is "False", tax is (total − discount) × rate%. Otherwise bonus units
                ' are taxed at the line price too. For price 2, qty 5, bonus 1, discount 1 and
                ' rate 15, that gives 1.35 versus (2×6 − 1) × 0.15 = 1.65.
                If BounsTax = "False" Then
                    DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text)) * 0.01, 3)
                Else
                    DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((((Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) * (Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value))) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text)) * 0.01, 3)
                End If
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(TxtPriceCost.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(TxtPriceSalsman.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            End If
            ' The base quantity passed is Quantity × QuantityFull, for example 5 × 12 = 60, using
            ' the row's values after the update.
            loadDispalyItemJoin(CmbItemNo.Text, Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value), CmbWarehoseName.SelectedValue, "1", CmbBatchNo.SelectedValue)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Resets the item entry fields plus the per-row SerialNoR, NotesItemR and EmpID, so values
    ''' from the last row don't carry into the next one.
    ''' </summary>
    Public Sub ClearText()

        TxtQty.Text = ""
        TxtBounsQty.Text = ""
        TxtPrice.Text = ""
        TxtPriceCost.Text = ""
        TxtPriceSalsman.Text = ""
        TxtDiscountItems.Text = ""
        TxtNetItems.Text = ""
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
        EmpID = 0
    End Sub

    ''' <summary>
    ''' The new-row placeholder is skipped. The stored UnitID and WarehouseID are copied into the
    ''' combo cells so the grid shows the matching names.
    ''' </summary>
    Private Sub FillData() 'To Fill Data in thr Grid 
        For Each DataR As DataGridViewRow In DGVINVOICE.Rows
            If Not DataR.IsNewRow Then
                DataR.Cells("CmbUnitD").Value = DataR.Cells("UnitID").Value
                DataR.Cells("CmbWare").Value = DataR.Cells("WarehouseID").Value
                ' The offer flag is checked first, so a row that is both offer and product turns
                ' green and gets image 0 in its Delete cell. Product rows turn pink, and all
                ' others white.
                If DataR.Cells("OfferItem").Value <> "0" Then
                    DataR.Cells("Delete").Value = ImageList1.Images.Item(0)
                    DataR.DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf DataR.Cells("ProductItem").Value <> "0" Then
                    DataR.DefaultCellStyle.BackColor = Color.Pink
                Else
                    DataR.DefaultCellStyle.BackColor = Color.White
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Only plain rows are searched: not product, not offer, St not "1", SNo "0". Prices are
    ''' compared through Val, so "5" and "5.000" match. It returns the first matching row index as
    ''' text, or "" when nothing matches or an exception occurs.
    ''' </summary>
    Public Function IsValis(It As String, Un As String, Wa As String, Ba As String, Price As String) As String
        Try
            IsValis = ""
            For Each DataR As DataGridViewRow In DGVINVOICE.Rows
                ' Because of this filter, a plain line is never merged into an offer, product or
                ' flagged row, even when item, unit and warehouse are the same.
                If DataR.Cells("ProductItem").Value = "0" And DataR.Cells("OfferItem").Value = "0" And DataR.Cells("St").Value <> "1" And DataR.Cells("SNo").Value = "0" Then
                    If DataR.Cells("ItemID").Value = It And DataR.Cells("UnitID").Value = Un And DataR.Cells("WareHouseID").Value = Wa And DataR.Cells("BatchNo").Value = Ba And Val(DataR.Cells("Price").Value) = Val(Price) Then
                        Dim i As Integer = DataR.Cells("ItemID").RowIndex
                        IsValis = i.ToString
                        Exit Function
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Searches only product rows. It matches on ItemSpID and ProductItem as well as item, unit,
    ''' warehouse and batch, but not on price. It returns the index as text, or "".
    ''' </summary>
    Public Function IsValisJoin(It As String, Un As String, Wr As String, Ba As String, PrBa As String, Pr As String) As String
        Try
            IsValisJoin = ""
            For Each DataR As DataGridViewRow In DGVINVOICE.Rows
                If DataR.Cells("ProductItem").Value <> "0" Then
                    If DataR.Cells("ItemID").Value = It And DataR.Cells("UnitID").Value = Un And DataR.Cells("WareHouseID").Value = Wr And DataR.Cells("BatchNo").Value = Ba And DataR.Cells("ItemSpID").Value = PrBa And DataR.Cells("ProductItem").Value = Pr Then
                        Dim i As Integer = DataR.Cells("ItemID").RowIndex
                        IsValisJoin = i.ToString
                        Exit Function
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Sums Quantity × QuantityFull over rows with the same item, warehouse and batch; for example,
    ''' rows 2×12 and 3×1 give 27. The result is 0 when nothing matches. After an exception it keeps
    ''' whatever was summed before the failure.
    ''' </summary>
    Public Function SumQty(It As String, Wr As String, Ba As String)
        Try
            SumQty = 0
            For Each DataR As DataGridViewRow In DGVINVOICE.Rows
                ' The row named by DeleteROW is left out, so a row being edited doesn't count its
                ' old quantity. When DeleteROW is "", no index matches it and every row is
                ' counted.
                If DeleteROW <> DataR.Cells("ItemID").RowIndex.ToString Then
                    If DataR.Cells("ItemID").Value = It And DataR.Cells("WareHouseID").Value = Wr And DataR.Cells("BatchNo").Value = Ba Then
                        SumQty = (Val(DataR.Cells("Quantity").Value) * Val(DataR.Cells("QuantityFull").Value)) + Val(SumQty)
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Function
End Class
