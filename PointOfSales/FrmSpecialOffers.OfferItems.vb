' Handles the item entry part of the special offers form, where the offer mode chosen in
' CmbTypeInvoice decides which inputs are enabled and where Enter moves focus. Item numbers and
' names typed or browsed into the combos are resolved through Clsmain lookups. Those lookups fill
' the unit list and price, and the search dialogs hand back a chosen item through the form-level
' ItemsNo field. Rows picked in FrmItemsSpecialOffers are copied from TbAddItems into TbD, which
' backs DGVINVOICE. In mode 2, the shared quantity and price boxes are pushed into every grid row
' when they lose focus.
Imports System.Data.SqlClient
Partial Public Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form

    Private Sub CmbUnitName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        ' Errors from moving focus are ignored, so pressing Enter never raises a message here.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter skips to the field that the current offer mode leaves enabled. Mode 0 goes
                ' to the discount, mode 1 to the quantity, and mode 2 straight to the add button.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    TxtDiscountItems.Focus()

                ElseIf CmbTypeInvoice.SelectedIndex = 1 Then
                    TxtQty.Focus()

                ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Stores the passed item number in the form-level ItemsNo, which the browse handlers read
    ''' after their search dialog closes. The function returns no value of its own.
    ''' </summary>
    Function GetItemR(ItemNoR As String)
        ItemsNo = ItemNoR
    End Function
    Private Sub BtnBrowse_Click(sender As Object, e As System.EventArgs) Handles BtnBrowse.Click
        Dim X As New BasicData.FrmSearchItems()
        X.GETITEMSNO("SIn", CmbItemNo.Text)
        X.ShowDialog()
        ' A non-empty ItemsNo after the dialog closes counts as a chosen item. It is resolved
        ' through CmbItemNo_Leave and then reset to empty, so a later browse that is cancelled
        ' cannot reuse the old value.
        If Not ItemsNo = "" Then
            CmbItemNo.Text = ItemsNo
            CmbItemNo_Leave((sender), e)
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub BtnBrowse_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the offer item picker with the current mode, price and quantity. The price box there
    ''' is editable only when CmbPrice is at index 0.
    ''' </summary>
    Private Sub BtnCashier_Click(sender As Object, e As System.EventArgs) Handles BtnSearch.Click
        Try
            Dim Res As String
            Dim X As New FrmItemsSpecialOffers()
            X.Ty = CmbTypeInvoice.SelectedIndex
            X.TxtPrice.Text = Val(TxtPriceIn.Text)
            X.TxtQty.Text = Val(TxtQtyIn.Text)
            If CmbPrice.SelectedIndex = 0 Then
                X.TxtPrice.Enabled = True
            Else
                X.TxtPrice.Enabled = False
            End If
            X.ShowDialog()
            ' Rows left in TbAddItems after the picker closes are merged into the grid. With no
            ' rows, a non-empty X.InID instead replaces the grid with an existing invoice for the
            ' branch in X.BrID.
            If TbAddItems.Rows.Count > 0 Then
                If TbD.Rows.Count > 0 Then
                    ' When the grid already holds rows, a Yes answer keeps them and appends the
                    ' new ones. Any other answer clears TbD first.
                    Res = MessageBox.Show(Clsmain.GetMsg("FoundItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If Res = vbYes = True Then
                    Else
                        TbD.Clear()
                    End If
                End If
                AddItemsSerach()
                ' TbAddItems is emptied after the merge, so the next picker session starts with no
                ' carried-over rows.
                TbAddItems.Clear()
            Else
                If Not X.InID = "" Then
                    TbD.Clear()
                    LoadDispayInvoicesBranch(X.InID, X.BrID)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies each TbAddItems row into a new TbD row. Numbers are parsed with Val and money values
    ''' rounded to 3 decimals, so a price of 4.56789 becomes 4.568.
    ''' </summary>
    Sub AddItemsSerach()
        For I As Integer = 0 To TbAddItems.Rows.Count - 1
            Dim NewR As DataRow
            NewR = TbD.NewRow
            NewR("ItemID") = TbAddItems.Rows(I)("ItemID").ToString
            NewR("ItemName") = TbAddItems.Rows(I)("ItemName").ToString
            NewR("UnitID") = TbAddItems.Rows(I)("UnitID").ToString
            NewR("WarehouseID") = TbAddItems.Rows(I)("WarehouseID").ToString
            NewR("Quantity") = Val(TbAddItems.Rows(I)("Quantity").ToString)
            NewR("QuantityBouns") = Val(TbAddItems.Rows(I)("QuantityBouns").ToString)
            NewR("Price") = Math.Round(Val(TbAddItems.Rows(I)("Price").ToString), 3)
            ' TotalDetails is filled from the source NetDetails value, so both columns start equal
            ' for rows added this way.
            NewR("TotalDetails") = Math.Round(Val(TbAddItems.Rows(I)("NetDetails").ToString), 3)
            NewR("DiscountDetails") = Math.Round(Val(TbAddItems.Rows(I)("DiscountDetails").ToString), 3)
            NewR("NetDetails") = Math.Round(Val(TbAddItems.Rows(I)("NetDetails").ToString), 3)
            NewR("QuantityFull") = Val(TbAddItems.Rows(I)("QuantityFull").ToString)
            NewR("CostPrice") = Math.Round(Val(TbAddItems.Rows(I)("CostPrice").ToString), 3)
            NewR("OtherPrice") = Math.Round(Val(TbAddItems.Rows(I)("OtherPrice").ToString), 3)
            ' Rows added from the picker are never flagged as offer or product items and start
            ' with no serial or note.
            NewR("OfferItem") = 0
            NewR("ProductItem") = 0
            NewR("SerialNo") = ""
            NewR("NotesItem") = ""
            ' The Sp columns repeat the same item, unit and full quantity, so for these rows the
            ' offer item is the sold item itself.
            NewR("ItemSpID") = TbAddItems.Rows(I)("ItemID").ToString
            NewR("ItemNameSp") = TbAddItems.Rows(I)("ItemName").ToString
            NewR("UnitSpID") = TbAddItems.Rows(I)("UnitID").ToString
            NewR("QuantitySpFull") = Val(TbAddItems.Rows(I)("QuantityFull").ToString)
            NewR("BatchNo") = TbAddItems.Rows(I)("BatchNo").ToString
            TbD.Rows.Add(NewR)
            DGVINVOICE.DataSource = TbD
        Next
        ' FillData runs once after all rows are in place, not once per row.
        FillData()
    End Sub

    Private Sub TxtNote_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNameSp.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbTypeInvoice.Focus()
        End Select
    End Sub

    Private Sub CmbTypeInvoice_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        ' The layout is only changed while saving is enabled, so loading a saved offer does not
        ' reset its fields.
        If BtnSave.Enabled Then
            GetTypeOffer()
        End If
    End Sub
    ''' <summary>
    ''' Enables the inputs for the selected mode. Mode 0 allows only discount and net. Mode 1 adds
    ''' quantity, bonus, price and the second item with its unit and batch, and uses taller grid
    ''' rows (38 instead of 27). Mode 2 disables these and uses the shared TxtPriceIn and TxtQtyIn
    ''' instead.
    ''' </summary>
    Sub GetTypeOffer()
        If CmbTypeInvoice.SelectedIndex = 0 Then
            TxtQty.Enabled = False
            TxtQtyBouns.Enabled = False
            TxtPrice.Enabled = False
            TxtDiscountItems.Enabled = True
            TxtNetItems.Enabled = True
            CmbItemSpName.Enabled = False
            CmbItemSpNo.Enabled = False
            BtnBrowseSp.Enabled = False
            CmbUnitSpName.Enabled = False
            CmbBatchNoSp.Enabled = False
            DGVINVOICE.RowTemplate.Height = 27
            TxtPriceIn.Enabled = False
            TxtQtyIn.Enabled = False
        ElseIf CmbTypeInvoice.SelectedIndex = 1 Then
            TxtQty.Enabled = True
            TxtQtyBouns.Enabled = True
            TxtPrice.Enabled = True
            TxtDiscountItems.Enabled = True
            TxtNetItems.Enabled = True
            CmbItemSpName.Enabled = True
            CmbItemSpNo.Enabled = True
            BtnBrowseSp.Enabled = True
            CmbUnitSpName.Enabled = True
            CmbBatchNoSp.Enabled = True
            TxtPriceIn.Enabled = False
            TxtQtyIn.Enabled = False
            DGVINVOICE.RowTemplate.Height = 38


        ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
            TxtQty.Enabled = False
            TxtQtyBouns.Enabled = False
            TxtPrice.Enabled = False
            TxtPriceIn.Enabled = True
            TxtQtyIn.Enabled = True
            TxtDiscountItems.Enabled = False
            TxtNetItems.Enabled = False
            CmbItemSpName.Enabled = False
            CmbItemSpNo.Enabled = False
            BtnBrowseSp.Enabled = False
            CmbUnitSpName.Enabled = False
            CmbBatchNoSp.Enabled = False

            DGVINVOICE.RowTemplate.Height = 27
        End If

        ' CmbPrice is only usable in mode 2. At index 1 the shared price is forced to 0 and
        ' locked. Leaving mode 2 puts CmbPrice back at index 0.
        If CmbTypeInvoice.SelectedIndex = 2 Then
            CmbPrice.Enabled = True
            If CmbPrice.SelectedIndex = 1 Then
                TxtPriceIn.Text = 0
                TxtPriceIn.Enabled = False
            Else
                TxtPriceIn.Enabled = True
            End If
        Else
            CmbPrice.Enabled = False
            CmbPrice.SelectedIndex = 0
        End If
        ' The bonus quantity is reset to 0 on every mode switch made while saving is enabled.
        If BtnSave.Enabled Then
            TxtQtyBouns.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' Wired to the grid but left with no body, like the other empty handlers below.
    ''' </summary>
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub TxtQtyBouns_TextChanged(sender As Object, e As System.EventArgs) Handles TxtQtyBouns.TextChanged

    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Opening the item card needs both that saving is disabled and that the user holds
        ' ViewItemprice. The card opens as an MDI child of this form's parent, for the current
        ' row's ItemID.
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, ClsPer.Permissions.ViewItemprice) Then
                If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
                Dim X As New BasicData.FrmItems()
                X.MdiParent = MdiParent
                X.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                X.Show()
            End If
        End If
    End Sub

    Private Sub CmbItemSpNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemSpNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A value that Clsmain.GetUnitBarcode reports as 1 goes straight to the unit
                ' combo, even before the empty check.
                If Clsmain.GetUnitBarcode(CmbItemSpNo.Text) = 1 Then
                    CmbUnitSpName.Focus()
                    Exit Sub
                End If
                If CmbItemSpNo.Text.Trim = "" Then
                    CmbItemSpNo.Focus()
                Else
                    CmbUnitSpName.Focus()
                End If


            ' Down arrow opens the full item search with the typed text as the item number. A
            ' blank ItemSearchNo on return means nothing was chosen, and focus stays on the number
            ' box.
            Case Keys.Down
                If Not CmbItemSpNo.Text.Trim = "" Then
                    Dim x As New BasicData.FrmSearchItemsAll
                    x.GETITEMSNO("", CmbItemSpNo.Text)
                    x.ShowDialog()
                    If x.ItemSearchNo.Trim = "" Then
                        CmbItemSpNo.Focus()
                    Else

                        CmbItemSpNo.Text = x.ItemSearchNo
                        CmbItemSpName.Text = x.ItemSearchName
                        CmbUnitSpName.Focus()
                        CmbBatchNoSp.SelectedValue = x.BacthSearchNo
                    End If

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Resolves the typed offer item number to a name through GetEnter4, using the Arabic or
    ''' English name column. Any language other than these two leaves BothIDS empty, which follows
    ''' the not-found path.
    ''' </summary>
    Private Sub CmbItemSpNo_Leave(sender As Object, e As System.EventArgs) Handles CmbItemSpNo.Leave
        Try

            If Not Me.CmbItemSpNo.Text.Trim = "" Then
                Dim BothIDS As String = ""
                If currentLanguage = "ar-Sa" Then
                    BothIDS = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemSpNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    BothIDS = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemSpNo.Text)
                End If

                ' When no item matches, the text is first tried as a unit barcode. The argument
                ' "0" is used when GetUnitBarcode returns 1, and "1" otherwise. A successful
                ' barcode match refreshes the price and stops. Only if both fail does the search
                ' dialog open.
                If BothIDS = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemSpNo.Text) = 1 Then
                        GetBarcodeUnitItemSp("0")
                        CmbUnitSpName_SelectionChangeCommitted(sender, e)
                        Exit Sub

                    Else
                        If GetBarcodeUnitItemSp("1") = True Then
                            CmbUnitSpName_SelectionChangeCommitted(sender, e)
                            Exit Sub
                        End If
                    End If
                    Dim x As New BasicData.FrmSearchItemsAll
                    x.GETITEMSNO("", CmbItemSpNo.Text)
                    x.ShowDialog()
                    If x.ItemSearchNo.Trim = "" Then
                        CmbItemSpNo.Focus()
                    Else
                        CmbItemSpNo.Text = x.ItemSearchNo
                        CmbItemSpName.Text = x.ItemSearchName
                        CmbItemSpNo.Focus()
                        CmbBatchNoSp.SelectedValue = x.BacthSearchNo
                    End If
                Else
                    ' On a match, the unit combo is refilled from ViewUnits for this item and
                    ' branch. Then the price and warehouse handlers run, so TxtPrice follows the
                    ' first listed unit.
                    CmbItemSpName.Text = BothIDS
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemSpNo.Text, "BranchID", BranchID, "Qty", CmbUnitSpName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemSpNo.Text, "BranchID", BranchID, "Qty", CmbUnitSpName)

                    End If
                    CmbUnitSpName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)

                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CmbItemSpName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemSpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemSpName.Text.Trim = "" Then
                    CmbItemSpName.Focus()
                Else
                    CmbUnitSpName.Focus()
                End If

            Case Keys.Down

                If Not CmbItemSpName.Text.Trim = "" Then
                    Dim x As New BasicData.FrmSearchItemsAll
                    x.GETITEMSNO(CmbItemSpName.Text, "")
                    x.ShowDialog()
                    If x.ItemSearchNo.Trim = "" Then
                        CmbItemSpName.Focus()
                    Else

                        CmbItemSpNo.Text = x.ItemSearchNo
                        CmbItemSpName.Text = x.ItemSearchName
                        CmbUnitSpName.Focus()
                        CmbBatchNoSp.SelectedValue = x.BacthSearchNo
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Works in reverse of CmbItemSpNo_Leave: the name is looked up to find the item ID. An unknown
    ''' name opens the search dialog with the text as a name.
    ''' </summary>
    Private Sub CmbItemSpName_Leave(sender As Object, e As System.EventArgs) Handles CmbItemSpName.Leave
        Try

            If Not Me.CmbItemSpName.Text.Trim = "" Then
                Dim IDS As String = ""
                If currentLanguage = "ar-Sa" Then
                    IDS = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemSpName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    IDS = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemSpName.Text)

                End If

                If IDS = "" Then
                    Dim x As New BasicData.FrmSearchItemsAll
                    x.GETITEMSNO(CmbItemSpName.Text, "")
                    x.ShowDialog()
                    If x.ItemSearchNo.Trim = "" Then
                        CmbItemSpName.Focus()
                    Else


                        CmbItemSpNo.Text = x.ItemSearchNo
                        CmbItemSpName.Text = x.ItemSearchName
                        ' Focus ends on the unit combo, because the second Focus call wins.
                        CmbItemSpNo.Focus()
                        CmbUnitSpName.Focus()
                        CmbBatchNoSp.SelectedValue = x.BacthSearchNo


                    End If
                Else
                    CmbItemSpNo.Text = IDS
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemSpNo.Text, "BranchID", BranchID, "Qty", CmbUnitSpName)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemSpNo.Text, "BranchID", BranchID, "Qty", CmbUnitSpName)

                    End If
                    CmbUnitSpName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnBrowseSp_Click(sender As Object, e As System.EventArgs) Handles BtnBrowseSp.Click
        Dim X As New BasicData.FrmSearchItems()
        X.GETITEMSNO("SIn", CmbItemSpNo.Text)
        X.ShowDialog()
        ' Uses the same ItemsNo handshake as BtnBrowse_Click, but feeds the offer item number box
        ' and its Leave handler.
        If Not ItemsNo = "" Then
            CmbItemSpNo.Text = ItemsNo
            CmbItemSpNo_Leave((sender), e)
            ItemsNo = ""
            CmbUnitSpName.Focus()
        End If
    End Sub

    Private Sub CmbUnitSpName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitSpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' In mode 0 Enter goes to the discount. Otherwise it goes to the quantity when no
                ' batch is selected, or to the batch combo first when one is.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    TxtDiscountItems.Focus()
                ElseIf CmbBatchNoSp.SelectedValue = "" Then
                    TxtQty.Focus()
                Else
                    CmbBatchNoSp.Focus()

                End If
        End Select
    End Sub
    Private Sub CmbUnitSpName_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbUnitSpName.SelectionChangeCommitted
        ' Mode 0 prices the main item and unit. Other modes price the offer item and unit. The
        ' result is rounded to 3 decimals, so a returned 12.34567 shows as 12.346.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
        Else
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemSpNo.Text, CmbUnitSpName.SelectedValue, BranchID, 0)), 3)
        End If
    End Sub

    Private Sub CmbBatchNoSp_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNoSp.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select

    End Sub

    Private Sub CmbBatchNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    Private Sub TxtQtyIn_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtQtyIn.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter is held on the quantity box while it parses to 0. Val reads text such as
                ' "abc" as 0 as well.
                If Val(TxtQtyIn.Text) = 0 Then
                    TxtQtyIn.Focus()
                Else
                    TxtPriceIn.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' In mode 2 one quantity applies to every grid row, written when the box loses focus rather
    ''' than on each keystroke.
    ''' </summary>
    Private Sub TxtQtyIn_Leave(sender As Object, e As System.EventArgs) Handles TxtQtyIn.Leave
        If CmbTypeInvoice.SelectedIndex = 2 Then
            For Each row As Windows.Forms.DataGridViewRow In DGVINVOICE.Rows
                row.Cells("Quantity").Value = Val(TxtQtyIn.Text)


            Next

        End If
    End Sub

    Private Sub TxtQtyIn_TextChanged(sender As Object, e As EventArgs) Handles TxtQtyIn.TextChanged
        ' While saving is enabled in mode 2, each change also copies the shared price and quantity
        ' into TxtPrice and TxtQty.
        If BtnSave.Enabled Then
            If CmbTypeInvoice.SelectedIndex = 2 Then
                TxtPrice.Text = TxtPriceIn.Text
                TxtQty.Text = TxtQtyIn.Text

            End If
        End If
    End Sub
    Private Sub TxtPriceIn_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtPriceIn.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A zero price keeps focus here. Any other value moves on to the invoice date.
                If Val(TxtPriceIn.Text) = 0 Then
                    TxtPriceIn.Focus()
                Else
                    DTInvoice.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' In mode 2 the shared price becomes both Price and NetDetails of every row. For example, 7.5
    ''' sets both cells in each row to 7.5.
    ''' </summary>
    Private Sub TxtPriceIn_Leave(sender As Object, e As System.EventArgs) Handles TxtPriceIn.Leave
        If CmbTypeInvoice.SelectedIndex = 2 Then
            For Each row As Windows.Forms.DataGridViewRow In DGVINVOICE.Rows
                row.Cells("Price").Value = Val(TxtPriceIn.Text)
                row.Cells("NetDetails").Value = Val(TxtPriceIn.Text)

            Next

        End If
    End Sub

    Private Sub CmbPrice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQtyIn.Focus()
        End Select

    End Sub

    Private Sub CmbPrice_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        If BtnSave.Enabled Then
            ' Choosing index 1 sets the price to 0 and calls TxtPriceIn_Leave directly, so every
            ' grid row is zeroed at once instead of waiting for a focus change.
            If CmbPrice.SelectedIndex = 1 Then
                TxtPriceIn.Text = 0
                TxtPriceIn.Enabled = False
                TxtPriceIn_Leave(sender, e)
            Else
                TxtPriceIn.Enabled = True
            End If
        End If
    End Sub


    Private Sub CmbBatchNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBatchNo.SelectedIndexChanged

    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub

    Private Sub CmbUnitSpName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUnitSpName.SelectedIndexChanged

    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Left empty, so typing a price changes nothing until TxtPriceIn loses focus.
    ''' </summary>
    Private Sub TxtPriceIn_TextChanged(sender As Object, e As EventArgs) Handles TxtPriceIn.TextChanged

    End Sub
End Class
