' Handles the item and customer part of a quotation entry form. Choosing a customer loads their
' balance, discount ceiling (TxtPerCu), price type, salesman and taxable flag (ProTax, "1" or
' "0"). Choosing an item resolves its ID, fills unit and warehouse lists and sets the line tax
' percent scaled by ProTax, so the customer should be chosen before items. Any edit to quantity,
' price, discount, tax or bonus recomputes the line tax and net amount and caps the discount at
' the allowed percent. KeyUp handlers move focus along a fixed Enter chain, and F3 either opens
' search dialogs or toggles the batch, bonus and tax-percent fields.
Imports Classes.ClsMain
Imports System.Data.SqlClient

Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

#Region "Events From Grid View Item "
    ''' <summary>
    ''' Resolves the typed item name to an ItemID, using the name column that matches
    ''' currentLanguage. Any language other than "ar-Sa" or "en-Us" leaves ItemNoSearch empty, so
    ''' the search dialog opens.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            Dim ItemNoSearch As String
            If CmbItemName.Text.Trim <> "" Then
                GetPerCus()
                ItemNoSearch = ""
                If currentLanguage = "ar-Sa" Then
                    ItemNoSearch = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemNoSearch = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                ' No exact match, so a search dialog opens prefilled with the typed text; an empty
                ' ItemSearchNo means the dialog was cancelled and focus returns to the name.
                If ItemNoSearch = "" Then
                    Dim F As New BasicData.FrmSearchItemsAll
                    F.GETITEMSNO(CmbItemName.Text, "")
                    F.ShowDialog()
                    If F.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = F.ItemSearchNo
                        CmbItemName.Text = F.ItemSearchName
                        ' Focus passes through CmbItemNo before settling on CmbUnitName, so
                        ' CmbItemNo's focus events run in between. Unlike the direct-match branch,
                        ' this branch does not fill units or warehouses itself.
                        CmbItemNo.Focus() 'enter  item whene press enter
                        WareID = F.WareSearchNo
                        ' ProTax is "1" or "0", so a non-taxable customer zeroes the percent; for
                        ' example, item tax 15 with ProTax "0" gives 0.
                        TxtTaxPerItem.Text = Val(F.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = F.BacthSearchNo
                    End If
                Else
                    CmbItemNo.Text = ItemNoSearch
                    ' On an exact match the tax percent comes from the item's AmountVan column,
                    ' scaled by ProTax in the same way as the dialog path.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    ' And binds tighter than Or, so this reads: no salesman, or (a salesman and
                    ' GetSalesmanHisGoods = 0). Neither operator short-circuits, so
                    ' GetSalesmanHisGoods is called even when the value is "0".
                    If CmbNameSalesman.SelectedValue = "0" Or CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName) 'GET Warehouse In Item AND POS
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName) 'GET Warehouse In Item AND POS
                        End If
                        ' A warehouse bound to the point of sale locks the combo to it. Otherwise,
                        ' a warehouse picked in the search dialog (WareID) is preselected once and
                        ' then cleared so it does not carry over to the next item.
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
                        ' The salesman has goods of their own, so the warehouse combo is locked
                        ' and shows a message as plain text with value 0.
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    ' Both handlers are called directly so that unit- and warehouse-dependent
                    ' values refresh as if the user had committed a choice.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
            ' Failures here are shown to the user, while most other handlers in this form swallow
            ' them silently.
            MessageBox.Show(ex.Message)

        End Try
    End Sub
