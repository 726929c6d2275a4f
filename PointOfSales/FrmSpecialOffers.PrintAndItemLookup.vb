' Handles printing and item entry on the special-offer form. Printing parses the invoice code from
' TxtID, picks the Arabic or English report file by currentLanguage, opens the report window and
' then calls Clsmain.UpdateCopayInNo. Item entry resolves what is typed in the item number or name
' box: first against the Items table, then, for numbers only, as a unit barcode or batch number,
' and finally through the FrmSearchItemsAll dialog. A match fills the unit and warehouse lists and
' sets quantity 1. TxtDiscountItems takes an amount or "n%"; percent is turned into an amount,
' capped by the user's allowed discount, and the net price is recomputed on every change. Enter on
' each field moves focus along a fixed order, and WareID carries the dialog's warehouse into the
' next fill of the lists.
Imports System.Data.SqlClient
Imports BasicData

Partial Public Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a return type, so it returns Object and always yields Nothing. Any
    ''' exception, such as TxtID text that is not an integer, is caught silently, and nothing is
    ''' printed.
    ''' </summary>
    Function BTNPRINTED()

        Try
            Dim strSQL As String = ""
            Dim DsReport As New Reports.DSReport
            Dim InvoiceCode As Long = Long.Parse(TxtID.Text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
            ' The invoice code enters the SQL text as the parsed Long formatted with invariant
            ' culture, so the query holds only that number's digits and sign.
            strSQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCode.ToString(Globalization.CultureInfo.InvariantCulture) & ""


            ' currentLanguage must equal "ar-Sa" or "en-Us" exactly; any other value leaves the
            ' path empty and passes it on as is.
            Dim relativePath As String = ""
            If currentLanguage = "ar-Sa" Then
                relativePath = Application.StartupPath & "\SpecialOffer.rpt"

            ElseIf currentLanguage = "en-Us" Then
                relativePath = Application.StartupPath & "\SpecialOfferEng.rpt"

            End If


            Dim clscash1 As New Reports.ClsReport

            ' The table name given here is the same view the query reads, so the report's data
            ' table and the SQL result line up.
            clscash1.SetvaluesForReport(strSQL, DsReport, relativePath, "ViewAllInvoice_InvoiceDetails")

            Dim frm As New Reports.FrmMainReport

            ' The same language check as above picks tafketArb or tafketEng, so the text passed
            ' with index 2 matches the language of the chosen report file.
            If currentLanguage = "ar-Sa" Then
                frm.GetValue(2, Clsmain.tafketArb(0, CurrName, PartCurr))

            ElseIf currentLanguage = "en-Us" Then
                frm.GetValue(2, Clsmain.tafketEng(0, CurrName, PartCurr))
            End If

            ' Show is modeless, so execution continues straight to the update below while the
            ' report window is still open.
            frm.Show()


            ' Reached only when every step above succeeded. It uses TxtInvoiceNo, not the TxtID
            ' value that was printed, together with BranchID and the fixed code "21".
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "21")

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Suppressing Enter on these two controls also stops the matching KeyPress, but KeyUp still
    ''' fires, so the KeyUp handlers can move focus.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbTypeInvoice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps only Enter (13), NUL (0), Backspace (8) and characters IsNumeric accepts; any other
    ''' typed character is dropped.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Not (Microsoft.VisualBasic.Asc(e.KeyChar) = 13 Or Microsoft.VisualBasic.Asc(e.KeyChar) = 0 Or Microsoft.VisualBasic.Asc(e.KeyChar) = 8 Or IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Ty "0" matches the text in CmbItemNo as a unit barcode; any other Ty matches it as a batch
    ''' number. Both are limited to BranchID, and only the first row is used. Returns True on a
    ''' match. Returns False on no match and also on an exception, because the Catch falls through
    ''' to the end of the function.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        ' Despite its name, this variable is the connection itself; the Finally block disposes it
        ' on every path.
        Dim ConnectionString As New SqlClient.SqlConnection
        Try
            Dim FoundItem = False
            ConnectionString.ConnectionString = SqlConstring

            Dim CMD As New SqlCommand
            CMD.Connection = ConnectionString
            ConnectionString.Open()
            If Ty = "0" Then
                CMD.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemCode and BranchID=@BranchID"
            Else
                CMD.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@ItemCode and BranchID=@BranchID"
            End If
            CMD.Parameters.AddWithValue("@ItemCode", CmbItemNo.Text)
            CMD.Parameters.AddWithValue("@BranchID", BranchID)

            Dim DR As SqlDataReader = CMD.ExecuteReader
            If DR.Read = True Then
                ' The box is switched from the barcode or batch text to the ItemID before the
                ' fills below, because they filter by CmbItemNo.Text.
                CmbItemNo.Text = DR.Item("ItemID").ToString()
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = DR.Item("ItemName").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = DR.Item("ItemNameEng").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' The unit list must be filled before this selection. UnitID text goes through Val
                ' and CInt, so "3" selects 3 and non-numeric text selects 0.
                CmbUnitName.SelectedValue = CInt(Val(DR.Item("UnitID").ToString()))

                FoundItem = True
            End If
            DR.Close()
            ConnectionString.Close()

            Return FoundItem

        Catch ex As Exception
        Finally
            ConnectionString.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Same barcode or batch lookup, but it fills the special-item combos. It loads no warehouses;
    ''' instead it loads batches for whatever warehouse CmbWarehoseName already holds, then selects
    ''' the matched row's BatchNo.
    ''' </summary>
    Function GetBarcodeUnitItemSp(ByVal Ty As String) As Boolean
        Dim ConnectionString As New SqlClient.SqlConnection
        Try
            Dim FoundItem = False
            ConnectionString.ConnectionString = SqlConstring

            Dim CMD As New SqlCommand
            CMD.Connection = ConnectionString
            ConnectionString.Open()

            If Ty = "0" Then
                CMD.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemCode and BranchID=@BranchID"
            Else
                CMD.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@ItemCode and BranchID=@BranchID"
            End If
            CMD.Parameters.AddWithValue("@ItemCode", CmbItemSpNo.Text)
            CMD.Parameters.AddWithValue("@BranchID", BranchID)

            Dim DR As SqlDataReader = CMD.ExecuteReader
            If DR.Read = True Then
                CmbItemSpNo.Text = DR.Item("ItemID").ToString()
                If currentLanguage = "ar-Sa" Then
                    CmbItemSpName.Text = DR.Item("ItemName").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemSpNo.Text, "BranchID", BranchID, "Qty", CmbUnitSpName)

                ElseIf currentLanguage = "en-Us" Then
                    CmbItemSpName.Text = DR.Item("ItemNameEng").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemSpNo.Text, "BranchID", BranchID, "Qty", CmbUnitSpName)

                End If

                CmbUnitSpName.SelectedValue = CInt(Val(DR.Item("UnitID").ToString()))
                ' The warehouse filter comes from the main item's warehouse selection, so that
                ' selection should be made before this lookup runs.
                Clsmain.GetBatchNo(CmbItemSpNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNoSp)
                CmbBatchNoSp.SelectedValue = DR.Item("BatchNo").ToString()

                FoundItem = True
            End If
            DR.Close()
            ConnectionString.Close()

            Return FoundItem

        Catch ex As Exception
        Finally
            ConnectionString.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Both item-number boxes switch the keyboard to English on focus; a failure to switch is
    ''' ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus, CmbItemSpNo.GotFocus
        Try
            Call SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A new warehouse reloads the special item's batch list, keyed on CmbItemSpNo, so the batches
    ''' shown match the chosen warehouse.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted

        Clsmain.GetBatchNo(CmbItemSpNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNoSp)

    End Sub

    ''' <summary>
    ''' Resolves the typed item number in steps. GetEnter4 returns the item name for an ItemID. If
    ''' that fails, a unit barcode is tried; if GetUnitBarcode does not return 1, a batch number is
    ''' tried; if that also fails, the search dialog opens prefilled with the number. When the
    ''' dialog returns an item, it sets WareID, which the next pass through the fill branch below
    ''' applies.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If Not CmbItemNo.Text.Trim = "" Then

                Dim ItemID As String = ""
                If currentLanguage = "ar-Sa" Then
                    ItemID = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemID = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                If ItemID = "" Then

                    ' In the barcode case the unit change runs even when GetBarcodeUnitItems finds
                    ' nothing, unlike the batch case below.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else

                        If GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else

                            Dim FrmSearchItemsAll As New FrmSearchItemsAll
                            FrmSearchItemsAll.GETITEMSNO("", CmbItemNo.Text)
                            FrmSearchItemsAll.ShowDialog()
                            If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                                CmbItemNo.Focus()
                            Else
                                CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                                CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                                CmbItemNo.Focus()
                                WareID = FrmSearchItemsAll.WareSearchNo
                                CmbUnitName.Focus()
                            End If
                        End If

                    End If
                Else
                    ' In this branch the lookup result is the item's name, so it goes into the
                    ' name box while the number box keeps its text.
                    CmbItemName.Text = ItemID
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If

                    ' A WarehousePosID other than "0" locks the warehouse list to that warehouse.
                    ' Otherwise a WareID left by the search dialog is applied once and then
                    ' cleared, so it does not carry over to the next item. Example: WareID "4"
                    ' selects warehouse 4, and WareID becomes "".
                    If Not WarehousePosID = "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID

                    Else
                        If Not WareID = "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    ' The Integer 1 becomes the text "1". This raises TxtQty.TextChanged, which
                    ' recomputes TxtNetItems.
                    TxtQty.Text = 1
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The name box follows the UI language; the Arabic layout is requested as "ar-SA".
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus

        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors CmbItemNo_Leave in the other direction: GetEnter4, with its columns swapped, returns
    ''' the ItemID for an exact name. A name with no match skips the barcode and batch steps and
    ''' goes straight to the search dialog, prefilled with the name.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If Not CmbItemName.Text.Trim = "" Then

                Dim ItemID As String = ""
                If currentLanguage = "ar-Sa" Then
                    ItemID = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemID = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If

                If ItemID = "" Then
                    Dim FrmSearchItemsAll As New FrmSearchItemsAll
                    FrmSearchItemsAll.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearchItemsAll.ShowDialog()
                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        CmbItemNo.Focus()
                        WareID = FrmSearchItemsAll.WareSearchNo
                        CmbUnitName.Focus()
                    End If

                Else
                    CmbItemNo.Text = ItemID
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If

                    If Not WarehousePosID = "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID

                    Else
                        If Not WareID = "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    TxtQty.Text = 1
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Leaving the discount box runs the percent conversion and the cap check; any exception from
    ''' them is dropped.
    ''' </summary>
    Private Sub TxtDiscountItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountItems.Leave
        Try
            PriceCustomer()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Runs ShowAmountPercent first, so a "n%" entry is already an amount when it is compared with
    ''' the cap. If the amount is above the cap, a message shows the cap, the box is reset to it,
    ''' and focus goes back to the box. Example: price 50, entry "20%" becomes 10; with a user
    ''' percent of 10 the cap is 5, so the box is set to 5.
    ''' </summary>
    Public Sub PriceCustomer()

        ShowAmountPercent(TxtDiscountItems.Text)
        Dim AllowedDiscount As String
        Dim DiscountUser As String = Clsmain.DiscountUser(UserLoginID, BranchID, 0)
        ' The discount comes off each unit's price, so the cap is the user's discount percent of
        ' the unit price, rounded to 3 places. Example: price 50, user percent 10 gives 5.000.
        AllowedDiscount = Math.Round((Val(TxtPrice.Text) * Val(DiscountUser)) * 0.01, 3)

        ' Val reads text that is not numeric as 0, so such text never exceeds the cap.
        If Val(TxtDiscountItems.Text) > Val(AllowedDiscount) Then
            MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & AllowedDiscount & "")
            TxtDiscountItems.Text = Val(AllowedDiscount)
            TxtDiscountItems.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Splits on "%". Text without "%" gives one element and is left as is. "20%" gives "20" and
    ''' "", and "%20" gives "" and "20". The first part that compares above "0" as a string is
    ''' converted to a percent of TxtPrice. Example: price 50 with "20%" gives 10. If neither part
    ''' compares above "0", the box is set to 0. The function always returns Nothing, and its caller
    ''' ignores it.
    ''' </summary>
    Function ShowAmountPercent(ByVal s As String)

        Dim str As String = s.ToString
        Dim splitArray() As String
        Dim splitChar(0) As Char
        splitChar(0) = "%"

        splitArray = str.Split(splitChar)
        If (splitArray.Length - 1) > 0 Then

            If splitArray(0) > "0" Then
                TxtDiscountItems.Text = Math.Round((Val(TxtPrice.Text) * splitArray(0)) * 0.01, 3)
            ElseIf splitArray(1) > "0" Then
                TxtDiscountItems.Text = Math.Round((Val(TxtPrice.Text) * splitArray(1)) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If

        End If

    End Function
    ''' <summary>
    ''' Enter on the price moves to the discount box; On Error Resume Next ignores any focus error.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountItems.Focus()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves quantity, price and discount. The result is the price for one unit after
    ''' discount, so quantity is not part of the calculation. Examples with price 50: "20%" and
    ''' "%20" both give 40, and "5" gives 45. ShowAmountPercent later rewrites "20%" as 10, and this
    ''' handler runs again with the same result.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged
        Try
            Dim Str As String = TxtDiscountItems.Text
            Dim splitArray() As String
            Dim splitChar(0) As Char
            splitChar(0) = "%"
            splitArray = Str.Split(splitChar)
            If splitArray.Length - 1 > 0 Then
                If splitArray(0) >= "0" Then
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) - Val((Val(TxtPrice.Text) * Val(splitArray(0))) * 0.01), 3)
                Else
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) - Val((Val(TxtPrice.Text) * Val(splitArray(1))) * 0.01), 3)
                End If
            Else
                TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) - Val(TxtDiscountItems.Text), 3)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the invoice number moves focus to TxtNameSp.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNameSp.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the warehouse list moves focus to the quantity box.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the New button moves focus back to the invoice number.
    ''' </summary>
    Private Sub BtnNew_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Invoice type index 2 goes on to CmbPrice; every other type goes to the invoice date.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbTypeInvoice.SelectedIndex = 2 Then
                    CmbPrice.Focus()

                Else
                    DTInvoice.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Moving focus to the add button makes the discount box lose focus, which runs PriceCustomer
    ''' through its Leave handler.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Enter leaves an empty name box in place and otherwise moves to the unit list. The Ctrl key
    ''' opens the search dialog with the typed name and copies its item number, name and warehouse
    ''' back.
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
            Case Keys.ControlKey
                If Not CmbItemName.Text.Trim = "" Then
                    Dim FrmSearchItemsAll As New FrmSearchItemsAll
                    FrmSearchItemsAll.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearchItemsAll.ShowDialog()
                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        WareID = FrmSearchItemsAll.WareSearchNo
                        CmbUnitName.Focus()
                    End If
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' The quantity must be above 0 before Enter moves focus to the bonus quantity.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtQtyBouns.Focus()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The bonus quantity must also be above 0 to move on. Then invoice type index 0 goes to the
    ''' discount box and every other type goes to the price box.
    ''' </summary>
    Private Sub TxtQtyBouns_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtyBouns.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQtyBouns.Text) <= 0 Then
                    TxtQtyBouns.Focus()
                Else
                    If CmbTypeInvoice.SelectedIndex = 0 Then
                        TxtDiscountItems.Focus()
                    Else
                        TxtPrice.Focus()
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Enter on a unit barcode jumps straight to the unit list. Any other non-empty number goes to
    ''' the special item box when it is enabled, and otherwise to the unit list. The Ctrl key opens
    ''' the search dialog with the typed number.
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

                        If CmbItemSpNo.Enabled = True Then
                            CmbItemSpNo.Focus()
                        Else
                            CmbUnitName.Focus()
                        End If

                    End If
                End If
            Case Keys.ControlKey
                If Not CmbItemNo.Text.Trim = "" Then
                    Dim FrmSearchItemsAll As New FrmSearchItemsAll
                    FrmSearchItemsAll.GETITEMSNO("", CmbItemNo.Text)
                    FrmSearchItemsAll.ShowDialog()
                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        WareID = FrmSearchItemsAll.WareSearchNo
                        CmbUnitName.Focus()
                    End If
                End If
            Case Else
        End Select
    End Sub
End Class
