' Validates and builds the lines of a special-offer document held in the TbD table that DGVINVOICE
' shows. Validations checks the header, and ValidationsData checks the entry fields for one line.
' BtnAddItem_Click then either rewrites the row picked for editing, merges into a row with the
' same item, unit, warehouse and batch, or appends a new row. DeleteROW is shared state: it holds
' the index of the row being edited, or is empty when a line is being added.
' CmbTypeInvoice.SelectedIndex changes the rules: at 1 a line carries a second item, and at 2
' quantity and price come from the TxtQtyIn and TxtPriceIn fields.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless one branch fails; the checks run in order and only the first failing one
    ''' is reported, with focus moved to the control at fault.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
        ElseIf Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Validations = False
            Exit Function
        ElseIf DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
        ElseIf DTInvoice.Text > DTTo.Text Then
            DTTo.Focus()
            Validations = False
        Else
            ' Only an editable document number is checked: the count from GetCount9 for this
            ' branch, financial year, value 21 and number must be "0", so a number that is already
            ' in use is rejected.
            If TxtInvoiceNo.ReadOnly = False Then
                If Clsmain.GetCount9("AllInvoices", "FrmValue", 21, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtInvoiceNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            ' For type 2 the quantity is read from TxtQtyIn and must not be zero, and the price
            ' must not be negative; other types skip these checks.
            If CmbTypeInvoice.SelectedIndex = 2 Then
                If Val(TxtQtyIn.Text) = 0 Then
                    MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtQtyIn.Focus()
                    Validations = False
                ElseIf Val(TxtPriceIn.Text) < 0 Then

                    MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPriceIn.Focus()
                    Validations = False
                Else

                End If
            Else

            End If
        End If
    End Function

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        BTNEDITRECORD()

    End Sub

    ''' <summary>
    ''' After a Yes answer, re-enables the buttons and reloads the last record, which drops unsaved
    ''' changes; No leaves the form as it is.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim Answer As String
        Answer = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Answer = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUndo.Click

        BTNUNDORECORD()

    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes the entry controls into grid row ROW, which callers pass as the text from DeleteROW
    ''' or IsValis. Total and net are both price minus discount, rounded to 3 places: price 10.5
    ''' with discount 0.25 gives 10.25. Any exception is swallowed, so the row may be left half
    ''' updated and the fields are not cleared.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
            DGVINVOICE.Rows(ROW).Cells("ItemSpID").Value = CmbItemSpNo.Text

            DGVINVOICE.Rows(ROW).Cells("ItemName").Value = CmbItemName.Text
            DGVINVOICE.Rows(ROW).Cells("ItemNameSp").Value = CmbItemSpName.Text
            DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("UnitSpID").Value = Val(CmbUnitSpName.SelectedValue & "")
            DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNoSp.SelectedValue & ""
            ' When DeleteROW is set the row is being edited, so the quantities entered replace the
            ' stored ones.
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtQtyBouns.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                ' The discount is written first, so TotalDetails and NetDetails both use the new
                ' discount.
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value), 3)

                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' Cost price is taken from PricsItems at level 2, and OtherPrice at the
                ' PriceSalesman level, both for the chosen item, unit and branch.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)

            Else
                ' Merge case: the row already holds this item, unit, warehouse and batch, so the
                ' entered quantities are added, for example 3 stored plus 2 entered gives 5.
                ' Price, discount and QuantityFull are replaced, not added.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtQtyBouns.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value), 3)

                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
            End If

            ' Runs only if every cell write above succeeded.
            ClearText()
        Catch expr As Exception

        End Try
    End Function

    ''' <summary>
    ''' Clears only the item, quantity, price and discount fields plus the pending serial number and
    ''' notes; unit, warehouse, batch and QuantityFull keep their values for the next line.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtQtyBouns.Text = ""
        TxtPrice.Text = ""
        TxtDiscountItems.Text = ""
        TxtNetItems.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        CmbItemSpNo.Text = ""
        CmbItemSpName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub
    ''' <summary>
    ''' Copies the stored unit and warehouse IDs into the display combo columns and builds the item
    ''' code and name columns; the grid's placeholder new row is skipped.
    ''' </summary>
    Private Sub FillData()
        Dim Row As DataGridViewRow
        For Each Row In DGVINVOICE.Rows
            If Not Row.IsNewRow Then
                Row.Cells("CmbUnitD").Value = Row.Cells("UnitID").Value
                Row.Cells("CmbWare").Value = Row.Cells("WarehouseID").Value
                ' For type 1 the display cells stack the main item and the second item on two
                ' lines; other types show only the main item.
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    Row.Cells("ItemIDA").Value = Row.Cells("ItemID").Value & vbNewLine & Row.Cells("ItemSpID").Value
                    Row.Cells("ItemNameA").Value = Row.Cells("ItemName").Value.ToString & vbNewLine & Row.Cells("ItemNameSp").Value.ToString
                Else
                    Row.Cells("ItemIDA").Value = Row.Cells("ItemID").Value
                    Row.Cells("ItemNameA").Value = Row.Cells("ItemName").Value.ToString
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first row whose item, unit, warehouse and batch all equal
    ''' the arguments, or "" when none match. An exception during the scan also gives "", because
    ''' the result is set before the loop.
    ''' </summary>
    Public Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            Dim Row As DataGridViewRow
            For Each Row In DGVINVOICE.Rows
                If Row.Cells("ItemID").Value = i And Row.Cells("UnitID").Value = i1 And Row.Cells("WareHouseID").Value = i2 And Row.Cells("BatchNo").Value = i3 Then
                    IsValis = Row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch f As Exception

        End Try

    End Function
    ''' <summary>
    ''' Returns True unless a check fails; the first failure shows its message and ends the checks.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ' For type 2 the In fields are copied into TxtQty and TxtPrice first, so the same checks
        ' below and the later row-building code use them.
        If CmbTypeInvoice.SelectedIndex = 2 Then
            TxtQty.Text = TxtQtyIn.Text
            TxtPrice.Text = TxtPriceIn.Text
        End If
        ValidationsData = True

        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            ValidationsData = False
        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
        ElseIf CmbItemName.Text.Length = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
        ElseIf CmbUnitName.Text.Length = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
        ElseIf CmbWarehoseName.Text.Trim = "" Then

            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
        ElseIf Val(TxtQty.Text) = 0 Then

            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False

        Else
            ' For type 1 the second item gets the same existence, status, name and unit checks as
            ' the main item.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemSpNo.Text) = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemSpNo.Focus()
                    ValidationsData = False
                    Exit Function
                ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemSpNo.Text) = "1" Then
                    MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemSpNo.Focus()
                    ValidationsData = False
                    Exit Function

                ElseIf CmbItemSpName.Text.Length = 0 Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemSpName.Focus()
                    ValidationsData = False
                    Exit Function
                ElseIf CmbUnitSpName.Text.Length = 0 Then
                    MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbUnitSpName.Focus()
                    ValidationsData = False
                    Exit Function

                End If
            End If

            ' Price and net amount may be zero but not negative, and QuantityFull must not be
            ' zero.
            If Val(TxtPrice.Text) < 0 Then
                MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus()
                ValidationsData = False
            ElseIf Val(TxtNetItems.Text) < 0 Then

                MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNetItems.Focus()
                ValidationsData = False
            ElseIf Val(TxtQtyFill.Text) = 0 Then

                MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
                TxtQtyFill.Focus()
                ValidationsData = False
            Else
                ' For type 1 with the same item on both sides, the quantity must exceed the bonus
                ' quantity: 3 with a bonus of 2 passes, while 2 with a bonus of 2 fails.
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    If CmbItemNo.Text = CmbItemSpNo.Text Then
                        If Val(TxtQty.Text) <= Val(TxtQtyBouns.Text) Then
                            MessageBox.Show(Clsmain.GetMsg("FreeQty"), Clsmain.GetMsg("HeaderRepN"))
                            TxtQty.Focus()
                            ValidationsData = False

                        Else

                        End If
                    Else
                        ' Different main and second items need no bonus check, and the function
                        ' returns the True set earlier.
                        Exit Function
                    End If
                Else

                End If
            End If

        End If
    End Function
    ''' <summary>
    ''' An empty item code only moves focus back, with no message, before any validation runs.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If

        Dim Row1 As DataRow
        Try
            If ValidationsData() Then
                ' In edit mode the chosen row is rewritten. DeleteROW stays set until after the
                ' next If, so the add-or-merge branch is skipped in the same click.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If
                If DeleteROW = "" Then
                    ' No matching row means a new line; otherwise the entry is merged into the
                    ' match.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNoSp.SelectedValue) = "" Then
                        Row1 = TbD.NewRow()
                        Row1("ItemID") = CmbItemNo.Text
                        Row1("ItemName") = CmbItemName.Text
                        Row1("UnitID") = CmbUnitName.SelectedValue
                        Row1("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        Row1("Quantity") = Val(TxtQty.Text)
                        Row1("QuantityBouns") = Val(TxtQtyBouns.Text)
                        Row1("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        Row1("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                        Row1("TotalDetails") = Math.Round((Val(TxtPrice.Text) - Val(TxtDiscountItems.Text)), 3)
                        Row1("NetDetails") = Math.Round((Val(TxtPrice.Text) - Val(TxtDiscountItems.Text)), 3)
                        Row1("QuantityFull") = Val(TxtQtyFill.Text)
                        Row1("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        Row1("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                        Row1("OfferItem") = 0
                        Row1("ProductItem") = 0
                        Row1("SerialNo") = ""
                        Row1("NotesItem") = ""
                        ' Only type 1 stores second-item, second-unit and batch values; other
                        ' types store empty text or 0 in those columns.
                        If CmbTypeInvoice.SelectedIndex = 1 Then
                            Row1("ItemSpID") = CmbItemSpNo.Text
                            Row1("ItemNameSp") = CmbItemSpName.Text
                            Row1("UnitSpID") = CmbUnitSpName.SelectedValue
                            Row1("QuantitySpFull") = Val(TxtQtySpFill.Text)
                            Row1("BatchNo") = CmbBatchNoSp.SelectedValue
                        Else
                            Row1("ItemSpID") = ""
                            Row1("ItemNameSp") = ""
                            Row1("UnitSpID") = 0
                            Row1("QuantitySpFull") = 0
                            Row1("BatchNo") = ""
                        End If

                        ' The row is added to TbD and the table is bound to the grid again, which
                        ' raises RowsAdded and renumbers the S column.
                        TbD.Rows.Add(Row1)
                        DGVINVOICE.DataSource = TbD
                        ClearText()
                        MoveRow(1)
                    Else

                        ' IsValis is called again here to get the index of the matching row for
                        ' the merge.
                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNoSp.SelectedValue))
                    End If
                End If
                ' Rebuilds the display columns for every row, so edited, merged and new lines all
                ' show their current values.
                FillData()
                ' Returns the form to add mode, so the next click adds or merges instead of
                ' editing.
                DeleteROW = ""
                CmbItemNo.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Puts the current cell in the first column of the grid's last row when the grid has rows.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE(0, DGVINVOICE.Rows.Count - 1)
            End If
        Catch Ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Renumbers the S column from 1 over every row except the placeholder each time rows are
    ''' added, so three lines read 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim C As Integer = 1
            Dim Row As DataGridViewRow
            For Each Row In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    Row.Cells("S").Value = C
                    C = C + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the report form of special offers with type 1, in the same MDI parent, and closes this
    ''' form.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfSpecailOffer
        frm.GetTypeAddjR(1)
        ' The parent is read from this form before it closes, so the new form opens in the same
        ' container.
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
End Class
