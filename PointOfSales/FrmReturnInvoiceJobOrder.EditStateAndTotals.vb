' Runs the toolbar and grid logic of a return-invoice form: switching between browse and edit
' states, loading an invoice's detail rows, editing or deleting those rows, and recomputing
' totals. NEWRECORD clears the form, reserves new codes, binds the empty detail table through
' FillGridAdju and switches to edit state through BtnEnableFalse. Grid clicks either load a row
' into the entry fields or remove it, and each removal triggers SUMTotal, which rebuilds every
' total from the grid rows. Permission checks run after each state switch so they can override the
' buttons the switch just enabled. Keyboard shortcuts only act when the matching button is
' enabled.
Imports System.Data.SqlClient
Partial Public Class FrmReturnInvoiceJobOrder
    Inherits Form

    ''' <summary>
    ''' Each toolbar button is enabled only when the user holds its permission code. Without
    ''' permission 337 the profit figure is masked. Without permission 788, printing is also blocked
    ''' once LblCopyNo shows a copy count above zero.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        '------------------------------------------------------------------  
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 601)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 602)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 603)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 604)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 605)
        If ClsPer.HasPermission(PermissionString, 337) = False Then LblProfit.Text = "****"
        If ClsPer.HasPermission(PermissionString, 788) = False Then
            If Val(LblCopyNo.Text) > 0 Then BtnPrint.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Stores the two arguments in the shared fields adjuR and DocNoR for other members of the form
    ''' to read; it computes no value of its own.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function

    ''' <summary>
    ''' Picks the Arabic or English item-name column from currentLanguage. When a row has a batch
    ''' number, it is appended to the displayed name after " # ".
    ''' </summary>
    Private Sub FillGridAdju()
        Dim ItemName As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemName = "ItemNameEng"
        End If

        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & ItemName & " else " & ItemName & " +' # '+ BatchNo end " & _
                                " as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails," & _
                                "DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,ItemSpID,EmployeeID,SpeciaQty" & _
                                " from ViewAllInvoice_InvoiceDetails where InvoiceCode = @InvoiceCode Order By ID", SqlConstring)
        ' The invoice code is passed as a parameter, so TxtID.Text is never spliced into the SQL
        ' text.
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' A SqlCommandBuilder lets the adapter generate insert, update and delete commands from
        ' this single-table select.
        cmd = New SqlCommandBuilder(Ad)

        ' Fill appends to existing rows, so the table is cleared first; otherwise reloading would
        ' duplicate the previous invoice's lines.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub

    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtTaxItem.KeyPress, TxtTaxPerItem.KeyPress, TxtPayment.KeyPress
        ' Accepts only digits (codes 48–57), the period (46) and backspace (8); every other key is
        ' swallowed by setting Handled.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        ' An exception from a click on the header row is ignored; any other is shown to the user.
        Try
            '------------------------------- USED TO DELETE A ROW FROM THE GRID--------------------------------------
            '---------------------------------------------------------------------------------------------------------------
            If DGVINVOICE.CurrentRow.Cells.Item("OfferItem").Value.ToString = "0" Then
                ' Rows are only deleted or loaded for editing while the form is in edit state
                ' (Save enabled), and only for rows whose OfferItem is "0".
                If BtnSave.Enabled = True Then
                    DeleteROW = ""
                    DeleteROW = e.RowIndex.ToString
                    If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                        Dim MSG As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        If MSG = vbYes Then
                            ' Item code and batch are read before RemoveAt, because after the
                            ' removal CurrentRow points at a different row.
                            Dim ItemCode As String = DGVINVOICE.CurrentRow.Cells.Item("ItemID").Value.ToString
                            Dim BatchNo As String = DGVINVOICE.CurrentRow.Cells.Item("BatchNo").Value.ToString
                            DGVINVOICE.Rows.RemoveAt(DeleteROW)
                            DeleteMulteRows(DGVINVOICE, ItemCode, BatchNo)
                            SUMTotal()
                            ' After removing the row, totals are rebuilt and the entry fields are
                            ' cleared so no stale values from the deleted line remain.
                            FillData()
                            DeleteROW = ""
                            ClearText()
                            CmbItemNo.Focus()
                        End If
                    Else
                        TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells.Item("ID").Value.ToString
                        CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells.Item("ItemID").Value.ToString
                        ' The item must be resolved before the unit is set, since the unit handler
                        ' looks up quantity and price by CmbItemNo.Text.
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells.Item("UnitID").Value.ToString))
                        ' The unit handler fills TxtPrice from the price list, but the row's
                        ' stored price overwrites it a few lines later. The saved line therefore
                        ' keeps its own price.
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells.Item("WarehouseID").Value.ToString))
                        ' The batch list is rebuilt for this item and warehouse before the row's
                        ' batch is selected, because SelectedValue only matches items already in
                        ' the list.
                        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                        CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("BatchNo").Value.ToString
                        TxtQty.Text = DGVINVOICE.CurrentRow.Cells.Item("Quantity").Value.ToString
                        TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("Price").Value.ToString), 3)
                        TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("TaxDetails").Value.ToString), 3)
                        TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("TaxPerItem").Value.ToString), 3)
                        TxtOfferNo.Text = DGVINVOICE.CurrentRow.Cells.Item("OfferItem").Value.ToString
                        SerialNoR = DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value.ToString
                        NotesItemR = DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value.ToString
                        EmpID = DGVINVOICE.CurrentRow.Cells.Item("EmployeeID").Value.ToString
                        TxtQty.Focus()
                    End If
                End If
            End If
            ' Opens the serial-number dialog for any row, editable only in edit state. The shared
            ' fields are pre-loaded from the row, and whatever they hold after the dialog closes
            ' is written back to the row. If nothing changes in the dialog, the row keeps its
            ' values.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value.ToString
                EmpID = DGVINVOICE.CurrentRow.Cells.Item("EmployeeID").Value.ToString
                Dim FromSerial As New FrmInvoiceSerialNo
                If BtnSave.Enabled = True Then
                    FromSerial.DGVINVOICE.ReadOnly = False
                    FromSerial.TxtNote.ReadOnly = False
                    FromSerial.BtnSave.Enabled = True
                    FromSerial.CmbEmpName.Enabled = True
                    FromSerial.DGVINVOICE.AllowUserToAddRows = True
                Else
                    FromSerial.DGVINVOICE.ReadOnly = True
                    FromSerial.TxtNote.ReadOnly = True
                    FromSerial.BtnSave.Enabled = False
                    FromSerial.CmbEmpName.Enabled = False
                    FromSerial.DGVINVOICE.AllowUserToAddRows = False
                End If
                FromSerial.IID = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                FromSerial.ShowDialog()
                FromSerial.Dispose()
                DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value = NotesItemR
                DGVINVOICE.CurrentRow.Cells.Item("EmployeeID").Value = EmpID
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception
            If e.RowIndex >= 0 Then MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Looks up this item's quantity for the chosen unit in UnitsItems, filtered by item, unit
        ' and branch. Val turns a missing result into 0.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        ' The unit's price is rounded to 3 decimals, matching the precision used when a grid row
        ' is loaded.
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        ' Handling this event stops the grid from showing its default error dialog when a cell
        ' value cannot be formatted or parsed.
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete, Esc close. Each key only
    ''' acts when its toolbar button is enabled, so shortcuts follow the same permission and state
    ''' rules as the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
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
            If BtnExit.Enabled Then
                Me.Close()
            Else
            End If
        End If
    End Function

    ''' <summary>
    ''' Switches to browse state: Save and Undo are off, the other buttons are on, the grid fills
    ''' the form and all inputs are disabled.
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
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        ' Permissions are applied after the buttons are enabled, so a missing permission turns its
        ' button back off.
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        GetEnablRet()
    End Sub

    ''' <summary>
    ''' Locks item, unit, warehouse, customer, salesman, type, price and tax fields and hides the
    ''' batch selector. Both state switches call this last, so these stay locked even in edit state.
    ''' </summary>
    Sub GetEnablRet()
        CmbItemNo.Enabled = False
        CmbItemName.Enabled = False
        CmbUnitName.Enabled = False
        CmbWarehoseName.Enabled = False
        BtnBrowse.Enabled = False
        CmbNameSalesman.Enabled = False
        CmbNameCustomers.Enabled = False
        CmbTypeInvoice.Enabled = False
        TxtPrice.Enabled = False
        TxtNetItems.Enabled = False
        TxtTaxItem.Enabled = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub

    ''' <summary>
    ''' Switches to edit state, enabling every text box and combo box, then re-locking the fields in
    ''' GetEnablRet.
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
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        If ClsPer.HasPermission(PermissionString, 760) = "False" Then TxtInvoiceNo.ReadOnly = True
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 761)
        TxtTaxPerItem.Enabled = ClsPer.HasPermission(PermissionString, 595)
        TxtTime.Enabled = False
        ' When a fixed salesman or cashier is set (not "0"), it is selected and locked. The
        ' default is only applied while X is not True; NEWRECORD sets X to False before calling
        ' this.
        If SalesmanPosID <> "0" Then
            If X <> True Then CmbNameSalesman.SelectedValue = SalesmanPosID
            CmbNameSalesman.Enabled = False
        Else
            If X <> True Then CmbNameSalesman.SelectedValue = 0
        End If
        If CashierPosID <> "0" Then
            If X <> True Then CmbFund.SelectedValue = CashierPosID
            CmbFund.Enabled = False
        Else
            If X <> True Then CmbFund.SelectedIndex = 0
        End If
        ClearText()
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        GetEnablRet()
    End Sub

    ''' <summary>
    ''' Recurses into each child before testing its type, so text boxes and combo boxes inside
    ''' nested containers are also disabled. Other control types are left as they are.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            Me.EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
        Next ' ctrl
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox, enabling every text box and combo box at any nesting depth.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            Me.EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
        Next ' ctrl
    End Sub

    ' -------------------------------------------------BUTTON OF TOOL BARS-------------------------------
    ' ---------------------------------------------------------------------------------------------------------
    '----------------------------------------------------------------------------------------------------------------
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            TbD.Clear()
            ' The new invoice code comes from AllInvoices.InvoiceCode. The visible invoice number
            ' is scoped by form value 31, the current branch and the financial period.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", CStr(31), "BranchID", BranchID, "FinancialID", FinancialID)
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtInvoiceNo.ReadOnly = False
            ' Binds the detail grid to the new code, replacing the previous invoice's rows with
            ' this code's rows.
            FillGridAdju()
            CmbTypeInvoice.SelectedIndex = 0
            ' Called after the header fields are set because BtnEnableFalse clears the entry text
            ' and may set salesman and fund defaults.
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            ProTax = "1"
            TxtOfferNo.Text = 0
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            PostGaid(UserLoginID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    Private Sub CLEARDATA()
        ' Only iterates the form's direct children, so text boxes inside panels or group boxes
        ' keep their text; the counters below are reset separately.
        For Each CTL As Control In Me.Controls
            If TypeOf CTL Is TextBox Or TypeOf CTL Is ComboBox Then
                CTL.Text = ""
            End If
        Next
        LblCustomerBalance.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblReturnInNo.Text = 0
        LblQtyUnit.Text = ""
    End Sub

    ''' <summary>
    ''' Recomputes all totals from the grid rows, using the text boxes as running accumulators
    ''' through Val. LblProfit first accumulates cost (CostPrice × (Quantity + bonus)), then becomes
    ''' net minus tax minus that cost. Example: qty 2, price 10, tax 3, net 23, cost 7, bonus 1
    ''' gives total 20, cost 21 and profit (23−3)−21 = −1.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        For Each Rows As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = (Val(Rows.Cells("Quantity").Value) * Val(Rows.Cells("Price").Value)) + Val(TxtTotals.Text)
            TxtTaxTotal.Text = Val(Rows.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(Rows.Cells("NetDetails").Value) + Val(TxtNet.Text)
            LblProfit.Text = (Val(Rows.Cells("CostPrice").Value) * (Val(Rows.Cells("Quantity").Value) + Val(Rows.Cells("QuantityBouns").Value))) + Val(LblProfit.Text)
            LbLItemQty.Text = Val(Rows.Cells("Quantity").Value) + Val(LbLItemQty.Text)
        Next
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        LblProfit.Text = Math.Round((Val(TxtNet.Text) - Val(TxtTaxTotal.Text)) - Val(LblProfit.Text), 2)
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        ' The mask is applied after the calculation, so the real profit is computed but not shown
        ' without permission 337.
        If ClsPer.HasPermission(PermissionString, 337) = False Then LblProfit.Text = "****"
        FillGridUnit()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Validation runs first. An invoice with no detail rows is refused with a message and
        ' never reaches SaveRecord.
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        End If
    End Sub

    Private Sub DELETERECORDmESSGE()
        ' Deletion needs a loaded invoice code and a Yes confirmation. Without permission 581, the
        ' PIN dialog must also report success through its P property, or the delete is abandoned.
        If TxtID.Text <> "" Then
            Dim MSG As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MSG = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim frm As New Classes.FrmConfimPasswordPIN
                    frm.ShowDialog()
                    If frm.P = False Then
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
