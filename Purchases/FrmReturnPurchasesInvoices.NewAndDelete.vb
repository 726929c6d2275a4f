' Handles the grid and toolbar for the purchase-return invoice form: clicking a grid row loads it
' back into the entry controls or removes it, and keyboard shortcuts call the same routines as the
' toolbar buttons. The form has two modes. BtnEnableFalse switches to edit mode (Save and Undo on,
' inputs enabled), and BTNENABLEDTRUE switches back to browse mode. Many handlers check
' BtnSave.Enabled to tell which mode is active. Shared fields carry state between routines:
' DeleteROW holds the clicked row, X tells BtnEnableFalse whether to apply the default cost center
' and fund, and SerialNoR and NotesItemR pass serial data to and from the serial-number dialog.
' DeleteRecord removes the invoice and its journal entry in one SQL transaction.
Imports Classes
Imports BasicData
Imports PointOfSales
Imports Accounting
Imports Inventory_Stocks
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmReturnPurchasesInvoices
    Inherits Form

    ''' <summary>
    ''' Row delete and row reload happen only in edit mode. The BrSer branch below runs in either
    ''' mode, so serials can still be viewed while browsing. Any exception is swallowed by the empty
    ''' Catch.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                ' The row index is kept as a string, and RemoveAt converts it back to an integer.
                ' A header click gives -1.
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim Result As String
                    Result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If Result = DialogResult.Yes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        ' Totals are rebuilt from the remaining rows right after removal, so the
                        ' totals always match what the grid holds.
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ' The item's Leave handler runs before the unit is chosen, so whatever it
                    ' fills is ready before UnitID is selected.
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                    ' The batch list depends on the item, branch and the warehouse just selected.
                    ' It must be refilled before the stored BatchNo can be selected in it.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    ' Val turns an empty or non-numeric cell into 0, so a blank price shows as 0
                    ' rather than failing. Price, discount and tax are rounded to 3 decimals.
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                    TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                    TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                    TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                    ' The row's serials and notes are copied to the shared fields, so they travel
                    ' with the row when it is saved back.
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtQty.Focus()
                End If
            End If
            ' SerialNoR and NotesItemR are filled from the row before the dialog opens. Afterward,
            ' whatever values they hold are written back to the same row.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim frm As New FrmInvoiceSerialNo
                ' The dialog can be edited only while this form is in edit mode. In browse mode it
                ' is read-only, and Save is disabled.
                If BtnSave.Enabled = True Then
                    frm.DGVINVOICE.ReadOnly = False
                    frm.TxtNote.ReadOnly = False
                    frm.BtnSave.Enabled = True
                    frm.DGVINVOICE.AllowUserToAddRows = True
                Else
                    frm.DGVINVOICE.ReadOnly = True
                    frm.TxtNote.ReadOnly = True
                    frm.BtnSave.Enabled = False
                    frm.DGVINVOICE.AllowUserToAddRows = False
                End If
                frm.ShowDialog()
                frm.Dispose()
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
    ''' Because a DataError handler exists, the grid does not show its default error dialog for bad
    ''' cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
