' Handles the sales-invoice receipt form's browse and edit modes, its invoice-line grid, running
' totals, function-key shortcuts and whole-invoice deletion. BTNENABLEDTRUE sets browse mode and
' BtnEnableFalse sets edit mode, and BtnSave.Enabled is the flag the grid click uses to tell which
' mode is active. In edit mode a grid click either removes a line and recomputes totals through
' SUMTotal, or copies the line back into the entry fields. Deleting an invoice asks for
' confirmation, may ask for a PIN, runs a stored procedure in a transaction, then logs the
' deletion and reloads the invoice list.
Imports System.Data.SqlClient
Partial Public Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form

    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            Dim Answer As String
            ' Lines can only be changed in edit mode, which is the only mode where BtnEnableFalse
            ' has enabled the Save button.
            If BtnSave.Enabled = True Then
                ' DeleteROW is a form-level string that holds the clicked row index as text, and
                ' it is emptied again once the delete finishes.
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    ' Button2 makes No the default, so pressing Enter keeps the row.
                    Answer = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If Answer = vbYes Then
                        DeleteROW = e.RowIndex.ToString
                        ' After the row is removed, SUMTotal recomputes the footer totals from the
                        ' rows that remain.
                        DGVINVOICE.Rows.RemoveAt(CInt(DeleteROW))
                        SUMTotal()
                        FillData()
                        ClearText()
                        DeleteROW = ""
                        CmbItemNo.Focus()
                    End If
                Else
                    ' Any other cell loads the clicked line into the entry fields so it can be
                    ' edited.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ' The item combo's Leave handler is called directly, so the item-dependent
                    ' logic runs before the unit and warehouse are set, just as if focus had left
                    ' the combo.
                    CmbItemNo_Leave(sender, e)

                    ' Val turns an empty cell into 0 before CInt, so a blank UnitID selects value
                    ' 0 instead of throwing.
                    CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                    CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                    ' The batch combo is handed over for the row's item, branch and warehouse
                    ' before the row's batch is selected on the next line.
                    Clsmain.GetBatchNo(CmbItemNo.Text, ModPointOfSales.BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)

                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    ' Numeric cells are rounded to three decimals for display; for example,
                    ' 12.34567 shows as 12.346.
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                    TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                    TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                    TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                    TxtQty.Focus()
                End If
            End If
        Catch ex As Exception
            ClearText()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event with an empty body stops the grid from showing its default data-error
    ''' dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Maps function keys to the toolbar actions: F2 new, F3 edit, F4 print, F5 save, F6 undo, F7
    ''' find, F8 delete, Esc close. A key acts only while its button is enabled, and returning True
    ''' marks the key as handled so the focused control never receives it. Keys whose button is
    ''' disabled fall through to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                               ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then
                DELETERECORDmESSGE()
                Return True
            Else
            End If
        End If

        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
                Return True
            Else
            End If
        End If

        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then
                BTNUNDORECORD()
                Return True
            Else
            End If
        End If

        If keyData = Keys.F7 Then
            If BtnFind.Enabled Then
                BTNFINDRECORD()
                Return True
            Else
            End If
        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                BTNEDITRECORD()
                Return True
            Else
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
                Return True
            Else
            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
                Return True
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
                Return True
            Else
            End If
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Puts the form into browse mode. Save and Undo are turned off, the grid fills the form, and
    ''' every text box and combo box is disabled.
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
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        ' Permissions are applied after the buttons are set, so any change they make to the
        ' buttons is the one that stands.
        SetThisFormPermissions()
        TxtTime.Enabled = False
        GetEnablRet()
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode, the mirror of BTNENABLEDTRUE. The grid docks to the bottom
    ''' with its headers hidden, and all inputs are enabled before specific ones are locked again.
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

        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        ' This runs after NEWRECORD unlocks the invoice number, so a user without permission 767
        ' still ends up with a read-only number.
        If ClsPer.HasPermission(ModPointOfSales.PermissionString, 767) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If

        DTInvoice.Enabled = ClsPer.HasPermission(ModPointOfSales.PermissionString, 768)
        TxtTime.Enabled = False
        ' GetEnablRet runs after the blanket enable, so its fields stay disabled even in edit
        ' mode.
        GetEnablRet()

        ' The bonus-quantity and batch fields are hidden in both modes.
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False

        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False

    End Sub
    ''' <summary>
    ''' Disables the item, unit, warehouse, party, invoice-type, price, discount and tax inputs, and
    ''' makes the discount amount read-only. Both mode setters call it last so these fields stay
    ''' locked.
    ''' </summary>
    Public Sub GetEnablRet()
        CmbItemNo.Enabled = False
        CmbItemName.Enabled = False

        CmbUnitName.Enabled = False
        CmbWarehoseName.Enabled = False
        BtnBrowse.Enabled = False

        CmbNameSalesman.Enabled = False
        CmbNameCustomers.Enabled = False
        CmbTypeInvoice.Enabled = False
        CmbPrice.Enabled = False

        TxtPrice.Enabled = False

        TxtDiscountItems.Enabled = False
        TxtNetItems.Enabled = False

        TxtDiscountAmount.ReadOnly = True
        TxtBounsQty.Enabled = False

        TxtTaxItem.Enabled = False

    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, so text and combo boxes nested inside panels or group
    ''' boxes are disabled as well.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Enables every text box and combo box at any nesting depth; callers lock specific fields
    ''' again afterwards.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = True
            End If

        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' Starts a new invoice. It takes the next InvoiceCode and the next invoice number for this
    ''' branch and financial period, where FrmValue 20 is the same filter used when the invoice list
    ''' is refilled. It also stamps the current time and date and switches to edit mode. Any
    ''' failure, for example an empty invoice-type list at SelectedIndex 0, is shown as a message.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            TbD.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            CmbTypeInvoice.SelectedIndex = 0

            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 20, "BranchID", ModPointOfSales.BranchID, "FinancialID", FinancialID)

            TxtTime.Text = Format(Now, "HH:mm")

            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")
            TxtInvoiceNo.ReadOnly = False
            FillGridAdju()

            BtnEnableFalse()
            TypeInvoice()

            CmbNameSalesman.SelectedValue = 0
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            ProTax = "1"

            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            PostGaid(ModPointOfSales.UserLoginID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Clears only controls placed directly on the form; unlike EnableFalseTextBox, it does not
    ''' descend into containers.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the invoice totals from every grid row. Running sums are kept as text in the boxes
    ''' and read back through Val. Example: row A has qty 2, price 10, discount 1, tax 2.85 and
    ''' StatsTax 1; row B has qty 3, price 5 and StatsTax 0. That gives Totals 35, Vat1 20, Vat0 15
    ''' and V1 19. The discount percent is 1*100/35, which rounds to 2.86, and the tax percent is
    ''' 2.85*100/19, which is 15.
    ''' </summary>
    Private Sub SUMTotal()
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        Dim V0 As String = "0"
        Dim V1 As String = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(row.Cells("NetDetails").Value) + Val(TxtNet.Text)
            ' StatsTax 0 rows go to the Vat0 bucket and all other rows to Vat1. Vat boxes hold
            ' gross quantity times price, while V0 and V1 subtract the line discount.
            If Val(row.Cells("StatsTax").Value) = 0 Then
                V0 = Val(V0) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)

                TxtVat0.Text = Val(TxtVat0.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)

            Else
                V1 = Val(V1) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)

                TxtVat1.Text = Val(TxtVat1.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)
            End If

        Next

        ' The zero checks avoid dividing by zero when there are no rows or no taxable amount.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If

        If Val(V1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            TxtTaxPer.Text = Math.Round(Val(TxtTaxTotal.Text) * 100 / Val(V1), 1)
        End If

        ' Rounding happens only after the percentages are computed, so the percentages use the
        ' unrounded sums.
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        TxtVat0.Text = Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2))
        TxtVat1.Text = Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2))

    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Saving needs Validations to pass and at least one grid row.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs a loaded invoice. After a confirmation that defaults to No, users without permission
    ''' 581 must pass the PIN dialog, and P = 0 cancels the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim IntDelete As String
            IntDelete = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If IntDelete = vbYes Then
                If Not ClsPer.HasPermission(ModPointOfSales.PermissionString, 581) Then
                    Dim frm As New Classes.FrmConfimPasswordPIN
                    frm.ShowDialog()
                    If frm.P = 0 Then Exit Sub
                End If

                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()

    End Sub

    ''' <summary>
    ''' Deletes the invoice by its InvoiceCode through the stored procedure inside a transaction. It
    ''' then logs the deletion, refills the invoice list and moves to the last record.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim Conn As New SqlClient.SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim Command As New SqlClient.SqlCommand
        Command.Connection = Conn
        Dim MyTrans As SqlClient.SqlTransaction = Conn.BeginTransaction
        Command.Transaction = MyTrans
        Command.CommandType = CommandType.StoredProcedure
        Try
            Command.Parameters.Clear()
            Command.CommandText = "Delete_AllInvioces"
            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(0).Value = CInt(TxtID.Text)
            Command.ExecuteNonQuery()

            ' The commit comes before logging and refreshing, so a later failure there leaves the
            ' deletion in place.
            MyTrans.Commit()
            ' The log reads the invoice number, net total and row count from the form before
            ' BTNLASTRECORD replaces them.
            Clsmain.SaveAllTransferDoc("حذف أمر فسح فاتورة مبيعات", 60, 2, TxtInvoiceNo.Text, ModPointOfSales.BranchID, CStr(Clsmain.GetDisNo(TxtNet.Text)), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", ModPointOfSales.BranchID, "FrmValue", "20", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' A committed SqlTransaction no longer has a Connection, so this check skips Rollback
            ' when the failure happened after the commit.
            If MyTrans.Connection IsNot Nothing Then MyTrans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Command.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Changing the warehouse reloads the batch choices for the current item and branch in the new
    ''' warehouse.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, ModPointOfSales.BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub
End Class
