' Runs the cashier's item-entry row of a sales invoice. It turns a scanned code or a typed item
' name into an item and loads its units, warehouses and batches from the database. It then keeps
' quantity, price, discount, tax and net in step. GetBarcodeUnitItems and CmbItemName_Leave fill
' the row, and the shared text-changed handler recomputes tax and net after each edit, while
' NetTotalItems works backwards from a typed net to a price and discount. WareID is shared state:
' the search dialog sets it, and CmbItemName_Leave applies and clears it when no fixed
' point-of-sale warehouse is set. Enter keys move focus through the fields in entry order, ending
' in BtnAddItems when price and discount are read-only.
Imports System.Data.SqlClient

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    '====checked Exists Barcode
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        ' Looks up the text in CmbItemNo in ViewIndexOfItems for the current branch and fills the
        ' row from the first row read. Ty "0" matches the unit barcode, and any other value
        ' matches the batch number. Returns True only when a row was read; a swallowed exception
        ' leaves the False set on entry.
        Dim CN As New SqlConnection
        Dim RD As SqlDataReader = Nothing
        Try
            GetBarcodeUnitItems = False
            CN.ConnectionString = SqlConstring
            Dim CMD As New SqlCommand
            CMD.Connection = CN
            If CN.State = ConnectionState.Closed Then
                CN.Open()
            End If
            If Ty = "0" Then
                CMD.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Barcode and BranchID=@BranchID"
            Else
                CMD.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Barcode and BranchID=@BranchID"
            End If
            CMD.Parameters.AddWithValue("@Barcode", CmbItemNo.Text)
            CMD.Parameters.AddWithValue("@BranchID", BranchID)

            RD = CMD.ExecuteReader
            If RD.Read Then
                ' The item ID has to be in CmbItemNo before the list fills below, because each of
                ' them filters on CmbItemNo.Text.
                CmbItemNo.Text = RD("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = RD("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = RD("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' Tax per item is the item's AmountVan times ProTax, both read through Val so
                ' blank text counts as 0; AmountVan 15 with ProTax 1 gives 15.
                TxtTaxPerItem.Text = Val(RD("AmountVan").ToString) * Val(ProTax)
                ' The matched unit can only be selected after the unit list has been filled for
                ' this item above.
                CmbUnitName.SelectedValue = CInt(Val(RD("UnitID").ToString))

                ' The warehouse is chosen normally only when no salesman is selected or
                ' GetSalesmanHisGoods returns 0 for him; otherwise the combo shows a fixed message
                ' and carries value 0.
                If (CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0)) Then
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    ' WarehousePosID "0" means no fixed point-of-sale warehouse, so the user's
                    ' choice stands.
                    If Not WarehousePosID = "0" Then
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
                ' Batches are filtered by warehouse, so they load only after the warehouse value
                ' is settled, and the row's BatchNo can be selected only once that list exists.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = RD("BatchNo").ToString
                ' A hit defaults the quantity to 1, which through TxtQty_TextChanged recomputes
                ' tax and net.
                TxtQty.Text = 1
                GetBarcodeUnitItems = True
            End If
            CMD.Dispose()
            RD.Close()
            CN.Close()
        Catch ex As Exception
        Finally
            If RD IsNot Nothing Then RD.Close()
            CN.Close()
        End Try
    End Function

    ''' <summary>
    ''' Switches the input keyboard layout to the UI language, so names are typed in the same script
    ''' as the name column searched for that language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' On leaving the name box, GetEnter4 resolves the typed name to an item ID using the name
    ''' column of the current language. No match opens the search dialog prefilled with the text,
    ''' while a match fills units, warehouses, tax and quantity. Errors are swallowed.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If Not (CmbItemName.Text.Trim() = "") Then
                Dim s As String = ""
                If currentLanguage = "ar-Sa" Then
                    s = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    s = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If

                If s = "" Then
                    Dim SearchItems As New BasicData.FrmSearchItemsAll
                    SearchItems.GETITEMSNO(CmbItemName.Text, "")
                    SearchItems.ShowDialog()
                    ' A blank ItemSearchNo means the dialog closed without a pick, so focus
                    ' returns to the name box.
                    If SearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = SearchItems.ItemSearchNo
                        CmbItemName.Text = SearchItems.ItemSearchName
                        CmbItemNo.Focus()
                        ' WareID keeps the warehouse picked in the dialog for a later pass through
                        ' the match branch below.
                        WareID = SearchItems.WareSearchNo
                        TxtTaxPerItem.Text = Val(SearchItems.ItemTax) * Val(ProTax)

                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = SearchItems.BacthSearchNo
                    End If
                Else
                    CmbItemNo.Text = s
                    ' As in GetBarcodeUnitItems, tax per item is AmountVan times ProTax, here read
                    ' from Items by item ID.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text) * Val(ProTax))
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If

                    ' A fixed point-of-sale warehouse locks the combo to it. Otherwise a warehouse
                    ' remembered from the search dialog is applied once, and WareID is cleared so
                    ' it does not carry over to the next item.
                    If Not WarehousePosID = "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    Else
                        If Not WareID = "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If

                    End If

                    TxtQty.Text = 1
                    ' Calling the selection handlers directly refreshes data that depends on unit
                    ' and warehouse, since setting values in code does not raise
                    ' SelectionChangeCommitted.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
                SHOWPHOTOITEMS()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks the discount against the user's limit each time the discount box loses focus.
    ''' </summary>
    Private Sub TxtDiscountItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountItems.Leave
        Try
            PriceCustomer()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountItems.KeyPress
        ' Lets through digits (48-57), '.' (46), backspace (8) and '%' (37), so a discount can be
        ' an amount or a percentage; every other key is swallowed through Handled.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Return
        ElseIf (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then
            Return
        ElseIf Asc(e.KeyChar) = 37 Then
            Return
        End If

        e.Handled = True
    End Sub

    Public Sub PriceCustomer()
        ' Percent text is first turned into an amount, so the comparison below is in money.
        ShowAmountPercent(TxtDiscountItems.Text)
        Dim PriceC As String
        Dim DiscU As String = Clsmain.DiscountUser(UserLoginID, BranchID, 0)
        ' The cap is the user's allowed percent of quantity times price: quantity 2, price 50 and
        ' limit 10 give 2*50*10*0.01 = 10. An entered 15 is then replaced by 10 and the user is
        ' told the cap.
        PriceC = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(DiscU) * 0.01, 3)
        If Val(TxtDiscountItems.Text) > Val(PriceC) Then
            MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & PriceC & "")
            TxtDiscountItems.Text = Val(PriceC)
            TxtDiscountItems.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Turns discount text containing '%' into an amount rounded to 3 decimals, with the percent
    ''' written before or after the number; text without '%' is left as it is.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)
        Dim parts() As String
        Dim part As String
        part = s.ToString()
        parts = part.Split(New Char() {"%"c})
        If parts.Length - 1 > 0 Then
            ' These are string comparisons. For "10%" the parts are "10" and "", and "10" sorts
            ' after "0", so with quantity 2 and price 50 the discount becomes 10. For "%10" the
            ' empty first part fails and the second part is used; "%" alone gives 0.
            If parts(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * parts(0) * 0.01, 3)
            ElseIf parts(1) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * parts(1) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If
    End Function
    Private Sub TxtNetItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetItems.Leave
        NetTotalItems()
    End Sub

    ''' <summary>
    ''' Works back from a typed net amount, tax included, to a unit price and discount, but only
    ''' while the net box is editable. A quantity of 0 or less resets the price to 0.
    ''' </summary>
    Public Sub NetTotalItems()
        If Not TxtNetItems.ReadOnly Then
            If Val(TxtQty.Text) > 0 Then
                ShowAmountPercent(TxtDiscountItems.Text)
                Dim TotNet As String = Math.Round(Val(TxtNetItems.Text), 3)
                ' Tax is taken out of the net as net - net/(1 + rate/100). For net 115 at 15% that
                ' is 15, so price = (115 + 0 - 15)/1 = 100, which reproduces 115 exactly.
                Dim TotTax As String = Math.Round(Val(TotNet) - Val(TotNet) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1), 3)
                Dim DiscAmo As String = Math.Round(Val(TxtDiscountItems.Text), 3)
                Dim TotPri As String = Math.Round(((Val(TotNet) + Val(DiscAmo)) - Val(TotTax)) / Val(TxtQty.Text), 3)
                Dim DiscRemaint = "0", DiscRemains = "0"
                ' If 3-decimal rounding keeps price*qty - discount + tax from giving back the net,
                ' the discount is dropped. The price then rises 0.001 at a time until price*qty
                ' exceeds net minus tax, and the excess becomes the discount. Net 10, qty 3, no
                ' tax: 3.333*3 = 9.999 falls short, 3.334*3 = 10.002, so price 3.334 and discount
                ' 0.002.
                If Not Val(TotNet) = Math.Round((Val(TotPri) * Val(TxtQty.Text)) - Val(DiscAmo) + Val(TotTax), 3) Then
                    DiscAmo = 0
                    TotPri = Math.Round(((Val(TotNet) + Val(DiscAmo)) - Val(TotTax)) / Val(TxtQty.Text), 3)
                    Do While True
                        DiscRemaint = Math.Round((Val(TotPri) * Val(TxtQty.Text)) - Val(TotNet) + Val(TotTax), 3)
                        If Val(DiscRemaint) > 0 Then
                            TxtPrice.Text = Math.Round(Val(TotPri), 3)
                            TxtDiscountItems.Text = Math.Round(Val(DiscRemaint), 3)
                            Exit Do
                        End If
                        TotPri = Math.Round(Val(TotPri) + 0.001, 3)
                    Loop
                Else
                    TxtPrice.Text = Math.Round(Val(TotPri), 3)
                End If
            Else
                TxtPrice.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler for quantity, price, tax rate, tax amount and discount recomputes the row's tax
    ''' and net. ItemDiscountValue turns the discount text into an amount against the gross
    ''' price*qty, and tax is charged on gross minus discount.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtTaxItem.TextChanged, TxtPrice.TextChanged, TxtTaxPerItem.TextChanged, TxtDiscountItems.TextChanged
        Try
            ' Price 50, qty 2, discount 10 and rate 15 give tax (100 - 10)*15*0.01 = 13.5.
            TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            Dim parts() As String
            Dim part As String
            part = TxtDiscountItems.Text
            part = part.ToString()
            parts = part.Split(New Char() {"%"c})
            ' With '%', the percent is applied to gross here; "" sorts below "0", so "%10" takes
            ' the second part. A plain amount gives net = 100 - 10 + 13.5 = 103.5 for the example
            ' above.
            If parts.Length - 1 > 0 Then
                If Not parts(0) < "0" Then
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(parts(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(parts(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' When the invoice date is locked, Enter skips it and goes straight to the fund.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbFund.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub

    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    Private Sub TxtDiscountItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub
    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A read-only discount is skipped in favour of the tax box.
                If Not TxtDiscountItems.ReadOnly Then
                    TxtDiscountItems.Focus()
                Else
                    TxtTaxItem.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()

                End If
            ' The Add key opens the item search with the typed name. A pick fills item number,
            ' name, tax per item, batch and the remembered WareID, and an empty pick returns focus
            ' to the name box.
            Case Keys.Add
                If Not CmbItemName.Text.Trim = "" Then
                    Dim SearchItems As New BasicData.FrmSearchItemsAll
                    SearchItems.GETITEMSNO(CmbItemName.Text, "")
                    SearchItems.ShowDialog()
                    If SearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                        Exit Sub
                    End If
                    CmbItemNo.Text = SearchItems.ItemSearchNo
                    CmbItemName.Text = SearchItems.ItemSearchName
                    WareID = SearchItems.WareSearchNo
                    TxtTaxPerItem.Text = Val(SearchItems.ItemTax) * Val(ProTax)
                    CmbUnitName.Focus()
                    CmbBatchNo.SelectedValue = SearchItems.BacthSearchNo
                End If
        End Select
    End Sub

    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A quantity of 0 or less keeps focus. Otherwise focus goes to the first editable
                ' box of price and discount, and when both are read-only the row is added through
                ' BtnAddItems.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    If Not TxtPrice.ReadOnly Then
                        TxtPrice.Focus()
                    Else
                        If Not TxtDiscountItems.ReadOnly Then
                            TxtDiscountItems.Focus()
                        Else
                            BtnAddItems()
                        End If
                    End If
                End If
        End Select
    End Sub

    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' GetUnitBarcode returning 1 moves on at once. Otherwise an empty number keeps
                ' focus and any other text also moves to the unit.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()

                    End If
                End If
            Case Keys.Add
                If Not CmbItemNo.Text.Trim = "" Then
                    Dim SearchItems As New BasicData.FrmSearchItemsAll
                    ' Same search as from the name box, but prefilled with the number instead of
                    ' the name.
                    SearchItems.GETITEMSNO("", CmbItemNo.Text)
                    SearchItems.ShowDialog()
                    If SearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                        Exit Sub
                    End If
                    CmbItemNo.Text = SearchItems.ItemSearchNo
                    CmbItemName.Text = SearchItems.ItemSearchName
                    WareID = SearchItems.WareSearchNo
                    TxtTaxPerItem.Text = Val(SearchItems.ItemTax) * Val(ProTax)
                    CmbUnitName.Focus()
                    CmbBatchNo.SelectedValue = SearchItems.BacthSearchNo
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A batch list with one entry hides the batch selector and skips to quantity;
                ' otherwise the selector is shown so a batch can be chosen. The Add key below
                ' shows or hides it by hand.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            Case Keys.Add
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

    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reloads batches when the user picks a warehouse, because the batch list is filtered by item,
    ''' branch and warehouse; CmbItemName_Leave also calls it directly.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Shared by the invoice-level discount amount and percent boxes. Only digits, '.' and
    ''' backspace pass, so unlike the item discount '%' is refused.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountPer.KeyPress
        Try
            If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                Return
            ElseIf (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then
                Exit Sub
            End If
            e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

End Class
