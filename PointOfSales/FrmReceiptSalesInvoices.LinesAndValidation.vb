' Checks and edits invoice lines in the grid DGVINVOICE against a referenced sales invoice.
' Validations guards the document header: its number, its date within the financial year, and that
' the number is unused. ValidationsData guards the item entry fields; BtnAddItem_Click then writes
' them into the grid row whose index is held in the shared DeleteROW string, recomputes totals and
' resyncs the grid's combo columns. EditInvoice takes cost prices from the referenced sales
' invoice when one is entered, otherwise from the item price lists. RowsAdded renumbers lines, and
' PostDone locks editing of posted documents for users without the override permission.
Imports BasicData.clsMain
Imports Classes.ClsMain
Imports BasicData.ClsMain.Permissions_Functions
Imports Classes.ClsMain.temp
Imports Accounting.ClsMain.Temp
Imports System.Data.SqlClient
Imports PointOfSales.ClsMain.Temp
Imports Reports.ClsMain.Temp
Partial Public Class FrmReceiptSalesInvoices

    ''' <summary>
    ''' Checks run in order and the first failure stops the rest, so only one message is shown and
    ''' focus goes to the field at fault.
    ''' </summary>
    Function Validations() As Boolean
        Dim Validat As Boolean = True

        ' The document number must be numeric before it is used in the lookups below.
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validat = False

        ElseIf Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Validat = False

        ElseIf DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or _
            (DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)) Then
            ' The date must fall between the beginning and ending values of the FinancialYear row
            ' for the current FinancialID.
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validat = False
        ElseIf TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 20, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validat = False
            End If
        End If

        Return Validat
    End Function

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    ''' <summary>
    ''' The confirmation defaults to No. On Yes it clears X, re-enables the toolbar buttons and
    ''' reloads the last record, which drops unsaved changes.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim undo As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
        MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If undo = vbYes Then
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
    ''' Resets the item entry fields and the SerialNoR and NotesItemR values after a line is
    ''' written. Unit, warehouse, batch and TxtQtyFill are left as they are.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtBounsQty.Text = ""

        TxtPrice.Text = ""
        TxtDiscountItems.Text = ""
        TxtNetItems.Text = ""
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub
    ''' <summary>
    ''' Copies the stored UnitID and WarehouseID into the display combo columns so each row shows
    ''' the names matching its ids. The placeholder new row is skipped.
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
    ''' Sums quantity in base units (Quantity times QuantityFull) over rows that match item,
    ''' warehouse, unit and batch. For example, rows of 3 and 2 with QuantityFull 12 give 60.
    ''' </summary>
    Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String)
        Try
            Dim H As Object = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' The row being edited, whose index is in DeleteROW, is left out so its old
                ' quantity is not counted alongside the new entry.
                If DeleteROW <> row.Cells("ItemID").RowIndex.ToString Then
                    If row.Cells("ItemID").Value = i And row.Cells("WareHouseID").Value = i1 And row.Cells("UnitID").Value = i2 _
                    And row.Cells("BatchNo").Value = i3 Then

                        H = (Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value)) + Val(H)
                    End If
                End If
            Next

            Return H
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Enter on the bonus quantity moves focus to the add button.
    ''' </summary>
    Private Sub TxtBounsQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBounsQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Writes the entry fields into grid row ROW. With DeleteROW set, the row's values are
    ''' replaced. Otherwise quantities and discount are added onto what the row already holds, and
    ''' tax is recomputed from the percentage.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try

            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text

                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue

                End If

                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtBounsQty.Text)
                ' Price is rounded to 3 decimals before the total uses it. For example, quantity 4
                ' at 2.5 gives a total of 10; with discount 1 and tax 0.9, net is 9.9.
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)

                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)

                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                If Not TxtInvoiceSalesNo.Text.Trim = "" Then
                    ' When linked to a sales invoice, the cost per base unit comes from that
                    ' invoice's detail (FrmValue 9 in this branch) and is scaled by the current
                    ' unit's QuantityFull. For example, 0.5 per base unit with a fill of 12 gives
                    ' 6.
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
                Else

                    ' Without a linked invoice, cost uses price type 2 for this item, unit and
                    ' branch, and OtherPrice uses the salesman's price type.
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 3)

                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, ModPointOfSales.PriceSalesman)), 3)
                End If
                ' StatsTax is looked up with price type 10 and rounded to a whole number.
                ' RowsAdded uses it to choose each row's marker.
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            Else
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text

                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue

                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                ' In this branch, quantity and bonus accumulate. For example, an existing 2 plus
                ' an entry of 3 gives 5, and at price 2 the total is 10.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value += Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value += Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)

                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)
                ' Tax is derived rather than copied. Continuing the example, discount 0.5 + 0.5 =
                ' 1 and a rate of 15 give tax (10 - 1) * 15 * 0.01 = 1.35, so net is 10.35.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)

                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                If Not TxtInvoiceSalesNo.Text.Trim = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", ModPointOfSales.BranchID)) * Val(TxtQtyFill.Text), 3)
                Else

                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 3)

                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, ModPointOfSales.PriceSalesman)), 3)
                End If
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            End If


            ' Clearing the fields here leaves the form ready for the next item after each write.
            ClearText()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Order matters: the sales invoice must be chosen first, since EditInvoice reads its cost
    ''' prices. The item must also exist before its name and unit are checked.
    ''' </summary>
    Function ValidationsData() As Boolean

        Dim Validat As Boolean = True
        If TxtInvoiceSalesNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectSalesInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceSalesNo.Focus()
            Validat = False
        ElseIf Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Validat = False
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Validat = False
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Validat = False
        ElseIf CmbWarehoseName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Validat = False
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            Validat = False
        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            Validat = False

        ElseIf CheckQty() = True Then
            TxtQty.Focus()
            Validat = False
        End If
        Return Validat

    End Function

    ''' <summary>
    ''' Enter on the batch list moves on to quantity entry.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter


                ' With only one batch entry there is nothing to choose, so the batch field is
                ' hidden and entry skips to quantity.
                If CmbBatchNo.Items.Count = 1 Then
                    Me.LblBatchNo.Visible = False
                    Me.CmbBatchNo.Visible = False
                    TxtQty.Focus()


                Else
                    Me.LblBatchNo.Visible = True
                    Me.CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            ' The plus key toggles the batch field, showing it and focusing it when it was hidden.
            Case Keys.Add

                If LblBatchNo.Visible = True Then
                    Me.LblBatchNo.Visible = False
                    Me.CmbBatchNo.Visible = False
                Else
                    Me.LblBatchNo.Visible = True
                    Me.CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' An empty item number only returns focus to the item field. Otherwise, once validation
    ''' passes, the grid is written only when DeleteROW holds a selected row; totals and combo
    ''' columns are refreshed either way.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
        Else
            Try
                If ValidationsData() = True Then


                    If DeleteROW <> "" Then
                        EditInvoice(DeleteROW)
                    End If
                    SUMTotal()
                    FillData()
                    ' Clearing DeleteROW ends edit mode, so later SumQty calls count every row
                    ' again.
                    DeleteROW = ""
                    Me.LblQtyBouns.Visible = False
                    Me.txtBounsQty.Visible = False


                    Me.LblBatchNo.Visible = False
                    Me.CmbBatchNo.Visible = False

                End If

            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Makes the first cell of the grid's last row current, which scrolls to the end of the lines.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try

            If DGVINVOICE.Rows.Count > 0 Then
                Dim RowNo As Integer = DGVINVOICE.Rows.Count - 1

                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, RowNo)

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Users holding permission 342 keep editing rights. For others, a nonzero result from
    ''' DocmentPost for this document (type 10) means it is posted, and Edit and Delete are
    ''' disabled.
    ''' </summary>
    Public Sub PostDone()
        If Not ClsPer.HasPermission(PermissionString, 342) Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 10) <> 0 Then
                Me.BtnEdit.Enabled = False
                Me.BtnDelete.Enabled = False

            End If

        End If
    End Sub
    ''' <summary>
    ''' Renumbers every non-placeholder row each time rows are added. The S column gets "!" when
    ''' StatsTax is 0 and "/" otherwise; for example, StatsTax values 0 and 1 give "!1" and "/2".
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If Val(row.Cells("StatsTax").Value) = 0 Then
                        row.Cells("S").Value = "!" & i
                    Else
                        row.Cells("S").Value = "/" & i
                    End If

                    i += 1
                End If
            Next


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the search form in mode 1 as a sibling MDI child and hides this form instead of
    ''' closing it, so its state is kept.
    ''' </summary>
    Public Sub BTNFINDRECORD()

        Dim VarFindRecord As New FrmReportOfDeliverySalesInvoices
        VarFindRecord.GetTypeAddjR(1)
        VarFindRecord.MdiParent = Me.MdiParent
        VarFindRecord.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
End Class
