' Runs the materials tab of the job-order invoice form. The user enters an item by number or by
' name and it is checked against Items or picked in a search dialog. Unit and warehouse lists are
' then filled for the branch, and a material quantity and job quantity are entered, with the
' remaining quantity derived from them. The line is then added to TbR, which backs DGVINVOICER, or
' an existing line is overwritten. Form fields link the handlers: DeleteROW holds the grid row
' being edited (empty means add), WareID carries a warehouse from the search dialog until a lookup
' applies it, and SerialNoR and NotesItemR carry each row's serial numbers and notes between the
' grid and the serial-number dialog.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging

Imports BasicData.Accounts_DAL
Imports BasicData.Posting_DAL
Imports BasicData.PointOfSales
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports System.Resources
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Math
Imports BasicData.Items_DAL
Imports BasicData.PointOfSales.Functions
Imports CrystalDecisions.Shared

Imports SPAN_API_WrapperClass
Imports BasicData.Classes.Functions

Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resolves a typed item number when focus leaves the box. The name is read from the column for
    ''' the current language; if the language is neither ar-Sa nor en-Us, ItemNo stays empty and the
    ''' search dialog opens, just as for an unknown number.
    ''' </summary>
    Private Sub CmbItemNoMr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNoMr.Leave
        Try
            If CmbItemNoMr.Text.Trim <> "" Then
                Dim ItemNo As String = ""
                If ModPointOfSales.currentLanguage = "ar-Sa" Then
                    ItemNo = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNoMr.Text)
                ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                    ItemNo = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNoMr.Text)
                End If

                If ItemNo = "" Then

                    ' The search dialog is prefilled with the typed number; an empty ItemSearchNo
                    ' on return means nothing was picked, so focus goes back to the number box.
                    Dim FrmSearchItem1 As New BasicData.FrmSearchItemsAll
                    FrmSearchItem1.GETITEMSNO("", CmbItemNoMr.Text)
                    FrmSearchItem1.ShowDialog()
                    If FrmSearchItem1.ItemSearchNo.Trim = "" Then
                        CmbItemNoMr.Focus()
                    Else
                        CmbItemNoMr.Text = FrmSearchItem1.ItemSearchNo
                        CmbItemNameMr.Text = FrmSearchItem1.ItemSearchName
                        CmbItemNoMr.Focus()

                        ' The dialog's warehouse is kept in WareID instead of being selected here,
                        ' because the warehouse list has not been filled for this item in this
                        ' branch; the lookup branch below applies and clears it.
                        WareID = FrmSearchItem1.WareSearchNo


                        CmbUnitNameMr.Focus()
                        CmbBatchNoR.SelectedValue = FrmSearchItem1.BacthSearchNo

                    End If
                Else
                    ' Known item: show its name, then fill the unit list (with its Qty column) and
                    ' the warehouse list, both restricted to this item and BranchID.
                    CmbItemNameMr.Text = ItemNo
                    If ModPointOfSales.currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    End If
                    ' A WarehousePosID other than "0" pins the warehouse and locks the combo.
                    ' Otherwise a warehouse carried over from the search dialog is selected once,
                    ' and WareID is cleared so it does not carry over to the next item.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseNameMr.Enabled = False
                        CmbWarehoseNameMr.SelectedValue = WarehousePosID
                    Else
                        If WareID <> "" Then
                            CmbWarehoseNameMr.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    ' Selecting values from code does not raise SelectionChangeCommitted, so both
                    ' handlers are called directly; the unit handler loads TxtQtyFillMr for the
                    ' selected unit.
                    CmbUnitNameMr_SelectionChangeCommitted(sender, e)
                    CmbWarehoseNameMr_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try


    End Sub
    ''' <summary>
    ''' Enter moves on to the unit only when a name is present; F1 opens the search dialog prefilled
    ''' with the typed name.
    ''' </summary>
    Private Sub CmbItemNameMr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNameMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemNameMr.Text.Trim = "" Then
                    CmbItemNameMr.Focus()
                Else
                    CmbUnitNameMr.Focus()

                End If
            Case Keys.F1
                If CmbItemNameMr.Text.Trim <> "" Then
                    Dim FrmSearchItem1 As New BasicData.FrmSearchItemsAll
                    FrmSearchItem1.GETITEMSNO(CmbItemNameMr.Text, "")
                    FrmSearchItem1.ShowDialog()
                    If FrmSearchItem1.ItemSearchNo.Trim = "" Then
                        CmbItemNameMr.Focus()
                    Else
                        CmbItemNoMr.Text = FrmSearchItem1.ItemSearchNo
                        CmbItemNameMr.Text = FrmSearchItem1.ItemSearchName

                        WareID = FrmSearchItem1.WareSearchNo


                        CmbUnitNameMr.Focus()
                        CmbBatchNoR.SelectedValue = FrmSearchItem1.BacthSearchNo
                    End If

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Does the same as CmbItemNoMr_Leave, but keyed by name: GetEnter4 is asked for ItemID by the
    ''' name column of the current language, and a hit writes the number into CmbItemNoMr before the
    ''' lists are filled. Errors here are caught without showing a message.
    ''' </summary>
    Private Sub CmbItemNameMr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNameMr.Leave
        Try
            If CmbItemNameMr.Text.Trim <> "" Then
                Dim ItemNo As String = ""
                If ModPointOfSales.currentLanguage = "ar-Sa" Then
                    ItemNo = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemNameMr.Text)
                ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                    ItemNo = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemNameMr.Text)
                End If

                If ItemNo = "" Then
                    Dim FrmSearchItem1 As New BasicData.FrmSearchItemsAll
                    FrmSearchItem1.GETITEMSNO(CmbItemNameMr.Text, "")
                    FrmSearchItem1.ShowDialog()
                    If FrmSearchItem1.ItemSearchNo.Trim = "" Then
                        CmbItemNameMr.Focus()
                    Else
                        CmbItemNoMr.Text = FrmSearchItem1.ItemSearchNo
                        CmbItemNameMr.Text = FrmSearchItem1.ItemSearchName
                        CmbItemNoMr.Focus()

                        WareID = FrmSearchItem1.WareSearchNo


                        CmbUnitNameMr.Focus()
                        CmbItemNoMr.SelectedValue = FrmSearchItem1.BacthSearchNo
                    End If
                Else
                    CmbItemNoMr.Text = ItemNo

                    If ModPointOfSales.currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    End If
                    If WarehousePosID <> "0" Then
                        CmbWarehoseNameMr.Enabled = False
                        CmbWarehoseNameMr.SelectedValue = WarehousePosID
                    Else
                        If WareID <> "" Then
                            CmbWarehoseNameMr.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    CmbUnitNameMr_SelectionChangeCommitted(sender, e)
                    CmbWarehoseNameMr_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Enter skips the warehouse box when it is disabled, which is the case once WarehousePosID has
    ''' pinned the warehouse.
    ''' </summary>
    Private Sub CmbUnitNameMr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitNameMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter


                If CmbWarehoseNameMr.Enabled = True Then
                    CmbWarehoseNameMr.Focus()
                Else
                    TxtQtymr.Focus()
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Handles the warehouse box of the other entry area (CmbWarehoseName, not the Mr one). Enter
    ''' hides the batch controls and goes to TxtQty when CmbBatchNo holds exactly one entry;
    ''' otherwise it shows them and focuses the batch list. F1 toggles the batch controls.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                If CmbBatchNo.Items.Count = 1 Then

                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()

                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True

                    CmbBatchNo.Focus()
                End If
            Case Keys.F1

                If LblBatchNo.Visible Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False

                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True

                    CmbBatchNo.Focus()
                End If

        End Select

    End Sub

    Private Sub BtnAddMt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddMt.Click
        BtnAddItemsMr()
    End Sub

    ''' <summary>
    ''' Checks the entry controls in a fixed order and stops at the first failure, showing its
    ''' message and, for all but the first check, focusing the failing control. It returns True only
    ''' if every check passes. Quantities go through Val, so text such as "abc" counts as 0 and
    ''' fails.
    ''' </summary>
    Function ValidationsDataMr() As Boolean
        Dim flag As Boolean = True
        ' The item number must exist in Items; ItemID is used here as both the returned column and
        ' the filtered column.
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNoMr.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            flag = False

        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNoMr.Text) = "1" Then
            ' An item whose StatsItems value is "1" is refused with the NotActive message.
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNoMr.Focus()
            flag = False
        ElseIf Len(CmbItemNameMr.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNameMr.Focus()
            flag = False

        ElseIf Len(CmbUnitNameMr.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitNameMr.Focus()
            flag = False
        ElseIf CmbWarehoseNameMr.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseNameMr.Focus()
            flag = False
        ElseIf Val(TxtQtymr.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtymr.Focus()
            flag = False
        ElseIf Val(TxtQtyFillMr.Text) = 0 Then
            ' TxtQtyFillMr comes from the unit's Qty, so a unit with no UnitsItems row for this
            ' branch gives 0 and is blocked here.
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFillMr.Focus()
            flag = False

        End If

        Return flag

    End Function
    ''' <summary>
    ''' Adds or updates a material line. An empty item number only returns focus. After validation,
    ''' a set DeleteROW (a row picked in the grid) is updated in place. Otherwise IsValis1 is asked
    ''' about the same item, unit, warehouse and batch: an empty answer adds a new TbR row, and any
    ''' other answer is passed to EditInvoiceMr as the row to overwrite. In every case FillData then
    ''' runs, DeleteROW returns to add mode and the batch controls are hidden.
    ''' </summary>
    Sub BtnAddItemsMr()

        If CmbItemNoMr.Text.Trim = "" Then

            CmbItemNoMr.Focus()

        Else

            Try

                Dim flag As Boolean
                flag = ValidationsDataMr()

                If flag = True Then


                    If DeleteROW <> "" Then
                        EditInvoiceMr(CInt(DeleteROW))

                    End If


                    ' DeleteROW is still set after the edit above, so this add branch is skipped
                    ' in that case; it is cleared only after FillData.
                    If DeleteROW = "" Then


                        If IsValis1(CmbItemNoMr.Text, CmbUnitNameMr.SelectedValue, CmbWarehoseNameMr.SelectedValue, CmbBatchNoR.SelectedValue) = "" Then
                            Dim dr As DataRow = TbR.NewRow

                            dr("ItemIDR") = CmbItemNoMr.Text
                            ' A selected batch is appended to the shown name, e.g. item "Bolt"
                            ' with batch "7" becomes "Bolt # 7".
                            If CmbBatchNoR.SelectedValue = "" Then
                                dr("ItemName") = CmbItemNameMr.Text
                            Else
                                dr("ItemName") = CmbItemNameMr.Text & " # " & CmbBatchNoR.SelectedValue
                            End If
                            dr("UnitIDR") = CmbUnitNameMr.SelectedValue
                            dr("Unit") = CmbUnitNameMr.Text

                            dr("WarehouseIDR") = CmbWarehoseNameMr.SelectedValue
                            dr("Warehouse") = CmbWarehoseNameMr.Text

                            ' QuantityR holds the material quantity, OtherPriceR gets the job
                            ' quantity from TxtQtyJob and QtyRemainR their difference; the bonus
                            ' quantity is set to 0.
                            dr("QuantityR") = Val(TxtQtymr.Text)
                            dr("QuantityBounsR") = 0

                            dr("QuantityFullR") = Val(TxtQtyFillMr.Text)
                            dr("OtherPriceR") = Val(TxtQtyJob.Text)
                            dr("QtyRemainR") = Val(TxtQtyRemin.Text)

                            ' Serial numbers and notes come from the shared fields that the
                            ' serial-number path in DGVINVOICER_CellClick fills.
                            dr("SerialNoRe") = SerialNoR
                            dr("NotesItemRe") = NotesItemR
                            dr("BatchNoR") = CmbBatchNoR.SelectedValue

                            TbR.Rows.Add(dr)
                            DGVINVOICER.DataSource = TbR
                            Call ClearText()

                            Call MoveRow1(1)

                        Else
                            ' A matching line already exists, so its row is overwritten with the
                            ' entered values instead of being added again.
                            EditInvoiceMr(IsValis1(CmbItemNoMr.Text, CmbUnitNameMr.SelectedValue, CmbWarehoseNameMr.SelectedValue, CmbBatchNoR.SelectedValue))
                        End If
                    End If
                    FillData()
                    DeleteROW = ""
                    LblBatchNoR.Visible = False
                    CmbBatchNoR.Visible = False
                End If


                CmbItemNoMr.Focus()


            Catch ex As Exception
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the cells of grid row ROW with the current entry controls, using the same fields
    ''' and batch naming as a new row, then clears the entry controls. Exceptions are rethrown so
    ''' that BtnAddItemsMr's handler shows them.
    ''' </summary>
    Function EditInvoiceMr(ByVal ROW As Integer)
        Try

            DGVINVOICER.Rows(ROW).Cells("ItemIDR").Value = CmbItemNoMr.Text
            If CmbBatchNoR.SelectedValue = "" Then
                DGVINVOICER.Rows(ROW).Cells("ItemName").Value = CmbItemNameMr.Text
            Else
                DGVINVOICER.Rows(ROW).Cells("ItemName").Value = CmbItemNameMr.Text & " # " & CmbBatchNoR.SelectedValue
            End If
            DGVINVOICER.Rows(ROW).Cells("UnitIDR").Value = CmbUnitNameMr.SelectedValue
            DGVINVOICER.Rows(ROW).Cells("Unit").Value = CmbUnitNameMr.Text
            DGVINVOICER.Rows(ROW).Cells("WarehouseIDR").Value = CmbWarehoseNameMr.SelectedValue
            DGVINVOICER.Rows(ROW).Cells("Warehouse").Value = CmbWarehoseNameMr.Text
            DGVINVOICER.Rows(ROW).Cells("BatchNoR").Value = CmbBatchNoR.SelectedValue
            DGVINVOICER.Rows(ROW).Cells("QuantityR").Value = Val(TxtQtymr.Text)
            DGVINVOICER.Rows(ROW).Cells("QuantityBounsR").Value = 0
            DGVINVOICER.Rows(ROW).Cells("OtherPriceR").Value = Val(TxtQtyJob.Text)
            DGVINVOICER.Rows(ROW).Cells("QtyRemainR").Value = Val(TxtQtyRemin.Text)

            DGVINVOICER.Rows(ROW).Cells("QuantityFullR").Value = Val(TxtQtyFillMr.Text)
            DGVINVOICER.Rows(ROW).Cells("SerialNoRe").Value = SerialNoR
            DGVINVOICER.Rows(ROW).Cells("NotesItemRe").Value = NotesItemR
            Call ClearText()

        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Loads the chosen unit's Qty from UnitsItems, filtered by item, unit and branch; Val turns an
    ''' empty lookup into 0.
    ''' </summary>
    Private Sub CmbUnitNameMr_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitNameMr.SelectionChangeCommitted

        TxtQtyFillMr.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNoMr.Text, "UnitID", CmbUnitNameMr.SelectedValue, "BranchID", BranchID))


    End Sub
    ''' <summary>
    ''' Enter with a quantity of zero or less keeps focus on the quantity box; otherwise focus moves
    ''' to the job quantity.
    ''' </summary>
    Private Sub TxtQtymr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtymr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQtymr.Text) <= 0 Then
                    TxtQtymr.Focus()

                Else
                    TxtQtyJob.Focus()

                End If
        End Select
    End Sub


    ''' <summary>
    ''' Edits and deletes only while BtnSave is enabled and the current row has an item. The clicked
    ''' row index is kept in DeleteROW, so the next add updates that row. The DeleteMr column asks
    ''' for confirmation, with No as the default button, then removes the row and calls FillData;
    ''' any other column loads the row back into the entry controls.
    ''' </summary>
    Private Sub DGVINVOICER_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICER.CellClick

        Try
            If BtnSave.Enabled Then
                If DGVINVOICER.CurrentRow.Cells("ItemIDR").Value.ToString <> "" Then
                    DeleteROW = ""

                    DeleteROW = e.RowIndex.ToString
                    If e.ColumnIndex = DGVINVOICER.Columns("DeleteMr").Index Then

                        Dim _Delete As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        If _Delete = vbYes Then
                            DGVINVOICER.Rows.RemoveAt(DeleteROW)
                            FillData()
                            DeleteROW = ""
                            ClearText()

                            CmbItemNoMr.Focus()
                        End If


                    Else
                        CmbItemNoMr.Text = DGVINVOICER.CurrentRow.Cells("ItemIDR").Value.ToString
                        ' Running the Leave handler refills the unit and warehouse lists for this
                        ' item before their values are selected. The batch list is filled by
                        ' GetBatchNo for the selected warehouse before the batch value is set,
                        ' because SelectedValue can only pick an entry that is already in the
                        ' list.
                        CmbItemNoMr_Leave(sender, e)
                        CmbUnitNameMr.SelectedValue = CInt(Val(DGVINVOICER.CurrentRow.Cells("UnitIDR").Value.ToString))

                        CmbUnitNameMr_SelectionChangeCommitted(sender, e)

                        CmbWarehoseNameMr.SelectedValue = CInt(Val(DGVINVOICER.CurrentRow.Cells("WarehouseIDR").Value.ToString))

                        Clsmain.GetBatchNo(CmbItemNoMr.Text, BranchID, CmbWarehoseNameMr.SelectedValue, CmbBatchNoR)

                        CmbBatchNoR.SelectedValue = DGVINVOICER.CurrentRow.Cells("BatchNoR").Value.ToString
                        ' TxtQtymr is set before TxtQtyJob, so the cap in TxtQtyJob_TextChanged
                        ' compares against the loaded quantity. Both are rounded to two decimals,
                        ' e.g. 2.3456 shows as 2.35.
                        TxtQtymr.Text = Math.Round(Val(DGVINVOICER.CurrentRow.Cells("QuantityR").Value.ToString), 2)
                        TxtQtyJob.Text = Math.Round(Val(DGVINVOICER.CurrentRow.Cells("OtherPriceR").Value.ToString), 2)

                        SerialNoR = DGVINVOICER.CurrentRow.Cells("SerialNoRe").Value.ToString

                        NotesItemR = DGVINVOICER.CurrentRow.Cells("NotesItemRe").Value.ToString

                        CmbItemNoMr.Focus()

                    End If

                End If

            End If

            ' The BrSer1 column opens the serial-number dialog even when saving is disabled; in
            ' that case the dialog's grid, note, employee and save controls are read-only.
            ' SerialNoR and NotesItemR are loaded from the row before the dialog opens and written
            ' back to the row after it closes, so whatever the dialog leaves in them becomes the
            ' row's value. EmpID is reset to 0 first.
            If e.ColumnIndex = DGVINVOICER.Columns("BrSer1").Index Then
                SerialNoR = DGVINVOICER.CurrentRow.Cells("SerialNoRe").Value.ToString
                NotesItemR = DGVINVOICER.CurrentRow.Cells("NotesItemRe").Value.ToString
                EmpID = 0

                Dim FrmI As New FrmInvoiceSerialNo
                If BtnSave.Enabled = True Then
                    FrmI.DGVINVOICE.ReadOnly = False

                    FrmI.TxtNote.ReadOnly = False
                    FrmI.BtnSave.Enabled = True
                    FrmI.CmbEmpName.Enabled = True
                    FrmI.DGVINVOICE.AllowUserToAddRows = True
                Else
                    FrmI.DGVINVOICE.ReadOnly = True

                    FrmI.TxtNote.ReadOnly = True
                    FrmI.BtnSave.Enabled = False
                    FrmI.CmbEmpName.Enabled = False
                    FrmI.DGVINVOICE.AllowUserToAddRows = False

                End If
                FrmI.ShowDialog()
                FrmI.Dispose()

                DGVINVOICER.CurrentRow.Cells("SerialNoRe").Value = SerialNoR
                DGVINVOICER.CurrentRow.Cells("NotesItemRe").Value = NotesItemR

                ' Clearing the entry controls and DeleteROW undoes the load that the branch above
                ' performs when this column is clicked while the form is editable.
                Call ClearText()

                CmbItemNoMr.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the job quantity moves focus to the add button.
    ''' </summary>
    Private Sub TxtQtyJob_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtyJob.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddMt.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Caps the job quantity at the material quantity: with 10 in TxtQtymr, typing 12 here resets
    ''' it to 10. Setting Text raises TextChanged again, and that second pass finds no excess.
    ''' </summary>
    Private Sub TxtQtyJob_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQtyJob.TextChanged
        If Val(TxtQtyJob.Text) > Val(TxtQtymr.Text) Then
            TxtQtyJob.Text = Val(TxtQtymr.Text)
        End If
    End Sub
    ''' <summary>
    ''' Handles both boxes so the remaining quantity follows either one; e.g. 10 and 3.5 give 6.5,
    ''' rounded to two decimals.
    ''' </summary>
    Private Sub TxtQtymr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQtymr.TextChanged, TxtQtyJob.TextChanged
        TxtQtyRemin.Text = Math.Round(Val(TxtQtymr.Text) - Val(TxtQtyJob.Text), 2)
    End Sub
    ''' <summary>
    ''' Each time rows are added, the SR column is renumbered 1, 2, 3 and so on over every data row,
    ''' skipping the placeholder new row.
    ''' </summary>
    Private Sub DGVINVOICER_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICER.RowsAdded
        Try
            Dim i As Integer = 1
            For Each item As DataGridViewRow In DGVINVOICER.Rows
                If item.IsNewRow = False Then

                    item.Cells("SR").Value = i
                    i = i + 1

                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking the tab control while index 1 is selected clears the item name and number.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedIndex = 1 Then
            CmbItemNameMr.Text = ""
            CmbItemNoMr.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter on the materials warehouse box hides the batch controls and goes to quantity when no
    ''' batch is selected; otherwise it shows them and focuses the batch list. F1 toggles them.
    ''' </summary>
    Private Sub CmbWarehoseNameMr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseNameMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNoR.SelectedValue = "" Then

                    LblBatchNoR.Visible = False
                    CmbBatchNoR.Visible = False


                    TxtQtymr.Focus()
                Else
                    LblBatchNoR.Visible = True
                    CmbBatchNoR.Visible = True

                    CmbBatchNoR.Focus()
                End If
            Case Keys.F1

                If LblBatchNoR.Visible Then
                    LblBatchNoR.Visible = False
                    CmbBatchNoR.Visible = False
                Else
                    LblBatchNoR.Visible = True
                    CmbBatchNoR.Visible = True
                    CmbBatchNoR.Focus()
                End If

        End Select

    End Sub

    Private Sub CmbWarehoseNameMr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehoseNameMr.SelectedIndexChanged

    End Sub

End Class
