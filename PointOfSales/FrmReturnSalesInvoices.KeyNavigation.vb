' Drives the entry screen for a sales-return invoice: it loads the lines of a chosen sales invoice
' that can still be returned, recomputes line tax and net as the item entry fields change, spreads
' a header discount over the grid rows, and moves focus from field to field on Enter, with F10
' opening search dialogs or toggling optional fields. Grid data lives in the shared table TbD,
' filled through the shared adapter Ad and bound to DGVINVOICE. BranchID and FinancialID scope
' both the lookups and the returned-quantity sums. After amounts change, TotalNetPer or SUMTotal
' is called to refresh the invoice totals.
Imports BasicData.ClsMain
Imports Accounting.ClsMain
Imports ClassData.clsMain


Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ID is the code of the sales invoice being returned against. If the user answers Yes, the
    ''' grid gets that invoice's lines minus what earlier returns already took. If the user answers
    ''' No, the grid is reloaded filtered on invoice code 0 instead of ID, so no lines of the chosen
    ''' invoice are copied in.
    ''' </summary>
    Private Sub FillGridAdjuReturn(ByVal ID As String)
        Dim billItem As String = ""
        ' The item-name column chosen here also goes into the GROUP BY, so lines are grouped by
        ' their display name as well as by their keys.
        If currentLanguage = "ar-Sa" Then
            billItem = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            billItem = "ItemNameEng"
        End If
        ' The default button is No (Button2), so pressing Enter on the prompt skips the automatic
        ' fill.
        Dim ch As String = MessageBox.Show(Clsmain.GetMsg("ReturnAllItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If ch = vbYes Then

            ' Quantity already returned against this sales invoice by other return invoices
            ' (FrmValue 10, same branch and year), for the same item, unit, warehouse, batch and product
            ' line. InvoiceCode<>@CurrentInvoiceID leaves out the current return, so reopening a
            ' saved return does not subtract its own lines twice.
            Dim ReturnBeforeStr1 As String = "isnull((select  sum(Quantity) from  ViewAllInvoice_InvoiceDetails As Av where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID  and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem  and BranchID=@BranchID and ReturnInvoiceID=@ReturnInvoiceID and FinancialID=@FinancialID and FrmValue=10 and InvoiceCode<>@CurrentInvoiceID),0)"

            ' Same filters as the quantity sum above, applied to bonus quantity, so bonus units
            ' already returned are also taken off.
            Dim ReturnBeforeStr2 As String = "isnull((select sum(QuantityBouns) from  ViewAllInvoice_InvoiceDetails As AV where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID  and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem  and BranchID=@BranchID and ReturnInvoiceID=@ReturnInvoiceID and FinancialID=@FinancialID and FrmValue=10 and InvoiceCode<>@CurrentInvoiceID),0)"


            ' Lines are grouped per item, unit, warehouse, batch and product line. Quantity is
            ' sold minus already returned. Price is the average unit price,
            ' Sum(TotalDetails)/Sum(Quantity) to 3 decimals, and PerDis is the discount as a
            ' percent of the total to 5 decimals; NULLIF makes a zero divisor give 0. For example,
            ' 10 sold for 250 with discount 25, and 4 already returned, gives Quantity 6, Price
            ' 25, PerDis 10. The money columns start at 0 and are filled in the loop below.
            Ad = New SqlClient.SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & billItem & " else " & billItem & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Sum(Quantity)-" & ReturnBeforeStr1 & " as Quantity, sum(QuantityBouns)-" & ReturnBeforeStr2 & " as QuantityBouns, min(QuantityFull) as QuantityFull, Round(ISNULL(Sum(TotalDetails)/NULLIF(Sum(Quantity),0),0),3) as Price,0 as TotalDetails,Round(ISNULL((Sum(DiscountDetails)*100)/NULLIF(Sum(TotalDetails),0),0),5) as PerDis,0 as DiscountDetails,0 as TaxDetails, 0 as NetDetails,0 as EmployeeID, min(CostPrice) as CostPrice,min(OtherPrice) as OtherPrice,0 as OfferItem,ProductItem,Min(SpeciaQty) as QuantityS,'' as ItemSpID,'' as SerialNo,'' as NotesItem,Min(TaxPerItem) as TaxPerItem,Min(StatsTax) as StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode GROUP BY InvoiceCode, ItemID, UnitID ,WarehouseID,BatchNo,ProductItem," & billItem & " Order By Min(ID)", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ' The sales invoice number typed by the user ties earlier returns to this sales
            ' invoice, while TxtID identifies the return being edited.
            Ad.SelectCommand.Parameters.AddWithValue("@ReturnInvoiceID", TxtInvoiceSalesNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CurrentInvoiceID", TxtID.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' A Nothing ID is replaced by an empty string so the parameter always carries a value.
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", If(ID, ""))
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Fill adds to whatever TbD already holds, so the table is cleared first to avoid
            ' mixing lines from a previous invoice.
            TbD.Clear()
            Ad.Fill(TbD)
            For i As Integer = 0 To TbD.Rows.Count - 1
                ' Only lines with quantity left to return are priced. For example, 6 at 25 with
                ' PerDis 10 and TaxPerItem 15 gives Total 150, Discount 15, Tax (150-15)*15% =
                ' 20.25 and Net 155.25.
                If TbD.Rows(i).Item("Quantity") > 0 Then
                    TbD.Rows(i).Item("TotalDetails") = Math.Round(Val(TbD.Rows(i).Item("Quantity")) * Val(TbD.Rows(i).Item("Price")), 3)
                    TbD.Rows(i).Item("DiscountDetails") = Math.Round(Val(TbD.Rows(i).Item("PerDis")) * (Val(TbD.Rows(i).Item("TotalDetails")) * 0.01), 3)
                    TbD.Rows(i).Item("TaxDetails") = Math.Round(((Val(TbD.Rows(i).Item("TotalDetails"))) - (Val(TbD.Rows(i).Item("DiscountDetails")))) * (Val(TbD.Rows(i).Item("TaxPerItem"))) * Val((0.01)), 3)
                    TbD.Rows(i).Item("NetDetails") = Math.Round((Val(TbD.Rows(i).Item("TotalDetails"))) - (Val(TbD.Rows(i).Item("DiscountDetails"))) + (Val(TbD.Rows(i).Item("TaxDetails"))), 3)
                Else
                    TbD.Rows(i).BeginEdit()
                    ' Filled rows are Unchanged, so Delete only marks them Deleted and the row
                    ' count and indexes stay stable during the loop.
                    TbD.Rows(i).Delete()
                End If
            Next
            ' AcceptChanges physically removes the rows marked Deleted and commits the recomputed
            ' amounts, so the grid shows only returnable lines.
            TbD.AcceptChanges()
            DGVINVOICE.DataSource = TbD
            ' No rows left means every line was already returned; the invoice number is cleared
            ' and refocused so another one can be entered.
            If TbD.Rows.Count = 0 Then
                MessageBox.Show(Clsmain.GetMsg("ReturnAllItemsDone"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
        Else
            Ad = New SqlClient.SqlDataAdapter("Select [ID], [InvoiceCode], [ItemID],Case When  BatchNo ='' then " & billItem & " else " & billItem & " +' # '+ BatchNo end  as CmbItemNameD, [UnitID], [WarehouseID],[BatchNo], [Quantity], [QuantityBouns], [QuantityFull], [Price], [TotalDetails], [DiscountDetails],[TaxDetails], [NetDetails], [CostPrice],[OtherPrice],[OfferItem],[ProductItem],[SerialNo],[NotesItem],[TaxPerItem],[EmployeeID],[ItemSpID],SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,SpeciaState as St,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode ='" & 0 & "' Order By ID", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = TbD
        End If
    End Sub

    ''' <summary>
    ''' A discount written as "n%" or "%n" becomes an amount on quantity times price. For example,
    ''' quantity 4, price 50 and "10%" gives 20. The comparisons with "0" are string comparisons, so
    ''' "%10" splits into "" and "10" and falls through to the second part. Input with no "%" leaves
    ''' the discount text as it is, and the function returns no value.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)

        Dim s1() As String = s.ToString.Split("%")
        If s1.Length - 1 > 0 Then
            If s1(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * (s1(0)) * 0.01, 3)
            ElseIf s1(1) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * (s1(1)) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' One handler serves six fields, so any change to quantity, price, bonus, discount, tax amount
    ''' or tax percent recomputes the line tax and net. Writing TxtTaxItem.Text below re-enters this
    ''' handler; the second pass produces the same text, so no further event follows.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtTaxPerItem.TextChanged, TxtPrice.TextChanged, TxtTaxItem.TextChanged, TxtBounsQty.TextChanged, TxtDiscountItems.TextChanged
        Try
            ' A tax percent above 100 is reset to 0 and focus is returned to the field.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If
            ' When BounsTax is "False", only paid quantity is taxed; otherwise bonus units join
            ' the taxed base, while the discount is still computed on price times paid quantity.
            ' For example, price 10, qty 5, bonus 1, no discount and 15% tax gives 7.5 or 9.
            If BounsTax = "False" Then
                TxtTaxItem.Text = Math.Round((((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text)) * 0.01, 3)
            Else
                TxtTaxItem.Text = Math.Round((((Val(TxtPrice.Text) * (Val(TxtQty.Text) + Val(TxtBounsQty.Text))) - Clsmain.ItemDiscountValue(TxtDiscountItems.Text, Val(TxtPrice.Text) * Val(TxtQty.Text))) * Val(TxtTaxPerItem.Text)) * 0.01, 3)
            End If
            ' A discount holding "%" is read as a percent of price times quantity. Otherwise it is
            ' a plain amount. For example, price 20, qty 3, "10%" and tax 5.4 gives net 60 - 6 +
            ' 5.4 = 59.4.
            Dim s1() As String = TxtDiscountItems.Text.ToString.Split("%")
            If s1.Length - 1 > 0 Then
                ' An empty text before "%" (the "%n" form) compares below "0", so the number after
                ' the sign is used.
                If s1(0) < "0" Then
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - (Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(s1(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - (Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(s1(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)
            End If
            TotalNetPer()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter skips the net field when it is read-only and goes straight to the add button.
    ''' </summary>
    Private Sub TxtTaxPerItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxPerItem.KeyUp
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

    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The header discount is spread over the rows in proportion to each row's share of the invoice
    ''' total, and then each row's tax and net are recomputed. For example, total 1000, discount 50
    ''' and a row of 400 at 15% tax gives a discount of 20, tax 57 and net 437.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            Dim perTax As String = "0"
            Dim perDis = "0"
            If BtnSave.Enabled = True Then
                ' The amount is checked against the total only while saving is enabled; a larger
                ' amount is reported and reset to 0.
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0

                End If
            End If
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                ' When the invoice total is 0, each row gets a zero discount instead of a ratio.
                Row.Cells("DiscountDetails").Value = IIf(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(Row.Cells("TotalDetails").Value), 3))
                Row.Cells("TaxDetails").Value = Math.Round(((Val(Row.Cells("TotalDetails").Value)) - ((Val(Row.Cells("DiscountDetails").Value)))) * (Val(Row.Cells("TaxPerItem").Value)) * 0.01, 3)
                Row.Cells("NetDetails").Value = Math.Round((Val(Row.Cells("TotalDetails").Value)) - (Val(Row.Cells("DiscountDetails").Value)) + (Val(Row.Cells("TaxDetails").Value)), 3)
            Next
            ' SUMTotal is called after all rows are updated, so the invoice totals reflect the new
            ' row amounts.
            SUMTotal()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtDiscountAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()

    End Sub

    ''' <summary>
    ''' When the date picker is disabled, Enter skips it and goes to the invoice type.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp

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
    ''' A SelectedValue of 0 means no salesman was picked, so the salesman number field is skipped
    ''' and focus goes to the cost center, or to the item number when the cost center is disabled.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbNameSalesman.SelectedValue = 0 Then
                    If CmbCostCenter.Enabled = True Then
                        CmbCostCenter.Focus()
                    Else
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtSalesmanNo.Focus()
                End If
            Case Keys.F10
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = 26
                frm.ShowDialog()
                ' A returned NOR of "0" means the search closed without a pick, and the current
                ' salesman is kept.
                If frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = frm.NOR
                End If
        End Select

    End Sub

    Private Sub BtnAddItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select

    End Sub

    Private Sub BtnNew_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' F10 opens the customer search filtered by the selected invoice type index. An empty result
    ''' returns focus to the customer box; otherwise both the value and the displayed name are set
    ''' from the search.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBranchCustomer.Focus()
            Case Keys.F10
                Dim frm As New FrmSearchCustomerAll
                frm.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                frm.ShowDialog()
                If frm.CustSearchNo.Trim = "" Then
                    CmbNameCustomers.Focus()
                Else
                    CmbNameCustomers.SelectedValue = frm.CustSearchNo
                    CmbNameCustomers.Text = frm.CustSearchName
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves to the first enabled field among payment type and fund, falling back to the
    ''' customer box.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbTypePay.Enabled = True Then
                    CmbTypePay.Focus()
                Else
                    If CmbFund.Enabled = True Then
                        CmbFund.Focus()
                    Else
                        CmbNameCustomers.Focus()
                    End If


                End If
        End Select

    End Sub
    Private Sub CmbPrice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp
        ' Invoice type index 0 routes Enter to the fund box; any other type goes to the customer
        ' box.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbFund.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbNameCustomers.Focus()
            End Select
        End If

    End Sub

    Private Sub TxtDiscountItems_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select


    End Sub

    Private Sub TxtTaxItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter goes to the tax percent field only when it is both visible and enabled,
                ' then to an editable net field, and otherwise to the add button.
                If TxtTaxPerItem.Visible = True And TxtTaxPerItem.Enabled = True Then
                    TxtTaxPerItem.Focus()
                Else
                    If TxtNetItems.ReadOnly = False Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If
            Case Keys.F10
                ' F10 shows or hides the tax percent field and its label, but only while saving is
                ' enabled.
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

    Private Sub TxtPrice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountItems.Focus()
        End Select

    End Sub


    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If

            ' F10 searches items by the typed name. A pick fills the item number and name, the
            ' warehouse in WareID and the tax percent, which is the item's tax times ProTax. An
            ' empty pick refocuses the name box.
            Case Keys.F10
                If CmbItemName.Text.Trim <> "" Then
                    Dim frm As New BasicData.FrmSearchItemsAll
                    frm.GETITEMSNO(CmbItemName.Text, "")
                    frm.ShowDialog()
                    If frm.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = frm.ItemSearchNo
                        CmbItemName.Text = frm.ItemSearchName
                        WareID = frm.WareSearchNo
                        ' Setting the tax percent raises TxtQty_TextChanged, so the line tax and
                        ' net are recomputed at once.
                        TxtTaxPerItem.Text = (Val(frm.ItemTax) * Val(ProTax))
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frm.BacthSearchNo
                    End If
                End If
        End Select

    End Sub

    Private Sub TxtQty_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter does not leave the quantity field until the value is above zero.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
            ' F10 shows or hides the bonus quantity field; focus moves into it only when it is
            ' being shown.
            Case Keys.F10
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

    Private Sub CmbItemNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1, focus moves to the unit box without the
                ' empty-text check made in the other branch.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            Case Keys.F10
                If CmbItemNo.Text.Trim <> "" Then
                    Dim frm As New BasicData.FrmSearchItemsAll
                    ' Same search as from the item name box, but driven by the typed item number
                    ' instead of the name.
                    frm.GETITEMSNO("", CmbItemNo.Text)
                    frm.ShowDialog()
                    If frm.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = frm.ItemSearchNo
                        CmbItemName.Text = frm.ItemSearchName
                        WareID = frm.WareSearchNo
                        TxtTaxPerItem.Text = (Val(frm.ItemTax) * Val(ProTax))
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frm.BacthSearchNo
                    End If
                End If
        End Select

    End Sub

    Private Sub CmbUnitName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' The warehouse box is skipped when it is disabled.
                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()

                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbFund_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameCustomers.Focus()
            ' F10 reloads the fund list for the current branch in the active language and restores
            ' the prior selection.
            Case Keys.F10
                Dim ID = CmbFund.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8(DATABASEN & ".dbo.MainData", "MName", "MDCode", "MFrmValue", 0, "MBranchID", BranchID, CmbFund)

                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8(DATABASEN & ".dbo.MainData", "MNameEng", "MDCode", "MFrmValue", 0, "MBranchID", BranchID, CmbFund)

                End If

                CmbFund.SelectedValue = ID
        End Select
    End Sub

    Private Sub CmbFund_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFund.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Raised only by a user choice, not when SelectedValue is set in code. The balance shown is
    ''' the fund's account for this branch and financial period, looked up only when a fund is
    ''' selected.
    ''' </summary>
    Private Sub CmbFund_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFund.SelectionChangeCommitted

        ' With no fund selected, the balance shows 0 and no account lookup is made.
        If CmbFund.SelectedValue Is Nothing Then
            LblCustomerBalance.Text = 0
        Else
            ' The fund's account is read from MainData, and its balance is read from
            ' ViewChartOfAccount for the current branch and financial period, then formatted by
            ' GetDis.
            Dim AccID As String = Clsmain.GetEnter4("MainData", "MAccID", "MDCode", CmbFund.SelectedValue)
            LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))
            ' The label colour follows GetBalanceAcc for this account and PermissionStringAcc:
            ' white when it returns True, navy otherwise.
            If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                LblCustomerBalance.ForeColor = Color.White
            Else
                LblCustomerBalance.ForeColor = Color.Navy
            End If

        End If
    End Sub
End Class
