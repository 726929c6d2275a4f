Imports Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports BasicData
Imports Accounting
Imports Reports
Imports CrystalDecisions.Shared

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keystrokes are handled only when PK is 0. After handling, PK is set to 1, so the next call
    ''' only resets PK to 0 and returns the default False, letting that key pass through unhandled.
    ''' Each key branch below is tested independently, and several are gated on a button's Enabled
    ''' or Visible state so that shortcuts follow the same permissions and mode as the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If PK = 0 Then
            ' Up and Down move the current cell to column 0 of the neighbouring row. They stop at
            ' the first and last rows instead of wrapping.
            If keyData = Keys.Up Then
                If (DGVINVOICE.Rows.Count > 0) Then
                    Dim IndexRowUp As Integer = DGVINVOICE.CurrentRow.Index - 1
                    If (IndexRowUp) >= 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE(0, IndexRowUp)
                    End If
                End If
            End If
            If keyData = Keys.Down Then
                If (DGVINVOICE.Rows.Count > 0) Then
                    Dim IndexRowDown As Integer = DGVINVOICE.CurrentRow.Index + 1
                    If (IndexRowDown) < DGVINVOICE.Rows.Count Then
                        DGVINVOICE.CurrentCell = DGVINVOICE(0, IndexRowDown)
                    End If
                End If
            End If

            If keyData = Keys.F9 Then
                If (BtnReturnInvoice.Enabled = True) Then
                    Call RetunInvoice()
                End If
            End If
            If keyData = Keys.F1 Then
                Call NewInvoice()
            End If
            If keyData = Keys.F10 Then
                Call ReturnAmount()
            End If
            If keyData = (Keys.Control Or Keys.D) Then
                Call BtnGetDiscountUser()
            End If
            If keyData = Keys.F12 Then
                Call OpenCashDrower()
            End If
            If keyData = Keys.F4 Then
                Call BTNPRINTLASTINVOICE()
            End If
            ' F2 starts a new invoice when saving is disabled, which is the idle mode set by
            ' BTNENABLEDTRUE. Once an invoice is open and BtnSave is enabled, the same key opens
            ' the customer lookup instead.
            If keyData = Keys.F2 Then
                If Not BtnSave.Enabled = True Then
                    Call NEWRECORD()
                Else
                    Call ShowCustomer()
                End If
            End If

            If keyData = Keys.F5 Then
                If BtnSave.Enabled = True Then
                    Call BTNSAVEANDUPDATERECORD()
                End If
            End If

            ' F7 only works in entry mode, because BtnFav is shown only by BtnEnableFalse. The
            ' item picked in FrmItemsMap is loaded exactly as a typed item number would be.
            If keyData = Keys.F7 Then
                If BtnFav.Visible = True Then
                    Dim FrmMap As New FrmItemsMap
                    FrmMap.ShowDialog()
                    If FrmMap.ItemNo <> "" Then
                        CmbItemNo.Text = FrmMap.ItemNo
                        If FrmMap.ItemNo <> "" Then
                            If Not CmbItemNo.Text.Trim = "" Then
                                Dim ItemName As String = ""
                                If currentLanguage = "ar-Sa" Then
                                    ItemName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                                ElseIf currentLanguage = "en-Us" Then
                                    ItemName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                                End If
                                ' An empty name means the text is not an item ID, so it is treated
                                ' as a barcode. The first attempt is GetBarcodeUnitItems with "0"
                                ' when GetUnitBarcode returns 1, otherwise with "1". If that
                                ' fails, the text is tried as a weight item. Exit Function then
                                ' skips the PK = 1 step and returns False.
                                If ItemName = "" Then
                                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                                        Call GetBarcodeUnitItems("0")
                                        Call FillUnitPrice()
                                    Else
                                        If GetBarcodeUnitItems("1") = True Then
                                            Call FillUnitPrice()
                                        Else
                                            Call GetItemWeight(CmbItemNo.Text)
                                            Call SHOWPHOTOITEMS()
                                            Exit Function
                                        End If
                                    End If
                                Else
                                    CmbItemName.Text = ItemName
                                    ' The per-item tax is the item's AmountVan times ProTax.
                                    ' NEWRECORD sets ProTax to "1", so an AmountVan of 15 shows
                                    ' 15.
                                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text) * Val(ProTax))
                                    If currentLanguage = "ar-Sa" Then
                                        ' Unit and warehouse lists are filtered by item and
                                        ' branch. The language only picks the Arabic or English
                                        ' name column.
                                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                                    ElseIf currentLanguage = "en-Us" Then
                                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                                    End If
                                    ' A WarehousePosID other than "0" pins this point of sale to
                                    ' one warehouse and locks the combo. Otherwise a pending
                                    ' WareID is applied once and then cleared, so it does not
                                    ' carry over to the next item.
                                    If Not WarehousePosID = "0" Then
                                        CmbWarehoseName.Enabled = False
                                        CmbWarehoseName.SelectedValue = WarehousePosID
                                    Else
                                        If Not WareID = "" Then
                                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                                            WareID = ""
                                        End If
                                    End If
                                    TxtQty.Text = 1
                                    Call FillUnitPrice()
                                    ' The batch list depends on the selected warehouse, so it must
                                    ' be filled after the warehouse selection above.
                                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                                    Call SHOWPHOTOITEMS()
                                End If
                                ' When the BarcodeInvoice setting read in GetSetting is "True",
                                ' the item is added to the grid at once without a separate add
                                ' step.
                                If BarCodeAdd = "True" Then
                                    BtnAddItems()
                                End If
                            End If
                        End If
                    Else
                        CmbItemNo.Focus()
                    End If
                End If
            End If

            If keyData = Keys.Delete Then
                If (BtnDelete.Enabled = True) Then
                    ' Delete removes the current row only when no item number is being typed. This
                    ' keeps the key free for editing CmbItemNo. F8 below deletes without that
                    ' check.
                    If (DGVINVOICE.Rows.Count > 0 And CmbItemNo.Text = "") Then
                        DeleteROW = DGVINVOICE.CurrentRow.Index.ToString
                        Call DeleteItems()
                    End If
                End If
            End If
            If keyData = Keys.F8 Then
                If (BtnDelete.Enabled = True) Then
                    If (DGVINVOICE.Rows.Count > 0) Then
                        DeleteROW = DGVINVOICE.CurrentRow.Index.ToString
                        Call DeleteItems()
                    End If
                End If
            End If

            If keyData = Keys.F11 Then
                Call ShowBarcode()
            End If
            ' F3 and F6 reopen the current grid row for editing, but only if both OfferItem and
            ' SNo are "0". DeleteROW and TxtIDDe record which row and ID are being edited.
            If keyData = Keys.F3 Or keyData = Keys.F6 Then
                If DGVINVOICE.Rows.Count > 0 Then
                    If (DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" And DGVINVOICE.CurrentRow.Cells("SNo").Value.ToString = "0") Then
                        DeleteROW = DGVINVOICE.CurrentRow.Index.ToString
                        TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                        CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                        If currentLanguage = "ar-Sa" Then
                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If
                        ' The unit and warehouse combos must be filled before their SelectedValue
                        ' is set, and the unit must be selected before TxtQtyFill is looked up by
                        ' UnitID. Otherwise the values would not match any list entry.
                        CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                        CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                        CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
                        TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                        ' Price, tax and discount are shown rounded to 3 decimals. For example,
                        ' 12.34567 becomes 12.346.
                        TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                        TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                        TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                        TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                        ' FrmAddQuantity returns its value through the shared QtyNo. Ty 0 asks for
                        ' a quantity; Ty 1 asks for a net amount. A non-positive value keeps the
                        ' row's existing quantity or net. QtyNo is reset to "0" after re-adding so
                        ' a stale value is not reused by the next edit.
                        If keyData = Keys.F3 Then
                            Dim FrmAddQty As New FrmAddQuantity()
                            FrmAddQty.Ty = 0
                            FrmAddQty.ShowDialog()
                            If Val(QtyNo) > 0 Then
                                TxtQty.Text = Val(QtyNo)
                            End If
                            BtnAddItems()
                            QtyNo = "0"
                        ElseIf keyData = Keys.F6 Then
                            ' Editing the net amount needs TxtNetItems to be writable, which
                            ' BtnEnableFalse grants only with permission 608. Without it the
                            ' fields loaded above are cleared.
                            If TxtNetItems.ReadOnly = False Then
                                Dim FrmAddQty As New FrmAddQuantity()
                                FrmAddQty.Ty = 1
                                FrmAddQty.ShowDialog()
                                If Val(QtyNo) > 0 Then
                                    TxtNetItems.Text = Val(QtyNo)
                                    Call NetTotalItems()
                                End If
                                BtnAddItems()
                                QtyNo = "0"
                            Else
                                Call ClearText()
                            End If
                        End If

                    End If
                End If
            End If
            If keyData = Keys.Escape Then
                If BtnExit.Enabled = True Then
                    Me.Close()
                End If
            End If
            PK = 1
            ' Returning True for Up/Down while the grid has focus marks the key as handled, so the
            ' grid does not move its selection a second time. All other keys return False and
            ' still reach the focused control.
            Return DGVINVOICE.ContainsFocus AndAlso (keyData = Keys.Up OrElse keyData = Keys.Down)
        Else
            PK = 0
        End If

    End Function

    ''' <summary>
    ''' Sets idle (view) mode. Every TextBox and ComboBox is disabled, saving and deleting are
    ''' turned off, and the grid fills the form with headers shown.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnAdd.Visible = True
        BtnFav.Visible = False
        BtnDelete.Enabled = False
        BtnSave.Enabled = False
        EnableFalseTextBox(Me)
        TxtTime.Enabled = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Sets entry mode. All inputs are enabled first and then selected ones are locked again, so
    ''' this order must be kept. Invoice number, date and time stay read-only, and the numbered
    ''' permissions from PermissionString decide which buttons and fields are available.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnAdd.Visible = False
        BtnFav.Visible = True
        BtnSave.Enabled = True
        EnableTrueTextBox(Me)
        TxtInvoiceNo.Enabled = False
        DTInvoice.Enabled = False
        TxtTime.Enabled = False
        CmbTypeInvoice.Enabled = ClsPer.HasPermission(PermissionString, 497)
        BtnCashier.Enabled = ClsPer.HasPermission(PermissionString, 590)
        BtnReturnInvoice.Enabled = ClsPer.HasPermission(PermissionString, 591)
        BtnReturnAmount.Enabled = ClsPer.HasPermission(PermissionString, 793)
        Dim ModifyNetPrice As Boolean = ClsPer.HasPermission(PermissionString, 608)
        If ModifyNetPrice = True Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        ' A SalesmanPosID or CashierPosID of "0" means no fixed value. Any other value forces that
        ' salesman or fund and locks the combo.
        If Not SalesmanPosID = "0" Then
            CmbNameSalesman.SelectedValue = SalesmanPosID
            CmbNameSalesman.Enabled = False
        End If
        If Not CashierPosID = "0" Then
            CmbFund.SelectedValue = CashierPosID
            CmbFund.Enabled = False
        End If
        ClearText()
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        PriceType()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, so TextBoxes and ComboBoxes inside nested containers are
    ''' reached too. Other control types are left as they are.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = False
            End If
        Next
    End Sub

    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Starts a new cash invoice. The steps run in this order: clear fields, load the grid, take
    ''' the next invoice number, stamp the date and time, switch to entry mode, then reset defaults.
    ''' Any exception is shown in a message box and the remaining steps are skipped.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            Call CLEARDATA()
            Call ClearText()
            TxtID.Text = ""
            Call FillGridAdju()
            ' The next number is computed per FrmValue 9, branch and financial year, so numbering
            ' restarts within each branch and year combination.
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", BranchID, "FinancialID", FinancialID)
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtTime.Text = Format(Now, "HH:mm")
            Call BtnEnableFalse()
            CmbTypeInvoice.SelectedIndex = 0
            CmbNameCustomers.SelectedValue = 0
            CmbPrice.SelectedIndex = 0
            PostGaid(UserLoginID)
            SHOWPHOTOCOMPANY()
            PictureBox1.Visible = False
            DeletePermission()
            ProTax = "1"
            ' OfferItems counts FrmValue 21 records in this branch and year whose DateGr to
            ' DateEnd range covers today's date. The dates are compared as yyyy/MM/dd strings,
            ' which sort in the same order as the dates themselves.
            OfferItems = Clsmain.MaxAccount("Select count(*) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=21 and DateEnd>='" & DTInvoice.Text & "' and DateGr<='" & DTInvoice.Text & "'")
            Call SaveShowInvoiceOldData("D", "", "", "", "", "")
            CmbItemNo.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks only TextBoxes and ComboBoxes that sit directly on the form, not ones inside
    ''' containers. It then resets customer balance and limit fields to 0 and clears the shared
    ''' new-customer and delivery values.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If
        Next
        TsPeriodCustomer.Text = 0
        TxtCustomerBalance.Text = 0
        TsMaxCreditCustomers.Text = 0
        TxtPerCu.Text = 0
        NewCardNo = ""
        NewCusName = ""
        NewAddreCu = ""
        NewMobieCu = ""
        TaxNoCu = ""
        WaybillNo = ""
        DeriveNo = "0"
        EmailCust = ""
    End Sub
End Class
