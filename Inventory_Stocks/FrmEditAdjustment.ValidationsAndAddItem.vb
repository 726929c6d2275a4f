' Validates and edits the lines of a stock adjustment document that are shown in the DGVINVOICE
' grid and stored in the DataTable Tb. BtnAddItem_Click drives the add path. It may first open a
' serial-number dialog and then runs ValidationsData. After that it either overwrites the row
' whose index is held in DeleteROW, merges into an existing row that IsValis finds with the same
' item, unit, warehouse and batch, or appends a new Tb row. After every successful add it
' refreshes the totals, the combo columns and the batch controls, then empties DeleteROW, so that
' shared string decides whether the next add overwrites or inserts. Validations checks the
' document header on its own: number, account posts, date within the financial year and the number
' lookup.
Imports Classes
Imports System.Data.SqlClient
Imports Accounting
Imports BasicData.ClsClasses
Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as True, and the first failing check returns False, so later checks can assume the
    ''' number is numeric and the date parses.
    ''' </summary>
    Function Validations() As Boolean

        Validations = True

        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If

        ' Both account posts 11 and 12 must be set to something other than "0" before the header
        ' passes.
        If Clsmain.GetAccountPost(11) = "0" Or Clsmain.GetAccountPost(12) = "0" Then
            Validations = False
            MessageBox.Show(Clsmain.GetMsg("FormEditAddSubAccN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Function
        End If

        If IsDate(DTInvoice.Text) = True Then

        Else
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' The date must lie between the beginning and ending dates read from FinancialYear for the
        ' current FinancialID.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or _
        DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then

            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False
        End If

        ' The number lookup below runs only while TxtInvoiceNo is editable.
        If TxtInvoiceNo.ReadOnly = True Then

        Else

            ' adjuR selects the lookup: "0" checks FrmValue "1" and "1" checks FrmValue "2", while
            ' any other value skips it; the header is rejected whenever GetCount9 returns anything
            ' but "0" for this branch, year and number.
            If adjuR = "0" Then
                If Clsmain.GetCount9("AllInvoices", "FrmValue", "1", "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtInvoiceNo.Focus()
                    Return False
                End If

            ElseIf adjuR = "1" Then
                If Clsmain.GetCount9("AllInvoices", "FrmValue", "2", "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtInvoiceNo.Focus()
                    Return False
                End If

            End If

        End If

    End Function

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    Private Sub BTNUNDORECORD()
        ' MessageBox.Show returns a DialogResult, held here as its numeric text; 6 is
        ' DialogResult.Yes, so only Yes continues, and Button2 makes No the default.
        Dim i As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If i = 6 Then

            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Resets the entry fields and the SerialNoR and NotesItemR values that the next added or
    ''' edited row copies; unit, warehouse, batch and TxtQtyFill keep their values.
    ''' </summary>
    Sub ClearText()
        CmbItemNo.Text = ""
        CmbItemName.Text = ""

        TxtQty.Text = ""
        TxtPrice.Text = ""
        TxtNetItems.Text = ""

        SerialNoR = ""
        NotesItemR = ""

    End Sub
    ''' <summary>
    ''' Copies each row's UnitID and WarehouseID into the CmbUnitD and CmbWare combo columns; it
    ''' runs after every add because rows appended to Tb set only the id columns.
    ''' </summary>
    Private Sub FillData()

        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                row.Cells("CmbWare").Value = row.Cells("WarehouseID").Value
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first row whose ItemID, UnitID, WareHouseID and BatchNo
    ''' equal i, i1, i2 and i3, or "" when none matches; e.g. if rows 0 and 3 both match it returns
    ''' "0", and an exception also leaves "".
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            Dim r As Integer

            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If CellValue(row.Cells("ItemID").Value) = i And CellValue(row.Cells("UnitID").Value) = i1 And CellValue(row.Cells("WareHouseID").Value) = i2 And CellValue(row.Cells("BatchNo").Value) = i3 Then
                    r = row.Cells("ItemID").RowIndex
                    IsValis = r.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Turns DBNull cells into "" so the equality tests in IsValis and SumQty always have a string
    ''' to compare.
    ''' </summary>
    Private Function CellValue(ByVal v As Object) As Object
        If IsDBNull(v) Then Return ""
        Return v
    End Function
    ''' <summary>
    ''' Checks the line being entered and stops at the first failure; ClsItems.GetItemsData must
    ''' load the item first, because the ItemCodeID, ItemStats and ItemType tests read what it
    ''' loaded.
    ''' </summary>
    Function ValidationsData() As Boolean

        ValidationsData = True

        ClsItems.GetItemsData(CmbItemNo.Text)

        If ClsItems.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            Return False
        End If

        If ClsItems.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If

        If ClsItems.ItemType = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If


        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If

        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Return False
        End If

        If Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        End If
        ' Val yields 0 for non-numeric text, so "abc" is rejected here just like "0" or "-2".
        If Val(TxtQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            Return False
        End If

        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            Return False
        End If

        ' A True result from GetQuantity rejects the line; no message is shown here, only the
        ' focus moves.
        If GetQuantity() Then
            ValidationsData = False
            TxtQty.Focus()
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Sums Quantity × QuantityFull over rows with the same item, warehouse and batch, skipping the
    ''' row at DeleteROW; rows 2×12 and 3×1 give 27. The unit is not part of the match.
    ''' </summary>
    Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        Try
            SumQty = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW <> row.Cells("ItemID").RowIndex.ToString Then
                    If CellValue(row.Cells("ItemID").Value) = i And CellValue(row.Cells("WareHouseID").Value) = i1 And CellValue(row.Cells("BatchNo").Value) = i2 Then

                        SumQty = Val(row.Cells("Quantity").Value) * _
                        Val(row.Cells("QuantityFull").Value) + _
                        Val(SumQty)


                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Writes the entry fields into row ROW in one of two modes. When DeleteROW is non-empty,
    ''' Quantity is replaced; when it is empty, TxtQty is added to the existing Quantity. In both
    ''' modes Price is replaced and TotalDetails and NetDetails become round(Quantity × Price, 3).
    ''' For example, an existing 4 plus 3 at price 2.5 gives 7 and 17.5. An exception skips
    ''' ClearText.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)

        Try
            If DeleteROW <> "" Then

                DGVINVOICE.Rows.Item(ROW).Cells("ItemID").Value = CmbItemNo.Text
                ' With a batch, the shown name gets " # " and the batch appended, e.g. "Bolt #
                ' B12".
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows.Item(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows.Item(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If

                DGVINVOICE.Rows.Item(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows.Item(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue

                DGVINVOICE.Rows.Item(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows.Item(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows.Item(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)


                DGVINVOICE.Rows.Item(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows.Item(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows.Item(ROW).Cells("Price").Value), 3)

                DGVINVOICE.Rows.Item(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows.Item(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows.Item(ROW).Cells("Price").Value), 3)

                DGVINVOICE.Rows.Item(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)

                ' CostPrice is read again on every edit from Clsmain.PricsItems for the item, unit
                ' and branch with "2", rounded to 3 decimals.
                DGVINVOICE.Rows.Item(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "2")), 3)
                DGVINVOICE.Rows.Item(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows.Item(ROW).Cells("NotesItem").Value = NotesItemR

            Else
                DGVINVOICE.Rows.Item(ROW).Cells("ItemID").Value = CmbItemNo.Text

                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows.Item(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows.Item(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If

                DGVINVOICE.Rows.Item(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows.Item(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue

                DGVINVOICE.Rows.Item(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue

                ' Merge mode: the grid cell's current quantity plus the newly typed amount.
                DGVINVOICE.Rows.Item(ROW).Cells("Quantity").Value = DGVINVOICE.Rows.Item(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows.Item(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)


                DGVINVOICE.Rows.Item(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows.Item(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows.Item(ROW).Cells("Price").Value), 3)

                DGVINVOICE.Rows.Item(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows.Item(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows.Item(ROW).Cells("Price").Value), 3)

                DGVINVOICE.Rows.Item(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)

                DGVINVOICE.Rows.Item(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "2")), 3)

                DGVINVOICE.Rows.Item(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows.Item(ROW).Cells("NotesItem").Value = NotesItemR
            End If
            ClearText()

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' An empty item code only moves focus. Otherwise the row is edited, merged or appended, and
    ''' the grid is refreshed afterwards.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click

        Dim SerialNO As Integer = 0
        If CmbItemNo.Text.Trim = "" Then CmbItemNo.Focus() : Exit Sub
        Try

            ' The serial dialog opens modally before validation, only when StatusSerialNo reads
            ' exactly "True".
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then

                Dim F As New PointOfSales.FrmInvoiceSerialNo
                F.ShowDialog()

            End If

            If ValidationsData() = True Then

                ' EditInvoice does not clear DeleteROW, so the "" test below is skipped and no
                ' extra row is added in edit mode.
                If DeleteROW <> "" Then

                    EditInvoice(DeleteROW)

                End If

                If DeleteROW = "" Then

                    ' With no matching row a new Tb row is built; otherwise the quantity merges
                    ' into the row IsValis found.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then
                        Dim row2 As DataRow

                        row2 = Tb.NewRow

                        row2("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            row2("CmbItemNameD") = CmbItemName.Text
                        Else
                            row2("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If


                        row2("UnitID") = CmbUnitName.SelectedValue
                        row2("WarehouseID") = CmbWarehoseName.SelectedValue
                        ' Bonus, discount, offer and product start at 0, so NetDetails equals
                        ' TotalDetails for a new row.
                        row2("QuantityBouns") = 0
                        row2("Quantity") = Val(TxtQty.Text)
                        row2("Price") = Math.Round(Val(TxtPrice.Text), 3)

                        row2("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        row2("DiscountDetails") = 0

                        row2("NetDetails") = Math.Round(Val((Val(TxtQty.Text) * Val(TxtPrice.Text)) - Val(row2("DiscountDetails"))), 3)
                        row2("QuantityFull") = Val(TxtQtyFill.Text)

                        row2("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "2")), 3)
                        row2("OfferItem") = 0
                        row2("ProductItem") = 0
                        row2("SerialNo") = SerialNoR
                        row2("NotesItem") = NotesItemR
                        row2("BatchNo") = CmbBatchNo.SelectedValue
                        Tb.Rows.Add(row2)

                        ' Reassigning DataSource shows the appended row, and the RowsAdded handler
                        ' renumbers column S.
                        DGVINVOICE.DataSource = Tb

                        ClearText()
                        CmbItemNo.Focus()
                        ' MoveRow selects the last row so the new line is in view.
                        MoveRow(1)

                    Else
                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                    End If
                End If
                CmbItemNo.Focus()
                SUMTotal()
                FillData()
                ' Emptying DeleteROW makes the next add insert or merge instead of overwriting the
                ' selected row.
                DeleteROW = ""

                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False

            End If
        Catch ex As Exception
            ' Any error shows its message, and the refresh steps after it are skipped.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub

    ''' <summary>
    ''' Selects the first cell of the last row in Rows; setting CurrentCell also scrolls that cell
    ''' into view.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim tt As Integer
                tt = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, tt)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Renumbers S from 1 over every non-new row whenever rows are added, so the sequence stays
    ''' continuous even when a rebind adds many rows at once.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded

        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = i
                    i = i + 1
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the adjustment report with CmbTypeEdit set from adjuR ("0" or "1" becomes the index)
    ''' under the same MDI parent, then hides this form rather than closing it.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim f As New FrmReportEditAdjustment
        f.CmbTypeEdit.SelectedIndex = adjuR
        f.MdiParent = MdiParent
        f.Show()
        Me.Hide()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
End Class
