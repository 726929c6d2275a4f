' Runs the keyboard, grid and mode handling of the cashier sales-return form, where permission
' codes from PermissionString decide which boxes can be edited and shown. The Shown handler loads
' those permissions, then NEWRECORD clears the form, reloads the detail grid through FillGridAdju
' and switches to edit mode through BtnEnableFalse. Choosing an item, from the grid or from the F7
' item map, fills the unit and warehouse combos and then calls FillUnitPrice for price, discount
' and tax. Function keys are routed through ProcessCmdKey to the save, print, delete and new
' actions. Shared fields such as DeleteROW, SerialNoR, NotesItemR and EmpID carry state between
' these handlers and the serial-number dialog.
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Data.SqlClient
Imports App_Settings
Imports PointOfSales.Ports_Printer_Page

Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits Form

    ''' <summary>
    ''' Sets the window title to the return-invoice label followed by the name of the user with this
    ''' ID. Any failure is swallowed, so the title is then left as it was.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            Me.Text = Clsmain.GetMsg("RSalesInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only changes ReadOnly, not Enabled, so it must run after EnableTrueTextBox has enabled the
    ''' boxes. Each permission check either locks or unlocks a box. The tax box is always made
    ''' editable.
    ''' </summary>
    Sub PriceType()
        If ClsPer.HasPermission(PermissionString, 241) = False Then
            TxtPrice.ReadOnly = True
        End If


        ' Unlike the other checks, this one unlocks the net box when the permission is present.
        If ClsPer.HasPermission(PermissionString, 608) = True Then
            TxtNetItems.ReadOnly = False
        End If

        If ClsPer.HasPermission(PermissionString, 413) = False Then
            TxtDiscountItems.ReadOnly = True
            TxtDiscountAmount.ReadOnly = True
            TxtDiscountPer.ReadOnly = True
        End If
        TxtTaxItem.ReadOnly = False
    End Sub
    Private Sub FrmReturnSalesInvoicesCashier_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string must be loaded first, because SetThisFormPermissions and NEWRECORD
        ' (through BtnEnableFalse and PriceType) both read it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        NEWRECORD()
        TxtInvoiceSalesNo.Focus()
        ' Runs after NEWRECORD, so for this user type the combos are enabled again even if
        ' BtnEnableFalse locked them to a fixed POS fund or salesman.
        If Clsmain.GetEnter4("UsersData", "TypeUser", "UserID", UserLoginID) = 0 Then
            CmbFund.Enabled = True
            CmbNameSalesman.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Called both here and from BTNENABLEDTRUE, so the pay-type combo's visibility follows
    ''' permission 544 in either mode.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        CmbTypePay.Visible = ClsPer.HasPermission(PermissionString, 544)
    End Sub
    ''' <summary>
    ''' Only stores the two arguments in the shared fields adjuR and DocNoR for other code to read.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    Private Sub FillGridAdju()
        Dim CmbItemNameD As String = ""

        ' The item-name column follows the UI language. Any other language leaves the column name
        ' empty.
        If currentLanguage = "ar-Sa" Then
            CmbItemNameD = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CmbItemNameD = "ItemNameEng"
        End If
        ' Every loaded row gets ID 0, and a batch is appended to the name. For example, name "Pen"
        ' with batch "B1" shows as "Pen # B1", while an empty batch shows just "Pen".
        Ad = New SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & CmbItemNameD & " else " & CmbItemNameD & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,EmployeeID,ItemSpID,SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,SpeciaState as St,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder derives insert, update and delete commands from this select for
        ' later use of Ad.
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first keeps rows from the previous invoice from staying in TbD.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub
    Private Sub TxtDiscountItems_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDiscountItems.KeyPress, TxtDiscountAmount.KeyPress
        ' Allows digits (48–57), '%' (37), '.' (46) and backspace (8). Any other key is swallowed
        ' by setting Handled.
        If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) And Asc(e.KeyChar) <> 37 Then
            If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtTaxItem.KeyPress, TxtNetItems.KeyPress, TxtPrice.KeyPress
        ' Same filter as the discount boxes, but without '%'. Only digits, '.' and backspace get
        ' through.
        If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Else
                e.Handled = True
            End If
        End If
    End Sub
    Sub FillUnitPrice()
        ' Loads the units-per-item count for the chosen item, unit and branch into TxtQtyFill.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        ' With no original sales invoice number, the price comes from the item's price list and
        ' the discount is zero. Otherwise price, discount and tax are read back from that invoice.
        If TxtInvoiceSalesNo.Text = "" Then
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
            TxtDiscountItems.Text = 0
        Else
            ' Must run before the discount line, which reads the new TxtPrice.
            TxtPrice.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "PR")), 3)
            ' The "DR" value is treated as a percentage of quantity times price. For example, DR
            ' 10, quantity 2 and price 50 give 10 × (2 × 50 × 0.01) = 10.
            TxtDiscountItems.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "DR")) * (Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(0.01)), 3)
            TxtTaxPerItem.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "V")), 3)
        End If

    End Sub
    Private Sub CmbUnitName_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbUnitName.SelectedValueChanged

    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not when code sets SelectedValue. For
    ''' that reason, the grid-click and F7 paths call FillUnitPrice themselves.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted

        FillUnitPrice()

    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            Dim result As String, itemno As String, itemsn As String
            ' Only rows whose OfferItem is "0" can be deleted or loaded for editing. Clicking any
            ' other row just clears the editors.
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                ' Editing and deleting happen only in edit mode, which BtnEnableFalse marks by
                ' enabling BtnSave.
                If BtnSave.Enabled = True Then
                    DeleteROW = ""
                    DeleteROW = e.RowIndex.ToString
                    If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                        result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        If result = vbYes Then
                            DeleteROW = e.RowIndex.ToString
                            itemno = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                            itemsn = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                            ' The row is removed before DeleteMulteRows is called, which receives
                            ' the same item ID and batch. The totals and editors are then
                            ' refreshed.
                            DGVINVOICE.Rows.RemoveAt(DeleteROW)
                            DeleteMulteRows(DGVINVOICE, itemno, itemsn)
                            SUMTotal()
                            FillData()
                            ClearText()
                            DeletePermission()
                            DeleteROW = ""
                            CmbItemNo.Focus()
                        End If
                    Else


                        ' Only rows with an empty St value are copied into the editors. Other rows
                        ' just reset them.
                        If DGVINVOICE.CurrentRow.Cells("St").Value.ToString = "" Then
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
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                            CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                            CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                            Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                            CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                            TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                            TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                            TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                            TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                            TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                            SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                            NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                            EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                            TxtQty.Focus()

                        Else
                            ClearText()
                            DeleteROW = ""
                            CmbItemNo.Focus()
                        End If
                    End If
                End If
            Else
                ClearText()
                CmbItemNo.Focus()
            End If
            ' Checked whatever branch ran above, so the serial dialog opens even for offer rows
            ' and outside edit mode.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                ' The dialog is editable only when this form is in edit mode, and otherwise
                ' read-only.
                Dim mstr As New FrmInvoiceSerialNo
                If BtnSave.Enabled = True Then
                    mstr.DGVINVOICE.ReadOnly = False
                    mstr.TxtNote.ReadOnly = False
                    mstr.BtnSave.Enabled = True
                    mstr.DGVINVOICE.AllowUserToAddRows = True
                Else
                    mstr.DGVINVOICE.ReadOnly = True
                    mstr.TxtNote.ReadOnly = True
                    mstr.BtnSave.Enabled = False
                    mstr.DGVINVOICE.AllowUserToAddRows = False
                End If

                mstr.IID = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                mstr.ShowDialog()

                ' Whatever values SerialNoR, NotesItemR and EmpID hold once the modal dialog
                ' closes are written back into the row.
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.CurrentRow.Cells("EmployeeID").Value = EmpID
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid's default error dialog. The bad value is simply ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' PK flips between 0 and 1 on every call, so keys are handled only when PK is 0 and every
    ''' second call does nothing. Up and Down on the focused grid, already moved here, return True;
    ''' every other key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If PK = 0 Then
            If keyData = Keys.Up Then

                If DGVINVOICE.Rows.Count > 0 Then
                    ' Moves to column 0 of the row above. On the first row nothing changes.
                    Dim previousRow As Integer = DGVINVOICE.CurrentRow.Index - 1

                    If previousRow >= 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE(0, previousRow)

                    End If

                End If
            End If

            If keyData = Keys.Down Then
                If DGVINVOICE.Rows.Count > 0 Then
                    Dim nextRow As Integer = DGVINVOICE.CurrentRow.Index + 1

                    ' Moves to column 0 of the row below. On the last row nothing changes.
                    If nextRow < DGVINVOICE.Rows.Count Then
                        DGVINVOICE.CurrentCell = DGVINVOICE(0, nextRow)

                    End If

                End If
            End If
            If keyData = Keys.F1 Then
                Call NewInvoice()

            End If
            If keyData = Keys.F12 Then
                Call OpenCashDrower()

            End If
            ' Printing is gated on BtnPrint, which BtnEnableFalse enables only with permission
            ' 593.
            If keyData = Keys.F4 Then
                If BtnPrint.Enabled = True Then
                    Call BTNPRINTLASTINVOICE()
                Else

                End If
            End If
            ' F2 starts a new record only outside edit mode, and F5 saves only inside it, both
            ' keyed on BtnSave.Enabled.
            If keyData = Keys.F2 Then
                If BtnSave.Enabled = False Then
                    Call NEWRECORD()
                End If
            End If
            If keyData = Keys.F5 Then
                If BtnSave.Enabled = True Then
                    Call BTNSAVEANDUPDATERECORD()
                Else

                End If

            End If
            If keyData = Keys.F8 Then
                If BtnDelete.Enabled = True Then

                    Call DeleteItems()
                End If
            End If
            If keyData = Keys.F7 Then
                ' BtnFav is visible only in edit mode (set by BtnEnableFalse), so the item map
                ' opens only while editing.
                If BtnFav.Visible = True Then

                    Dim mstr As New FrmItemsMap
                    mstr.ShowDialog()

                    If mstr.ItemNo <> "" Then
                        CmbItemNo.Text = mstr.ItemNo

                        If mstr.ItemNo <> "" Then
                            If Not (CmbItemNo.Text.Trim = "") Then

                                Dim itemname As String = ""
                                If currentLanguage = "ar-Sa" Then
                                    itemname = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                                ElseIf currentLanguage = "en-Us" Then
                                    itemname = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                                End If
                                ' An empty name means the text is not a plain item ID, so it is
                                ' tried as a unit barcode. If that fails, it is handled as a
                                ' weight item, leaving ProcessCmdKey early.
                                If itemname = "" Then
                                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                                        GetBarcodeUnitItems("0")
                                        FillUnitPrice()
                                    ElseIf GetBarcodeUnitItems("1") = True Then
                                        FillUnitPrice()

                                    Else
                                        Call GetItemWeight(CmbItemNo.Text)
                                        Exit Function
                                    End If
                                Else
                                    CmbItemName.Text = itemname
                                    ' The item's AmountVan is multiplied by ProTax, which
                                    ' NEWRECORD sets to "1".
                                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text) * Val(ProTax))
                                    If currentLanguage = "ar-Sa" Then
                                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                                    ElseIf currentLanguage = "en-Us" Then
                                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                                    End If
                                    ' A fixed POS warehouse locks the combo. Otherwise a pending
                                    ' WareID is applied once and then cleared, so it is not reused
                                    ' for the next item.
                                    If WarehousePosID <> "0" Then
                                        CmbWarehoseName.Enabled = False
                                        CmbWarehoseName.SelectedValue = WarehousePosID
                                    ElseIf Not (WareID = "") Then
                                        CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                                        WareID = ""
                                    End If

                                    ' Quantity is set to 1 before FillUnitPrice, so any
                                    ' invoice-based discount is computed for one unit.
                                    TxtQty.Text = 1

                                    FillUnitPrice()
                                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                                End If

                                ' When BarCodeAdd is "True", the item is added to the invoice at
                                ' once, without further input.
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
            If keyData = Keys.Escape Then
                If BtnExit.Enabled = True Then
                    Close()
                End If
            End If
            PK = 1
            Return DGVINVOICE.ContainsFocus AndAlso (keyData = Keys.Up OrElse keyData = Keys.Down)
        Else
            PK = 0
        End If
    End Function
    ''' <summary>
    ''' Switches to view mode. The add button shows, the form's text and combo boxes are disabled,
    ''' the grid fills the form with headers, and saving is off.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnAdd.Visible = True
        BtnFav.Visible = False
        BtnSave.Enabled = False
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Switches to edit mode by enabling every text and combo box, then locking the fields that
    ''' must stay fixed or depend on permissions. PriceType runs last, so its ReadOnly settings
    ''' apply to the now-enabled boxes.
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
        CmbNameCustomers.Enabled = ClsPer.HasPermission(PermissionString, 497)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 593)
        ' A non-"0" POS salesman or cashier fixes that combo to the configured value and locks it.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.SelectedValue = SalesmanPosID
            CmbNameSalesman.Enabled = False
        End If
        If CashierPosID <> "0" Then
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
    Sub NewInvoice()

        ' Opens a separate instance of this form in the same MDI parent, and the current form
        ' stays open.
        Dim mstr As New FrmReturnSalesInvoicesCashier
        mstr.MdiParent = Me.MdiParent
        mstr.Show()

        CmbItemNo.Focus()
    End Sub
    ''' <summary>
    ''' Recurses before testing each control, so text and combo boxes inside nested containers are
    ''' disabled too.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
        Next ctrl
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = True
            End If
        Next ctrl
    End Sub