#Region "ShorcutMenu"
    'ShorcutMenu
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        'F8
        If keyData = Keys.F8 Then
            ' Each shortcut works only when its matching toolbar button is enabled, so the keys
            ' follow the same browse/edit state as the buttons.
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
                Exit Function
            End If
        End If
        'F2
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
                Exit Function
            End If
        End If
        'F6
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        'F7
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
                Exit Function
            End If
        End If
        'F3
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
                Exit Function
            End If
        End If
        'F4
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        'F5
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        'Esc
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
#End Region
#Region "ManualCode"
    ''' <summary>
    ''' Switches to browse mode: Save and Undo off, the other buttons on, the grid filling the form,
    ''' and every text and combo box disabled. SetThisFormPermissions runs after the buttons are
    ''' enabled, so it has the last say over them.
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
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
    End Sub
    ''' <summary>
    ''' Switches to edit mode. EnableTrueTextBox first enables every input, and the later lines
    ''' narrow that down. TxtTime is disabled again, and the invoice number, tax-per-item, date and
    ''' bonus quantity follow permission checks 717, 596, 718 and 660.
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
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        BTNCONTRALFALSE()
        EnableTrueTextBox(Me)
        ' This permission result is compared with the string "False". The lines below assign
        ' HasPermission straight to Enabled.
        If ClsPer.HasPermission(PermissionString, 717) = ("False") Then
            TxtInvoiceNo.ReadOnly = True
        End If
        TxtTaxPerItem.Enabled = ClsPer.HasPermission(PermissionString, 596)
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 718)
        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 660)
        TxtTime.Enabled = False
        ' A cost center other than "0" from the point-of-sale settings is locked in place. It is
        ' preselected only when X is False, so with X True the current selection is kept.
        If Not CostCenterPosID = "0" Then
            If Not X Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If

            CmbCostCenter.Enabled = False
        Else
            If Not X Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        ' The fund follows the same rule: a non-"0" cashier fund is preset (unless X) and locked.
        ' Otherwise the first fund is chosen when X is False.
        If Not CashierPosID = "0" Then
            If Not X Then
                CmbFund.SelectedValue = CashierPosID
            End If

            CmbFund.Enabled = False
        Else
            If Not X Then
                CmbFund.SelectedIndex = 0
            End If
        End If
        ClearText()
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, so text and combo boxes inside containers are disabled
    ''' too. Other control types keep their state.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = False
        Next
        CmbTypeInvoice.Enabled = False
    End Sub
    ''' <summary>
    ''' Enables every nested text and combo box. Callers then disable the ones that must stay
    ''' locked.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = True
        Next
    End Sub
#End Region
#Region "NewRecord"
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    Private Sub NEWRECORD()
        Try
            ' X is cleared before BtnEnableFalse runs, so the new invoice gets the default cost
            ' center and fund.
            X = False
            CLEARDATA()
            TbD.Clear()
            ' TxtID gets the next InvoiceCode. The visible invoice number is taken from
            ' AllInvoices rows with FrmValue 13, for the current branch and financial year.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 13, "BranchID", BranchID, "FinancialID", FinancialID)
            CmbTypeInvoice.SelectedIndex = 0
            CmbTypeReturn.SelectedIndex = 0
            ' The number is made editable here. BtnEnableFalse then locks it again when permission
            ' 717 is "False".
            TxtInvoiceNo.ReadOnly = False
            TxtInvoiceSalesNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            ProTax = "1"
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            PostGaid(UserLoginID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Private Sub CLEARDATA()
        ' Only the form's direct child controls are reached, unlike the recursive enable routines.
        ' Item combos and labels are reset one by one below.
        For Each Control As Control In Me.Controls
            If TypeOf Control Is TextBox Or TypeOf Control Is ComboBox Then Control.Text = ""
        Next
        LblProviderBalance.Text = 0
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblSalesInNo.Text = 0
        LblQtyUnit.Text = ""
        NewCardNo = ""
        NewMobiePr = ""
        NewAddrePr = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
    End Sub
    ''' <summary>
    ''' Recomputes every footer total from the grid rows, starting from zero each time. The text
    ''' boxes act as running accumulators and are formatted only after the loop. Example: row A has
    ''' qty 2, price 50, discount 10, tax 27 and a non-zero StatsTax; row B has qty 1, price 20,
    ''' discount 0 and StatsTax 0. That gives Totals 120, Discount 10 (Discount% 8.33), Vat1 100,
    ''' Vat0 20, taxable net 90, Tax 27 and Tax% 30.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        LbLItemQty.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        Dim VatWithOut = "0"
        Dim VatWithIt = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(row.Cells("NetDetails").Value) + Val(TxtNet.Text)
            ' The item quantity counts bonus units as well as purchased units.
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value) + Val(LbLItemQty.Text)
            ' A StatsTax of 0 sends the row's gross value to Vat0. Any other value sends it to
            ' Vat1 and adds its after-discount value to VatWithIt.
            If Val(row.Cells("StatsTax").Value) = 0 Then
                VatWithOut = Val(VatWithOut) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)) - Val(row.Cells("DiscountDetails").Value)
                TxtVat0.Text = Val(TxtVat0.Text) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value))
            Else
                VatWithIt = Val(VatWithIt) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)) - Val(row.Cells("DiscountDetails").Value)
                TxtVat1.Text = Val(TxtVat1.Text) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value))
            End If
        Next
        ' Guards against dividing by zero on an empty grid or zero prices. The discount percentage
        ' is then 0.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If
        ' The tax percentage is measured against the discounted value of taxable rows only,
        ' rounded to 1 decimal.
        If Val(VatWithIt) = 0 Then
            TxtTaxPer.Text = 0
        Else
            TxtTaxPer.Text = Math.Round(Val(TxtTaxTotal.Text) * 100 / Val(VatWithIt), 1)
        End If
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        ' Unlike the other totals, the discount amount is rounded but not passed through GetDis.
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        TxtVat0.Text = Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2))
        TxtVat1.Text = Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2))
        FillGridUnit()
    End Sub
