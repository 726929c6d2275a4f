' Manages browsing, editing and deleting of branch-transfer documents (form value 5 in
' AllInvoices) on this form. The navigation routines move LisNo's selection and reload the shown
' document through GetInvoiceShow. BTNENABLEDTRUE and BtnEnableFalse switch the form between
' browse mode and edit mode. BtnSave.Enabled is the flag that grid clicks and shortcut keys read
' to tell which mode is active. The form shares state through fields such as DeleteROW, SerialNoR,
' NotesItemR, X, Tb and TbD. SUMTotal recomputes the footer figures whenever the grid rows change.
Imports System.Data.SqlClient
Imports Accounting.ClsClasses
Imports BasicData.ClsBasicData
Imports Inventory_Stocks.ClsInventory
Imports PointOfSales.ClsPointOfSales
Imports Reports.ClsReports
Imports Microsoft.Office.Interop
Imports DrawingCrystal = CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form
    Sub PostDone()
        '================POST GAID============'
        Dim NowDateTime As String = Format(Now, "yyyy/MM/dd")
        ' The edit window ends PostDayNo days after the document date. Both dates are zero-padded
        ' year/month/day strings, so the plain string comparison below orders them like dates. For
        ' example, with PostDayNo = 3, edit and delete are locked from the fourth day after the
        ' document date.
        Dim endDate As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If NowDateTime > endDate Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users without permission 342 also lose edit and delete once DocmentPost returns a
        ' nonzero posting number for this document.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 5) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' The label reflects whichever of the two earlier checks left buttons enabled. Delete
        ' still enabled gives the pink message, edit only gives khaki, and neither gives
        ' green-yellow.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub
    Private Sub FillGridAdju()
        Dim strItemName As String = ""
        ' Picks the item-name column that matches the UI language, so the grid shows Arabic or
        ' English item names.
        If currentLanguage = "ar-Sa" Then
            strItemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            strItemName = "ItemNameEng"
        End If
        ' The CASE adds " # " and the batch number to the item name only when BatchNo is
        ' non-empty. This lets two lines of the same item in different batches be told apart.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & strItemName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & strItemName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,NetDetails,CostPrice,OtherPrice,OfferItem,SerialNo,NotesItem,ProductItem,TaxDetails,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder lets Ad derive insert, update and delete commands from this
        ' single-table select. TbD can then be written back through the same adapter.
        cmd = New SqlCommandBuilder(Ad)
        ' The table is cleared first so that Fill replaces the previous document's lines instead
        ' of appending to them.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()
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
    Private Sub BTNPREVIETRECORD()
        ' This steps the list selection, and GetInvoiceShow then loads the document at the new
        ' index. RecordCount disables Previous at the first record and Next at the last.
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
    Private Sub RecordCount()
        Try
            Dim VarFirst As Boolean = False
            Dim VarLast As Boolean = False
            ' For example, with 5 documents and index 0 selected, the label reads 1 of 5. First
            ' and Previous are disabled, and Next and Last are enabled.
            Dim Count As Integer = LisNo.Items.Count
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & (LisNo.SelectedIndex + 1).ToString & Clsmain.GetMsg("ToN") & Count.ToString
            If LisNo.SelectedIndex > 0 Then
                VarFirst = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                VarLast = True
            End If
            BtnFirst.Enabled = VarFirst
            BtnPrevious.Enabled = VarFirst
            BtnNext.Enabled = VarLast
            BtnLast.Enabled = VarLast
            ' With no documents left in the list, the entry fields are cleared so no stale values
            ' stay on screen.
            If Count = 0 Then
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
    Private Sub TxtQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress
        ' Allows only the digits 0-9, the decimal point (46) and Backspace (8). Setting Handled
        ' discards every other character.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then Exit Sub
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then Exit Sub
        e.Handled = True
    End Sub
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Loads the conversion quantity for the chosen item, unit and branch from UnitsItems. It
        ' then loads the price from the price list selected in CmbPrice, rounded to 3 decimals.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 3)
    End Sub
    Private Sub DGVINVOICE_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Row editing and deleting only work in edit mode, where Save is enabled. In browse
            ' mode only the serial-number column responds.
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim ErrorAdgv As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If ErrorAdgv = vbYes Then
                        ' After the row is removed, the totals and the per-unit grid are rebuilt,
                        ' and the entry fields are reset for the next line.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    ' The order matters here. The item is set and its Leave handler runs before
                    ' the unit is chosen. The unit change fills a list price, and the stored line
                    ' price then overwrites it. The batch list is loaded for the warehouse before
                    ' the batch value is selected.
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                    Call Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtQty.Focus()
                End If
            End If
            ' The serial form exchanges data through the shared SerialNoR and NotesItemR fields.
            ' They are seeded from the row before the dialog opens and written back into the row
            ' after it closes. The dialog is read-only unless the document is being edited.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim FrmS As New PointOfSales.FrmInvoiceSerialNo()
                If BtnSave.Enabled = True Then
                    FrmS.DGVINVOICE.ReadOnly = False
                    FrmS.TxtNote.ReadOnly = False
                    FrmS.BtnSave.Enabled = True
                    FrmS.DGVINVOICE.AllowUserToAddRows = True
                Else
                    FrmS.DGVINVOICE.ReadOnly = True
                    FrmS.TxtNote.ReadOnly = True
                    FrmS.BtnSave.Enabled = False
                    FrmS.DGVINVOICE.AllowUserToAddRows = False
                End If
                FrmS.ShowDialog()
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception
            ClearText()
            DeleteROW = ""
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        ' Handling DataError at all stops the grid's default error dialog. The empty block quietly
        ' ignores invalid cell values.
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Maps F2, F3, F4, F5, F6, F7, F8 and Esc to the same routines as the toolbar buttons, but
    ''' only while the matching button is enabled. No return value is ever set, so the function
    ''' yields False, and the key still goes through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Puts the form into browse mode. SetThisFormPermissions runs after every command button is
    ''' enabled, so it can switch off the ones the user may not use.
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
        BtnInventoryDevice.Visible = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode. The invoice number, the price fields and the date each stay
    ''' locked unless the user holds permissions 725, 221 and 726 respectively.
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
        BtnInventoryDevice.Visible = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        If ClsPer.HasPermission(PermissionString, 725) = False Then
            TxtInvoiceNo.ReadOnly = True
        End If
        If ClsPer.HasPermission(PermissionString, 221) = False Then
            CmbPrice.Enabled = False 'disable combo
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 726)
        Me.TxtTime.Enabled = False
        ClearText()
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        BranchWarehouseEnbled()
        'CostCenterPos
        If CostCenterPosID <> "0" Then
            If X = False Then CmbCostCenter.SelectedValue = CostCenterPosID
            CmbCostCenter.Enabled = False
            BtnBrowse.Enabled = False
        Else
            If X = False Then CmbCostCenter.SelectedValue = 0
        End If
    End Sub
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Recurses into each child before testing it, so text boxes and combos inside panels and
        ' group boxes are reached at any depth.
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
        Next
        BtnBrowse.Enabled = False
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox. It enables every nested text box and combo, along with the
    ''' browse button.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
        Next
        BtnBrowse.Enabled = True
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    Private Sub NEWRECORD()
        Try
            ' The order of steps matters. Old values and both tables are cleared, the next
            ' document code and branch/financial-year number are fetched, and the form is switched
            ' to edit mode before defaults are set.
            X = False
            CLEARDATA()
            Tb.Clear()
            TbD.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 5, "BranchID", ModInventory.BranchID, "FinancialID", ModInventory.FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            WareEnable()
            TxtInvoiceNo.Focus()
            GetReturnNo()
            PostGaid(ModInventory.UserLoginID)
            CmbType.SelectedIndex = 0
            TxtTypeOrderNo.Enabled = False
            ' A TypePr of "-1" leaves the price-list choice untouched. Any other value becomes the
            ' default price list index.
            If Not TypePr = "-1" Then
                CmbPrice.SelectedIndex = TypePr
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Sub PostGaid(UserIDR As String)
        Try
            ' Shows in the window title whether this document has a posting number and which user
            ' it belongs to. The posting browse button is enabled only when a nonzero posting
            ' number exists. Any error leaves the title as it was.
            If TxtInvoiceNo.Text <> "" Then
                Dim GaidNo As String = Clsmain.DocmentPost(ModInventory.BranchID, ModInventory.FinancialID, TxtInvoiceNo.Text, 5)
                If GaidNo <> 0 Then
                    Me.Text = Clsmain.GetMsg("TransferBranches") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & GaidNo & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("TransferBranches") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = GaidNo
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CLEARDATA()
        ' Only direct children of the form are cleared, not controls nested in containers. That is
        ' why the item combos and quantity label are reset explicitly below.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        LblCustomerBalance.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblReturnInNo.Text = 0
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        LblQtyUnit.Text = ""
    End Sub
    Private Sub SUMTotal()
        ' Totals are rebuilt from scratch over every grid row. Quantity sums the quantities,
        ' TxtTotal sums quantity times price, and the cost figure sums quantity times CostPrice.
        ' For example, a line of 2 at price 10 with cost 7 adds 20 to the total, 14 to cost, and 6
        ' to profit.
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotal.Text = "0"
        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        For Each Rw As DataGridViewRow In DGVINVOICE.Rows
            LblProfit.Text = Val(Rw.Cells("CostPrice").Value) * Val(Rw.Cells("Quantity").Value) + Val(LblProfit.Text)
            LbLItemQty.Text = Val(Rw.Cells("Quantity").Value) + Val(LbLItemQty.Text)
            TxtTotal.Text = Val(Rw.Cells("Quantity").Value) * Val(Rw.Cells("Price").Value) + Val(TxtTotal.Text)
        Next
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        ' Profit is the price total minus the cost total, rounded to 2 decimals. Users without
        ' permission 337 see it masked.
        LblProfit.Text = Clsmain.GetDis(Math.Round(Val(TxtTotal.Text) - Val(LblProfit.Text), 2))
        TxtTotal.Text = Math.Round(Val(TxtTotal.Text), 2)
        If ClsPer.HasPermission(PermissionString, 337) = False Then LblProfit.Text = "****"
        FillGridUnit()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Saving requires the validation checks to pass and at least one line in the grid.
        ' Otherwise a message asks for items and nothing is saved.
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else : MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        ' GetReturnNo runs before the delete prompt, so the form's related-return values are
        ' refreshed first.
        GetReturnNo()
        If BtnDelete.Enabled = True Then
            Dim ErrorD As String
            If Not TxtID.Text = "" Then
                ErrorD = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If ErrorD = vbYes Then
                    ' Users without permission 581 must confirm with the PIN dialog. A result of P
                    ' = 0 cancels the delete.
                    If ClsPer.HasPermission(PermissionString, 581) = False Then
                        Dim FrmP As New Classes.FrmConfimPasswordPIN
                        FrmP.ShowDialog()
                        If FrmP.P = 0 Then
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
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
End Class
