' Handles invoice navigation, switching between browse and edit modes, and starting a new record,
' plus the detail grid, totals, keyboard shortcuts and the save and delete entry points.
' Navigation moves the selection in LisNo and then calls GetInvoiceShow, and RecordCount turns
' that position into the record label and the enabled state of the four navigation buttons.
' NEWRECORD clears the form, assigns the next invoice code and number, reloads the grids for that
' code, and then calls BtnEnableFalse to enter edit mode; BTNENABLEDTRUE undoes that switch.
' Several checks use BtnSave.Enabled as the edit-mode flag. DGVINVOICE_CellClick and the
' serial-number dialog share state through DeleteROW, SerialNoR, NotesItemR and EmpID.
Imports Classes
Imports System.Data.SqlClient
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the non-offer detail lines (OfferItem=0) of the current invoice into TbD in ID order.
    ''' The display name column is ItemName for ar-Sa and ItemNameEng for en-Us, and a non-empty
    ''' batch is appended, so item "Bolt" with batch "B7" shows as "Bolt # B7".
    ''' </summary>
    Private Sub FillGridAdju()
        Dim titl As String
        titl = ""
        If currentLanguage = "ar-Sa" Then
            titl = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            titl = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & titl & " else " & titl & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,ItemSpID,EmployeeID,SpeciaQty from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode and OfferItem=0 Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder lets Ad generate insert, update and delete commands from this select
        ' so that later changes to TbD can be written back.
        cmd = New SqlCommandBuilder(Ad)
        ' Fill adds to the rows already in the table, so without this clear the previous invoice's
        ' lines would stay next to the new ones.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' RecordCount enables BtnPrevious only when the index is above 0, so this step normally stays
    ''' inside the list.
    ''' </summary>
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' On an empty list this sets the index to -1, which clears the selection.
    ''' </summary>
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Builds the label from GetMsg texts and a 1-based position, for example index 2 of 10 items
    ''' shows 3 and 10 and enables every navigation button. Index 0 disables First and Previous, and
    ''' the last index disables Next and Last. An empty list gives index -1, so both flags stay
    ''' False, all four buttons are disabled and the form is cleared. Any exception is ignored.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim FirstR, LastR As Boolean
            Dim Cont As Integer
            Dim con As Integer
            FirstR = False
            LastR = False
            con = LisNo.Items.Count
            Cont = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & Cont.ToString & Clsmain.GetMsg("ToN") & con.ToString
            If LisNo.SelectedIndex > 0 Then FirstR = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then LastR = True
            BtnFirst.Enabled = FirstR
            BtnPrevious.Enabled = FirstR
            BtnNext.Enabled = LastR
            BtnLast.Enabled = LastR
            If con = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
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
    ''' Lets through digits (48–57), the decimal point (46) and backspace (8). Every other key is
    ''' marked handled, so it never reaches the numeric boxes listed in Handles.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtTaxItem.KeyPress, TxtPrice.KeyPress, TxtTaxPerItem.KeyPress, TxtNetItems.KeyPress, TxtQtyJob.KeyPress, TxtQtymr.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Return
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Return
        Else
            e.Handled = True
        End If


    End Sub
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Reads the unit quantity from UnitsItems for this item, unit and branch. Val turns a
        ' missing or non-numeric result into 0.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        ' The unit price is rounded to three decimals, the same precision used when a grid row is
        ' loaded back into the entry boxes.
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
    End Sub
    ''' <summary>
    ''' Offer lines can't be deleted or reloaded, and only edit mode (BtnSave enabled) allows either
    ''' action. The BrSer column further down works in both modes.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            Dim YesNo, batchnoCheck, itempNoCehck As String
            Dim frm As FrmInvoiceSerialNo
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                If BtnSave.Enabled = True Then
                    DeleteROW = ""
                    ' DeleteROW keeps the clicked row index as text. RemoveAt gets it through VB's
                    ' implicit string-to-integer conversion.
                    DeleteROW = e.RowIndex.ToString
                    If e.ColumnIndex = DGVINVOICE.Columns.Item("Delete").Index Then
                        YesNo = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        If YesNo = vbYes Then
                            ' The item and batch are read before RemoveAt because CurrentRow
                            ' points to a different row once the clicked one is gone.
                            itempNoCehck = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                            batchnoCheck = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                            DGVINVOICE.Rows.RemoveAt(DeleteROW)
                            DeleteMulteRows(DGVINVOICE, itempNoCehck, batchnoCheck)
                            ' Totals are recalculated only after both removals, so they reflect
                            ' the rows that remain.
                            SumTotal()
                            FillData()
                            DeleteROW = ""
                            ClearText()
                            CmbItemNo.Focus()
                        End If
                    Else
                        ' Order matters here. The item is set and its Leave handler run before the
                        ' unit, the unit handler runs before the warehouse, and GetBatchNo
                        ' receives CmbBatchNo and the warehouse before the batch value is chosen.
                        ' Each selection is therefore made after the step it depends on.
                        TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                        CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                        CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                        TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                        ' This overwrites the price that CmbUnitName_SelectionChangeCommitted just
                        ' computed, so the row's stored price wins over the current list price.
                        TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                        TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                        TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                        SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                        NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                        EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                        TxtQty.Focus()
                    End If
                End If
            End If
            ' The row's serial, notes and employee values are placed in the shared fields before
            ' the dialog opens. Whatever those fields hold after it closes is written back into
            ' the row.
            If e.ColumnIndex = DGVINVOICE.Columns.Item("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                frm = New FrmInvoiceSerialNo
                ' The dialog is editable only while this form is in edit mode. Otherwise it opens
                ' read-only with saving disabled.
                If BtnSave.Enabled = True Then
                    frm.DGVINVOICE.ReadOnly = False
                    frm.TxtNote.ReadOnly = False
                    frm.BtnSave.Enabled = True
                    frm.CmbEmpName.Enabled = True
                    frm.DGVINVOICE.AllowUserToAddRows = True
                Else
                    frm.DGVINVOICE.ReadOnly = True
                    frm.TxtNote.ReadOnly = True
                    frm.BtnSave.Enabled = False
                    frm.CmbEmpName.Enabled = False
                    frm.DGVINVOICE.AllowUserToAddRows = False
                End If
                frm.IID = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                frm.ShowDialog()
                ' ShowDialog does not dispose the form when it closes, so it is disposed here
                ' before the shared values are copied back.
                frm.Dispose()
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.CurrentRow.Cells("EmployeeID").Value = EmpID
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception
            ' An empty grid leaves CurrentRow as Nothing; the resulting exception, like any other
            ' in this handler, is shown to the user here.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))

        End Try
    End Sub
    ''' <summary>
    ''' Attaching this handler stops the grid's default data-error dialog. Formatting or parsing
    ''' errors in cells are silently ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Each function key runs its action only when the matching button is enabled, so shortcuts
    ''' follow the same mode rules as the buttons. A call acts only when PK is 0 and then sets it to
    ''' 1; the next call just resets it to 0, so keys are acted on every other call. No return value
    ''' is assigned, so the function returns False and the key still goes through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (PK = 0) Then
            If (keyData = Keys.F8) Then
                If BtnDelete.Enabled = True Then
                    DELETERECORDmESSGE()
                End If
            End If
            If (keyData = Keys.F2) Then
                If BtnNew.Enabled = True Then
                    NEWRECORD()
                End If
            End If
            If (keyData = Keys.F6) Then
                If BtnUndo.Enabled = True Then
                    BTNUNDORECORD()
                End If
            End If
            If (keyData = Keys.F7) Then
                If BtnFind.Enabled = True Then
                    BTNFINDRECORD()
                End If
            End If
            If (keyData = Keys.F3) Then
                If BtnEdit.Enabled = True Then
                    BTNEDITRECORD()
                End If
            End If
            If (keyData = Keys.F4) Then
                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                End If
            End If
            If (keyData = Keys.F5) Then
                If BtnSave.Enabled = True Then
                    BTNSAVEANDUPDATERECORD()
                End If
            End If
            If (keyData = Keys.Escape) Then
                If BtnExit.Enabled = True Then
                    Me.Close()
                End If
            End If
            PK = 1
        Else
            PK = 0
        End If
    End Function
    ''' <summary>
    ''' Browse mode: Save and Undo are off and the other commands are on. The grids fill their area
    ''' and show headers, and every text box and combo box is disabled.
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
        BtnTransfer.Enabled = True
        BtnSendSMS.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        DGVINVOICER.Dock = DockStyle.Fill
        DGVINVOICER.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        ' This runs after the blanket enables above, so whatever it sets overrides them.
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblBatchNoR.Visible = False
        CmbBatchNoR.Visible = False
    End Sub
    ''' <summary>
    ''' Edit mode, the reverse of BTNENABLEDTRUE. Commands that would leave or replace the record
    ''' are disabled, entry controls are enabled, and navigation is locked.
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
        BtnTransfer.Enabled = False
        BtnSendSMS.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        DGVINVOICER.Dock = DockStyle.Bottom
        DGVINVOICER.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        ' Permission 758 is compared with the text "False", while 759 and 595 are assigned
        ' directly as the enabled state.
        If ClsPer.HasPermission(PermissionString, 758) = "False" Then TxtInvoiceNo.ReadOnly = True
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 759)
        TxtTaxPerItem.Enabled = ClsPer.HasPermission(PermissionString, 595)
        TxtTime.Enabled = False
        ' A non-"0" POS salesman or cashier id fixes that combo and disables it. Defaults are
        ' written only when X is False, as NEWRECORD sets it.
        If SalesmanPosID <> "0" Then
            If X = False Then CmbNameSalesman.SelectedValue = SalesmanPosID
            CmbNameSalesman.Enabled = False
        Else
            If X = False Then CmbNameSalesman.SelectedValue = 0
        End If
        If CashierPosID <> "0" Then
            If X = False Then CmbFund.SelectedValue = CashierPosID
            CmbFund.Enabled = False
        Else
            If X = False Then CmbFund.SelectedIndex = 0
        End If
        ClearText()
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblBatchNoR.Visible = False
        CmbBatchNoR.Visible = False
    End Sub
    ''' <summary>
    ''' Recurses before checking the type, so boxes inside panels, group boxes and tab pages at any
    ''' depth are disabled too. TIBook is handled separately after the loop.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
        TIBook.Enabled = False
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)

            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True

            End If
        Next
        TIBook.Enabled = True
    End Sub
    ''' <summary>
    ''' Does nothing while the invoice number is empty. DocmentPost is called with 30, the same form
    ''' value NEWRECORD uses for numbering, and a non-zero result puts that posting number in the
    ''' title and enables BtnBrowseGaid. totGaid is text compared with 0 through implicit
    ''' conversion. Any error, including a non-numeric result, is ignored and leaves the title
    ''' unchanged.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim totGaid As String
                totGaid = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 30)
                If totGaid <> 0 Then
                    Me.Text = Clsmain.GetMsg("BookingInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & totGaid & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("BookingInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = totGaid
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    Private Sub NEWRECORD()
        Try
            TabControl1.SelectedIndex = 0
            X = False
            ' Clearing comes first so the new code and number are not overwritten. The grids are
            ' then reloaded for the new TxtID before the mode switch.
            CLEARDATA()
            TbD.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 30, "BranchID", BranchID, "FinancialID", FinancialID)
            FillGridAdju()
            FillGridSalesInvoice()
            FillGridMat()
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TIBook.Text = Format(Now, "HH:mm")
            DTBook.Text = Format(Now, "yyyy/MM/dd")
            TxtInvoiceNo.ReadOnly = False
            CmbTypeInvoice.SelectedIndex = 0
            ' BtnEnableFalse runs ClearText and, because X was just set to False, applies the
            ' default salesman and fund.
            BtnEnableFalse()
            TxtInvoiceNo.Focus()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbItemNoMr.Text = ""
            CmbItemNameMr.Text = ""
            ProTax = "1"
            TxtInvoiceNo.SelectAll()
            ' Runs last so the title reflects the freshly assigned invoice number and the
            ' logged-in user.
            PostGaid(UserLoginID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))

        End Try
    End Sub
    ''' <summary>
    ''' Only direct children of the form are cleared, because Me.Controls is not walked recursively.
    ''' The summary labels and totals are then reset to 0.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each C As Control In Me.Controls
            Try
                If TypeOf (C) Is TextBox Or TypeOf (C) Is ComboBox Then
                    C.Text = ""
                End If
            Catch ex As Exception
            End Try
        Next
        LblCustomerBalance.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblReturnInNo.Text = 0
        LblQtyUnit.Text = ""
        TxtTotals.Text = "0"
        TxtPayment.Text = "0"
        TxtLoan.Text = "0"
        TxtRemain.Text = "0"
        TxtTaxTotal.Text = "0"
    End Sub
    ''' <summary>
    ''' For each row, the total adds quantity × price, tax adds TaxDetails, and cost adds CostPrice
    ''' × (quantity + bonus). Profit is total minus cost: qty 2, price 5, cost 3, bonus 1 gives
    ''' total 10, cost 9, profit 1. The running sums stay plain numbers in the text boxes during the
    ''' loop, and GetDis formatting is applied only afterwards.
    ''' </summary>
    Private Sub SumTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtTaxTotal.Text = "0"
        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        For Each my As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = (Val(my.Cells("Quantity").Value) * Val(my.Cells("Price").Value)) + Val(TxtTotals.Text)
            TxtTaxTotal.Text = (Val(my.Cells("TaxDetails").Value)) + Val(TxtTaxTotal.Text)
            LblProfit.Text = (Val(my.Cells("CostPrice").Value)) * (Val(my.Cells("Quantity").Value) + Val(my.Cells("QuantityBouns").Value)) + Val(LblProfit.Text)
            LbLItemQty.Text = (Val(my.Cells("Quantity").Value)) + Val(LbLItemQty.Text)
        Next
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        LblProfit.Text = Math.Round(Val(TxtTotals.Text) - Val(LblProfit.Text), 2)
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))

        ' Without permission 337 the profit is masked, but it is still computed above.
        If ClsPer.HasPermission(PermissionString, 337) = False Then LblProfit.Text = "****"
        FillGridUnit()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Saving needs Validations to pass and at least one detail row; otherwise a message asks for
    ''' items.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' GetReturnNo runs before any checks. The confirmation defaults to No (Button2). A user
    ''' without permission 581 must also pass the PIN dialog, and a result of P = 0 cancels the
    ''' deletion.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        GetReturnNo()
        If BtnDelete.Enabled = True Then
            If TxtID.Text <> "" Then
                Dim msgW As String
                msgW = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If msgW = vbYes Then
                    If ClsPer.HasPermission(PermissionString, 581) = False Then
                        Dim frm As New FrmConfimPasswordPIN
                        frm.ShowDialog()
                        If frm.P = 0 Then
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
        End If
    End Sub
End Class
