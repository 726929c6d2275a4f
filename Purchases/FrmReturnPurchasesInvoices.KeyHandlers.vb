' Loads a stored invoice, chosen by the number typed in TxtInvoiceSalesNo, so that its items can
' be returned, and fills the header controls from it. It then fills the shared table TbD, shown in
' DGVINVOICE, with each item's quantity still open for return. The open quantity is the invoice's
' quantity minus what other return invoices with FrmValue 13 already took back. For the item being
' entered, the code works out tax and net amounts from quantity, price, discount text and tax
' percent. ProTax is set when the provider is loaded or left, and it scales the item tax percent
' picked from the search dialogs. The remaining key handlers move focus on Enter, and on Ctrl they
' toggle optional fields or open search forms.
Imports System.Data.SqlClient
Partial Public Class FrmReturnPurchasesInvoices
    Inherits Form

    ''' <summary>
    ''' Runs one parameterized lookup in AllInvoices for the typed invoice number within the current
    ''' FinancialID and BranchID, limited to rows with FrmValue 12. A match fills the header and
    ''' then calls FillGridAdjuReturn. With no match the user is told, the number and grid are
    ''' cleared, and SUMTotal and FillData still run so the totals show the empty state.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Dim Com6 As SqlCommand, Con As SqlConnection = Nothing, DR6 As SqlDataReader = Nothing
        Try
            Con = New SqlConnection
            Con.ConnectionString = SqlConstring
            Com6 = New SqlCommand
            Com6.Connection = Con
            Con.Open()
            Com6.CommandText = "Select * from AllInvoices where InvoiceID=@InvoiceID And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=12"
            Com6.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text)
            Com6.Parameters.AddWithValue("@FinancialID", FinancialID)
            Com6.Parameters.AddWithValue("@BranchID", BranchID)
            DR6 = Com6.ExecuteReader
            If DR6.Read Then
                ' PayType is stored as the combo index itself, so the string is converted straight
                ' into SelectedIndex.
                CmbTypeInvoice.SelectedIndex = (DR6.Item("PayType").ToString)

                ' The invoice's fund and cost center are copied only when the POS setting for them
                ' is "0"; otherwise the combos keep their current selection.
                If CashierPosID = "0" Then CmbFund.SelectedValue = CInt(Val(DR6.Item("CashierID").ToString))
                If CostCenterPosID = "0" Then CmbCostCenter.SelectedValue = CInt(Val(DR6.Item("CostCenterID").ToString))

                CmbNameProvider.SelectedValue = CInt(Val(DR6.Item("PrCuID").ToString))
                ' A nonzero PrCuID means a registered provider, whose name is read from the column
                ' for the current language. A zero means a walk-in name kept in CustomerName;
                ' ProTax is then "1" so item tax percents pass through unchanged.
                If DR6.Item("PrCuID").ToString <> 0 Then

                    If currentLanguage = "ar-Sa" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", DR6.Item("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", DR6.Item("PrCuID").ToString)
                    End If
                    ' The Taxable lookup result becomes ProTax, which later multiplies the item
                    ' tax percent when an item is chosen from a search form.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameProvider.SelectedValue))
                Else
                    CmbNameProvider.SelectedValue = 0
                    CmbNameProvider.Text = DR6.Item("CustomerName").ToString
                    ProTax = "1"
                End If
                TxtTaxNo.Text = DR6.Item("PCTaxNo").ToString
                ' The grid is filled by the invoice's InvoiceCode, not by the typed number; the
                ' typed number is still used inside FillGridAdjuReturn to find earlier returns.
                Call FillGridAdjuReturn(DR6.Item("InvoiceCode").ToString)


            Else
                MessageBox.Show(Clsmain.GetMsg("ReturnInveNotFN") & TxtInvoiceSalesNo.Text, Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            SUMTotal()
            FillData()
            ' The reader is closed before the connection here, and the Finally block closes both
            ' again, so an exception after Open still releases them.
            DR6.Close()

            Con.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            If DR6 IsNot Nothing Then DR6.Close()
            If Con IsNot Nothing Then Con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Asks whether to return the whole invoice. On Yes, TbD is loaded with one row per item, unit,
    ''' warehouse and batch, holding the quantity still open, and the line amounts are computed. On
    ''' No, TbD gets the same column layout from a query on InvoiceCode '0', so the grid keeps its
    ''' columns.
    ''' </summary>
    Private Sub FillGridAdjuReturn(ByVal ID As String)
        Dim ItemNAMEG As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemNAMEG = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemNAMEG = "ItemNameEng"
        End If
        ' Button2 is the default, so pressing Enter on this prompt picks No and skips loading the
        ' invoice lines.
        Dim TT As String = MessageBox.Show(Clsmain.GetMsg("ReturnAllItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If TT = vbYes Then

            Dim Retunqty As String
            Dim ReturnBounsQty As String
            ' This correlated subquery adds up what was already returned for the same item, unit,
            ' warehouse and batch. It only counts return invoices (FrmValue 13) that point at this
            ' invoice number. It skips the return whose code is in TxtID, so reopening a saved
            ' return does not subtract its own lines. isnull turns "no earlier returns" into 0.
            Retunqty = "isnull((select  sum(Quantity) from  ViewAllInvoice_InvoiceDetails As Av where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID " & _
                              " and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID" & _
                              " and ReturnInvoiceID=@ReturnInvoiceID and FrmValue=13 and InvoiceCode<>@ReturnCode),0)"
            ReturnBounsQty = "isnull((select sum(QuantityBouns) from  ViewAllInvoice_InvoiceDetails As AV where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID " & _
                              " and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID" & _
                              " and ReturnInvoiceID=@ReturnInvoiceID and FrmValue=13 and InvoiceCode<>@ReturnCode),0)"
            ' Rows are grouped so that repeated lines of one item and batch merge into one row.
            ' Price is the summed total divided by the summed quantity, and PerDis is discount as
            ' a percent of total; NULLIF keeps a zero sum from dividing and yields 0. Example:
            ' lines (qty 2, total 20) and (qty 3, total 33, discount 5.3) give Price 53/5 = 10.6
            ' and PerDis 10. The amount columns start at 0 and are filled by the loop below. The
            ' name shows " # batch" when a batch exists.
            Ad = New SqlClient.SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & ItemNAMEG & " else " & ItemNAMEG & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Sum(Quantity)-" & Retunqty & " as Quantity," & _
                                              " sum(QuantityBouns)-" & ReturnBounsQty & " as QuantityBouns, min(QuantityFull) as QuantityFull,Round(ISNULL(Sum(TotalDetails)/NULLIF(Sum(Quantity),0),0),3) as Price," & _
                                              "0 as TotalDetails,Round(ISNULL((Sum(DiscountDetails)*100)/NULLIF(Sum(TotalDetails),0),0),5) as PerDis,0 as DiscountDetails,0 as TaxDetails, 0 as NetDetails, min(CostPrice) as CostPrice,min(OtherPrice) as OtherPrice,0 as OfferItem,0 as ProductItem,''" & _
                                              " as SerialNo,''" & _
                                              " as NotesItem,Min(TaxPerItem) as TaxPerItem,Min(StatsTax) as StatsTax" & _
                                              " from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode GROUP BY InvoiceCode, ItemID, UnitID ,WarehouseID,BatchNo," _
                                            & ItemNAMEG & " Order By Min(ID)", SqlConstring)
            ' @BranchID, @ReturnInvoiceID and @ReturnCode are only used by the two subqueries;
            ' @InvoiceCode picks the source lines.
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", ID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@ReturnInvoiceID", TxtInvoiceSalesNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ReturnCode", TxtID.Text)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            For I As Integer = 0 To TbD.Rows.Count - 1
                ' Only rows with open quantity get amounts. Example: Quantity 4, Price 10.6,
                ' PerDis 10, TaxPerItem 15 give total 42.4, discount 4.24, tax (42.4-4.24)*0.15 =
                ' 5.724 and net 43.884. Each step is rounded to 3 places.
                If TbD.Rows(I).Item("Quantity") > 0 Then
                    TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                    TbD.Rows(I)("DiscountDetails") = Math.Round(Val(TbD.Rows(I)("PerDis")) * (Val(TbD.Rows(I)("TotalDetails")) * 0.01), 3)
                    TbD.Rows(I)("TaxDetails") = Math.Round((Val(TbD.Rows(I)("TotalDetails")) - Val(TbD.Rows(I)("DiscountDetails"))) * Val(TbD.Rows(I)("TaxPerItem")) * Val(0.01), 3)
                    TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")) - Val(TbD.Rows(I)("DiscountDetails")) + Val(TbD.Rows(I)("TaxDetails")), 3)
                Else
                    ' Fully returned rows are only marked deleted, so indexes do not shift during
                    ' the loop. AcceptChanges below removes them, and only after that does
                    ' Rows.Count reflect the rows still returnable.
                    TbD.Rows(I).BeginEdit()
                    TbD.Rows(I).Delete()
                End If
            Next
            TbD.AcceptChanges()
            DGVINVOICE.DataSource = TbD
            ' An empty table here means every item of the invoice has already been returned, so
            ' the invoice number is cleared for a new entry.
            If TbD.Rows.Count = 0 Then
                MessageBox.Show(Clsmain.GetMsg("ReturnAllItemsDone"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
        Else
            Ad = New SqlClient.SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & ItemNAMEG & " else " & ItemNAMEG & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode ='" & 0 & "' Order By ID", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = TbD
        End If
    End Sub
    ''' <summary>
    ''' With credit type (index 1), the provider must be one from the list; free text is rejected
    ''' and the field is cleared. With any other type a typed name is accepted. In both cases no
    ''' list match gives a zero balance and ProTax "1", which leaves item tax percents unscaled.
    ''' </summary>
    Private Sub CmbNameProvider_Leave(sender As System.Object, e As System.EventArgs) Handles CmbNameProvider.Leave
        If CmbNameProvider.Text.Trim <> "" Then
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameProvider.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameProvider.Text = ""
                    CmbNameProvider.Focus()
                End If
            End If
            If CmbNameProvider.SelectedValue Is Nothing Then
                LblProviderBalance.Text = 0
                ProTax = "1"
            Else
                ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameProvider.SelectedValue))
            End If
        Else
            ProTax = "1"
        End If
    End Sub
    ''' <summary>
    ''' Reads TxtDiscountItems either as a percent of Total, when it contains "%", or as a fixed
    ''' amount. Example with Total 200: "10%" gives 20, "%10" also gives 20, and "15" gives 15. In
    ''' "%10" the text before the sign is empty, which compares below "0", so the part after the
    ''' sign is used.
    ''' </summary>
    Private Function DiscountItemAmount(ByVal Total As Double) As Double
        Dim words As String() = TxtDiscountItems.Text.Split(New Char() {"%"c})
        If words.Length - 1 > 0 Then
            If words(0) >= "0" Then Return Val(words(0)) * Total * 0.01
            Return Val(words(1)) * Total * 0.01
        End If
        Return Val(TxtDiscountItems.Text)
    End Function
    ''' <summary>
    ''' Recomputes tax and net for the item being entered whenever one of its inputs changes.
    ''' TotalNetPer is then called, and any error is silently ignored so partial typing never
    ''' raises.
    ''' </summary>
    Private Sub TxtQty_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged, TxtTaxItem.TextChanged, TxtTaxPerItem.TextChanged, TxtBounsQty.TextChanged
        Try
            ' A tax percent above 100 is reset to 0 before any amount is computed.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If
            ' When BounsTax is "False", the tax base is price times paid quantity, less the
            ' discount, rounded to 3 places. Otherwise bonus quantity is added to the base, but
            ' the discount is still taken on paid quantity only, rounded to 2 places. Example:
            ' price 10, qty 5, bonus 1, discount "10%", tax 15 gives 6.75 in the first case and
            ' (60-5)*0.15 = 8.25 in the second.
            If BounsTax = "False" Then
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - DiscountItemAmount(Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 3)

            Else
                TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * (Val(TxtQty.Text) + Val(TxtBounsQty.Text))) - DiscountItemAmount(Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text) * 0.01, 2)
            End If

            ' Net is price times quantity, less the discount parsed the same way as
            ' DiscountItemAmount, plus the tax just computed. Bonus quantity is never charged
            ' here. From the example above with BounsTax "False": 50 - 5 + 6.75 = 51.75.
            Dim words As String() = TxtDiscountItems.Text.Split(New Char() {"%"c})
            If words.Length - 1 > 0 Then
                If words(0) >= "0" Then
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(words(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else

                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(words(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)


                End If
            Else


                TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(TxtDiscountItems.Text)) + Val(TxtTaxItem.Text), 3)

            End If

            TotalNetPer()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When the date picker is disabled, Enter skips it and goes straight to the invoice type.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbTypeInvoice.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' On Enter, a batch list with exactly one entry is hidden and focus moves to quantity;
    ''' otherwise the batch choice is shown. Ctrl toggles the batch controls by hand.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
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
            Case Keys.ControlKey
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
    Private Sub CmbBatchNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Refills the batch list for the current item number in the newly chosen warehouse, so the
    ''' one-entry check above sees current data.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub
    Private Sub BtnAddItem_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub
    Private Sub BtnNew_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves focus from the invoice date to the return type.
    ''' </summary>
    Private Sub DTInvoice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbTypeReturn.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter skips the cost center when it is disabled. Ctrl reloads the fund list in the current
    ''' language and then restores the selection that was held before the reload.
    ''' </summary>
    Private Sub CmbFund_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbCostCenter.Enabled = False Then
                    CmbTypeReturn.Focus()
                Else
                    CmbCostCenter.Focus()
                End If
            Case Keys.ControlKey
                Dim _CurrencyNumID As Integer
                _CurrencyNumID = CmbFund.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                End If
                CmbFund.SelectedValue = _CurrencyNumID
        End Select
    End Sub
    ''' <summary>
    ''' Enter goes to the fund only when the invoice type is index 0 and the fund is enabled.
    ''' Otherwise it goes to the cost center, or to the return type if the cost center is disabled.
    ''' Ctrl opens the provider search filtered by invoice type; an empty result leaves the combo
    ''' unchanged.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameProvider.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If CmbFund.Enabled = False Then
                        If CmbCostCenter.Enabled = False Then
                            CmbTypeReturn.Focus()
                        Else
                            CmbCostCenter.Focus()
                        End If
                    Else
                        CmbFund.Focus()
                    End If
                Else
                    If CmbCostCenter.Enabled = False Then
                        CmbTypeReturn.Focus()
                    Else
                        CmbCostCenter.Focus()
                    End If
                End If
            Case Keys.ControlKey
                Dim Proname As New FrmSearchProviderAll
                Proname.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                Proname.ShowDialog()
                If Proname.CustSearchNo.Trim = "" Then
                    CmbNameProvider.Focus()
                Else
                    CmbNameProvider.SelectedValue = CInt(Val(Proname.CustSearchNo))
                    CmbNameProvider.Text = Proname.CustSearchName
                End If
        End Select
    End Sub
    Private Sub CmbTypeInvoice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameProvider.Focus()
        End Select
    End Sub
    Private Sub TxtDiscountItems_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub
    Private Sub TxtPrice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountItems.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the item search by name. The chosen item fills number, name and WareID. Its tax
    ''' is multiplied by ProTax, so a ProTax of 0 leaves a zero tax percent and 1 keeps the item's
    ''' own rate. The batch is set after focus moves to the unit.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case Keys.ControlKey
                If CmbItemName.Text.Trim <> "" Then
                    Dim _Item As New BasicData.FrmSearchItemsAll
                    _Item.GETITEMSNO(CmbItemName.Text, "")
                    _Item.ShowDialog()
                    If _Item.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = _Item.ItemSearchNo
                        CmbItemName.Text = _Item.ItemSearchName
                        WareID = _Item.WareSearchNo
                        TxtTaxPerItem.Text = Val(_Item.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = _Item.BacthSearchNo
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter passes through the tax percent field only when it is shown and enabled. After that it
    ''' goes to the net field if editable, otherwise to the add button. Ctrl toggles the tax percent
    ''' field, but only while saving is enabled.
    ''' </summary>
    Private Sub TxtTax_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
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
            Case Keys.ControlKey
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
    ''' Enter skips a read-only net field and goes to the add button instead.
    ''' </summary>
    Private Sub TxtTaxPerItem_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxPerItem.KeyUp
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
    Private Sub TxtBounsQty_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtBounsQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPrice.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter will not move on while quantity is zero or negative. Ctrl shows or hides the bonus
    ''' quantity field and focuses it when shown.
    ''' </summary>
    Private Sub TxtQty_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
            Case Keys.ControlKey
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
    ''' <summary>
    ''' Enter moves to the unit for a unit barcode and for any non-empty text; it stays only when
    ''' the field is empty. Ctrl searches items by number and fills the same fields as the search by
    ''' name.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                ElseIf CmbItemNo.Text.Trim = "" Then
                    CmbItemNo.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim <> "" Then
                    Dim _Item As New BasicData.FrmSearchItemsAll
                    _Item.GETITEMSNO("", CmbItemNo.Text)
                    _Item.ShowDialog()
                    If _Item.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = _Item.ItemSearchNo
                        CmbItemName.Text = _Item.ItemSearchName
                        WareID = _Item.WareSearchNo
                        TxtTaxPerItem.Text = Val(_Item.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = _Item.BacthSearchNo
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter skips the warehouse when it is disabled and goes straight to quantity.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Enter on the invoice discount amount moves focus to the save button.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
End Class