#Region "New Record"
#Region "NEW RECORD BTN FUNCTION "
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click

        Call NEWRECORD()
    End Sub
    ''' <summary>
    ''' Order matters here. The controls are cleared, the grid is reloaded, a new invoice number and
    ''' time are assigned, then edit mode is entered and the defaults are set. Any exception stops
    ''' the remaining steps silently.
    ''' </summary>
    Private Sub NEWRECORD()

        Try
            Call CLEARDATA()
            Call ClearText()
            ' Cleared before FillGridAdju, so the reload does not use the previous invoice's code.
            TxtID.Text = ""
            FillGridAdju()


            ' The next invoice number comes from AllInvoices, filtered by FrmValue 10, this branch
            ' and this financial period.
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 10, "BranchID", BranchID, "FinancialID", FinancialID)

            TxtTime.Text = Format(Now, "HH:mm")

            DTInvoice.Text = Format(Now, "yyyy/MM/dd")

            Call BtnEnableFalse()
            CmbItemNo.Focus()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbTypeInvoice.SelectedIndex = 0
            CmbNameCustomers.SelectedValue = 0
            ' Resets the tax multiplier used when an item is picked through F7.
            ProTax = "1"
            PostGaid(UserLoginID)
            DeletePermission()
        Catch ex As Exception

        End Try


    End Sub
#End Region

#Region "CLEAR BTN FUNCTION "
    ''' <summary>
    ''' Walks only the form's direct child controls, blanking the text of text and combo boxes.
    ''' Controls inside containers are left as they are.
    ''' </summary>
    Private Sub CLEARDATA()
        ' Clear all control in form
        For Each C As Control In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Then
                C.Text = ""
            End If
        Next
    End Sub

#End Region
#End Region

End Class
