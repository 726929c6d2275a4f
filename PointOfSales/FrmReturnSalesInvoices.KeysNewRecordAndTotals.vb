' Handles the return-invoice screen's line grid, its switch between a read-only browse state and
' an editable entry state, new-record setup, and the running totals. Clicking a grid row either
' deletes the line or loads it back into the entry controls. Every line change ends in SUMTotal,
' which rebuilds all footer figures from the grid rows. NEWRECORD clears the form and numbers the
' invoice, then calls BtnEnableFalse to unlock entry. BTNENABLEDTRUE locks the form again. The
' shared flag X tells BtnEnableFalse whether to load the point-of-sale defaults. Function keys
' reach the same routines as the toolbar buttons, but only while the matching button is enabled.
Imports Classes
Imports BasicData
Imports Accounting
Imports System.Data.SqlClient
Imports Purchases
Imports SpanapiWrapper
Imports Reports
Imports System.Drawing.Printing

Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try


            Dim RM As String
            Dim ItemID As String
            Dim BatchNo As String
            ' Only lines whose OfferItem is "0" can be deleted or reloaded for editing; clicking
            ' any other line just clears the entry fields.
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                ' Deleting and reloading only happen in the entry state, where BtnSave is enabled.
                If BtnSave.Enabled = True Then
                    DeleteROW = ""
                    DeleteROW = e.RowIndex.ToString
                    If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                        RM = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)


                        ' The confirm box defaults to No, so pressing Enter keeps the line. ItemID
                        ' and BatchNo are read before the row is removed, because DeleteMulteRows
                        ' needs them to find the related rows.
                        If RM = vbYes Then
                            DeleteROW = ""
                            DeleteROW = e.RowIndex.ToString
                            ItemID = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString()
                            BatchNo = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString()

                            DGVINVOICE.Rows.RemoveAt(DeleteROW)
                            DeleteMulteRows(DGVINVOICE, ItemID, BatchNo)
                            ' Totals are rebuilt from the rows that remain, then the entry fields
                            ' are reset for the next item.
                            SUMTotal()
                            FillData()
                            ClearText()
                            DeleteROW = ""
                            CmbItemNo.Focus()

                        End If
                    Else
                        ' The row is copied back into the entry controls in this order. Setting
                        ' the item code and running CmbItemNo_Leave fills the item's details and
                        ' picks its last unit. The row's own unit then overrides that choice, and
                        ' its change handler is run by hand.
                        TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString()
                        CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString()
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString())) ''بعدد ادال كود الصنف اوتوماتيك باخد اخر ocake واخر وحده
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString()))

                        ' The batch list depends on item, branch and warehouse, so it is refilled
                        ' only after the warehouse is set. Only then can the row's batch be
                        ' selected.
                        Call Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)

                        CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString()
                        TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString()
                        TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString()
                        ' Money fields are shown rounded to three decimals. For example, a stored
                        ' price of 12.34567 appears as 12.346.
                        TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString()), 3)
                        TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString()), 3)
                        TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString()), 3)
                        TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString()), 3)
                        ' Serial numbers, item notes and employee are kept in form fields rather
                        ' than controls. This lets the serial dialog and the save code carry them
                        ' with the line.
                        SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                        NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                        EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString()
                        TxtQty.Focus()

                    End If
                End If
            Else
                ClearText()
            End If
            ''=====================================================
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value
                Dim F As New FrmInvoiceSerialNo
                If BtnSave.Enabled = True Then
                    F.DGVINVOICE.ReadOnly = False
                    F.TxtNote.ReadOnly = False
                    F.BtnSave.Enabled = True
                    F.CmbEmpName.Enabled = True
                    F.DGVINVOICE.AllowUserToAddRows = True
                Else
                    F.DGVINVOICE.ReadOnly = True
                    F.TxtNote.ReadOnly = True
                    F.BtnSave.Enabled = False
                    F.CmbEmpName.Enabled = False
                    F.DGVINVOICE.AllowUserToAddRows = False
                End If

                F.CID = CmbCarName.SelectedValue
                F.IID = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                F.ShowDialog()
                F.Dispose()
                ' Whatever SerialNoR, NotesItemR and EmpID hold after the dialog closes is written
                ' back onto the clicked row.
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.CurrentRow.Cells("EmployeeID").Value = EmpID
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
            ''=================================================
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event with an empty body stops the grid from showing its default error dialog
    ''' for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Changing warehouse reloads the batches available for the current item in that warehouse
        ' and branch.
        Call Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)

    End Sub
    ''' <summary>
    ''' Each shortcut runs the same routine as its toolbar button, and only while that button is
    ''' enabled. This way the keyboard cannot bypass the current form state. The function never
    ''' assigns a result, so it returns False and the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData

            Case Keys.F8
                If BtnDelete.Enabled = True Then
                    DELETERECORDmESSGE()
                Else

                End If
            Case Keys.F2
                If BtnNew.Enabled = True Then
                    NEWRECORD()
                Else

                End If
            Case Keys.F6
                If BtnUndo.Enabled = True Then
                    BTNUNDORECORD()
                Else

                End If
            Case Keys.F7
                If BtnFind.Enabled = True Then
                    BTNFINDRECORD()
                Else

                End If
            Case Keys.F3
                If BtnEdit.Enabled = True Then
                    BTNEDITRECORD()
                Else

                End If
            Case Keys.F4

                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                Else

                End If

            Case Keys.F5
                If BtnSave.Enabled = True Then
                    BTNSAVEANDUPDATERECORD()
                Else

                End If
            Case Keys.Escape
                If BtnExit.Enabled = True Then
                    Me.Close()
                Else

                End If

        End Select
    End Function
    ''' <summary>
    ''' Puts the form into the browse state. Navigation, print, delete and send actions are on, save
    ''' and undo are off, and the grid fills the form with headers shown.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnCashier.Enabled = True
        FrmCashierSendEmail.Enabled = True
        FrmInvoiceSendEmail.Enabled = True
        FrmQrCode.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        '=================================
        EnableFalseTextBox(Me)
        '=================================
        BTNCONTRALTRUE()


        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        ' The per-item tax, bonus quantity and batch fields are hidden in both states.
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub

    ''' <summary>
    ''' Puts the form into the entry state, the reverse of BTNENABLEDTRUE. The grid docks to the
    ''' bottom without headers, and every text and combo box is enabled before the permission checks
    ''' below narrow them.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True

        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnCashier.Enabled = False
        FrmCashierSendEmail.Enabled = False
        FrmInvoiceSendEmail.Enabled = False
        FrmQrCode.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        '=================================================
        EnableTrueTextBox(Me)
        '=================================================
        BTNCONTRALFALSE()
        ' Without permission 765 the invoice number stays read-only, even though NEWRECORD made it
        ' editable.
        If (ClsPer.HasPermission(PermissionString, 765) = "False") Then
            TxtInvoiceNo.ReadOnly = True
        End If
        '' مسموح بالارقام 659
        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 659)
        CmbTypePay.Enabled = ClsPer.HasPermission(PermissionString, 544)
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 766)        'مسموح بتغير التاريخ
        TxtTaxPerItem.Enabled = ClsPer.HasPermission(PermissionString, 595)    'مسموح بتغير الضريبة
        TxtTime.Enabled = False


        ' Invoice type index 1 forces the first payment type and locks both the fund and the
        ' payment type. This overrides the permission just applied to CmbTypePay.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            CmbFund.Enabled = False
            CmbTypePay.Enabled = False
            CmbTypePay.SelectedIndex = 0
        End If

        ' For salesman, cost center and fund, a non-"0" point-of-sale setting is loaded (only for
        ' a new record, when X is False) and the control is locked. A "0" setting leaves the
        ' control editable, and a new record starts it at 0 or the first entry.
        If SalesmanPosID <> "0" Then
            If X = False Then
                CmbNameSalesman.SelectedValue = SalesmanPosID
            End If
            CmbNameSalesman.Enabled = False
        Else
            If X = False Then
                CmbNameSalesman.SelectedValue = 0
            End If
        End If
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If

        End If
        If CashierPosID <> "0" Then
            If X = False Then
                CmbFund.SelectedValue = CashierPosID
            End If
            CmbFund.Enabled = False
        Else
            If X = False Then
                CmbFund.SelectedIndex = 0
            End If

        End If

        ClearText()
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False

        ' PriceType runs last, after the entry fields have been cleared.
        PriceType()

    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, so boxes inside panels and group boxes are reached
    ''' too. Only TextBox and ComboBox controls change; other controls, buttons included, keep their
    ''' state.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf (ctrl) Is ComboBox Then
                ctrl.Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' The mirror of EnableFalseTextBox. It enables every nested TextBox and ComboBox and leaves
    ''' all other controls unchanged.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Enabled = True
            End If
            If TypeOf (ctrl) Is ComboBox Then
                ctrl.Enabled = True
            End If
        Next

    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    Private Sub NEWRECORD()
        Try
            ' X = False marks a new record, so BtnEnableFalse fills in the point-of-sale salesman,
            ' cost center and fund.
            X = False
            CLEARDATA()
            TbD.Clear()
            ' TxtID comes from the InvoiceCode column of AllInvoices. The visible invoice number
            ' is computed separately, from InvoiceID filtered by FrmValue 10 and by the current
            ' branch and financial period.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 10, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DTSalesman.Text = Format(Now, "yyyy/MM/dd")
            TxtInvoiceNo.ReadOnly = False
            ' The invoice type is reset to index 0 before BtnEnableFalse runs. Otherwise an index
            ' of 1 left over from an earlier record would lock the fund and payment type.
            CmbTypeInvoice.SelectedIndex = 0
            CmbTypeReturn.SelectedIndex = 0
            TxtInvoiceSalesNo.ReadOnly = False
            BtnEnableFalse()
            ProTax = "1"

            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            CmbCarName.SelectedValue = 0
            CmbTypePay.SelectedIndex = 0

            ' The customer branch list is loaded with 0 once the entry state is set.
            PostGaid(UserLoginID)
            FillCustomerBranch(0)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CLEARDATA()
        Dim ctl As Control
        ' Only controls placed directly on the form are cleared. The item combos may sit inside
        ' containers, so they and the item-unit label are cleared by name below.
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If
        Next
        LblCustomerBalance.Text = 0
        '=============================
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblSalesInNo.Text = 0
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        LblQtyUnit.Text = ""
    End Sub
    ''' <summary>
    ''' Recomputes every footer value from scratch by looping over the grid. Each running total is
    ''' kept as text and re-read with Val on every row.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        '=========================
        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        '=========================
        Dim Vat0 As String = "0"
        Dim Vat1 As String = "0"
        For Each ROW As DataGridViewRow In DGVINVOICE.Rows
            ' Gross = quantity × price. Discount, tax and net are summed from the stored per-line
            ' values, not recalculated here.
            TxtTotals.Text = (Val(ROW.Cells("Quantity").Value) * Val(ROW.Cells("Price").Value)) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(ROW.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(ROW.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(ROW.Cells("NetDetails").Value) + Val(TxtNet.Text)
            '==============================
            LblProfit.Text = (Val(ROW.Cells("CostPrice").Value) * (Val(ROW.Cells("Quantity").Value) + Val(ROW.Cells("QuantityBouns").Value))) + Val(LblProfit.Text)
            LbLItemQty.Text = Val(ROW.Cells("Quantity").Value) + Val(ROW.Cells("QuantityBouns").Value) + Val(LbLItemQty.Text)
            ' Lines are split by StatsTax. Local Vat1 sums taxable gross less line discount, while
            ' TxtVat0 and TxtVat1 show gross before discount. For example, take a taxable line of
            ' 2 × 10 with discount 1 and tax 2.85, plus an untaxed line of 1 × 5. Then TxtVat1 =
            ' 20, Vat1 = 19 and TxtVat0 = 5.
            If Val(ROW.Cells("StatsTax").Value) = 0 Then
                Vat0 = (Val(Vat0) + (Val(ROW.Cells("Quantity").Value) * Val(ROW.Cells("Price").Value)) - Val(ROW.Cells("DiscountDetails").Value))
                TxtVat0.Text = Val(TxtVat0.Text) + (Val(ROW.Cells("Quantity").Value) * Val(ROW.Cells("Price").Value))
            Else
                Vat1 = (Val(Vat1) + (Val(ROW.Cells("Quantity").Value) * Val(ROW.Cells("Price").Value)) - Val(ROW.Cells("DiscountDetails").Value))
                TxtVat1.Text = Val(TxtVat1.Text) + (Val(ROW.Cells("Quantity").Value) * Val(ROW.Cells("Price").Value))
            End If

        Next

        ' The percentages are guarded against division by zero. With the example above, the
        ' discount is 1 × 100 / 25 = 4 and the tax is 2.85 × 100 / 19 = 15.0, based on the
        ' discounted taxable amount.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If
        If Val(Vat1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            TxtTaxPer.Text = Math.Round(Val(TxtTaxTotal.Text) * 100 / Val(Vat1), 1)
        End If
        '================================================================================
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))

        LblProfit.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text) - Val(TxtTaxTotal.Text) - Val(LblProfit.Text), 2))
        '============================================================================================
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))

        TxtVat0.Text = Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2))
        TxtVat1.Text = Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2))
        ' Users without permission 337 see the profit masked as "****".
        If Not (ClsPer.HasPermission(PermissionString, 337)) Then
            LblProfit.Text = "****"
        End If
        FillGridUnit()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Validations must pass, and the grid must hold at least one line, before SaveRecord is
        ' reached.
        If Validations() = True Then
            If Me.DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()

        ' An empty TxtID means no invoice is loaded, so the user is asked to pick one instead.
        If Not TxtID.Text = "" Then
            Dim RM As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, _
            MessageBoxOptions.RightAlign)


            If RM = vbYes Then
                ' After the delete is confirmed, users without permission 581 must also pass the
                ' PIN dialog. A P value of 0 cancels the delete.
                If Not (ClsPer.HasPermission(PermissionString, 581)) Then
                    Dim F As New FrmConfimPasswordPIN
                    F.ShowDialog()
                    If F.P = 0 Then
                        Exit Sub
                    End If

                End If

                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

End Class
