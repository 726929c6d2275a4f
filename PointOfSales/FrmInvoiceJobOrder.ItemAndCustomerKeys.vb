' Handles keyboard and focus events on the job-order invoice form: resolving an item typed by
' number or by name, a customer and a salesman, and keeping the line's tax and net amounts in step
' with what is typed. Item lookups read the name or ID column matching currentLanguage, fall back
' to barcode handling or to the item search dialog, and then fill the unit and warehouse combos
' before running their SelectionChangeCommitted handlers. ProTax is shared state: the customer
' handlers set it to "1" or "0", and each item path multiplies the item's tax rate by it, so an
' item picked before the customer keeps the rate computed with the earlier ProTax. WareID carries
' a warehouse from the search dialog to the next successful lookup, which applies it once and
' clears it. The KeyUp handlers move focus on Enter along a fixed entry order, and Space opens a
' search or toggles the tax field.
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the typed item number when the box loses focus. An empty box is ignored; a known ID
    ''' fills the name, tax rate, units and warehouse; an unknown one is tried as a barcode and,
    ''' failing that, sent to the search dialog.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If Not CmbItemNo.Text.Trim = "" Then
                Dim ItemsName = ""
                ' The name column depends on currentLanguage; any other value leaves ItemsName
                ' empty, so the entry is treated as unknown.
                If currentLanguage = "ar-Sa" Then
                    ItemsName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemsName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If ItemsName = "" Then
                    ' No item has this ID. GetUnitBarcode returning 1 takes the "0" barcode path
                    ' whatever it returns; otherwise GetBarcodeUnitItems("1") is tried and its
                    ' Boolean result decides whether the unit handler runs or the search dialog
                    ' opens.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    ElseIf GetBarcodeUnitItems("1") Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        ' The search is prefilled with the typed number; a blank ItemSearchNo
                        ' after the dialog means nothing was chosen, so focus stays here.
                        Dim Search = New BasicData.FrmSearchItemsAll
                        Search.GETITEMSNO("", CmbItemNo.Text)
                        Search.ShowDialog()
                        If Search.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            ' A chosen item is copied in. Focusing the number box and then the
                            ' unit box makes this box lose focus again, so this handler reruns
                            ' with a valid ID and takes the found branch, which applies the WareID
                            ' stored here.
                            CmbItemNo.Text = Search.ItemSearchNo
                            CmbItemName.Text = Search.ItemSearchName
                            CmbItemNo.Focus()
                            WareID = Search.WareSearchNo
                            ' ProTax is "1" or "0", so the product keeps the item's rate for a
                            ' taxable customer and zeroes it otherwise; e.g. a rate of 15 gives 15
                            ' or 0.
                            TxtTaxPerItem.Text = Val(Search.ItemTax) * Val(ProTax)
                            CmbUnitName.Focus()
                            CmbBatchNo.SelectedValue = Search.BacthSearchNo
                        End If
                    End If
                Else
                    CmbItemName.Text = ItemsName
                    ' AmountVan feeds the per-item tax percent and is scaled by ProTax the same
                    ' way as a searched item's rate.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text) * Val(ProTax))

                    If currentLanguage = "ar-Sa" Then
                        ' Units are listed for this item within the current branch; the language
                        ' picks the display column.
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    ' The warehouse list is filled when no salesman is chosen or the chosen
                    ' salesman has no goods of his own (GetSalesmanHisGoods returns 0); otherwise
                    ' the warehouse box is locked, shows the SalesmanWareN message and has value
                    ' 0.
                    If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If
                        ' A fixed POS warehouse (WarehousePosID not "0") overrides any choice and
                        ' locks the box; without one, a warehouse brought back by a prior search
                        ' is selected and WareID is cleared so it is applied only once.
                        If WarehousePosID <> "0" Then
                            CmbWarehoseName.Enabled = False
                            CmbWarehoseName.SelectedValue = WarehousePosID
                        Else
                            If Not WareID = "" Then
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
                    ' Both combos are filled before these run, so each handler sees the new item's
                    ' lists, as if the user had committed a choice.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language when the name box is entered,
    ''' so names are typed in the language of the lookup column.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the number handler, keyed by name: the name is looked up in the language's name
    ''' column to get the ID. There is no barcode step; an unmatched name goes straight to the
    ''' search dialog prefilled with the text.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If Not CmbItemName.Text.Trim = "" Then
                Dim ItemsNo = ""
                If currentLanguage = "ar-Sa" Then
                    ItemsNo = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemsNo = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If ItemsNo = "" Then
                    Dim Search = New BasicData.FrmSearchItemsAll
                    Search.GETITEMSNO(CmbItemName.Text, "")
                    Search.ShowDialog()
                    If Search.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        ' As in the number handler, focusing the number box and then the unit box
                        ' makes the number box lose focus, so its Leave handler resolves the
                        ' chosen ID and applies WareID.
                        CmbItemNo.Text = Search.ItemSearchNo
                        CmbItemName.Text = Search.ItemSearchName
                        CmbItemNo.Focus()
                        WareID = Search.WareSearchNo
                        TxtTaxPerItem.Text = Val(Search.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = Search.BacthSearchNo
                    End If
                Else
                    ' Once the ID is known, the fill steps match the number handler's found
                    ' branch, including the salesman and POS warehouse rules.
                    CmbItemNo.Text = ItemsNo
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text) * Val(ProTax))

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
                            If Not WareID = "" Then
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
    ''' Checks the customer on leaving the box. For invoice type index 1 the name must match a list
    ''' entry, otherwise a message is shown and the box cleared. An unmatched or empty customer sets
    ''' ProTax to "1", so items are taxed by default.
    ''' </summary>
    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        If Not CmbNameCustomers.Text.Trim = "" Then
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"),
                          Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                End If
            End If
            ' No matching customer: the balance shows 0 and tax applies.
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
                ProTax = "1"
            Else
                ' A matched customer loads salesman, contact data and the tax flag.
                GetDisCustomer()
            End If
        Else
            ProTax = "1"
        End If

    End Sub
    ''' <summary>
    ''' Loads the selected customer's salesman, mobile, address and taxable flag from
    ''' ProviderCustomers, limited to the current branch and rows with FrmValueCust = 0. It does
    ''' nothing unless BtnSave is enabled. Any failure sets ProTax to "1", so errors fall back to
    ''' taxing.
    ''' </summary>
    Private Sub GetDisCustomer()
        Dim SqlConn As New SqlClient.SqlConnection
        Try
            If BtnSave.Enabled = True Then
                Dim DiscountPer As String, LineNum As Short
                DiscountPer = ""
                SqlConn.ConnectionString = SqlConstring
                SqlConn.Open()
                Dim Mycomm As New SqlClient.SqlCommand
                Mycomm.Connection = SqlConn
                LineNum = 0
                ' Parameters carry the branch and customer ID; when no row is read, salesman,
                ' mobile, address and ProTax keep their previous values.
                Mycomm.CommandText = "Select SalemanID,Taxable,Mobile,PCAddress" & _
                " from ProviderCustomers where BranchID=@BranchID and FrmValueCust=0 and ProviderCustomerID=@CustomerID"
                Mycomm.Parameters.AddWithValue("@BranchID", BranchID)
                Mycomm.Parameters.AddWithValue("@CustomerID", CmbNameCustomers.SelectedValue)

                Dim MyReader As SqlClient.SqlDataReader
                MyReader = Mycomm.ExecuteReader
                If MyReader.Read Then
                    ' Val then CInt turns a NULL or non-numeric SalemanID into 0, which the check
                    ' below replaces.
                    CmbNameSalesman.SelectedValue = CInt(Val(MyReader.Item("SalemanID").ToString))
                    TxtMobile.Text = MyReader.Item("Mobile").ToString
                    TxtAddress.Text = MyReader.Item("PCAddress").ToString
                    ' The bit column reads back as "True" or "False". A NULL gives "", which is
                    ' not taxable, as the customer screen and the sales invoice read it.
                    If MyReader.Item("Taxable").ToString <> "" AndAlso CBool(MyReader.Item("Taxable").ToString) = True Then
                        ProTax = "1"
                    Else
                        ProTax = "0"
                    End If
                End If
                ' A customer without a salesman (0) gets the POS default salesman when
                ' SalesmanPosID is not "0".
                If CmbNameSalesman.SelectedValue = 0 Then
                    If SalesmanPosID <> "0" Then
                        CmbNameSalesman.SelectedValue = SalesmanPosID
                    End If
                End If
                MyReader.Close()
                SqlConn.Close()
            End If
        Catch ex As Exception
            ProTax = "1"
        Finally
            ' Closes the connection on both paths; closing an already closed SqlConnection is
            ' allowed, so the earlier Close does no harm.
            SqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies the warehouse rule when the salesman changes. A salesman of "0" leaves the
    ''' warehouse box as it is. A salesman without own goods gets back an enabled drop-down list,
    ''' unless a POS warehouse is fixed; one with own goods locks the box with the SalesmanWareN
    ''' message and value 0.
    ''' </summary>
    Private Sub CmbNameSalesman_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.Leave
        Try
            If CmbNameSalesman.SelectedValue <> "0" Then
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    If Not WarehousePosID = "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the price moves to the tax amount box.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes the line's tax amount and net on any change to price, quantity, tax percent or
    ''' tax amount, rounding both to 3 decimals.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.TextChanged, TxtQty.TextChanged, TxtTaxPerItem.TextChanged, TxtTaxItem.TextChanged
        Try
            ' A percent above 100 is reset to 0; the reset raises this handler again, which then
            ' computes with 0.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If
            ' Tax = price × qty × percent / 100; e.g. price 10, qty 3, percent 15 gives 4.5.
            TxtTaxItem.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            ' When the text of S contains "%", the part before it is taken as a discount percent
            ' if it compares at or above "0" as a string, else the part after it.
            Dim Words() As String = S.ToString.Split(CChar("%"))
            If Words.Length - 1 > 0 Then
                If Words(0) >= "0" Then
                    ' Net = price × qty − discount + tax; with the example above and a "5%"
                    ' discount: 30 − 1.5 + 4.5 = 33.
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text)) * Val(Words(0)) * 0.01) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text)) * Val(Words(1)) * 0.01) + Val(TxtTaxItem.Text), 3)
                End If

            Else
                ' No "%" in the text means no discount, so the example gives 30 + 4.5 = 34.5.
                TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) + Val(TxtTaxItem.Text), 3)
            End If

        Catch ex As Exception

        End Try
    
    End Sub

    ''' <summary>
    ''' Enter moves to the invoice date when it is editable, otherwise straight to the invoice type.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp

        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Enter
                    CmbTypeInvoice.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Enter
                    DTInvoice.Focus()
            End Select
         End If
    End Sub

    ''' <summary>
    ''' Enter on the add button returns focus to the salesman box.
    ''' </summary>
    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter on New goes to the invoice number, the first field of the entry order.
    ''' </summary>
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes on to the mobile number. Space opens the customer search filtered by the invoice
    ''' type index; a blank CustSearchNo means nothing was picked.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                TxtMobile.Focus()
            Case System.Windows.Forms.Keys.Space
                Dim Search = New FrmSearchCustomerAll
                Search.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                Search.ShowDialog()
                If Search.CustSearchNo.Trim = "" Then
                    CmbNameCustomers.Focus()
                Else
                    CmbNameCustomers.SelectedValue = Search.CustSearchNo
                    CmbNameCustomers.Text = Search.CustSearchName
                    ' Mobile and address are copied from NewMobieCu and NewAddreCu rather than
                    ' read from the database here.
                    TxtMobile.Text = NewMobieCu
                    TxtAddress.Text = NewAddreCu
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the invoice type moves to DTBook.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                DTBook.Focus()
        End Select
    End Sub

   
    ''' <summary>
    ''' Enter needs a non-empty name before moving to units. Space opens the item search with the
    ''' typed name; a pick copies the item, its warehouse into WareID and its tax rate scaled by
    ''' ProTax.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case System.Windows.Forms.Keys.Space
                If Not CmbItemName.Text.Trim = "" Then
                    Dim Search = New BasicData.FrmSearchItemsAll
                    Search.GETITEMSNO(CmbItemName.Text, "")
                    Search.ShowDialog()
                    If Search.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = Search.ItemSearchNo
                        CmbItemName.Text = Search.ItemSearchName
                        WareID = Search.WareSearchNo
                        TxtTaxPerItem.Text = Val(Search.ItemTax) * Val(ProTax)
                        ' Moving to the unit box makes the name box lose focus, so its Leave
                        ' handler then resolves the chosen name and applies WareID.
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = Search.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the tax amount goes to the tax percent if it is shown and enabled, else to the net
    ''' when editable, else to the add button.
    ''' </summary>
    Private Sub TxtTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                If TxtTaxPerItem.Visible = True And TxtTaxPerItem.Enabled = True Then
                    TxtTaxPerItem.Focus()
                Else
                    If TxtNetItems.ReadOnly = False Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If
            ' Space toggles the percent box and its label, only while BtnSave is enabled. A hidden
            ' box still holds its value, which TxtQty_TextChanged keeps using.
            Case System.Windows.Forms.Keys.Space
                If BtnSave.Enabled = True Then
                    If TxtTaxPerItem.Visible = True Then
                        LblPerTax.Visible = False
                        TxtTaxPerItem.Visible = False
                    Else
                        LblPerTax.Visible = True
                        TxtTaxPerItem.Visible = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on to the price only when the quantity is above 0; 0, negatives or non-numeric
    ''' text (Val gives 0) keep focus here.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
            End Select
    End Sub

    ''' <summary>
    ''' Enter on a barcode goes to the unit; otherwise an empty number keeps focus. Space runs the
    ''' same search as the Leave handler.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            Case System.Windows.Forms.Keys.Space
                If Not CmbItemNo.Text.Trim = "" Then
                    Dim Search = New BasicData.FrmSearchItemsAll
                    Search.GETITEMSNO("", CmbItemNo.Text)
                    Search.ShowDialog()
                    If Search.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = Search.ItemSearchNo
                        CmbItemName.Text = Search.ItemSearchName
                        WareID = Search.WareSearchNo
                        TxtTaxPerItem.Text = Val(Search.ItemTax) * Val(ProTax)
                        ' Moving to the unit box lets CmbItemNo_Leave resolve the chosen ID and
                        ' apply WareID.
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = Search.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter skips the warehouse when it is locked by a POS warehouse or a salesman's own goods,
    ''' going straight to the quantity.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Filters keys typed into TxtLoan: digits (48 to 57), "." (46), backspace (8) and "%" (37)
    ''' pass; any other key is marked handled, so it never reaches the box. For example "a" is
    ''' dropped.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtLoan.KeyPress
        Try
            If (Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57) Then
            ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) = 37 Then
            Else
                e.Handled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the loan goes to the payment.
    ''' </summary>
    Private Sub TxtLoan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLoan.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                TxtPayment.Focus()
        End Select
    End Sub
End Class