#End Region

    Private Sub TxtDiscountItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountItems.Leave
        Try
            PriceCustomer()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' First turns an "n%" entry into an amount, then caps the discount at MaxDisc percent of qty ×
    ''' price. For example, with qty 2, price 50 and TxtPerCu 10, the cap is 10; a discount of 15
    ''' shows a message and is reset to 10.
    ''' </summary>
    Sub PriceCustomer()
        ShowAmountPercent(TxtDiscountItems.Text)
        Dim PercentPrice, MaxDisc As String
        MaxDisc = ""
        ' A zero or empty customer percent falls back to the user's invoice percent.
        If Val(TxtPerCu.Text) <> 0 Then

            MaxDisc = TxtPerCu.Text
        Else

            MaxDisc = Val(GETPERCENTINVOICEUSER())
        End If

        ' Rounded to 3 decimals so that the comparison and the reset value match the displayed
        ' precision.
        PercentPrice = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(MaxDisc) * 0.01, 3)
        If Val(TxtDiscountItems.Text) > Val(PercentPrice) Then
            MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & PercentPrice & "")
            TxtDiscountItems.Text = Val(PercentPrice)
            TxtDiscountItems.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reruns the customer handler first so the balance and TxtPerCu follow the new type. Only
    ''' while editable (BtnSave enabled), type index 0 allows a fund choice; a POS cashier presets
    ''' the fund (unless X is True) and locks it. Every other type disables the fund.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        Try
            CmbNameCustomers_SelectedIndexChanged(sender, e)
            If BtnSave.Enabled = True Then
                If CmbTypeInvoice.SelectedIndex = 0 Then

                    If CashierPosID <> "0" Then
                        If X = False Then
                            CmbFund.SelectedValue = CashierPosID
                        End If

                        CmbFund.Enabled = False
                    Else
                        CmbFund.Enabled = True
                    End If

                Else
                    CmbFund.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' For type index 1, the text must match a list entry; unmatched text is cleared. An empty or
    ''' unmatched customer resets the price type to the first entry and ProTax to "1" (taxable).
    ''' </summary>
    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        If CmbNameCustomers.Text.Trim <> "" Then
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                End If
            End If
            If CmbNameCustomers.SelectedValue Is Nothing Then

                TxtCustomerBalance.Text = 0
                CmbPrice.SelectedIndex = 0
                ProTax = "1"
            Else
                GetDisCustomer() 'get price of customer 
            End If
        Else

            ProTax = "1"

            CmbPrice.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' Runs only while editable. It reads the price type, salesman and taxable flag for the
    ''' customer in this branch with FrmValueCust=0, using parameters instead of concatenated
    ''' values. Exceptions are swallowed, and Using still disposes the connection if a step fails.
    ''' </summary>
    Private Sub GetDisCustomer()
        Try
            If BtnSave.Enabled = True Then
                Using sqlConnection1 As New SqlConnection
                Dim cmd As New SqlCommand
                Dim reader As SqlDataReader
                sqlConnection1.ConnectionString = SqlConstring

                sqlConnection1.Open()
                cmd.Connection = sqlConnection1

                cmd.CommandText = "Select DiscountPriceType,DiscountPriceValue,SalemanID,Taxable from ProviderCustomers where BranchID=@BranchID and FrmValueCust=0 and ProviderCustomerID=@ProviderCustomerID"
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@ProviderCustomerID", CmbNameCustomers.SelectedValue)
                reader = cmd.ExecuteReader()
                If reader.Read Then
                    ' DiscountPriceType is used directly as the CmbPrice index.
                    CmbPrice.SelectedIndex = reader.Item("DiscountPriceType").ToString
                    CmbNameSalesman.SelectedValue = CInt(Val(reader.Item("SalemanID").ToString))
                    ' The Taxable text is compared with True through VB conversion, so "True" sets
                    ' ProTax "1" and anything else sets "0".
                    If reader.Item("Taxable").ToString = True Then
                        ProTax = "1"
                    Else
                        ProTax = "0"
                    End If

                End If
                ' A customer with no salesman (or no row found) falls back to the POS salesman
                ' when one is set.
                If CmbNameSalesman.SelectedValue = 0 Then
                    If SalesmanPosID <> "0" Then
                        CmbNameSalesman.SelectedValue = SalesmanPosID
                    End If
                End If
                reader.Close()
                sqlConnection1.Close()
                End Using

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the balance from the chart-of-accounts view for this branch and FinancialID through
    ''' the customer's AccID, and fills the discount ceiling used by PriceCustomer.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged
        Try

            If CmbNameCustomers.SelectedValue Is Nothing Then

                ' With no customer, both values are zeroed, so PriceCustomer falls back to the
                ' user's invoice percent.
                TxtCustomerBalance.Text = 0
                TxtPerCu.Text = 0
            Else
                Dim accCus As String
                accCus = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)

                TxtCustomerBalance.Text = Clsmain.GetDis(Val((Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", accCus, "BranchID", BranchID, "FinancialID", FinancialID))))
                TxtPerCu.Text = Val(Clsmain.GetEnter8("ProviderCustomers", "DiscountPriceValue", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0))
                ' When GetBalanceAcc returns True for this account under the user's account
                ' permissions, the balance is masked with asterisks.
                If Clsmain.GetBalanceAcc(accCus, ModPointOfSales.PermissionStringAcc) = True Then
                    TxtCustomerBalance.PasswordChar = "*"
                Else
                    TxtCustomerBalance.PasswordChar = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


#Region "The Method Of Returning The Text Shows Before The Percent With The Value Of The Premium After The Percent"
    ''' <summary>
    ''' Text with no "%" is left unchanged. Otherwise, the number on either side of "%" becomes an
    ''' amount: qty 3, price 20 and "10%" give 6. "%10" has an empty left part, which is not greater
    ''' than "0" as a string, so the right part is used.
    ''' </summary>
    Function ShowAmountPercent(ByVal s As String)
        Dim sepretor As String
        Dim arr() As String
        sepretor = s.ToString
        arr = sepretor.Split("%")
        If arr.Length - 1 > 0 Then
            ' These are string comparisons, not numeric ones.
            If arr(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * arr(0) * 0.01, 3)
            ElseIf arr(1) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * arr(1) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If

    End Function
