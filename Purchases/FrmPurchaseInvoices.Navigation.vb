' Drives the purchase-invoice form's grid, navigation and edit/browse modes. Detail lines are
' loaded into the shared table TbD through the form-level adapter Ad and bound to DGVINVOICE,
' either for the current invoice (TxtID) or for a purchase order (OrderNo) being copied in. The
' list box LisNo holds the invoice sequence: the navigation methods move its index and call
' GetInvoiceShow, and RecordCount keeps the arrow buttons consistent with that index.
' BTNENABLEDTRUE and BtnEnableFalse switch between browse and edit modes, and many handlers here
' check BtnSave.Enabled to tell which mode is active. NEWRECORD must switch to edit mode before
' GetDateTypeIn, because that method does nothing unless Save is enabled.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the current invoice's lines into TbD and rebinds the grid, then calls FillData. The
    ''' item-name column follows the UI language, and a non-empty batch is appended, e.g. "Soap #
    ''' B12". PriceF is Price divided by the transfer rate and rounded to 3 places, e.g. Price 150
    ''' at rate 3.75 gives 40.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim DisplayItemNameCmb = ""
        If currentLanguage = "ar-Sa" Then
            DisplayItemNameCmb = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            DisplayItemNameCmb = "ItemNameEng"
        End If
        ' Forces the rate to at least 1 so the PriceF division in the query can never be by zero
        ' or a negative number; a blank box gives Val 0 and becomes 1, which makes PriceF equal
        ' Price.
        If Val(TxtPriceTransfer.Text) <= 0 Then
            TxtPriceTransfer.Text = 1
        End If
        ' Ad is form-level, and the SqlCommandBuilder attached below lets the same adapter
        ' generate insert, update and delete commands for TbD when it is later saved.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & DisplayItemNameCmb & " else " & DisplayItemNameCmb & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,Round(Price/" & Val(TxtPriceTransfer.Text) & ",3) as PriceF,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Fill adds to what the table already holds, so clearing first keeps lines of the
        ' previously shown invoice out of the grid.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()
    End Sub
    ''' <summary>
    ''' Copies a purchase order, found in AllInvoices by OrderNo, into the new invoice: order
    ''' number, a note referencing it, pay type, cashier, supplier and tax flag, and then its lines.
    ''' If no header row is found, CLEARDATA runs, but the lines are still loaded and totals
    ''' recalculated.
    ''' </summary>
    Private Sub LoadDispaQuotation()
        Dim cn As New SqlConnection
        Try
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode"
            cmd.Parameters.AddWithValue("@InvoiceCode", OrderNo)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                TxtOrderNo.Text = dr.Item("InvoiceID").ToString
                TxtNote.Text = "رقم طلب الشراء / " & dr.Item("InvoiceID").ToString
                ' PayType is converted implicitly to an index, so the stored value must be a valid
                ' position in CmbTypeInvoice.
                CmbTypeInvoice.SelectedIndex = dr.Item("PayType").ToString
                CmbFund.SelectedValue = CInt(Val(dr.Item("CashierID").ToString))
                ' A non-zero PrCuID is a registered supplier: its name is read in the UI
                ' language's column, and ProTax comes from that supplier's Taxable flag for this
                ' branch. Zero means a free-text customer name with ProTax "1".
                If dr.Item("PrCuID").ToString <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", dr.Item("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameProvider.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", dr.Item("PrCuID").ToString)
                    End If
                    ' Uses CmbNameProvider.SelectedValue, so it depends on the Text assignment
                    ' above having selected the matching list item.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameProvider.SelectedValue))
                Else
                    CmbNameProvider.SelectedValue = 0
                    CmbNameProvider.Text = dr.Item("CustomerName").ToString
                    ProTax = "1"
                End If
            Else
                CLEARDATA()
            End If
            ' Lines must be in TbD before SUMTotal and FillData, so the totals reflect the copied
            ' order.
            FillQuotation()

            SUMTotal()
            FillData()
            dr.Close()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            ' Closes the connection on the error path too; closing twice is harmless.
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same column set and PriceF rule as FillGridAdju, but keyed by OrderNo. It uses
    ''' TxtPriceTransfer as it currently stands and leaves FillData to the caller.
    ''' </summary>
    Private Sub FillQuotation()
        Dim DisplayItemNameCmb = ""
        If currentLanguage = "ar-Sa" Then
            DisplayItemNameCmb = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            DisplayItemNameCmb = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & DisplayItemNameCmb & " else " & DisplayItemNameCmb & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,Round(Price/" & Val(TxtPriceTransfer.Text) & ",3) as PriceF,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", OrderNo)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub

    ''' <summary>
    ''' Puts this invoice's expense total into TxtExAmount, counting only rows with TypeFrm 12 for
    ''' the current branch. T "0" adds each row's tax to Amount and T "1" sums Amount alone. The box
    ''' is zeroed first, so no matching rows (SUM returns NULL, Val gives 0) or a swallowed error
    ''' leave 0.
    ''' </summary>
    Private Sub LoadDisplayExp(ByVal T As String)
        Try
            TxtExAmount.Text = 0
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            If T = "0" Then
                cmd.CommandText = "Select sum(Amount+TaxAmountExp) As D from ExpensesPurchase_Sales where InvoiceID=@InvoiceID and BranchID=@BranchID and TypeFrm=12"
            ElseIf T = "1" Then
                cmd.CommandText = "Select sum(Amount) As D from ExpensesPurchase_Sales where InvoiceID=@InvoiceID and BranchID=@BranchID and TypeFrm=12"
            End If
            cmd.Parameters.AddWithValue("@InvoiceID", TxtID.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' Rounded to 2 decimals before Clsmain.GetDis formats it, e.g. 12.345 becomes
                ' 12.35 (banker's rounding can differ at exact halves).
                TxtExAmount.Text = Clsmain.GetDis(Math.Round(Val(dr.Item("D").ToString), 2))
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The click handlers only delegate, so the same record-moving routines can be reached from
    ''' other code.
    ''' </summary>
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Each move sets the LisNo index and then loads the selected invoice. RecordCount disables the
    ''' buttons at either end, which keeps the -1 and +1 steps within the list.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Builds the "n of count" label from localized fragments and enables First/Previous when not
    ''' on the first entry and Next/Last when not on the last. E.g. 5 entries at index 0: position
    ''' 1, First/Previous off, Next/Last on. An empty list (index -1) turns all four off and clears
    ''' the form.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim BtnFIRSTB = False
            Dim BtnLastB = False
            Dim COUNTC As Integer = LisNo.Items.Count
            Dim CurrentC As Integer
            CurrentC = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & CurrentC.ToString & Clsmain.GetMsg("ToN") & COUNTC.ToString
            If LisNo.SelectedIndex > 0 Then
                BtnFIRSTB = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                BtnLastB = True
            End If
            BtnFirst.Enabled = BtnFIRSTB
            BtnPrevious.Enabled = BtnFIRSTB
            BtnNext.Enabled = BtnLastB
            BtnLast.Enabled = BtnLastB
            If COUNTC = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Used when entering edit mode so the user cannot navigate away from an unsaved invoice.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Shared by six numeric boxes: digits, "." and backspace (code 8) pass, and any other key is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtNetItems.KeyPress, TxtBounsQty.KeyPress, TxtTaxPerItem.KeyPress, TxtTaxItem.KeyPress
        If Not (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
            If Not (Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = 8) Then
                e.Handled = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on a user unit choice and is also called directly when a grid row is loaded. It fills
    ''' the per-unit quantity and the unit price (3 decimals) for the item, unit and branch.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 1)), 3)
    End Sub

    ''' <summary>
    ''' In edit mode, a click in the Delete column asks for confirmation (No is the default) and
    ''' removes the row, then recalculates totals. A click elsewhere copies the row into the entry
    ''' fields for editing. Separately, and in both modes, the BrSer column opens the serial-number
    ''' dialog.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim Res As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If Res = vbYes Then
                        ' DeleteROW holds the clicked row index as text; it is reset afterwards so
                        ' other code does not treat a later action as a pending deletion.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        ClearText()
                        DeleteROW = ""
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ' Order matters: the item must be validated before its unit is set, the unit's
                    ' price logic runs before the saved price overwrites it, and the batch list is
                    ' built for the warehouse before the batch is selected.
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    TxtPriceCurr.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("PriceF").Value.ToString), 2)
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                    TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                    TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                    TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                    ' Kept in form-level fields so the serial dialog path below and later line
                    ' saves can read the row's serials and notes.
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtQty.Focus()
                End If
            End If
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim frminvo As New FrmInvoiceSerialNo
                ' The dialog is editable only while this form is in edit mode and read-only when
                ' browsing.
                If BtnSave.Enabled = True Then
                    frminvo.DGVINVOICE.ReadOnly = False
                    frminvo.TxtNote.ReadOnly = False
                    frminvo.BtnSave.Enabled = True
                    frminvo.DGVINVOICE.AllowUserToAddRows = True
                Else
                    frminvo.DGVINVOICE.ReadOnly = True
                    frminvo.TxtNote.ReadOnly = True
                    frminvo.BtnSave.Enabled = False
                    frminvo.DGVINVOICE.AllowUserToAddRows = False
                End If
                frminvo.ShowDialog()
                frminvo.Dispose()
                ' After the dialog closes, the row's cells are written back from SerialNoR and
                ' NotesItemR.
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event suppresses the grid's default error dialog; lookup-cell value mismatches
    ''' are silently ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts mirror the toolbar, and each one acts only while its button is enabled,
    ''' so shortcuts follow the same mode and permission rules. F1 always opens the supplier lookup.
    ''' The function returns the default False, so the keys are still processed normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F1 Then
            ShowProvider()
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else

            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else

            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else

            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else

            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else

            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode: Save and Undo off, the other toolbar actions on, the grid filling the form and
    ''' inputs disabled. SetThisFormPermissions runs after the buttons are enabled so it can turn
    ''' off what the user may not use. Edit-only fields are hidden.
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
        BtnEditPrice.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        ' Form-wide disable first; TxtInvoiceNo is then set read-only separately.
        EnableFalseTextBox(Me)
        ToolStripMenuItem8.Enabled = True
        SetThisFormPermissions()
        TxtTime.Enabled = False
        Label26.Visible = False
        TxtPriceCurr.Visible = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        Panel4.Enabled = True
        Panel5.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False

    End Sub

    ''' <summary>
    ''' Edit mode, the inverse of BTNENABLEDTRUE, with permission codes gating individual fields.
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
        BtnEditPrice.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        BTNCONTRALFALSE()
        EnableTrueTextBox(Me)
        ToolStripMenuItem8.Enabled = False

        ' NEWRECORD unlocks the invoice number before calling this, so without permission 715 the
        ' number is locked again here.
        If ClsPer.HasPermission(PermissionString, 715) = False Then
            TxtInvoiceNo.ReadOnly = True
        End If
        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 660)
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 716)
        TxtTaxPerItem.Enabled = ClsPer.HasPermission(PermissionString, 596)
        TxtTime.Enabled = False
        Panel4.Enabled = False
        ' When a point-of-sale default cost center or fund exists, the field is locked to it. It
        ' is only assigned while X is False, as NEWRECORD sets it, so values already loaded are
        ' otherwise kept.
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
        Panel5.Visible = True
        ' The bonus checkbox starts from the BounsTax setting each time edit mode opens.
        ChkBons.Checked = BounsTax
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' TypeIn 1 selects the first payment type and 2 the second; any other value leaves the current
    ''' selection.
    ''' </summary>
    Public Sub GetTypeIn()
        If TypeIn = 1 Then
            CmbTypeInvoice.SelectedIndex = 0
        ElseIf TypeIn = 2 Then
            CmbTypeInvoice.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Does nothing unless Save is enabled. The first invoice type enables the payment choice and
    ''' enables the fund, unless a point-of-sale cashier is configured, in which case the fund is
    ''' locked to that cashier. Any other type disables both and resets payments to index 0.
    ''' </summary>
    Public Sub GetDateTypeIn()
        Try
            If BtnSave.Enabled = True Then
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If CashierPosID <> "0" Then
                        ' The cashier is also reapplied when the fund is blank, even for a loaded
                        ' record.
                        If X = False Or CmbFund.Text = "" Then
                            CmbFund.SelectedValue = CashierPosID
                        End If
                        CmbFund.Enabled = False
                    Else
                        CmbFund.Enabled = True
                    End If
                    CmbPayments.Enabled = True
                Else
                    CmbFund.Enabled = False
                    CmbPayments.Enabled = False
                    CmbPayments.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Clears the form and lines, then takes the next InvoiceCode and the next InvoiceID within
    ''' form 12, this branch and financial year. BtnEnableFalse must run before GetDateTypeIn, which
    ''' requires Save to be enabled.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            TbD.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DtProvdDate.Text = Format(Now, "yyyy/MM/dd")
            CmbUpdatePrice.SelectedIndex = 0
            BtnEnableFalse()
            GetTypeIn()
            GetDateTypeIn()
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            ProTax = "1"
            PostGaid(UserLoginID)
            GetCurrencyDefult()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Like NEWRECORD but without CLEARDATA or TbD.Clear, so the current header fields and grid
    ''' lines carry over into the new invoice under fresh numbers. It also resets the payment
    ''' choice.
    ''' </summary>
    Private Sub NEWRECORD1()
        Try
            X = False
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")

            CmbUpdatePrice.SelectedIndex = 0
            CmbPayments.SelectedIndex = 0
            BtnEnableFalse()
            GetTypeIn()
            GetDateTypeIn()
            TxtInvoiceNo.Focus()

            ProTax = "1"
            PostGaid(UserLoginID)
            GetCurrencyDefult()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

End Class
