' Drives the lookups on the return-sales form. Leaving the item number or item name field resolves
' the other value from the Items table or from a search dialog, then refills the unit and
' warehouse lists and recomputes the per-item tax. Changing the customer, price type, invoice type
' or return type switches which fields can be edited and pulls customer defaults (salesman, price
' type, taxable flag) from ProviderCustomers. In return-against-invoice mode, leaving the invoice
' number loads that invoice's header, checks the return window through GETRETURNSALES, and then
' fills the line grid and totals. The handlers share form-level state such as ProTax, WareID and
' the POS default IDs, so the order in which they run decides which value wins.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.SqlTypes
Imports System.Data
Imports System.Data.DataSet


Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

#Region "Class Instance"
   
    ''' <summary>
    ''' Resolves a typed item number into its name in the current UI language. An empty result from
    ''' the name lookup means the number is not a plain item ID, so the handler tries the barcode
    ''' paths and then the search dialog. Any exception is caught and ignored, which leaves the
    ''' fields partly filled.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim Stuts As String = ""
                If currentLanguage = "ar-Sa" Then
                    Stuts = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Stuts = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If Stuts = "" Then
                    ' A unit-barcode hit loads the item through GetBarcodeUnitItems("0").
                    ' Otherwise GetBarcodeUnitItems("1") is tried as a second barcode form, and
                    ' the dialog opens only when both fail.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    ElseIf GetBarcodeUnitItems("1") = True Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        Dim Find As New BasicData.FrmSearchItemsAll
                        ' The dialog is seeded with the typed number and an empty name. A blank
                        ' ItemSearchNo after it closes means the user picked nothing, so focus
                        ' returns to the number field.
                        Find.GETITEMSNO("", CmbItemNo.Text)
                        Find.ShowDialog()
                        If Find.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = Find.ItemSearchNo
                            CmbItemName.Text = Find.ItemSearchName

                            CmbItemNo.Focus()
                            ' WareID is kept so that a later warehouse fill can preselect the
                            ' warehouse chosen in the dialog. It is cleared once it has been
                            ' consumed.
                            WareID = Find.WareSearchNo
                            ' ProTax acts as a multiplier. With "1" the item's tax rate passes
                            ' through unchanged (15 × 1 = 15), and with "0" the per-item tax
                            ' becomes zero for a non-taxable customer.
                            TxtTaxPerItem.Text = Val(Find.ItemTax) * Val(ProTax)
                            CmbUnitName.Focus()
                            CmbBatchNo.SelectedValue = Find.BacthSearchNo
                        End If
                    End If

                Else
                     
                    CmbItemName.Text = Stuts
                    ' On a direct match the tax rate comes from the item's AmountVan column,
                    ' scaled by ProTax in the same way as the dialog path.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        ' Units are filled per item and branch, so the unit list must be rebuilt
                        ' before CmbUnitName_SelectionChangeCommitted runs further down.
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName) 
                    End If
                    ' The warehouse list is loaded only when no salesman is chosen (value "0") or
                    ' when GetSalesmanHisGoods returns 0 for the chosen salesman. Any other result
                    ' locks the warehouse box and shows a message instead of a list.
                    If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If
                        ' A POS default warehouse takes precedence and locks the box. Only without
                        ' one does the WareID remembered from the search dialog get applied.
                        If WarehousePosID <> "0" Then
                            CmbWarehoseName.Enabled = False
                            CmbWarehoseName.SelectedValue = WarehousePosID
                        ElseIf WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    Else
                        CmbWarehoseName.Enabled = False
                        ' Switching to the Simple style lets the box show free message text, with
                        ' SelectedValue 0 standing for no warehouse.
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    ' Both commit handlers are replayed after the lists have been refilled, so
                    ' that fields depending on unit and warehouse are recalculated from the new
                    ' selection.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches the input keyboard to match the UI language so that item names can be typed in the
    ''' same script as the stored names.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Mirror of CmbItemNo_Leave that works in the other direction: it looks up ItemID by the name
    ''' column of the current language. It has no barcode step, so a name that does not match goes
    ''' straight to the search dialog, seeded with the name and an empty number.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim Stuts As String = ""
                If currentLanguage = "ar-Sa" Then
                    Stuts = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Stuts = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If Stuts = "" Then
                    Dim Find As New BasicData.FrmSearchItemsAll
                    Find.GETITEMSNO(CmbItemName.Text, "")
                    Find.ShowDialog()
                    If Find.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = Find.ItemSearchNo
                        CmbItemName.Text = Find.ItemSearchName

                        CmbItemNo.Focus()
                        WareID = Find.WareSearchNo
                        TxtTaxPerItem.Text = Val(Find.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = Find.BacthSearchNo
                    End If
                Else
                    
                    ' The number field is written before the tax, unit and warehouse queries
                    ' because all of them filter on CmbItemNo.Text.
                    CmbItemNo.Text = Stuts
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
                        ElseIf WareID <> "" Then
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


    ''' <summary>
    ''' While the form is editable (BtnSave enabled), price type index 3 forces invoice type index
    ''' 1. PriceType() runs on every change, including while the form is read-only.
    ''' </summary>
    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            If CmbPrice.SelectedIndex = 3 Then
                CmbTypeInvoice.SelectedIndex = 1
            End If
        End If
        PriceType()
    End Sub

    ''' <summary>
    ''' The customer handler runs first, and then the fund and pay-type controls are set according
    ''' to the invoice type, but only while BtnSave is enabled.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        CmbNameCustomers_SelectedIndexChanged(sender, e)
      
        If BtnSave.Enabled = True Then
            If CmbTypeInvoice.SelectedIndex = 0 Then

                ' With a POS cashier default, the fund is locked to CashierPosID. It is
                ' overwritten only when X is False or no fund text is present, so an existing
                ' choice can survive.
                If CashierPosID <> "0" Then
                    If X = False Or CmbFund.Text = "" Then
                        CmbFund.SelectedValue = CashierPosID
                    End If

                    CmbFund.Enabled = False
                Else
                    CmbFund.Enabled = True

                End If
                CmbTypePay.Enabled = True

            Else

                ' For any invoice type other than index 0, fund and pay type are disabled and pay
                ' type is reset to index 0.
                CmbFund.Enabled = False
                CmbTypePay.Enabled = False
                CmbTypePay.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-evaluates warehouse access when the salesman changes. A salesman with GetSalesmanHisGoods
    ''' equal to 0 restores the selectable list, still locked to the POS default warehouse if one
    ''' exists. Any other result shows the message text with no warehouse. Value "0" leaves the box
    ''' unchanged.
    ''' </summary>
    Private Sub CmbNameSalesman_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.Leave
        Try
            If CmbNameSalesman.SelectedValue <> "0" Then
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then

                    CmbWarehoseName.Enabled = True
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
    ''' For invoice type index 1, typed text that matches no list entry (SelectedValue Nothing) is
    ''' rejected and the field is cleared. Any unmatched customer resets the balance and makes
    ''' ProTax "1". An empty field also resets the price type to index 0.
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
                LblCustomerBalance.Text = 0

                ProTax = "1"
            Else
                GetDisCustomer()
            End If
        Else
            ProTax = "1"
            CmbPrice.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Pulls defaults for the selected customer in the current branch, and only while the form is
    ''' editable. The matching row sets salesman, price type index and ProTax ("1" when Taxable is
    ''' true, otherwise "0"). With no row these values stay as they were.
    ''' </summary>
    Private Sub GetDisCustomer()
        Try
            If BtnSave.Enabled = True Then


                Dim Tnot As String = ""

                Using ConnectionServer As New SqlConnection
                ConnectionServer.ConnectionString = SqlConstring

                If ConnectionServer.State = ConnectionState.Closed Then
                    ConnectionServer.Open()
                End If
                Dim Sql As New SqlCommand
                Sql.Connection = ConnectionServer
                Dim X As Int16 = 0
                Sql.CommandText = ("Select DiscountPriceType,DiscountPriceValue,SalemanID,Taxable from ProviderCustomers where BranchID=@BranchID and FrmValueCust=0 and ProviderCustomerID=@ProviderCustomerID")
                Sql.Parameters.AddWithValue("@BranchID", BranchID)
                Sql.Parameters.AddWithValue("@ProviderCustomerID", CmbNameCustomers.SelectedValue)
                Dim Tables As SqlDataReader = Sql.ExecuteReader
                If Tables.Read Then
                    CmbNameSalesman.SelectedValue = CInt(Val(Tables("SalemanID").ToString))
                    ' Setting SelectedIndex raises CmbPrice_SelectedIndexChanged, so a stored
                    ' price type of 3 also switches the invoice type to index 1.
                    CmbPrice.SelectedIndex = Tables("DiscountPriceType").ToString
                    If Tables("Taxable").ToString = True Then
                        ProTax = "1"
                    Else
                        ProTax = "0"
                    End If
                End If
                ' If the customer has no salesman, or no row was read and none was set, the POS
                ' default salesman is used when one is configured.
                If CmbNameSalesman.SelectedValue = 0 Then
                    If SalesmanPosID <> "0" Then
                        CmbNameSalesman.SelectedValue = SalesmanPosID
                    End If
                End If
                Sql.Dispose()

                Tables.Close()
                ConnectionServer.Close()
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus from the return type to the invoice number field. Errors during the focus
    ''' change are ignored.
    ''' </summary>
    Private Sub CmbTypeReturn_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeReturn.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Is = Keys.Return
                TxtInvoiceSalesNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Index 1 is a free return: customer, price type and price are editable, and the invoice
    ''' number is cleared and locked. Any other index requires an invoice number and locks the
    ''' customer, price type and price, since they will be copied from that invoice.
    ''' </summary>
    Private Sub CmbTypeReturn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeReturn.SelectedIndexChanged

        If BtnSave.Enabled = True Then
            If CmbTypeReturn.SelectedIndex = 1 Then
                CmbNameCustomers.Enabled = True
                CmbPrice.Enabled = True
                TxtPrice.ReadOnly = False
                TxtInvoiceSalesNo.ReadOnly = True
                TxtInvoiceSalesNo.Text = ""
            Else
                CmbNameCustomers.Enabled = False
                CmbPrice.Enabled = False
                TxtPrice.ReadOnly = True
                TxtInvoiceSalesNo.ReadOnly = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' On Enter in invoice mode (index 0), an empty number keeps focus here. Otherwise focus moves
    ''' to the first enabled field among salesman, salesman number and cost center, falling back to
    ''' the item number.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceSalesNo.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Is = Keys.Return
                If CmbTypeReturn.SelectedIndex = 0 Then
                    If TxtInvoiceSalesNo.Text.Trim = "" Then
                        TxtInvoiceSalesNo.Focus()
                        Return
                    End If
                End If
                If CmbNameSalesman.Enabled = True Then
                    CmbNameSalesman.Focus()
                ElseIf TxtSalesmanNo.Enabled = True Then
                    TxtSalesmanNo.Focus()
                ElseIf CmbCostCenter.Enabled = True Then
                    CmbCostCenter.Focus()
                Else
                    CmbItemNo.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtInvoiceSalesNo_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles TxtInvoiceSalesNo.Layout

    End Sub
    ''' <summary>
    ''' The referenced invoice is loaded only when the form is editable, a number was typed and the
    ''' return type is index 0.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceSalesNo.Leave
        Try

            If BtnSave.Enabled = True Then
                If TxtInvoiceSalesNo.Text <> "" Then
                    If CmbTypeReturn.SelectedIndex = 0 Then
                        LoadDispayInvoicesReturn()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "FUNCTION"
    ''' <summary>
    ''' Returns "YES" while today is strictly before the invoice date plus the allowed day count,
    ''' and "NO" from that day onward. With a 7-day setting, an invoice dated day D can be returned
    ''' through D+6; on D+7 Compare gives 0, so the result is "NO".
    ''' </summary>
    Function GETRETURNSALES(ByVal DATEINVOICE As String)
        Try

            ' "YES" is preset, so a missing settings row, or a row whose flag is not 'True',
            ' allows the return. Any exception, such as an unparsable date, yields "NO".
            GETRETURNSALES = "YES"
            Using ConnectionServer As New SqlConnection
            ConnectionServer.ConnectionString = SqlConstring

            If ConnectionServer.State = ConnectionState.Closed Then
                ConnectionServer.Open()
            End If
            Dim Sql As New SqlCommand
            Sql.Connection = ConnectionServer
            ' The day count comes from afterDays or WarningDaysCh depending on the pay type
            ' currently selected on the form, not on the stored invoice.
            If CmbTypePay.SelectedIndex = 0 Then
                Sql.CommandText = ("SELECT afterDays as Da FROM SettingSystem where InvoiceReturn='True'")
            Else
                Sql.CommandText = ("SELECT WarningDaysCh as Da FROM SettingSystem where InvoiceReturnCh='True'")
            End If

            Dim Tables As SqlDataReader = Sql.ExecuteReader
            If Tables.Read Then
                ' DATEINVOICE is passed as text and converted by DateAdd, so it must parse under
                ' the current culture. Val turns an empty day count into 0, which makes any date
                ' up to today fail.
                If DateTime.Compare(DateTime.Today, DateAdd("d", Val(Tables("Da").ToString), DATEINVOICE)) < 0 Then
                    GETRETURNSALES = "YES"
                Else
                    GETRETURNSALES = "NO"
                End If
            End If
            Sql.Dispose()

            Tables.Close()
            ConnectionServer.Close()
            End Using
        Catch ex As Exception
            GETRETURNSALES = "NO"
        End Try
    End Function
    ''' <summary>
    ''' Loads the invoice with the typed number in the current financial period and branch,
    ''' restricted to FrmValue 9. If the return window is still open, its header is copied into the
    ''' form and its lines are loaded into the grid. Otherwise the user is told, the number is
    ''' cleared and TbD is emptied.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Try
            Using ConnectionServer As New SqlConnection
            ConnectionServer.ConnectionString = SqlConstring

            Dim Sql As New SqlCommand
            Sql.Connection = ConnectionServer
            If ConnectionServer.State = ConnectionState.Closed Then
                ConnectionServer.Open()
            End If
            Sql.CommandText = ("Select * from AllInvoices where InvoiceID=@InvoiceID And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=9")
            Sql.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text)
            Sql.Parameters.AddWithValue("@FinancialID", FinancialID)
            Sql.Parameters.AddWithValue("@BranchID", BranchID)
            Dim Tables As SqlDataReader = Sql.ExecuteReader
            If Tables.Read Then
                If GETRETURNSALES(Tables("DateGr").ToString) = "YES" Then
                    ' Pay type is set before price type. A stored price type of 3 then triggers
                    ' CmbPrice_SelectedIndexChanged and moves the invoice type to index 1.
                    CmbTypeInvoice.SelectedIndex = Tables("PayType").ToString
                    CmbPrice.SelectedIndex = Tables("PriceID").ToString
                    CmbNameCustomers.SelectedValue = CInt(Val(Tables("PrCuID").ToString))
                    ' Fund and cost center are copied from the invoice only when no POS default
                    ' exists ("0"), so terminal defaults are not overridden.
                    If CashierPosID = "0" Then
                        CmbFund.SelectedValue = CInt(Val(Tables("CashierID").ToString))
                    End If
                    If CostCenterPosID = "0" Then
                        CmbCostCenter.SelectedValue = CInt(Val(Tables("CostCenterID").ToString))
                    End If
                    ' A non-zero customer ID is a registered customer: the name is re-read in the
                    ' UI language and the tax flag comes from GetCount7. Zero means a walk-in
                    ' customer, shown by the name stored on the invoice and treated as taxable.
                    If Tables("PrCuID").ToString <> 0 Then
                        If currentLanguage = "ar-Sa" Then
                            CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", Tables("PrCuID").ToString)
                        ElseIf currentLanguage = "en-Us" Then
                            CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", Tables("PrCuID").ToString)
                        End If
                        ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                    Else
                        ProTax = "1"
                        CmbNameCustomers.SelectedValue = 0
                        CmbNameCustomers.Text = Tables("CustomerName").ToString
                    End If
                    ' The customer branch list must be filled before
                    ' CmbBranchCustomer.SelectedValue is set from QutationID, or the value has no
                    ' list entry to match.
                    FillCustomerBranch(Tables("PrCuID").ToString)
                    CmbBranchCustomer.SelectedValue = CInt(Val(Tables("QutationID").ToString))
                    CmbCarName.SelectedValue = CInt(Val(Tables("CarID").ToString))
                    CmbNameSalesman.SelectedValue = CInt(Val(Tables("SalesManCode").ToString))
                    DTSalesman.Text = Tables("ProvInvDate").ToString()
                    TxtTaxNo.Text = Tables("PCTaxNo").ToString
                    TxtSalesmanNo.Text = Tables("ProvInvNo").ToString

                    ' Lines are loaded by InvoiceCode rather than by the number the user typed.
                    FillGridAdjuReturn(Tables("InvoiceCode").ToString)
                Else
                    MessageBox.Show(Clsmain.GetMsg("PeriodReturnN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtInvoiceSalesNo.Text = ""
                    TxtInvoiceSalesNo.Focus()
                    TbD.Clear()
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("ReturnInveNotFN") & TxtInvoiceSalesNo.Text, Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            Sql.Dispose()
            Tables.Close()
            ConnectionServer.Close()
            End Using
            ' Totals and dependent data are recalculated after the connection is released, on both
            ' the found and not-found paths, but not when an exception was caught.
            SUMTotal()
            FillData()
        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
