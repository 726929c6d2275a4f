' Drives the keyboard flow, item lookup, cash drawer, row deletion and price and discount maths of
' a sales-return cashier form. Enter moves focus through item number, unit, batch, quantity, price
' and discount, and then adds the item. F10 opens a search or refills or toggles a list. Handlers
' share form-level state: ProTax is set when the customer combo is left and is later used for item
' tax, ItemsNo passes a picked item back from the browse dialog, and DeleteROW with DeleteDone
' gate deletion. After the grid changes, SUMTotal, FillData and DeletePermission run in that
' order.
Imports BasicData
Imports Accounting
Imports Reports
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter keeps focus on quantity while Val gives zero or less, so blank or non-numeric text
    ''' such as "abc" counts as 0. Otherwise it goes to the first editable field of price or
    ''' discount, and adds the item at once when both are read-only.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    If TxtPrice.ReadOnly = False Then
                        TxtPrice.Focus()
                    ElseIf TxtDiscountItems.ReadOnly = False Then
                        TxtDiscountItems.Focus()
                    Else
                        BtnAddItems()
                    End If
                End If
        End Select

    End Sub

    Private Sub CmbItemNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A result of 1 from GetUnitBarcode sends focus to the unit even if the text is
                ' blank. Otherwise a blank item number keeps focus where it is.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            ' F10 opens the all-items search prefilled with the typed text. An empty ItemSearchNo
            ' after the dialog closes means nothing was picked.
            Case Keys.F10
                If CmbItemNo.Text.Trim <> "" Then
                    Dim FrmSearch As New BasicData.FrmSearchItemsAll
                    FrmSearch.GETITEMSNO("", CmbItemNo.Text)
                    FrmSearch.ShowDialog()
                    If FrmSearch.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                        Exit Sub
                    End If
                    CmbItemNo.Text = FrmSearch.ItemSearchNo
                    CmbItemName.Text = FrmSearch.ItemSearchName
                    WareID = FrmSearch.WareSearchNo
                    ' Item tax is scaled by ProTax. For example, item tax 15 with ProTax 1 gives
                    ' 15, and with ProTax 0 it gives 0. ProTax therefore has to be set through
                    ' CmbNameCustomers_Leave before the item is chosen.
                    TxtTaxPerItem.Text = Val(FrmSearch.ItemTax) * Val(ProTax)
                    CmbUnitName.Focus()
                    ' The batch is selected after focus moves to the unit, so the batch list
                    ' already holds the search's warehouse data.
                    CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Invoice type index 0 always counts as taxed. Other types take ProTax from the customer's
    ''' Taxable flag for this branch, as returned by GetCount7.
    ''' </summary>
    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ProTax = "1"
        Else
            ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
        End If
    End Sub

    Private Sub CmbUnitName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A single batch entry needs no choice, so the batch controls are hidden and entry
                ' skips straight to quantity.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            ' F10 toggles the batch controls by hand, and focus only moves to the batch list when
            ' they are being shown.
            Case Keys.F10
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

    Private Sub CmbFund_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.F10
                ' The refill below rebuilds the list, so the current fund is saved here and
                ' restored afterwards. This local shadows the CashierPosID field that FillCashier
                ' reads. For a culture other than the two listed, no refill happens but the value
                ' is still reassigned.
                Dim CashierPosID As Integer = CmbFund.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX10("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "0", CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX10("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "0", CmbFund)
                End If
                CmbFund.SelectedValue = CashierPosID
        End Select
    End Sub

    ''' <summary>
    ''' Shared by the invoice-number box and the fund combo. 13 is the Enter key code. Suppressing
    ''' the key press stops the control's own Enter handling, while the KeyUp handlers still move
    ''' focus.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbFund.KeyDown
        If e.KeyCode = 13 Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Stores a picked item number in ItemsNo, which BtnBrowse_Click reads once its search dialog
    ''' closes. It returns no value.
    ''' </summary>
    Public Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim FrmSearch As New FrmSearchItems
        FrmSearch.GETITEMSNO("RSIn", CmbItemNo.Text)
        FrmSearch.ShowDialog()
        ' ItemsNo is emptied after use, so a later search that picks nothing does not reload the
        ' previous item.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub TxtDiscountAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.TextChanged
    End Sub

    ''' <summary>
    ''' For pay type index 0, the fund list is loaded through FILLCOMBOBOXIN10 and the cashier's own
    ''' fund is preselected, or the first entry when CashierPosID is "0". Other pay types load
    ''' through FILLCOMBOBOX10 and get no preselection.
    ''' </summary>
    Public Sub FillCashier()
        If CmbTypePay.SelectedIndex = 0 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOXIN10("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "2", CmbFund)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOXIN10("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "2", CmbFund)
            End If
            If CashierPosID <> "0" Then
                CmbFund.SelectedValue = CashierPosID
            Else
                CmbFund.SelectedIndex = 0
            End If
        Else
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOX10("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", 2, CmbFund)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOX10("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", 2, CmbFund)
            End If
        End If
    End Sub
    Private Sub CmbTypePay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypePay.SelectedIndexChanged
        ' Any failure while refilling the fund list is swallowed, so the pay type can still
        ' change.
        Try
            FillCashier()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only prints when a cashier printer name is stored under "printcashier". It sends one
    ''' collated copy of OpenCashDrower.rpt, where pages 0 to 0 mean the whole report. Errors are
    ''' ignored and focus always returns to the item number.
    ''' </summary>
    Public Function OpenCashDrower()
        Try
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier") <> "" Then
                Report.Load(Application.StartupPath & "\OpenCashDrower.rpt")
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
                Report.PrintToPrinter(1, True, 0, 0)
            End If
        Catch ex As Exception

        End Try
        CmbItemNo.Focus()
    End Function

    Private Sub BtnOpenCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenCash.Click
        OpenCashDrower()
    End Sub

    ''' <summary>
    ''' Only a normal row, where OfferItem is "0", can be deleted directly, and only while DeleteROW
    ''' holds an index. Without permission 346, the supervisor dialog has to set DeleteDone, which
    ''' is then cleared so the approval is used once. The confirmation defaults to No.
    ''' </summary>
    Public Sub DeleteItems()
        Try
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                If DeleteROW <> "" Then
                    If Not ClsPer.HasPermission(PermissionString, 346) Then
                        Dim FrmDelItem As New FrmDeleteItemCashier
                        FrmDelItem.ShowDialog()
                        If DeleteDone = "" Then Exit Sub
                        DeleteDone = ""
                    End If
                    Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If result = vbYes Then
                        ' ItemID is read before removal because the current row changes once
                        ' DeleteROW is removed. The check above reads CurrentRow, while the
                        ' removal uses the DeleteROW index.
                        Dim ItemsID As String = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        ' The loop runs backwards so that removing a row does not shift the rows
                        ' still to be visited. It drops offer rows tied to the deleted item, so
                        ' for rows [A, offer of A, B], deleting A also removes its offer row.
                        For i As Integer = DGVINVOICE.Rows.Count - 1 To 0 Step -1
                            Dim dvrOffer As DataGridViewRow = DGVINVOICE.Rows(i)
                            If dvrOffer.Cells("OfferItem").Value <> "0" And dvrOffer.Cells("ItemID").Value = ItemsID Then
                                DGVINVOICE.Rows.Remove(dvrOffer)
                            End If
                        Next
                        ItemsID = ""
                        ' Totals are recomputed first, then the dependent data, state and
                        ' permissions are refreshed, and the item entry is reset.
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        DeletePermission()
                        CmbItemNo.Focus()
                    End If

                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DeleteItems()
    End Sub

    Private Sub TxtNetItems_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Works back from a typed net amount that includes VAT to a unit price. For example, net 115
    ''' at 15% tax, quantity 1 and no discount gives VAT 15 and price 100. Rebuilding that gives 100
    ''' - 0 + 15 = 115 again, so the price is kept.
    ''' </summary>
    Private Sub TxtNetItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetItems.Leave
        If TxtNetItems.ReadOnly = True Then Exit Sub
        If Val(TxtQty.Text) > 0 Then
            ShowAmountPercent(TxtDiscountItems.Text)
            Dim NetDetailsOld As String = Math.Round(Val(TxtNetItems.Text), 3)
            Dim Vat As String = Math.Round((Val(NetDetailsOld) - Val(NetDetailsOld) / (Val(TxtTaxPerItem.Text) * 0.01 + 1)), 3)
            Dim DiscountDetails As String = Math.Round(Val(TxtDiscountItems.Text), 3)
            Dim PriceRe As String = Math.Round(((Val(NetDetailsOld) + Val(DiscountDetails)) - Val(Vat)) / Val(TxtQty.Text), 3)
            Dim disValue As String = "0"
            Dim OldNetDetails As String = "0"
            ' Rounding can break the rebuild. For example, net 10, tax 15% and quantity 3 give VAT
            ' 1.304 and price 2.899, which rebuild to 10.001. The loop below then resets the
            ' discount and raises the price in steps of 0.001 until the price times quantity,
            ' minus the net, plus VAT is positive. Here that is 8.697 - 10 + 1.304 = 0.001, stored
            ' as the discount.
            If Val(NetDetailsOld) <> Math.Round((Val(PriceRe) * Val(TxtQty.Text)) - Val(DiscountDetails) + Val(Vat), 3) Then
                DiscountDetails = 0
                PriceRe = Math.Round(((Val(NetDetailsOld) + Val(DiscountDetails)) - Val(Vat)) / Val(TxtQty.Text), 3)
                Do
                    disValue = Math.Round((Val(PriceRe) * Val(TxtQty.Text)) - Val(NetDetailsOld) + Val(Vat), 3)
                    If Val(disValue) > 0 Then
                        TxtPrice.Text = Math.Round(Val(PriceRe), 3)
                        TxtDiscountItems.Text = Math.Round(Val(disValue), 3)
                        Exit Do
                    End If
                    PriceRe = Math.Round(Val(PriceRe) + 0.001, 3)
                Loop
            Else
                TxtPrice.Text = Math.Round(Val(PriceRe), 3)
            End If
        Else
            ' With no usable quantity the price cannot be derived, so it becomes 0.
            TxtPrice.Text = 0
        End If
    End Sub
    Private Sub TxtDiscountPer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()

        End Select

    End Sub
    Private Sub TxtDiscountPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()
    End Sub

    ''' <summary>
    ''' The discount amount is the invoice total times the percentage over 100, so 200 at 10 gives
    ''' 20. The cap check runs only while saving is enabled, and an amount above the total resets
    ''' both fields to 0.
    ''' </summary>
    Public Sub GetDiscountPer()
        Try
            TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 3)
            If BtnSave.Enabled Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            ' The discount is spread over the rows in proportion to TotalDetails, with a zero
            ' total giving 0 to avoid dividing by zero. For example, a row of 50 out of 200 gets
            ' 5, its 15% tax on 45 is 6.75, and its net is 51.75.
            For Each dv As DataGridViewRow In DGVINVOICE.Rows
                dv.Cells("DiscountDetails").Value = If(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(dv.Cells("TotalDetails").Value), 3))
                dv.Cells("TaxDetails").Value = Math.Round((Val(dv.Cells("TotalDetails").Value) - Val(dv.Cells("DiscountDetails").Value)) * Val(dv.Cells("TaxPerItem").Value) * 0.01, 3)
                dv.Cells("NetDetails").Value = Math.Round(Val(dv.Cells("TotalDetails").Value) - Val(dv.Cells("DiscountDetails").Value) + Val(dv.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter goes to Print when it is enabled and otherwise to Add.
    ''' </summary>
    Private Sub TxtSeachInNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If BtnPrint.Enabled Then
                    BtnPrint.Focus()
                Else
                    BtnAdd.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbBatchNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Reloads the batches for the item, branch and chosen warehouse. CmbUnitName_KeyUp later uses
    ''' this list's count to decide whether the batch controls are shown.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    ''' <summary>
    ''' A non-empty ItemNo from the map is loaded through CmbItemNo_Leave. When BarCodeAdd is
    ''' "True", focus returns to the item number; otherwise it goes to the unit.
    ''' </summary>
    Private Sub BtnFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav.Click
        Dim FrmITemMap As New FrmItemsMap
        FrmITemMap.ShowDialog()
        If FrmITemMap.ItemNo <> "" Then
            CmbItemNo.Text = FrmITemMap.ItemNo
            If FrmITemMap.ItemNo <> "" Then
                CmbItemNo_Leave(sender, e)
                If BarCodeAdd = "True" Then
                    CmbItemNo.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Else
                CmbItemNo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Once a return is linked to an original sales invoice, the original can be viewed and the pay
    ''' type is locked.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInvoiceSalesNo.TextChanged
        If TxtInvoiceSalesNo.Text <> "" Then
            BtnShowOragnal.Enabled = True
            CmbTypePay.Enabled = False
        Else
            BtnShowOragnal.Enabled = False
            CmbTypePay.Enabled = True
        End If
    End Sub
    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' The grid is first filled with 0, and it is filled again only when the dialog returns a
    ''' return serial. That refill is followed by the same recompute sequence used after a deletion.
    ''' </summary>
    Public Sub ShoWItemsReturn()
        If TxtInvoiceSalesNo.Text <> "" Then
            FillGridAdjuReturn(0)
            Dim FrmShowInvoice As New FrmShowOragnalInvoice
            FrmShowInvoice.InvNo = TxtInvoiceSalesNo.Text
            FrmShowInvoice.ShowDialog()
            If FrmShowInvoice.SerilRetNo <> "" Then
                FillGridAdjuReturn(FrmShowInvoice.SerilRetNo)
                SUMTotal()
                FillData()
                DeletePermission()
                CmbItemNo.Focus()
            End If

        End If
    End Sub

    Private Sub BtnShowOragnal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowOragnal.Click
        ShoWItemsReturn()
    End Sub

    ''' <summary>
    ''' The tooltip shows the totals with tax and without tax from TxtVat1 and TxtVat0.
    ''' </summary>
    Private Sub Label7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseHover
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & TxtVat1.Text & vbNewLine & Clsmain.GetMsg("NotWithTax") & TxtVat0.Text, Label7)
    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub
End Class
