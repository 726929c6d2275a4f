' Drives keyboard navigation and lookups on the quotation entry form, moving focus from fund to
' salesman to item, unit, warehouse or batch, then quantity. Entering a header discount spreads it
' over the grid rows in proportion to each row total, recomputes each row's tax and net, then
' calls SUMTotal. Typing a line's net amount works backwards to a unit price and a small line
' discount. Item lines can be imported from a device file, and a quotation can be opened as a
' sales invoice once QuotNo holds its ID. Fields such as WareID, ItemsNo and SaID carry values
' between these handlers.
Imports BasicData

Partial Public Class FrmQuotations
    Inherits Form

    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbItemNo.KeyUp
        ' On Error Resume Next means a failing lookup or focus call skips only that statement, and
        ' the handler carries on.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Both branches end on CmbUnitName when text was typed. Focus stays on CmbItemNo
                ' only when GetUnitBarcode is not 1 and the box is blank.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            Case Keys.Down
                If CmbItemNo.Text.Trim <> "" Then
                    Dim FrmSearchItemsAll As New FrmSearchItemsAll
                    ' The search dialog opens pre-filtered by the typed text. After it closes, an
                    ' empty ItemSearchNo is taken as no selection.
                    FrmSearchItemsAll.GETITEMSNO("", Me.CmbItemNo.Text)
                    FrmSearchItemsAll.ShowDialog()
                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        'WareHouseID
                        WareID = FrmSearchItemsAll.WareSearchNo
                        ' The item tax is scaled by ProTax. For example, Val("1") * Val("15")
                        ' gives 15.
                        TxtTaxPerItem.Text = Val(FrmSearchItemsAll.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmSearchItemsAll.BacthSearchNo
                    End If

                End If

        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' The warehouse step is skipped when that combo is disabled.
                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If

        End Select
    End Sub

    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Shared by both discount boxes. Digits, '.', backspace (8) and '%' (37) pass through, and
    ''' every other key is swallowed by setting e.Handled.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountPer.KeyPress
        Try


            If (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
            ElseIf (Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = 8) Then
            ElseIf (Asc(e.KeyChar) = 37) Then
            Else
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    Private Sub TxtDiscountPer_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    Private Sub TxtDiscountPer_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()
    End Sub

    Sub GetDiscountPer()
        Try
            ' Percent becomes an amount rounded to 3 places. For example, a total of 200 at 5
            ' percent gives 10.
            Me.TxtDiscountAmount.Text = Math.Round((Val(Clsmain.GetDisNo(Me.TxtTotals.Text)) * Val(TxtDiscountPer.Text)) * 0.01, 3)
            ' The cap is checked only while BtnSave is enabled. Otherwise a discount above the
            ' total is kept.
            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(Me.TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            For Each r As DataGridViewRow In DGVINVOICE.Rows

                ' Each row gets a share of the header discount equal to the discount divided by
                ' the total, times the row total. A discount of 10 on a total of 200 gives a row
                ' of 50 a discount of 2.5. A zero total gives 0 instead of dividing by zero.
                r.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(Me.TxtTotals.Text)) = 0, 0, Math.Round((Val(Me.TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(Me.TxtTotals.Text))) * Val(r.Cells("TotalDetails").Value), 3))
                ' Tax is charged on the row total after discount, using TaxPerItem as a percent.
                ' In the example, (50 - 2.5) * 15% = 7.125.
                r.Cells("TaxDetails").Value = Math.Round((Val(r.Cells("TotalDetails").Value) - Val(r.Cells("DiscountDetails").Value)) * Val(r.Cells("TaxPerItem").Value) * 0.01, 3)
                ' Net = total - discount + tax, so 50 - 2.5 + 7.125 = 54.625. Each row is rounded
                ' on its own, so the row discounts may not add up exactly to the header amount.
                r.Cells("NetDetails").Value = Math.Round(Val(r.Cells("TotalDetails").Value) - Val(r.Cells("DiscountDetails").Value) + Val(r.Cells("TaxDetails").Value), 3)

            Next
            ' Called only after every row is updated, so the totals are built from the new row
            ' values.
            SUMTotal()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TxtDiscountAmount_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub
    ''' <summary>
    ''' Same as GetDiscountPer but with no percent-to-amount step, because the amount is typed
    ''' directly. TxtDiscountPer is not recalculated here and is only reset to 0 when the cap is
    ''' exceeded.
    ''' </summary>
    Private Sub GetDiscountAmount()

        Try


            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(Me.TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                r.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(Me.TxtTotals.Text)) = 0, 0, Math.Round((Val(Me.TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(Me.TxtTotals.Text))) * Val(r.Cells("TotalDetails").Value), 3))
                r.Cells("TaxDetails").Value = Math.Round((Val(r.Cells("TotalDetails").Value) - Val(r.Cells("DiscountDetails").Value)) * Val(r.Cells("TaxPerItem").Value) * 0.01, 3)
                r.Cells("NetDetails").Value = Math.Round(Val(r.Cells("TotalDetails").Value) - Val(r.Cells("DiscountDetails").Value) + Val(r.Cells("TaxDetails").Value), 3)
            Next

            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbFund_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbNameSalesman.Enabled = True Then
                    CmbNameSalesman.Focus()
                Else
                    CmbItemNo.Focus()
                End If


            Case Keys.Down
                ' The current selection is saved so it can be restored after the list is reloaded
                ' in the active language. With any other language the list is not reloaded, but
                ' the saved value is still set back.
                Dim CmbID As Integer = CmbFund.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                Else
                    If currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                    End If
                End If
                CmbFund.SelectedValue = CmbID
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()

            Case Keys.Down
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "26"
                FrmSearchData.ShowDialog()
                ' NOR of "0" means nothing was picked, so the current salesman stays.
                If FrmSearchData.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FrmSearchData.NOR
                End If
        End Select

    End Sub

    Private Sub CmbFund_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CmbFund.SelectionChangeCommitted
        ' With no fund selected the balance shows 0 and the masking is left unchanged.
        If CmbFund.SelectedValue Is Nothing = True Then
            TxtCustomerBalance.Text = 0
        Else
            ' The fund's account ID is read from MainData. Its balance then comes from
            ' ViewChartOfAccount, filtered by the current branch and financial period.
            Dim AccID As String = Clsmain.GetEnter4("MainData", "MAccID", "MDCode", CmbFund.SelectedValue)
            TxtCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))
            ' When GetBalanceAcc returns True for this account and permission string, the balance
            ' is shown masked with '*'.
            If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                TxtCustomerBalance.PasswordChar = "*"
            Else

                TxtCustomerBalance.PasswordChar = ""
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns no value and only stores IDR in PurchNo.
    ''' </summary>
    Function GetOrderID(ByVal IDR As String)
        PurchNo = IDR
    End Function
    ''' <summary>
    ''' Only stores the item number in ItemsNo. BtnBrowse_Click reads ItemsNo after its search
    ''' dialog closes, so whatever is stored here by then becomes the chosen item.
    ''' </summary>
    Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function
    Private Sub BtnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBrowse.Click

        Dim FrmSearchItemsF As New FrmSearchItems
        FrmSearchItemsF.GETITEMSNO("SIn", Me.CmbItemNo.Text)
        FrmSearchItemsF.ShowDialog()
        ' ItemsNo is cleared after use so a later search that picks nothing does not reuse the
        ' last item.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub BtnBrowse_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select

    End Sub

    Private Sub BtnBrows_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBrows.Click
        ' Acts only when the invoice type is at index 1. The customer form opens on the current
        ' customer.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            Dim CmbCustomer As String = ""
            Dim FrmCustomers As New FrmCustomers
            FrmCustomers.GetC(CmbNameCustomers.SelectedValue)
            CmbCustomer = CmbNameCustomers.Text
            FrmCustomers.ShowDialog()


            If currentLanguage = "ar-Sa" Then
                ' The customer list is reloaded after the dialog closes so edits made there
                ' appear. The earlier customer text is then put back.
                Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", "0", CmbNameCustomers)
            Else
                If currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", "0", CmbNameCustomers)
                End If
            End If
            CmbNameCustomers.Text = CmbCustomer
            CmbNameCustomers.Focus()
        End If
    End Sub

    Private Sub BtnCashier_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTransfer.Click
        TrasferToInvoice()
    End Sub
    Function TrasferToInvoice()
        Try
            If TxtID.Text <> "" Then

                ' Looks for an existing invoice (FrmValue "9") whose OrderPurchase equals this
                ' quotation's invoice number in the same branch and period. Val turns a missing
                ' result into "0".
                Dim IDNol As String = Val(Clsmain.GetEnter10("AllInvoices", "InvoiceID", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValue", "9", "OrderPurchase", Me.TxtInvoiceNo.Text))
                If IDNol <> "0" Then
                    ' The No button is the default, so pressing Enter cancels a repeat transfer.
                    Dim Answer As String = MessageBox.Show(Clsmain.GetMsg("QuTrnsfer") & IDNol & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If Answer = vbYes Then

                    Else
                        Exit Function

                    End If
                End If
                ' QuotNo is set before the sales invoice form is created and shown.
                QuotNo = TxtID.Text
                Dim FrmSalesInvoice As New FrmSalesInvoices
                ' A stored "Sales" width replaces the form's width only when it is not "0".
                If Clsmain.GetSizeWForm("Sales") <> "0" Then FrmSalesInvoice.Width = Clsmain.GetSizeWForm("Sales")
                FrmSalesInvoice.MdiParent = MdiParent
                FrmSalesInvoice.Show()
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbPrice.SelectedIndexChanged
        PriceType()
    End Sub

    Private Sub TxtNetItems_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()

        End Select
    End Sub
    Private Sub TxtNetItems_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtNetItems.Leave
        ' Runs only when the net box is editable.
        If TxtNetItems.ReadOnly = False Then

            Dim PriceNo As String = "0"
            ' A quantity of zero or less sets the price to 0 and avoids dividing by the quantity.
            If Val(TxtQty.Text) > 0 Then

                ShowAmountPercent(Me.TxtDiscountItems.Text)

                Dim TTNo As String = Math.Round(Val(TxtNetItems.Text), 3)
                ' Net is treated as tax-inclusive. For example, a net of 115 at 15 percent gives a
                ' tax of 115 - 115/1.15 = 15.
                Dim TAx As String = Math.Round(Val(TTNo) - Val(TTNo) / ((Val(Me.TxtTaxPerItem.Text) * 0.01) + 1), 3)
                Dim DisNo As String = Math.Round(Val(TxtDiscountItems.Text), 3)

                ' Price = (net + discount - tax) / qty. For example, (115 + 0 - 15) / 2 = 50.
                Dim PriceValue As String = Math.Round((Val(TTNo) + Val(DisNo) - Val(TAx)) / Val(Me.TxtQty.Text), 3)
                PriceNo = "0"

                ' If price * qty - discount + tax does not give back the net after rounding, the
                ' discount is reset and the price is searched for instead.
                If Val(TTNo) <> Math.Round(((Val(PriceValue) * Val(TxtQty.Text)) - Val(DisNo)) + Val(TAx), 3) Then
                    DisNo = 0
                    PriceValue = Math.Round((Val(TTNo) + Val(DisNo) - Val(TAx)) / Val(Me.TxtQty.Text), 3)

                    ' The price rises by 0.001 until price * qty - net + tax is positive, and that
                    ' excess becomes the line discount. For example, with a net of 100, no tax and
                    ' qty 3, 33.333 gives -0.001, so 33.334 is used with a discount of 0.002.
                    Do
                        PriceNo = Math.Round(Val(PriceValue) * Val(TxtQty.Text) - Val(TTNo) + Val(TAx), 3)

                        If Val(PriceNo) > 0 Then
                            Me.TxtPrice.Text = Math.Round(Val(PriceValue), 3)
                            Me.TxtDiscountItems.Text = Math.Round(Val(PriceNo), 3)
                            Exit Do
                        Else
                            PriceValue = Math.Round(Val(PriceValue) + 0.001, 3)
                        End If
                    Loop

                Else
                    Me.TxtPrice.Text = Math.Round(Val(PriceValue), 3)

                End If


            Else
                Me.TxtPrice.Text = 0

            End If
        End If
    End Sub

    Private Sub BtnInventoryDevice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnInventoryDevice.Click
        Dim frm As New FrmDeviceInventory
        frm.ShowDialog()
        ' objRe(0) is the file path, objRe(1) the warehouse and objRe(2) the separator. An empty
        ' path means nothing was chosen.
        If frm.objRe(0) <> "" Then
            Using m_streamReader As System.IO.StreamReader = System.IO.File.OpenText(frm.objRe(0))
            Dim Lins As String
            Do
                ' ReadLine returns Nothing at end of file, which ends the loop.
                Lins = m_streamReader.ReadLine()

                If IsNothing(Lins) = False Then
                    Dim spl() As String = Lins.Split("" & frm.objRe(2) & "")
                    ' In each line, the first field is the item number and the second is the
                    ' quantity.
                    CmbItemNo.Text = spl(0)
                    ' The item is loaded first, then the warehouse and quantity are set, and only
                    ' then is the line added with BtnAddItem_Click.
                    CmbItemNo_Leave(sender, e)
                    CmbWarehoseName.SelectedValue = frm.objRe(1)
                    TxtQty.Text = spl(1)
                    BtnAddItem_Click(sender, e)


                End If

            Loop Until Lins Is Nothing
            End Using

        End If
    End Sub

    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Batches are reloaded for the current item in the newly chosen warehouse.
        Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, Me.CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub CmbNameSalesman_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles CmbNameSalesman.GotFocus
        ' Remembers the salesman on entry so a disallowed change can be reverted.
        SaID = CmbNameSalesman.SelectedValue
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
        ' With rows present on an editable form, a change is kept only if no row has warehouse 0
        ' and the new salesman's HisWarhouse is 0. Otherwise the selection returns to SaID.
        If BtnSave.Enabled = True Then
            If DGVINVOICE.Rows.Count > 0 Then

                If GetWareHouseT() = True Then
                    CmbNameSalesman.SelectedValue = CInt(Val(SaID))

                Else

                    If Clsmain.MaxAccount("SELECT HisWarhouse FROM SalesManInfo where  BranchID=" & BranchID & " and SalesManCode=" & Val(CmbNameSalesman.SelectedValue) & "") = 0 Then

                    Else
                        CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True as soon as any row has WarehouseID 0. An exception raised before a match leaves
    ''' it False.
    ''' </summary>
    Function GetWareHouseT() As Boolean
        GetWareHouseT = False
        Try
            For Each r As DataGridViewRow In Me.DGVINVOICE.Rows
                If r.Cells("WarehouseID").Value = 0 Then
                    GetWareHouseT = True
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try
    End Function

    Private Sub TxtDiscountAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDiscountAmount.TextChanged
    End Sub
    Private Sub MAlterItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MAlterItems.Click
        Try

            Dim FrmSearchItemsAlternative As New FrmSearchItemsAlternative
            FrmSearchItemsAlternative.GETITEMSNO(Me.CmbItemNo.Text)
            FrmSearchItemsAlternative.ShowDialog()
            If FrmSearchItemsAlternative.ItemSearchNo.Trim = "" Then
                CmbItemNo.Focus()
            Else
                CmbItemNo.Text = FrmSearchItemsAlternative.ItemSearchNo
                CmbItemName.Text = FrmSearchItemsAlternative.ItemSearchName

                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    ' Units and warehouses are reloaded for the alternative item in the active
                    ' language before any selection is made.
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                Else
                    If currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                End If
                WareID = FrmSearchItemsAlternative.WareSearchNo
                ' The warehouse is selected before GetBatchNo runs, because the batch list depends
                ' on it. The batch is set only after that list is filled.
                CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, Me.CmbWarehoseName.SelectedValue, CmbBatchNo)
                Me.CmbBatchNo.SelectedValue = FrmSearchItemsAlternative.BacthSearchNo
                TxtTaxPerItem.Text = Val(FrmSearchItemsAlternative.ItemTax) * Val(ProTax)
                TxtQty.Focus()
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
