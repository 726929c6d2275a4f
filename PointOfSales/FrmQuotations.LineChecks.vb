' Moves the item-entry controls into the DGVINVOICE grid and checks them before they go in.
' EditInvoice writes one grid row from the controls and the form fields SerialNoR, NotesItemR,
' BranchID and PriceSalesman. When DeleteROW is set it replaces the row's figures; otherwise it
' adds the new quantities to the row. IsValis, IsValisJoin and IsValisJoinItem scan the grid for a
' row that matches. ValidationsData checks the inputs and price floors, and ClearText resets the
' entry fields so the next line starts empty.
Imports Classes
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports SpanapiWrapper
Partial Public Class FrmQuotations
    Inherits Form

    ''' <summary>
    ''' When DeleteROW is non-empty, the row's figures are replaced from the controls. Otherwise
    ''' Quantity, QuantityBouns and DiscountDetails are added to what the row already holds, so an
    ''' item entered again is merged into that row. Price is replaced in both branches. For example,
    ''' a row holding 2 at price 5 plus TxtQty 3 becomes Quantity 5 and TotalDetails 25.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                ' With no batch selected the name column shows the item name alone; otherwise
                ' "name # batch", so rows for different batches of one item can be told apart.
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
                ' This reads the Quantity and Price cells just written, so those two must be set
                ' first: quantity 4 at price 2.5 gives 10.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                ' Net is total minus discount plus tax, e.g. 10 - 1 + 0.9 = 9.9, each figure
                ' rounded to 3 places.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' CostPrice takes what PricsItems returns for selector 2, and OtherPrice what it
                ' returns for PriceSalesman. StatsTax takes selector 10 for the item, rounded to a
                ' whole number.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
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
                ' Merge branch: the row keeps its earlier quantity and adds the new entry, so 2
                ' already in the row plus 3 typed gives 5.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                ' The discount accumulates the same way as the quantity.
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)
                ' Here tax is recomputed as a percentage of (total - discount) using TxtTaxPerItem
                ' instead of copying TxtTaxItem: total 25, discount 5, rate 15 gives 20 * 15 *
                ' 0.01 = 3.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text)) * 0.01, 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            End If
            ' The quantity passed is the row's Quantity times QuantityFull, e.g. 5 * 12 = 60,
            ' together with the item, warehouse, "1" and batch.
            loadDispalyItemJoin(CmbItemNo.Text, Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value), CmbWarehoseName.SelectedValue, "1", CmbBatchNo.SelectedValue)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Besides the text boxes, this resets SerialNoR, NotesItemR and EmpID, which EditInvoice
    ''' copies into the row. Clearing them keeps the next line from inheriting them. TxtQtyFill and
    ''' the unit, warehouse and batch combos are left as they are.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtBounsQty.Text = ""
        TxtPrice.Text = ""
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
    ''' Copies each row's stored UnitID and WarehouseID into the combo columns CmbUnitD and CmbWare.
    ''' It paints rows whose ProductItem is not "0" pink and all other rows white, skipping the
    ''' grid's new-row placeholder.
    ''' </summary>
    Private Sub FillData()
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            With Row
                If Not .IsNewRow Then
                    .Cells("CmbUnitD").Value = .Cells("UnitID").Value
                    .Cells("CmbWare").Value = .Cells("WarehouseID").Value
                    If .Cells("ProductItem").Value <> "0" Then
                        .DefaultCellStyle.BackColor = Color.Pink
                    Else
                        .DefaultCellStyle.BackColor = Color.White
                    End If
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Nothing and DBNull become "" so that IsValis can compare empty cells with strings.
    ''' </summary>
    Private Function CellText(ByVal v As Object) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return v
    End Function
    ''' <summary>
    ''' Only rows whose OfferItem and ProductItem are both "0" are considered. Item, unit, warehouse
    ''' and batch must match as text, and price is compared through Val, so "5" matches "5.000". The
    ''' function returns the first match's row index as a string, or "" when none matches.
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal Price As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If (CellText(row.Cells("OfferItem").Value) = "0" And CellText(row.Cells("ProductItem").Value) = "0") Then
                    If (CellText(row.Cells("ItemID").Value) = i And CellText(row.Cells("UnitID").Value) = i1 And CellText(row.Cells("WareHouseID").Value) = i2 And CellText(row.Cells("BatchNo").Value) = i3 And Val(CellText(row.Cells("Price").Value)) = Val(Price)) Then
                        IsValis = row.Cells("ItemID").RowIndex.ToString
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Counterpart of IsValis for rows whose ProductItem is not "0". It also requires ProductItem
    ''' to equal i5 and ItemSpID to equal i4; note that i3 is the batch. It reads the cells
    ''' directly, without CellText, and returns "" when no row matches.
    ''' </summary>
    Function IsValisJoin(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal i4 As String, ByVal i5 As String) As String
        Try
            IsValisJoin = ""
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If (row.Cells("ProductItem").Value <> "0") Then
                    If (row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i1 And row.Cells("WareHouseID").Value = i2 And row.Cells("ProductItem").Value = i5 And row.Cells("BatchNo").Value = i3 And row.Cells("ItemSpID").Value = i4) Then
                        IsValisJoin = row.Cells("ItemID").RowIndex.ToString
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns False as soon as any row's ProductItem equals i, and True otherwise. Because rows
    ''' with "0" are filtered out first, an argument of "0" always yields True.
    ''' </summary>
    Function IsValisJoinItem(ByVal i As String) As Boolean
        Try
            IsValisJoinItem = True
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If (row.Cells("ProductItem").Value <> "0") Then
                    If (row.Cells("ProductItem").Value = i) Then
                        IsValisJoinItem = False
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Adds Quantity across every row whose UnitID equals ID, so two rows of 3 and 4 give 7. Val
    ''' turns blank cells into 0, and the result is 0 when nothing matches.
    ''' </summary>
    Public Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0

            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                If (Row.Cells("UnitID").Value = ID) Then
                    SumUnit = (Val(Row.Cells("Quantity").Value)) + (Val(SumUnit))
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message, focuses the
    ''' offending control and returns False. The earlier check that TxtQty is non-zero keeps the
    ''' divisions below from dividing by zero.
    ''' </summary>
    Function ValidationsData() As Boolean
        ValidationsData = True
        Dim Msg = ""
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN")) : ValidationsData = False : Exit Function
        If Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN")) : CmbItemNo.Focus() : ValidationsData = False : Exit Function
        If Len(CmbItemName.Text) = 0 Then MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN")) : CmbItemName.Focus() : ValidationsData = False : Exit Function
        If Len(CmbUnitName.Text) = 0 Then MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN")) : CmbUnitName.Focus() : ValidationsData = False : Exit Function
        If CmbWarehoseName.Text.Trim = "" Then MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehoseName.Focus() : ValidationsData = False : Exit Function
        If Val(TxtQty.Text) = 0 Then MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN")) : TxtQty.Focus() : ValidationsData = False : Exit Function
        If Val(TxtPrice.Text) < 0 Then MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN")) : TxtPrice.Focus() : ValidationsData = False : Exit Function
        If Val(TxtQtyFill.Text) = 0 Then MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN")) : TxtQtyFill.Focus() : ValidationsData = False : Exit Function

        Dim PR As New ClsPermissions
        ' The unit net before tax is (TxtNetItems - TxtTaxItem) / TxtQty, rounded to 2 places: net
        ' 115, tax 15, qty 10 gives 10. Falling below the selector-2 price is refused, unless
        ' permission 287 lets the user confirm with Yes.
        If Math.Round(((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text)), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2) Then
            If PR.HasPermission(PermissionString, 287) = True Then
                Msg = MessageBox.Show(Clsmain.GetMsg("EnterCostN") & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Msg = vbYes Then : ValidationsData = True : Else : ValidationsData = False : Exit Function : End If
            Else
                MessageBox.Show(Clsmain.GetMsg("EnterCostN"), Clsmain.GetMsg("HeaderRepN")) : TxtPrice.Focus() : ValidationsData = False : Exit Function
            End If
        End If
        ' Even after the user confirms above, this second floor, the selector-3 price, is still
        ' checked.
        If Math.Round(((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text)), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 2) Then
            If PR.HasPermission(PermissionString, 566) = True Then
                Msg = MessageBox.Show(Clsmain.GetMsg("MinPrice") & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' With permission 566, answering No writes that floor price into TxtPrice, rounded
                ' to 3 places, and returns False.
                If Msg = vbYes Then : ValidationsData = True : Else : TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 3) : ValidationsData = False : End If
            Else
                MessageBox.Show(Clsmain.GetMsg("MinPrice"), Clsmain.GetMsg("HeaderRepN")) : TxtPrice.Focus() : ValidationsData = False : Exit Function
            End If
        Else
            ' Reached when the unit net is at or above the selector-3 price.
            ValidationsData = True
        End If
    End Function
End Class
