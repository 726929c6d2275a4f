' Handles item entry on the cashier return-invoice form, turning a typed item number, item name,
' unit barcode, batch number or scale barcode into a filled item line with name, unit, warehouse,
' batch, tax, quantity and price. CmbItemNo_Leave routes the entry. An item number found in Items
' is loaded directly. Otherwise the text is tried as a unit barcode, then as a batch number
' through GetBarcodeUnitItems, and last it is parsed as a scale barcode in GetItemWeight. Name
' entry works the other way, resolving the ID or opening a search dialog. Shared form state steers
' these lookups: currentLanguage picks the Arabic or English columns, and BranchID,
' WarehousePosID, WareID and ProTax are also used; when BarCodeAdd is "True" a resolved line is
' added at once.
Imports BasicData
Imports Classes

Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up CmbItemNo.Text in ViewIndexOfItems for the current branch. It is treated as a unit
    ''' barcode when Ty is "0" and as a batch number for any other value. On a hit it replaces
    ''' CmbItemNo with the real ItemID and fills the rest of the line. Returns True only when a row
    ''' was read and filled; no match or any exception gives False, and exceptions are swallowed.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim Rv As Boolean
        Try
            Rv = False
            Dim Consal As New SqlClient.SqlConnection
            Consal.ConnectionString = SqlConstring
            Dim ComSal As New SqlClient.SqlCommand
            ComSal.Connection = Consal
            If Consal.State = ConnectionState.Closed Then Consal.Open()
            Dim dr As SqlClient.SqlDataReader
            If Ty = "0" Then
                ComSal.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                ComSal.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            ComSal.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            ComSal.Parameters.AddWithValue("@BranchID", BranchID)
            dr = ComSal.ExecuteReader
            ' Only the first matching row is used; any further rows for the same code are ignored.
            If dr.Read Then
                ' The scanned code is overwritten with the ItemID before the fill calls, so units,
                ' warehouses and batches are loaded for the item rather than for the barcode.
                CmbItemNo.Text = dr("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = dr("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = dr("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' Tax per item is the item's AmountVan times ProTax; later code treats this value
                ' as a percentage.
                TxtTaxPerItem.Text = Val(dr("AmountVan").ToString) * Val(ProTax)
                ' The row's unit is selected only after the unit combo has been filled, because a
                ' value set before the fill would be lost.
                CmbUnitName.SelectedValue = CInt(Val(dr("UnitID").ToString))

                ' Or and And do not short-circuit here, so GetSalesmanHisGoods runs even when no
                ' salesman is chosen ("0"). The warehouse list is used when there is no salesman
                ' or the call returns 0; otherwise the warehouse box shows a message with value 0.
                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' DropDownList limits the choice to the listed warehouses, and the POS
                    ' warehouse is preselected when one is configured.
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    ' Simple style lets the message text stand in the box in place of a list.
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
                ' Batches are loaded for the warehouse just chosen, so this must follow the
                ' warehouse step; on the salesman path the warehouse value is 0.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                ' Selects the row's batch; for a batch-number lookup this is the scanned batch
                ' itself.
                CmbBatchNo.SelectedValue = dr("BatchNo").ToString
                TxtQty.Text = 1

                Rv = True
            End If
            ComSal.Dispose()
            dr.Close()
            Consal.Close()
        Catch ex As Exception
        End Try
        Return Rv
    End Function
    '------------------------------------------------------------------------------------------------------------
    Sub PlayBackgroundSoundFile()
        ' Background mode returns at once, so the message box that callers show next appears while
        ' the sound is still playing.
        My.Computer.Audio.Play(Application.StartupPath & "\POS1.wav", AudioPlayMode.Background)
    End Sub
    '---------------------------------------------------------------------------------------------------

    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item numbers and barcodes are typed with the English layout.
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------
    Public Sub GetItemWeight(ByVal BarCode As String)
        ' Decodes a scale barcode into segments, loads the item named by the first segment, and
        ' then sets quantity and unit price from the embedded price or weight, depending on which
        ' layout setting is nonzero. Any failure, including a barcode too short for the cuts
        ' below, ends in the same not-found message as an unknown item.
        Try
            Dim RString As String = ""
            WeightValue = 0
            ' Each nonzero setting among POSFlag, PosCode, TotalPriceCategory, Weight and
            ' CheckDigit is a 1-based position. The flag digits are dropped; after the others a
            ' "." is inserted. Val of an empty setting is 0, so that cut is skipped. With PosCode 5
            ' and TotalPriceCategory 10, "123450150049" becomes "12345.01500.49".
            For i As Integer = 1 To BarCode.Length
                RString += BarCode(i - 1)
                If (i = Val(POSFlag)) And Val(POSFlag) > 0 Then
                    RString = ""
                ElseIf (i = Val(PosCode)) And Val(PosCode) > 0 Then
                    RString += "."
                ElseIf (i = Val(TotalPriceCategory)) And Val(TotalPriceCategory) > 0 Then
                    RString += "."
                ElseIf (i = Val(Weight)) And Val(Weight) > 0 Then
                    RString += "."
                ElseIf (i = Val(CheckDigit)) And Val(CheckDigit) > 0 Then
                    RString += "."
                Else
                End If
            Next
            TotalPriceCategoryValue = 0
            ' Split always yields at least one element, so PosCodeValue is always set, while
            ' CheckDigitValue keeps its previous value when there are fewer than four segments.
            ' The example gives "12345", "01500" and "49", and the third segment lands in
            ' WeightValue here.
            Dim ArrayString As String() = RString.Split(New [Char]() {"."c})
            If ArrayString.Length > 0 Then PosCodeValue = ArrayString(0)
            If ArrayString.Length > 1 Then TotalPriceCategoryValue = ArrayString(1)
            If ArrayString.Length > 2 Then WeightValue = ArrayString(2)
            If ArrayString.Length > 3 Then CheckDigitValue = ArrayString(3)
            CmbItemNo.Text = PosCodeValue
            Dim Value As String = ""
            If currentLanguage = "ar-Sa" Then
                Value = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                Value = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
            If Value = "" Then
                PlayBackgroundSoundFile()
                MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                CmbItemNo.Text = ""
                CmbItemName.Text = ""
                CmbItemNo.Focus()
            Else
                CmbItemName.Text = Value
                TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' TxtQtyFill gets the Qty stored in UnitsItems for this item and for whichever
                ' unit the fill above left selected.
                TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If

                Dim PostString As String = ""
                ' Price-embedded layout: the second segment is read as 3 integer and 2 decimal
                ' digits. PostString has 3 characters here, so the cut is Substring(3, 2), and
                ' "01500" becomes "015.00", which is 15. A segment shorter than five characters
                ' throws and falls to the catch.
                If Val(TotalPriceCategory) > 0 Then
                    PostString = TotalPriceCategoryValue.Substring(0, 3)
                    PostString = PostString + "." + TotalPriceCategoryValue.Substring(3, PostString.Length - 1)
                    TotalPriceCategoryValue = PostString
                    WeightValue = "0"
                    Dim ItemBalance
                    ' With WeightTax "True" the label total includes tax, so the catalog unit
                    ' price is raised by the TxtTaxPerItem percent before it is divided into the
                    ' total.
                    If WeightTax = "True" Then
                        ItemBalance = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "0")), 3)
                        ItemBalance = Math.Round(Val(ItemBalance) + (Val(ItemBalance) * Val(TxtTaxPerItem.Text) * 0.01), 3)
                    Else
                        ItemBalance = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "0")), 3)
                    End If
                    If ItemBalance > 0 Then
                        ' Quantity is the total divided by the unit price. For example, a total of
                        ' 15 with a price of 10 and 15% tax gives 11.5, and 15 / 11.5 = 1.30434…,
                        ' so TxtQty shows 1.304.
                        WeightValue = TotalPriceCategoryValue / ItemBalance
                    End If
                    If Val(WeightValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(WeightValue), 3)
                    Else
                        TxtQty.Text = "1"
                    End If
                    If WeightTax = "True" Then
                        TxtNetItems.Text = TotalPriceCategoryValue
                        If Val(TxtQty.Text) > 0 Then
                            ' The tax inside the total is split out as 15 - 15 / 1.15 = 1.957. The
                            ' price is then (15 + discount 0 - 1.957) / 1.304 = 10.002, the net
                            ' unit price recovered from the label. Any TxtDiscountItems amount is
                            ' added back first.
                            Dim TaxItems As String = Math.Round(Val(TxtNetItems.Text) - (Val(TxtNetItems.Text) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1)), 3)
                            TxtPrice.Text = Math.Round(((Val(TxtNetItems.Text) + Val(TxtDiscountItems.Text)) - (Val(TaxItems))) / Val(TxtQty.Text), 3)
                        Else
                            TxtPrice.Text = 0
                        End If
                    Else
                        ' Without tax inclusion the catalog price is used as it is.
                        TxtPrice.Text = ItemBalance
                    End If
                ElseIf Val(Weight) > 0 Then
                    PostString = TotalPriceCategoryValue.Substring(0, 2)
                    PostString = PostString + "." + TotalPriceCategoryValue.Substring(2, PostString.Length + 1)
                    TotalPriceCategoryValue = PostString
                    WeightValue = "0"
                    Dim ItemBalance = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "0")), 3)
                    If Val(TotalPriceCategoryValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(TotalPriceCategoryValue), 3)
                    Else
                        TxtQty.Text = "1"
                    End If
                    ' The catalog price is used without tax adjustment, and the quantity carries
                    ' the weight. When TotalPriceCategory and Weight are both zero, neither branch
                    ' runs and TxtQty and TxtPrice keep their earlier values.
                    TxtPrice.Text = ItemBalance
                End If
                ' Auto-add adds the line and then clears the item number so the next scan starts
                ' empty.
                If BarCodeAdd = "True" Then
                    BtnAddItems()
                    CmbItemNo.Focus()
                    CmbItemNo.Text = ""
                Else
                End If
            End If
        Catch ex As Exception
            ' Every exception, whether a database error or a substring out of range, is reported
            ' as an unknown item and the entry is reset.
            PlayBackgroundSoundFile()
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbItemNo.Focus()
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            ' Order of attempts: a real ItemID first, then a unit barcode or batch number, and
            ' last a scale barcode. Blank text only clears the name.
            If CmbItemNo.Text.Trim <> "" Then
                Dim ValueItem As String = ""
                If currentLanguage = "ar-Sa" Then
                    ValueItem = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ValueItem = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                If ValueItem = "" Then
                    ' When GetUnitBarcode returns 1 the text is read as a unit barcode, and the
                    ' lookup result is not checked. Any other value means it is tried as a batch
                    ' number, and only a failed batch lookup falls through to the scale parser.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            ' Exit Sub skips the BarCodeAdd step below, because GetItemWeight adds
                            ' the line itself when BarCodeAdd is set; without it the line would be
                            ' added twice.
                            GetItemWeight(CmbItemNo.Text)
                            Exit Sub
                        End If
                    End If
                Else
                    CmbItemName.Text = ValueItem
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
                        ' A WareID left by the name search in CmbItemName_Leave selects that
                        ' warehouse once and is then cleared, so later entries do not reuse it.
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so
                    ' the unit and warehouse handlers are called by hand after the quantity is
                    ' reset to 1.
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
                ' This runs for the item-number, unit-barcode and batch paths. On the unit-barcode
                ' path it runs even if that lookup found nothing.
                If BarCodeAdd = "True" Then
                    BtnAddItem_Click(sender, e)
                End If
            Else
                CmbItemName.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard follows the language of the item names being typed.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    '------------------------------------------------------------------------------------
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim ValueItem As String = ""
                If currentLanguage = "ar-Sa" Then
                    ' Reverse lookup: the typed name is matched against the name column of the
                    ' current language to get the ItemID.
                    ValueItem = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ValueItem = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If ValueItem = "" Then
                    ' The search dialog is prefilled with the typed text. A blank ItemSearchNo
                    ' after it closes means nothing was chosen, and focus returns to the name box.
                    Dim FrmSearchItemsAll As New FrmSearchItemsAll
                    FrmSearchItemsAll.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearchItemsAll.ShowDialog()
                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        CmbItemNo.Focus()
                        ' WareID is kept here so that the item-number lookup in CmbItemNo_Leave
                        ' can select the chosen warehouse and then clear it.
                        WareID = FrmSearchItemsAll.WareSearchNo
                        TxtTaxPerItem.Text = Val(FrmSearchItemsAll.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        ' The batch picked in the dialog is applied after the other fields have
                        ' been set.
                        CmbBatchNo.SelectedValue = FrmSearchItemsAll.BacthSearchNo
                    End If
                Else
                    CmbItemNo.Text = ValueItem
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
                End If
                ' Both paths, including a search that picked nothing, reset the quantity to 1 and
                ' run the unit and warehouse handlers again.
                TxtQty.Text = 1
                CmbUnitName_SelectionChangeCommitted(sender, e)
                CmbWarehoseName_SelectionChangeCommitted(sender, e)
            Else
                CmbItemNo.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtInvoiceSalesNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceSalesNo.KeyUp
        ' Any error in this handler is skipped silently.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on an empty invoice number keeps the cursor there; otherwise focus moves
                ' to item entry, which fires the Leave handler below.
                If TxtInvoiceSalesNo.Text.Trim = "" Then
                    TxtInvoiceSalesNo.Focus()
                Else
                    CmbItemNo.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtInvoiceSalesNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceSalesNo.Leave
        Try
            If TxtInvoiceSalesNo.Text <> "" Then
                ' The invoice being returned is loaded and permissions are applied before any item
                ' is keyed; an empty number leaves the form as it is.
                LoadDispayInvoicesReturn()
                DeletePermission()
                CmbItemNo.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