#End Region
#Region "Save"
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Saving needs both passing validation and at least one grid row.
        If Validations() Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        Else
            Exit Sub
        End If
    End Sub
#End Region
#Region "Delete"
    Private Sub DELETERECORDmESSGE()
        'DELETERECORDmESSGE
        If Not TxtID.Text = "" Then
            Dim Result As String
            ' The second button (No) is the default, so pressing Enter does not delete.
            Result = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Result = DialogResult.Yes Then
                ' Users without permission 581 must pass the PIN dialog. When its P is 0 the
                ' delete is abandoned.
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim frmCardPass = New FrmConfimPasswordPIN
                    frmCardPass.ShowDialog()
                    If frmCardPass.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()

        Dim Com As SqlCommand
        Dim Con As New SqlConnection
        Con.ConnectionString = SqlConstring
        ' The connection is opened outside the Try, so an open failure goes to the caller rather
        ' than the message box below.
        Con.Open()
        Com = New SqlCommand
        Com.Connection = Con
        Dim defin As Integer
        Dim Tranf As SqlTransaction = Con.BeginTransaction
        Com.Transaction = Tranf
        Com.CommandType = CommandType.StoredProcedure

        Try
            Com.Parameters.Clear()
            Com.CommandText = "Delete_AllInvioces"
            Com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input

            ' The invoice is deleted by its internal code (TxtID), not by the visible invoice
            ' number.
            Com.Parameters(0).Value = CInt(TxtID.Text)

            defin = Com.ExecuteNonQuery
            ' Finds the journal movement posted for this invoice by its number, branch, financial
            ' year and general type 13. An empty result means there is no entry to remove.
            Dim MoveID1 As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 13).ToString

            If Not MoveID1 = "" Then
                ' When GetCountGaid returns "0", the whole movement is deleted. Otherwise only the
                ' detail lines for this document and type 13 are removed, and the rest of the
                ' movement is kept.
                If Clsmain.GetCountGaid(MoveID1, BranchID, FinancialID, TxtInvoiceNo.Text, 13) = "0" Then

                    Com.Parameters.Clear()
                    Com.CommandText = "Delete_MoveGaid"
                    Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input

                    Com.Parameters(0).Value = CInt(MoveID1)

                    defin = Com.ExecuteNonQuery
                Else
                    Com.Parameters.Clear()
                    Com.CommandText = "Delete_MoveGaidDetail"
                    Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input

                    Com.Parameters(0).Value = CInt(MoveID1)
                    Com.Parameters(1).Value = TxtInvoiceNo.Text
                    Com.Parameters(2).Value = 13
                    defin = Com.ExecuteNonQuery
                End If
            End If
            ' The invoice and journal deletes commit together. The steps after this run outside
            ' the transaction.
            Tranf.Commit()
            ' These calls update the movement's debit/credit, write the audit entry with the net
            ' total and row count, refresh the invoice list and move to the last record.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(MoveID1)
            Clsmain.SaveAllTransferDoc("حذف فاتوره مردود مشتريات", 19, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")

            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "13", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so a failure in the
            ' post-commit steps shows the error without attempting a rollback.
            If Tranf.Connection IsNot Nothing Then Tranf.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            Com.Dispose()
            Con.Close()
        End Try
    End Sub
#End Region
End Class
