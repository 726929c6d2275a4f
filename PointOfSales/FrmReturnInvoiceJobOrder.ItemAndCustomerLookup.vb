' Handles item, customer, fund and salesman lookups for a return-invoice form, and checks the
' entered sales number before the invoice is loaded. Leaving the item-number or item-name box
' looks up the other value. If nothing matches, a barcode path or a search dialog is tried;
' otherwise the tax, unit list and warehouse list are filled for the item. Customer and fund
' choices share one balance label, and the customer's Leave handler sets ProTax, which later item
' lookups multiply into the per-item tax. Leaving the sales-number box runs two duplicate checks
' in a fixed order, and the return is loaded only if both pass.
Imports System.Data
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports SpanapiWrapper
Imports System.Drawing.Printing

Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

#Region "Search Item No"
    ''' <summary>
    ''' Resolves the typed item number: an empty name result means no direct match, so the barcode
    ''' paths are tried first and the search dialog is the last resort.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim IName As String
                IName = ""
                If currentLanguage = "ar-Sa" Then
                    ' Only "ar-Sa" and "en-Us" are handled; any other language leaves IName empty,
                    ' which sends even a valid number down the barcode/search path.
                    IName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    IName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If IName = "" Then
                    ' When the barcode check returns 1, GetBarcodeUnitItems("0") is called and its
                    ' result is ignored. Otherwise GetBarcodeUnitItems("1") decides by its Boolean
                    ' result whether the unit handler runs or the search dialog opens.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    ElseIf GetBarcodeUnitItems("1") Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        Dim ListItem As New FrmSearchItemsAll
                        ListItem.GETITEMSNO("", CmbItemNo.Text)

                        ' ShowDialog blocks until the search form closes, so the ItemSearch*
                        ' properties read below hold the user's pick.
                        ListItem.ShowDialog()
                        ' A blank ItemSearchNo means the dialog closed without a choice, so focus
                        ' returns to the number box and nothing else changes.
                        If ListItem.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                            Exit Sub
                        Else
                            CmbItemNo.Text = ListItem.ItemSearchNo
                            CmbItemName.Text = ListItem.ItemSearchName
                            CmbItemNo.Focus()
                            ' WareID is kept here instead of being applied now. A later warehouse
                            ' fill selects it and then clears it, so it is used once.
                            WareID = ListItem.WareSearchNo
                            ' Per-item tax is the item's tax value times ProTax. For example, an
                            ' item tax of 15 with ProTax "1" gives 15, and with ProTax "0"
                            ' (non-taxable customer) gives 0.
                            TxtTaxPerItem.Text = Val(ListItem.ItemTax) * Val(ProTax)
                            CmbUnitName.Focus()
                            CmbBatchNo.SelectedValue = ListItem.BacthSearchNo
                        End If

                    End If
                Else
                    CmbItemName.Text = IName
                    ' Same tax rule as the dialog path, but the item's value is read from its
                    ' AmountVan column by ItemID.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    ' The warehouse list is filled when no salesman is chosen or the salesman's
                    ' goods check returns 0. Otherwise the warehouse box is locked into the
                    ' salesman-warehouse display.
                    If CmbNameSalesman.SelectedValue = "0" Or (Not CmbNameSalesman.SelectedValue = "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If
                        ' A non-"0" WarehousePosID fixes the warehouse and takes priority over a
                        ' WareID left by the search dialog.
                        If WarehousePosID <> "0" Then
                            CmbWarehoseName.Enabled = False
                            CmbWarehoseName.SelectedValue = WarehousePosID
                        ElseIf Not WareID = "" Then
                            ' WareID is held as text. "3" becomes 3 through Val and CInt, and it
                            ' is cleared so a later lookup does not reuse it.
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    Else
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        ' Simple style with SelectedValue 0 shows the message text in the box in
                        ' place of a real warehouse. CmbNameSalesman_Leave restores DropDownList
                        ' when the salesman's check returns 0.
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    ' The unit handler runs before the warehouse handler, once the unit and
                    ' warehouse lists have been refilled for the new item.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If


            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of CmbItemNo_Leave keyed by name: the lookup returns the item ID, so IName here holds
    ''' an ID, not a name. There is no barcode path, and a miss goes straight to the search dialog.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim IName As String
                IName = ""
                If currentLanguage = "ar-Sa" Then
                    IName = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    IName = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If IName = "" Then
                    Dim ListItem As New FrmSearchItemsAll
                    ListItem.GETITEMSNO(CmbItemName.Text, "")

                    ListItem.ShowDialog()

                    If ListItem.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                        Exit Sub
                    Else
                        CmbItemNo.Text = ListItem.ItemSearchNo
                        CmbItemName.Text = ListItem.ItemSearchName
                        CmbItemNo.Focus()
                        WareID = ListItem.WareSearchNo
                        TxtTaxPerItem.Text = Val(ListItem.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = ListItem.BacthSearchNo
                    End If

                Else
                    ' The found ID is written to CmbItemNo first because every later lookup in
                    ' this branch keys on CmbItemNo.Text.
                    CmbItemNo.Text = IName
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    ' The warehouse rules are the same as in CmbItemNo_Leave; keep both copies in
                    ' step when changing them.
                    If CmbNameSalesman.SelectedValue = "0" Or (Not CmbNameSalesman.SelectedValue = "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If
                        If WarehousePosID <> "0" Then
                            CmbWarehoseName.Enabled = False
                            CmbWarehoseName.SelectedValue = WarehousePosID
                        ElseIf Not WareID = "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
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
#End Region

    ''' <summary>
    ''' Reacts only while BtnSave is enabled. Index 0 may pin the fund to the cashier's fund; any
    ''' other index zeroes the payment and disables the fund box.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        Try
            If BtnSave.Enabled = True Then
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If Not CashierPosID = "0" Then
                        ' The cashier fund is assigned only under this condition, for example when
                        ' the fund box is empty, so an existing choice may be kept while the box
                        ' is still locked.
                        If X = False Or CmbFund.Text = "" Then CmbFund.SelectedValue = CashierPosID
                        CmbFund.Enabled = False
                    Else
                        CmbFund.Enabled = True
                    End If
                Else
                    TxtPayment.Text = 0
                    CmbFund.Enabled = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies the warehouse-box mode for the chosen salesman. The item lookups apply the same
    ''' rule when an item is entered.
    ''' </summary>
    Private Sub CmbNameSalesman_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.Leave
        Try
            If CmbNameSalesman.SelectedValue <> "0" Then
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    CmbWarehoseName.Enabled = True
                    ' DropDownList undoes the Simple style set when a salesman's check was
                    ' non-zero, so the user can pick a real warehouse again.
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

    ''' <summary>
    ''' Shows the chosen fund's balance in LblCustomerBalance. The fund code maps to an account ID,
    ''' whose balance is read for the current branch and financial year and formatted by GetDis.
    ''' </summary>
    Private Sub CmbFund_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFund.SelectionChangeCommitted
        ' With no fund selected, the balance shows 0 and the fund's account is not looked up.
        If CmbFund.SelectedValue Is Nothing Then
            LblCustomerBalance.Text = 0
            Exit Sub
        End If
        Dim AccID As String
        AccID = Clsmain.GetEnter4("MainData", "MAccID", "MDCode", CmbFund.SelectedValue)
        LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))
        ' The label colour follows GetBalanceAcc for the account and the account permission
        ' string.
        If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
            LblCustomerBalance.ForeColor = Color.White
        Else
            LblCustomerBalance.ForeColor = Color.Navy
        End If
    End Sub

    Private Sub CmbNameCustomers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Same balance display as the fund handler but for the customer's account. Both handlers write
    ''' LblCustomerBalance, so the last one to run decides what it shows.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged
        Try
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
                Exit Sub
            End If
            Dim AccID As String
            AccID = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)
            LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))
            If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                LblCustomerBalance.ForeColor = Color.White
            Else
                LblCustomerBalance.ForeColor = Color.Navy
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates the customer and decides ProTax, which the item lookups multiply into the per-item
    ''' tax. ProTax must therefore be set here before items are entered.
    ''' </summary>
    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        If Not CmbNameCustomers.Text.Trim = "" Then
            ' With invoice type index 1, text that matches no list entry (SelectedValue Nothing)
            ' is rejected and cleared. With other types it is allowed, and ProTax defaults to "1".
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                End If
            End If
            ' An unmatched or blank customer falls back to ProTax "1", so items are taxed by
            ' default.
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
                ProTax = "1"
            Else
                GetDisCustomer()
                ' This overwrites ProTax set inside GetDisCustomer. ProTax becomes the count of
                ' taxable rows for this customer and branch, so it is 1 for a taxable customer
                ' and 0 otherwise.
                ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
            End If
        Else
            ProTax = "1"
        End If
    End Sub

    ''' <summary>
    ''' Reads the customer's salesman and Taxable flag for this branch from a single row filtered on
    ''' FrmValueCust=0. Runs only while BtnSave is enabled.
    ''' </summary>
    Private Sub GetDisCustomer()
        Try
            If BtnSave.Enabled = True Then
                Dim cmd As New SqlClient.SqlCommand
                Using Mycon As New SqlClient.SqlConnection
                Dim dr As SqlClient.SqlDataReader

                Mycon.ConnectionString = SqlConstring
                Mycon.Open()

                cmd.Connection = Mycon


                cmd.CommandText = "Select SalemanID,Taxable from ProviderCustomers where BranchID=@BranchID and FrmValueCust=0 and ProviderCustomerID=@ProviderCustomerID"
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@ProviderCustomerID", CmbNameCustomers.SelectedValue)
                dr = cmd.ExecuteReader
                If dr.Read Then
                    ' The stored salesman ID goes through Val and CInt, so an empty value becomes
                    ' 0 and triggers the point-of-sale salesman fallback below.
                    CmbNameSalesman.SelectedValue = CInt(Val(dr.Item("SalemanID").ToString))
                    ' The Taxable text is converted to Boolean by VB, so "True" and "False" work.
                    ' Any other text raises a cast error that the Catch absorbs before ProTax
                    ' changes.
                    If dr.Item("Taxable").ToString Then
                        ProTax = "1"
                    Else
                        ProTax = "0"
                    End If
                End If
                ' This check runs even when no row was read, so an unmatched customer still gets
                ' the point-of-sale salesman if one is set.
                If CmbNameSalesman.SelectedValue = 0 Then
                    If Not SalesmanPosID = "0" Then
                        CmbNameSalesman.SelectedValue = SalesmanPosID
                    End If
                End If
                dr.Close()
                Mycon.Close()
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter with a non-blank number moves focus to BtnSave. Leaving the box this way raises
    ''' TxtInvoiceSalesNo_Leave, which runs the duplicate checks.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceSalesNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtInvoiceSalesNo.Text.Trim = "" Then
                    TxtInvoiceSalesNo.Focus()
                    Exit Sub
                Else
                    BtnSave.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtInvoiceSalesNo_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles TxtInvoiceSalesNo.Layout

    End Sub

    ''' <summary>
    ''' The checks run in sequence and stop at the first failure: the second runs only after the
    ''' first passes, and the return is loaded only after both pass. A blank number or a disabled
    ''' BtnSave skips everything.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceSalesNo.Leave
        Try

            If BtnSave.Enabled = True Then
                If Not TxtInvoiceSalesNo.Text = "" Then
                    If ReturnInvoice() = True Then
                        If ReturnInvoiceTransfer() = True Then
                            LoadDispayInvoicesReturn()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False when another invoice with FrmValue 31 in this branch and financial year
    ''' already references the entered number. It also returns False on any error, so a failed query
    ''' blocks loading.
    ''' </summary>
    Function ReturnInvoice() As Boolean
        Try
            ' The result defaults to True, so finding no row means the check passes.
            ReturnInvoice = True
            Using Mycon As New SqlClient.SqlConnection
            Dim dr As SqlClient.SqlDataReader
            Dim cmd As New SqlClient.SqlCommand

            Mycon.ConnectionString = SqlConstring
            cmd.Connection = Mycon
            Mycon.Open()

            ' InvoiceID<>@InvoiceNo excludes the invoice being edited. With sales number 120 and
            ' current invoice 45, a row for invoice 45 is ignored, while a row for invoice 52
            ' fails the check and shows 52.
            cmd.CommandText = "Select InvoiceID from AllInvoices where ReturnInvoiceID=@SalesNo And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=31 and InvoiceID<>@InvoiceNo"
            cmd.Parameters.AddWithValue("@SalesNo", TxtInvoiceSalesNo.Text)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@InvoiceNo", TxtInvoiceNo.Text)
            dr = cmd.ExecuteReader
            If dr.Read Then
                MessageBox.Show(Clsmain.GetMsg("ReturnBookingFoundN") & dr("InvoiceID").ToString, Clsmain.GetMsg("HeaderRepN"))
                ReturnInvoice = False
                ' On a match the entry is cleared and TbD is emptied, so nothing from the rejected
                ' number stays on the form.
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            dr.Close()
            Mycon.Close()
            End Using
        Catch ex As Exception
            ReturnInvoice = False
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as ReturnInvoice, but it matches the entered number against BookingID on
    ''' FrmValue 9 rows. A hit shows its own message with the blocking InvoiceID.
    ''' </summary>
    Function ReturnInvoiceTransfer() As Boolean
        Try
            ReturnInvoiceTransfer = True
            Using Mycon As New SqlClient.SqlConnection
            Dim dr As SqlClient.SqlDataReader
            Dim cmd As New SqlClient.SqlCommand

            Mycon.ConnectionString = SqlConstring
            cmd.Connection = Mycon
            Mycon.Open()

            ' The current invoice is excluded here too, so reopening a saved invoice does not
            ' block itself.
            cmd.CommandText = "Select InvoiceID from AllInvoices where BookingID=@SalesNo And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=9 and InvoiceID<>@InvoiceNo"
            cmd.Parameters.AddWithValue("@SalesNo", TxtInvoiceSalesNo.Text)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@InvoiceNo", TxtInvoiceNo.Text)
            dr = cmd.ExecuteReader
            If dr.Read Then
                MessageBox.Show(Clsmain.GetMsg("ReturnBookingSalesInvoice") & dr("InvoiceID").ToString, Clsmain.GetMsg("HeaderRepN"))
                ReturnInvoiceTransfer = False
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                ' A failure clears the same state as ReturnInvoice, so the user starts again from
                ' an empty sales-number box.
                TbD.Clear()
            End If
            dr.Close()
            Mycon.Close()
            End Using
        Catch ex As Exception
            ReturnInvoiceTransfer = False
        End Try
    End Function

End Class