#End Region
    ''' <summary>
    ''' Recomputes the line tax and net amount when any of the six boxes changes. Assigning
    ''' TxtTaxItem or TxtTaxPerItem re-enters this handler; the second pass produces the same text,
    ''' and an unchanged Text raises no further event.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged, TxtTaxItem.TextChanged, TxtTaxPerItem.TextChanged, TxtBounsQty.TextChanged
        Try

            ' A tax percent above 100 is rejected by resetting it to "0".
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()

            End If


            '     'حاله مكافئه
            If BounsTax = "False" Then
                ' The tax base is price × qty minus the discount that ItemDiscountValue derives
                ' from the discount text.
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)

            Else

                '    'حاله غير مكافئه
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * (Val(TxtQty.Text) + Val(TxtBounsQty.Text))) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            End If

            '     'SHOW  PERCENTP  AFTER   CHANGE PERCENT 
            Dim s As String
            s = TxtDiscountItems.Text
            Dim strArray() As String
            Dim sepretor As String = s.ToString
            strArray = sepretor.Split("%")

            ' Net = price × qty − discount + tax. A "%" entry takes its percent from the left
            ' part; an empty left part sorts below "0", so "%10" uses the right part. For example,
            ' "10%" with qty 2, price 50 and no tax gives 90.
            If strArray.Length - 1 > 0 Then
                If strArray(0) >= "0" Then
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strArray(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strArray(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                ' Without "%", the discount text is taken as a plain amount.
                TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)
            End If

            ' TxtNetItems is not in this handler's list, so writing it above does not retrigger
            ' the recalculation.
            TotalNetPer()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The net amount may be typed by hand only when there is no bonus quantity and the user holds
    ''' permission 608.
    ''' </summary>
    Sub TotalNetPer()

        If Val(TxtBounsQty.Text) > 0 Then
            TxtNetItems.ReadOnly = True
        Else
            If ClsPer.HasPermission(PermissionString, 608) = True Then
                TxtNetItems.ReadOnly = False
            Else
                TxtNetItems.ReadOnly = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies only when a salesman is chosen; with "0", the warehouse combo keeps its current
    ''' state. A salesman without own goods gets a selectable warehouse list unless a POS warehouse
    ''' locks it.
    ''' </summary>
    Private Sub CmbNameSalesman_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.Leave
        Try
            If CmbNameSalesman.SelectedValue <> "0" Then
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    CmbWarehoseName.Enabled = True 'enable items warehouse for salesman
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    If WarehousePosID <> "0" Then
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

#Region "Events From Grid View Item "
    ''' <summary>
    ''' When the date field is disabled, Enter skips it and goes to the price type, or to the
    ''' invoice type if price type is disabled. On Error Resume Next ignores any focus failures.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If Me.DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    If CmbPrice.Enabled = False Then
                        CmbTypeInvoice.Focus()
                    Else
                        CmbPrice.Focus()
                    End If
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub
#Region "Events From Combo Warehouse Custmer Days Address Salesman"
    ''' <summary>
    ''' A batch list with exactly one item hides the batch field and jumps to the quantity. F3
    ''' toggles the batch field's visibility by hand.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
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

            Case Keys.F3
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
#End Region
    ''' <summary>
    ''' After adding a line, Enter returns to the salesman to start the next line.
    ''' </summary>
    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub
#End Region

#Region "Events From Grid View Item "
    ''' <summary>
    ''' Enter moves to the first enabled field among fund, salesman and item number. F3 opens a
    ''' customer search filtered by the invoice type index and copies back both value and name.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbFund.Enabled = True Then
                    CmbFund.Focus()
                Else
                    If CmbNameSalesman.Enabled = True Then
                        CmbNameSalesman.Focus()
                    Else
                        CmbItemNo.Focus()
                    End If
                End If
            Case Keys.F3
                Dim F As New FrmSearchCustomerAll
                F.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                F.ShowDialog()
                If F.CustSearchNo.Trim = "" Then
                    CmbNameCustomers.Focus()
                Else
                    CmbNameCustomers.SelectedValue = F.CustSearchNo
                    CmbNameCustomers.Text = F.CustSearchName

                End If

        End Select
    End Sub
    ''' <summary>
    ''' Header Enter chain: invoice number, price type, invoice type, then customer.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameCustomers.Focus()
        End Select
    End Sub
#End Region

    Private Sub CmbPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbTypeInvoice.Focus()
        End Select
    End Sub
#Region "Events From Txt Discount , Price ,TaxItem   "

    ''' <summary>
    ''' Line Enter chain: price, discount, tax amount.
    ''' </summary>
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
                TxtDiscountItems.Focus()
        End Select
    End Sub
#End Region

#Region "Events From Combo Item ,qty,price,Items(Item No, Name And Barcode) "
    ''' <summary>
    ''' Goes to the net amount only when TotalNetPer left it editable; otherwise it goes to Add.
    ''' </summary>
    Private Sub TxtTaxPerItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxPerItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtNetItems.ReadOnly = False Then
                    TxtNetItems.Focus()
                Else
                    BtnAddItem.Focus()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Enter visits the tax percent only if it is both visible and enabled. F3 toggles its
    ''' visibility, but only while the quotation is editable.
    ''' </summary>
    Private Sub TxtTaxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtTaxPerItem.Visible = True And TxtTaxPerItem.Enabled = True Then
                    TxtTaxPerItem.Focus()
                Else
                    If TxtNetItems.ReadOnly = False Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If
            Case Keys.F3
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
#End Region

#Region "Events From number Txt qty Items"
    ''' <summary>
    ''' Enter stays on an empty item name. F3 opens the same search as the Leave handler but focuses
    ''' the unit directly, without passing through CmbItemNo.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If

            Case Keys.F3
                If CmbItemName.Text.Trim <> "" Then
                    Dim F As New BasicData.FrmSearchItemsAll
                    F.GETITEMSNO(CmbItemName.Text, "")
                    F.ShowDialog()
                    If F.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = F.ItemSearchNo
                        CmbItemName.Text = F.ItemSearchName
                        WareID = F.WareSearchNo
                        TxtTaxPerItem.Text = Val(F.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = F.BacthSearchNo
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter will not leave the quantity until it is above zero. F3 shows the bonus quantity and
    ''' focuses it, or hides it.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
            Case Keys.F3
                If TxtBounsQty.Visible = True Then
                    LblQtyBouns.Visible = False
                    TxtBounsQty.Visible = False
                Else
                    LblQtyBouns.Visible = True
                    TxtBounsQty.Visible = True
                    TxtBounsQty.Focus()
                End If

        End Select
    End Sub
#End Region

End Class
