' Resolves what the cashier types into the item number or item name box to a real item, then fills
' the item name, unit, warehouse, batch and per-item tax controls on the sales invoice form. An
' item number is tried as an exact item ID first, then as a unit barcode or batch number through
' GetBarcodeUnitItems, then through the item search dialog, and finally, with permission, by
' creating a new item. Warehouse handling depends on the selected salesman: either a warehouse
' list (possibly locked to WarehousePosID) or a fixed salesman entry with value 0. Form-level
' WareID, WarehousePosID, ProTax and currentLanguage are shared across these handlers.
' PriceCustomer separately caps the line discount at the customer's percentage of the line total.
Imports System.Data.SqlClient
Imports System.Resources
Imports BasicData

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up CmbItemNo.Text for the current branch as a unit barcode when Ty is "0", or as a
    ''' batch number for any other Ty. On the first matching row it replaces the typed code with the
    ''' item ID, fills name, unit and warehouse lists, tax, unit and batch, and returns True. It
    ''' returns False when no row matches or when any exception occurs, because exceptions are
    ''' swallowed.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim SqlCon As New SqlConnection
        Try

            ' Set first so that both the no-row case and the swallowed-exception case return
            ' False.
            GetBarcodeUnitItems = False
            SqlCon.ConnectionString = SqlConstring
            Dim SqlCmd As New SqlCommand()
            SqlCmd.Connection = SqlCon

            If SqlCon.State = ConnectionState.Closed Then SqlCon.Open()

            If Ty = "0" Then
                SqlCmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                SqlCmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            SqlCmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            SqlCmd.Parameters.AddWithValue("@BranchID", BranchID)

            Dim dr As SqlDataReader = SqlCmd.ExecuteReader
            If dr.Read Then
                ' Must run before the fill calls below, because they all read the item ID back
                ' from CmbItemNo.Text.
                CmbItemNo.Text = dr!ItemID.ToString

                ' Only "ar-Sa" and "en-Us" are handled; any other value leaves the name, unit and
                ' warehouse lists unchanged.
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = dr!ItemName.ToString

                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = dr!ItemNameEng.ToString

                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                ' Per-item tax is AmountVan times ProTax; Val turns non-numeric text into 0. For
                ' example, AmountVan "20" and ProTax "0.15" give 3.
                TxtTaxPerItem.Text = Val(dr!AmountVan.ToString) * Val(ProTax)
                ' The unit can only be preselected after FILLCOMBOBOXUNIT8 has loaded this item's
                ' units.
                CmbUnitName.SelectedValue = CInt(Val(dr!UnitID.ToString))

                ' The warehouse list is offered when no salesman is chosen ("0") or when
                ' GetSalesmanHisGoods returns 0 for the salesman. Otherwise the box shows the
                ' salesman entry instead.
                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList

                    ' A non-"0" WarehousePosID pins the warehouse and locks the box so it cannot
                    ' be changed.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else

                    ' Simple style lets the message text show as free text. SelectedValue 0 is the
                    ' warehouse that GetBatchNo receives below.
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If

                ' Batches depend on item, branch and the warehouse chosen above, so this runs
                ' after the warehouse decision; the row's own batch is then preselected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = dr!BatchNo.ToString

                GetBarcodeUnitItems = True
            End If
            ' On the normal path the command, reader and connection are released here. On an
            ' exception, only the Finally disposal of the connection runs.
            SqlCmd.Dispose()
            dr.Close()
            SqlCon.Close()
        Catch ex As Exception
        Finally
            SqlCon.Dispose()
        End Try
    End Function
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item numbers and barcodes are typed with an English keyboard layout; a failure to
            ' switch is ignored.
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Seeds the line discount from the customer percentage as text: TxtPerCu "5" gives "5%". A
    ''' blank, zero or non-numeric percentage gives 0.
    ''' </summary>
    Sub GetPerCus()
        If Val(TxtPerCu.Text) <> 0 Then
            TxtDiscountItems.Text = Val(TxtPerCu.Text) & "%"
        Else
            TxtDiscountItems.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Resolution order: exact item ID, then unit barcode or batch number, then the search dialog,
    ''' then an offer to create a new item.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try

            ' A blank or whitespace-only item number does nothing.
            If Not CmbItemNo.Text.Trim = "" Then
                GetPerCus()
                Dim FoundItemName As String = ""
                If currentLanguage = "ar-Sa" Then
                    FoundItemName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    FoundItemName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                ' The text is not an item ID. GetUnitBarcode returning 1 selects the unit-barcode
                ' lookup; anything else selects the batch-number lookup.
                If FoundItemName = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        If GetBarcodeUnitItems("0") = True Then
                            ' A barcode or batch hit only runs the unit handler, then exits so the
                            ' search dialog is skipped.
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                            Exit Sub
                        End If
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                            Exit Sub
                        End If
                    End If
                    ' Neither lookup matched, so the search dialog opens prefilled with the typed
                    ' number.
                    Dim frmItem As New FrmSearchItemsAll
                    frmItem.GETITEMSNO("", CmbItemNo.Text)
                    frmItem.ShowDialog()

                    ' An empty ItemSearchNo means the dialog closed without a choice, and focus
                    ' returns to the number box.
                    If frmItem.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else

                        CmbItemNo.Text = frmItem.ItemSearchNo
                        CmbItemName.Text = frmItem.ItemSearchName
                        CmbItemNo.Focus()
                        ' The dialog's warehouse is kept in WareID. The direct-match branches of
                        ' the Leave handlers apply it once and then clear it.
                        WareID = frmItem.WareSearchNo
                        TxtTaxPerItem.Text = Val(frmItem.ItemTax) * Val(ProTax)

                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frmItem.BacthSearchNo

                    End If

                    ' This repeats the empty-result test. Users holding permission 125 may add the
                    ' missing item; others get a message and a cleared entry.
                    If frmItem.ItemSearchNo = "" Then
                        If ClsPer.HasPermission(PermissionString, 125) = True Then
                            If MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN") & vbNewLine & Clsmain.GetMsg("AddItemsNewN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                                ' The typed number is handed to the new-item form as its starting
                                ' item number.
                                ItemsNo = CmbItemNo.Text
                                Dim frmNewitem As New Purchases.FrmNewItems
                                frmNewitem.ItemAddNo = ItemsNo
                                frmNewitem.ShowDialog()

                                ' When ItemAddNo comes back non-empty, both item combos are
                                ' reloaded so the new item can be picked. CmbItemNo takes
                                ' ItemAddNo either way, so an empty value blanks it.
                                If Not frmNewitem.ItemAddNo = "" Then
                                    Clsmain.FillDataSetItems(CmbItemName, Nothing, "0")
                                    Clsmain.FillDataSetItems(CmbItemNo, Nothing, "1")
                                End If
                                CmbItemNo.Text = frmNewitem.ItemAddNo
                                If currentLanguage = "ar-Sa" Then
                                    CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)


                                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                ElseIf currentLanguage = "en-Us" Then
                                    CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)

                                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                End If
                                ' Tax comes from the item's AmountVan times ProTax, the same
                                ' formula as the barcode path.
                                TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)

                                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                                    If currentLanguage = "ar-Sa" Then
                                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                                    ElseIf currentLanguage = "en-Us" Then
                                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                                    End If

                                    ' WarehousePosID takes precedence over the dialog's WareID.
                                    ' WareID is cleared after use so a later item does not inherit
                                    ' it.
                                    If WarehousePosID <> "0" Then
                                        CmbWarehoseName.Enabled = False
                                        CmbWarehoseName.SelectedValue = WarehousePosID
                                    Else

                                        If WareID <> "" Then
                                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                                            WareID = ""
                                        End If
                                    End If
                                Else

                                    CmbWarehoseName.Enabled = False
                                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                                    CmbWarehoseName.SelectedValue = 0
                                End If
                                ' Runs the unit handler and then the warehouse handler as if the
                                ' user had picked them, so what those handlers derive is
                                ' recomputed for this item.
                                CmbUnitName_SelectionChangeCommitted(sender, e)
                                CmbWarehoseName_SelectionChangeCommitted(sender, e)

                            Else
                                CmbItemNo.Text = ""
                                CmbItemName.Text = ""
                                CmbItemNo.Focus()
                            End If

                        Else
                            ' Without permission 125 the entry is rejected and both boxes are
                            ' cleared.
                            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""
                            CmbItemNo.Focus()
                            Exit Sub
                        End If

                    End If
                Else
                    ' Direct ID match: fill name, tax, units and warehouse, using the same
                    ' salesman rules as the barcode path.
                    CmbItemName.Text = FoundItemName
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If


                    If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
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
                    Else

                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
            ' Unlike the other handlers here, errors are shown to the user instead of being
            ' silently ignored.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Name, customer and note fields follow the interface language, so Arabic text can be typed
    ''' when the UI is Arabic.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus, _
        TxtNameSale.GotFocus, CmbNameCustomers.GotFocus, TxtNote.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Reverse lookup from item name to item ID in the current language. There is no barcode step
    ''' and no new-item offer, and every exception is silently ignored.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try

            If Not CmbItemName.Text.Trim = "" Then
                GetPerCus()
                Dim FoundItemNo As String = ""
                If currentLanguage = "ar-Sa" Then
                    FoundItemNo = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    FoundItemNo = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If

                If FoundItemNo = "" Then
                    Dim frmItem As New FrmSearchItemsAll
                    ' The search dialog is prefilled with the typed name instead of the number.
                    frmItem.GETITEMSNO(CmbItemName.Text, "")
                    frmItem.ShowDialog()

                    ' Cancelling the dialog returns focus to the name box and stops; nothing else
                    ' is filled.
                    If frmItem.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                        Exit Sub

                    Else
                        CmbItemNo.Text = frmItem.ItemSearchNo
                        CmbItemName.Text = frmItem.ItemSearchName
                        CmbItemNo.Focus()
                        WareID = frmItem.WareSearchNo
                        TxtTaxPerItem.Text = Val(frmItem.ItemTax) * Val(ProTax)

                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frmItem.BacthSearchNo

                    End If
                Else
                    ' A name match fills the ID, tax, units and warehouse, then runs the unit and
                    ' warehouse handlers like the number path.
                    CmbItemNo.Text = FoundItemNo
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If

                    If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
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
                    Else
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The discount is rechecked against the allowed maximum every time the field is left.
    ''' </summary>
    Private Sub TxtDiscountItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountItems.Leave
        Try
            PriceCustomer()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Caps the line discount at Qty times Price times the percentage, rounded to 3 decimals.
    ''' ShowAmountPercent runs first, so the comparison sees whatever it leaves in TxtDiscountItems.
    ''' </summary>
    Sub PriceCustomer()
        ShowAmountPercent(TxtDiscountItems.Text)

        Dim PerValue As String = ""
        If Not Val(TxtPerCu.Text) = 0 Then
            PerValue = TxtPerCu.Text
        Else
            ' When the customer percentage is blank or zero, the per-user invoice percentage from
            ' GETPERCENTINVOICEUSER is used instead.
            PerValue = Val(GETPERCENTINVOICEUSER())
        End If
        ' For example, Qty 2, Price 50 and a percentage of 10 give 2*50*10*0.01 = 10. A discount
        ' of 15 then triggers the message and is reset to 10.
        Dim RowPr As String = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(PerValue) * 0.01, 3)
        If Val(TxtDiscountItems.Text) > Val(RowPr) Then
            MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & RowPr & "")
            TxtDiscountItems.Text = Val(RowPr)
            TxtDiscountItems.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A change of price type reapplies prices through PriceType.
    ''' </summary>
    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        PriceType()
    End Sub
    ''' <summary>
    ''' The customer handler runs first, then GetDateTypeIn, so a change of invoice type refreshes
    ''' the customer-dependent state before the date logic.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        CmbNameCustomers_SelectedIndexChanged(sender, e)
        GetDateTypeIn()
    End Sub
End Class
