' Turns what the cashier types into a sale line: an item number, unit barcode, batch number or
' item name is resolved to an item. Its unit, warehouse and batch lists are filled, per-line tax,
' discount and net are computed, and focus moves field to field on Enter. Leave on the number or
' name box does the lookups through Clsmain, then calls the unit and warehouse selection handlers.
' TextChanged recomputes the line totals whenever quantity, price, discount or tax text changes.
' Form-level WareID is set by the F4 search and cleared once applied by a Leave handler,
' WarehousePosID pins the warehouse, and BarCodeAdd adds scanned items at once. Errors are
' swallowed by empty Catch blocks or On Error Resume Next, so a failure can leave fields half
' filled with no message.
Imports System.Data.SqlClient

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tries the typed text first as an item ID. If no name comes back, it is treated as a unit
    ''' barcode when GetUnitBarcode returns 1, and otherwise as a batch number. If the batch lookup
    ''' also fails, GetItemWeight is tried and the method exits before the auto-add step.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try

            If CmbItemNo.Text.Trim <> "" Then
                Dim s As String = ""

                ' Only "ar-Sa" and "en-Us" are handled; under any other value s stays empty, so
                ' even a valid item ID falls into the barcode path.
                If currentLanguage = "ar-Sa" Then
                    s = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    s = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                ' An empty name means the text is not an item ID.
                If s = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        ' The Boolean from the unit-barcode lookup is not checked; the unit
                        ' handler runs whether or not a row matched.
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            GetItemWeight(CmbItemNo.Text)
                            SHOWPHOTOITEMS()
                            Exit Sub
                        End If
                    End If
                Else
                    CmbItemName.Text = s
                    ' The tax percent for the line is the item's AmountVan times ProTax. Both go
                    ' through Val, so non-numeric text counts as 0.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' A nonzero WarehousePosID fixes the warehouse and disables the box. Otherwise
                    ' a warehouse chosen in the F4 search is applied once and WareID is cleared,
                    ' so it does not carry over to the next item.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    Else
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    ' Setting the quantity fires TxtQty_TextChanged, which recomputes tax and net
                    ' for the new item.
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    ' Reloads the batch list for whichever warehouse is now selected; it must come
                    ' after the warehouse selection above.
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)

                    SHOWPHOTOITEMS()
                End If
                ' In scan mode the line is added at once, and the number box is cleared and
                ' refocused for the next scan. The weight path above exits before reaching this.
                If BarCodeAdd = "True" Then
                    Call BtnAddItems()
                    CmbItemNo.Focus()
                    CmbItemNo.Text = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ty "0" matches CmbItemNo.Text against UnitBarcode; any other value matches it against
    ''' BatchNo, within BranchID. On a match it fills the item, units, warehouses, unit, batch and
    ''' quantity 1, and returns True. It returns False when no row matches or anything throws.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            ' Set before any database work, so an exception anywhere below still returns False.
            GetBarcodeUnitItems = False
            Dim SQLConnect As New SqlConnection
            SQLConnect.ConnectionString = SQLCONSTRING
            Dim SqlCommand As New SqlCommand
            SqlCommand.Connection = SQLConnect
            SQLConnect.Open()
            If Ty = "0" Then
                SqlCommand.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemNo and BranchID=@BranchID"
            Else
                SqlCommand.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@ItemNo and BranchID=@BranchID"
            End If
            SqlCommand.Parameters.AddWithValue("@ItemNo", CmbItemNo.Text)
            SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)

            Dim SQLReader As SqlDataReader
            SQLReader = SqlCommand.ExecuteReader
            ' Only the first matching row is used.
            If SQLReader.Read Then
                ' The scanned code is replaced by the real ItemID because every fill call below
                ' keys on CmbItemNo.Text.
                CmbItemNo.Text = SQLReader("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = SQLReader("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = SQLReader("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                TxtTaxPerItem.Text = Val(SQLReader("AmountVan").ToString) * Val(ProTax)
                CmbUnitName.SelectedValue = CInt(Val(SQLReader("UnitID").ToString))
                ' In VB And binds tighter than Or, so this reads: no salesman, or a salesman for
                ' whom GetSalesmanHisGoods returns 0. Or and And do not short-circuit, so
                ' GetSalesmanHisGoods is called even when the value is "0".
                If CmbNameSalesman.SelectedValue = "0" Or CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' DropDownList limits the box to the listed warehouses.
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList

                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    ' Simple style lets the box show the message text instead of a list entry,
                    ' with SelectedValue 0 standing for no warehouse.
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
                ' The batch list depends on the warehouse, so it is loaded only after the
                ' warehouse is settled; then the matched row's batch is selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = SQLReader("BatchNo").ToString
                TxtQty.Text = 1
                GetBarcodeUnitItems = True
            End If

            SQLReader.Close()
            SQLConnect.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard input language to match the UI language when the name box gets focus.
    ''' Note the codes passed are "ar-SA" and "en", not the currentLanguage values.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Looks up the item ID by the exact name in the current language. An unknown name shows a
    ''' message, clears both boxes and keeps focus on the name. Unlike the number box, there is no
    ''' barcode fallback and no auto-add.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try

            If CmbItemName.Text.Trim <> "" Then
                Dim s As String = ""
                If currentLanguage = "ar-Sa" Then
                    s = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    s = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If s = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()
                Else
                    CmbItemNo.Text = s
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text) * Val(ProTax))
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    Else
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
                ' Runs after both branches, so it also runs after the not-found message has
                ' cleared the boxes.
                SHOWPHOTOITEMS()
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Leaving the discount box converts a percent entry and enforces the user's limit.
    ''' </summary>
    Private Sub TxtDiscountItems_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountItems.Leave
        Try
            PriceCustomer()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps digits (48–57), '.' (46), backspace (8) and '%' (37); every other key is dropped by
    ''' setting Handled. Shared by the discount and tax boxes.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountItems.KeyPress, TxtTaxItem.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Return
        End If
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Return
        End If
        If (Asc(e.KeyChar) = 37) Then
            Return
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' First turns a "n%" discount into an amount, then caps it at the user's allowed percent of
    ''' qty * price. Example: qty 2, price 50, DiscountUser 10 gives a limit of 10; typing 15 shows
    ''' the message and resets the box to 10.
    ''' </summary>
    Public Sub PriceCustomer()
        Call ShowAmountPercent(TxtDiscountItems.Text)
        Dim DiscountUser As String = Clsmain.DiscountUser(UserLoginID, BranchID, 0)
        ' Rounded to 3 decimals and held as a String for the message and the reset below.
        Dim DiscountItem As String = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(DiscountUser) * 0.01, 3)
        If Val(TxtDiscountItems.Text) > Val(DiscountItem) Then
            MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & DiscountItem & "")
            TxtDiscountItems.Text = Val(DiscountItem)
            TxtDiscountItems.Focus()
        End If
    End Sub

    ''' <summary>
    ''' "10%" splits to {"10",""}, and "10" &gt; "0" as strings, so qty 3 * price 20 * 10 * 0.01
    ''' puts 6 in the box. "%10" splits to {"","10"} and uses strs(1). "0%" fails both tests and
    ''' gives 0. Text without '%' is left unchanged. No value is returned.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)
        Dim strs() As String = s.ToString.Split(New [Char]() {"%"c})
        If strs.Length - 1 > 0 Then
            If strs(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * strs(0) * 0.01, 3)
            ElseIf strs(1) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * strs(1) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If
    End Function

    Private Sub TxtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged, TxtTaxItem.TextChanged, TxtTaxPerItem.TextChanged
        Try
            ' Tax is a percent of the line after discount. For example, price 10, qty 3, discount
            ' 5 and TxtTaxPerItem 15 give (30 - 5) * 15 * 0.01 = 3.75. A discount typed as "10%"
            ' comes off as 10 percent of price * qty.
            TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)

            ' Net is qty * price, minus the discount, plus tax. The discount is a percent when the
            ' text holds '%'. Example: price 10, qty 3, discount "10%" and tax 4.05 give 30 − 3 +
            ' 4.05 = 31.05.
            Dim strs() As String = TxtDiscountItems.Text.Split(New [Char]() {"%"c})
            If strs.Length - 1 > 0 Then
                ' String comparison: "10" passes. For "%10", strs(0) is "", which sorts below "0",
                ' so strs(1) is used.
                If strs(0) >= "0" Then
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strs(0)) * 0.01) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strs(1)) * 0.01) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the warehouse box moves on to quantity.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the unit box unless the name is empty. F4 opens the item search seeded with
    ''' the name. On a pick it copies number, name, tax and batch, and puts the warehouse in WareID
    ''' for the Leave handler to apply. Focus moves before the batch is set.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case Keys.F4
                If CmbItemName.Text.Trim <> "" Then
                    Dim frm As New BasicData.FrmSearchItemsAll
                    Call frm.GETITEMSNO(CmbItemName.Text, "")
                    frm.ShowDialog()
                    If Trim(frm.ItemSearchNo) = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = frm.ItemSearchNo
                        CmbItemName.Text = frm.ItemSearchName
                        WareID = frm.WareSearchNo
                        TxtTaxPerItem.Text = Val(frm.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frm.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' A zero or negative quantity keeps focus here. Otherwise focus goes to the next editable
    ''' field, and when price and discount are both read-only, the line is added directly.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    If TxtPrice.ReadOnly = False Then
                        TxtPrice.Focus()
                    Else
                        If TxtDiscountItems.ReadOnly = False Then
                            TxtDiscountItems.Focus()
                        Else
                            Call BtnAddItems()
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub TxtDiscountItems_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter in the price box skips a read-only discount box and goes to tax.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtDiscountItems.ReadOnly = False Then
                    TxtDiscountItems.Focus()
                Else
                    TxtTaxItem.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to the unit box, which raises CmbItemNo_Leave to do the lookup. When
    ''' GetUnitBarcode returns 1, this happens even if the text is blank. F4 searches by number and
    ''' fills the same fields as the name box's F4.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            Case Keys.F4
                If CmbItemNo.Text.Trim <> "" Then
                    Dim frm As New BasicData.FrmSearchItemsAll
                    Call frm.GETITEMSNO("", CmbItemNo.Text)
                    frm.ShowDialog()
                    If Trim(frm.ItemSearchNo) = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = frm.ItemSearchNo
                        CmbItemName.Text = frm.ItemSearchName
                        WareID = frm.WareSearchNo
                        TxtTaxPerItem.Text = Val(frm.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frm.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter shows the batch picker only when the batch list has other than exactly one entry. F4
    ''' toggles the picker by hand.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If

            Case Keys.F4
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter in the batch box moves on to quantity.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Batches are listed per warehouse, so they are reloaded on each warehouse change; the Leave
    ''' handlers also call this directly.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Call Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    ''' <summary>
    ''' Enter in the invoice discount amount box jumps to Save.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Same filter as the line discount box but without '%', so the invoice-level discount amount
    ''' and percent boxes accept only digits, '.' and backspace.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountPer.KeyPress
        Try
            If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Else
                If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the fund box starts the next item entry.
    ''' </summary>
    Private Sub CmbFund_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Stores the given item number in the form-level ItemsNo; returns no value.
    ''' </summary>
    Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function

End Class
