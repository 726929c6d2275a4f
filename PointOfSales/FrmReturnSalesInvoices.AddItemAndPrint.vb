' Adds and updates the lines of a sales return in the TbD detail table shown in DGVINVOICE, pulls
' offer and special-price values from the original sales invoice, numbers the grid rows, locks
' editing and deleting by posting rules, and opens the search form. BtnAddItem_Click drives the
' flow. GetOffer, or the selected grid row, fills the shared ObOffer array, then ValidationsData
' and IsValis choose between adding a row and calling EditInvoice, and SUMTotal and FillData
' refresh the totals. DeleteROW is shared state: when it is non-empty, the next add updates that
' row, and it is cleared after each successful pass.
Imports System.Data.SqlClient

Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim i As Integer = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' An empty DeleteROW means a fresh entry, so offer values come from the original
            ' invoice. Otherwise the row being edited keeps its own offer values, copied from the
            ' grid in the same index order GetOffer uses (0 OfferItem, 1 ProductItem, 2 QuantityS,
            ' 3 SNo, 4 PriceS, 5 St).
            If DeleteROW = "" Then
                Call GetOffer()
            Else
                ObOffer(0) = DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString
                ObOffer(1) = DGVINVOICE.CurrentRow.Cells("ProductItem").Value.ToString
                ObOffer(2) = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("QuantityS").Value.ToString), 3)
                ObOffer(3) = DGVINVOICE.CurrentRow.Cells("SNo").Value.ToString
                ObOffer(4) = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("PriceS").Value.ToString), 3)
                ObOffer(5) = DGVINVOICE.CurrentRow.Cells("St").Value.ToString
            End If
            If ValidationsData() = True Then
                If DeleteROW = "" Then
                    ' An empty result from IsValis leads to a new row. A non-empty result is
                    ' passed to EditInvoice further down as the line to change.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text), ObOffer(0)) = "" Then
                        Dim Row As DataRow = TbD.NewRow
                        Row.Item("ItemID") = CmbItemNo.Text
                        ' The batch number is shown after the item name with a " # " separator, so
                        ' one item in two batches appears as two distinct lines.
                        If CmbBatchNo.SelectedValue = "" Then
                            Row.Item("CmbItemNameD") = CmbItemName.Text
                        Else
                            Row.Item("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                        End If
                        Row.Item("UnitID") = CmbUnitName.SelectedValue
                        Row.Item("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        Row.Item("QuantityBouns") = 0
                        Row.Item("Quantity") = Val(TxtQty.Text)
                        Row.Item("QuantityBouns") = Val(TxtBounsQty.Text)
                        Row.Item("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        ' The line total is the typed quantity times the typed price, rounded to
                        ' three decimals; for example, 4 at 1.25 gives 5.
                        Row.Item("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        Row.Item("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                        Row.Item("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                        Row.Item("QuantityFull") = Val(TxtQtyFill.Text)
                        ' When the first return type is selected, cost is taken from the original
                        ' invoice line as cost per full quantity, scaled by the returned full
                        ' quantity. For example, a cost of 50 for a full quantity of 10 with 4
                        ' returned gives 5 × 4 = 20.
                        If CmbTypeReturn.SelectedIndex = 0 Then
                            Row.Item("CostPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", Row.Item("ItemID").ToString, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                            Row.Item("OtherPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", Row.Item("ItemID").ToString, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                        Else
                            ' For any other return type, cost and other price come from the
                            ' current item price lookup for the chosen unit and branch rather than
                            ' from the invoice.
                            Row("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            Row("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                        End If
                        ' These ObOffer slots must stay aligned with GetOffer and the grid copy
                        ' above, or offer data lands in the wrong columns.
                        Row.Item("OfferItem") = ObOffer(0)
                        Row.Item("ProductItem") = ObOffer(1)
                        Row.Item("SerialNo") = SerialNoR
                        Row.Item("NotesItem") = NotesItemR
                        Row.Item("EmployeeID") = EmpID
                        Row.Item("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        Row.Item("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                        Row.Item("BatchNo") = CmbBatchNo.SelectedValue
                        Row.Item("ItemSpID") = ""
                        Row.Item("SNo") = ObOffer(3)
                        Row.Item("QuantityS") = ObOffer(2)
                        Row.Item("PriceS") = ObOffer(4)
                        Row.Item("St") = ObOffer(5)
                        ' StatsTax is stored as a whole number; zero versus non-zero decides the
                        ' "!" or "/" prefix that DGVINVOICE_RowsAdded writes into column S.
                        Row.Item("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                        TbD.Rows.Add(Row)
                        ' Rebinding the grid to TbD shows the new row, and the RowsAdded handler
                        ' renumbers every row.
                        DGVINVOICE.DataSource = TbD
                        Call ClearText()
                        Call MoveRow(1)
                    Else
                        ' Only when there is no original invoice number may the user keep a
                        ' repeated item as a separate line. With an invoice number, a repeat
                        ' always updates the existing line.
                        If Val(TxtInvoiceSalesNo.Text) = 0 Then
                            Dim Msg1 As String = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbNewLine & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If Msg1 = vbYes Then
                                Dim Row As DataRow = TbD.NewRow
                                Row.Item("ItemID") = CmbItemNo.Text
                                If CmbBatchNo.SelectedValue = "" Then
                                    Row.Item("CmbItemNameD") = CmbItemName.Text
                                Else
                                    Row.Item("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                                End If
                                Row.Item("UnitID") = CmbUnitName.SelectedValue
                                Row.Item("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                Row.Item("Quantity") = Val(TxtQty.Text)
                                Row.Item("QuantityBouns") = Val(TxtBounsQty.Text)
                                Row.Item("Price") = Math.Round(Val(TxtPrice.Text), 3)
                                Row.Item("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                                Row.Item("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                                Row.Item("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                                Row.Item("QuantityFull") = Val(TxtQtyFill.Text)
                                If CmbTypeReturn.SelectedIndex = 0 Then
                                    Row.Item("CostPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", Row.Item("ItemID").ToString, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                                    Row.Item("OtherPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", Row.Item("ItemID").ToString, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                                Else
                                    Row("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                                    Row("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                                End If
                                Row.Item("OfferItem") = ObOffer(0)
                                Row.Item("ProductItem") = ObOffer(1)
                                Row.Item("SerialNo") = SerialNoR
                                Row.Item("NotesItem") = NotesItemR
                                Row.Item("EmployeeID") = EmpID
                                Row.Item("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                                Row.Item("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                                Row.Item("BatchNo") = CmbBatchNo.SelectedValue
                                Row.Item("ItemSpID") = ""
                                Row.Item("SNo") = ObOffer(3)
                                Row.Item("QuantityS") = ObOffer(2)
                                Row.Item("PriceS") = ObOffer(4)
                                Row.Item("St") = ObOffer(5)
                                Row.Item("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                                TbD.Rows.Add(Row)
                                DGVINVOICE.DataSource = TbD
                                Call ClearText()
                                Call MoveRow(1)
                            Else
                                ' Answering No merges the entry into the line that IsValis found
                                ' instead of adding a duplicate.
                                Call EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text), ObOffer(0)))
                            End If
                        Else
                            Call EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text), ObOffer(0)))
                        End If
                    End If
                Else
                    ' A row chosen for editing is updated in place, using the identifier held in
                    ' DeleteROW.
                    Call EditInvoice(DeleteROW)
                End If
                ' Every successful path recalculates totals and reloads data before DeleteROW is
                ' cleared, so the next click starts a fresh entry. The optional tax, bonus and
                ' batch fields are hidden again.
                Call SUMTotal()
                Call FillData()
                DeleteROW = ""
                CmbItemNo.Focus()
                TxtTaxPerItem.Visible = False
                LblPerTax.Visible = False
                LblQtyBouns.Visible = False
                TxtBounsQty.Visible = False
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If
        Catch ex As Exception
            ' If an exception is raised before this point, DeleteROW is not reset, so the next
            ' click still targets the same row.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills ObOffer with the offer and special-price values of the matching line on the original
    ''' sales invoice and returns the array. On failure it sets the defaults and exits without a
    ''' return value. Callers read ObOffer directly, so they still see the defaults.
    ''' </summary>
    Public Function GetOffer()
        Dim Conn As New SqlConnection
        Try
            ' A return with no original invoice number has no offer data, so every slot gets its
            ' zero or empty default without any query.
            If Val(TxtInvoiceSalesNo.Text) = 0 Then
                ObOffer(0) = 0
                ObOffer(1) = 0
                ObOffer(2) = 0
                ObOffer(3) = 0
                ObOffer(4) = 0
                ObOffer(5) = ""
                Return ObOffer
            End If
            Conn.ConnectionString = SqlConstring
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Dim Rs As SqlDataReader
            Dim Cmd As New SqlCommand
            Dim Num As Int16 = 0
            Cmd.Connection = Conn
            ' The line is matched on item, unit, warehouse, batch, branch and invoice, with the
            ' same FrmValue 9 filter the cost lookup uses.
            Cmd.CommandText = "Select OfferItem,ProductItem,SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState from ViewAllInvoice_InvoiceDetails where ItemID = @ItemID and UnitID=@UnitID and  WareHouseID = @WareHouseID and BatchNo=@BatchNo and BranchID= @BranchID and FrmValue=9 and InvoiceID=@InvoiceID"
            Cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            Cmd.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue)
            Cmd.Parameters.AddWithValue("@WareHouseID", CmbWarehoseName.SelectedValue)
            Cmd.Parameters.AddWithValue("@BatchNo", CmbBatchNo.SelectedValue)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text)
            Rs = Cmd.ExecuteReader
            ' Only the first matching row is read; any further matches are ignored.
            If Rs.Read Then
                ObOffer(0) = Rs("OfferItem").ToString
                ObOffer(1) = Rs("ProductItem").ToString
                ' SpeciaQty goes to slot 2 and SpecialNo to slot 3, matching the QuantityS and SNo
                ' columns the add routine fills from these slots.
                ObOffer(2) = Math.Round(Val(Rs("SpeciaQty").ToString), 3)
                ObOffer(3) = Rs("SpecialNo").ToString
                ObOffer(4) = Math.Round(Val(Rs("SpeciaPrice").ToString), 3)
                ObOffer(5) = Rs("SpeciaState").ToString
            Else
                ObOffer(0) = 0
                ObOffer(1) = 0
                ObOffer(2) = 0
                ObOffer(3) = 0
                ObOffer(4) = 0
                ObOffer(5) = ""
            End If
            Cmd.Dispose()
            Rs.Close()
            Conn.Close()
            Return ObOffer
        Catch ex As Exception
            ObOffer(0) = 0
            ObOffer(1) = 0
            ObOffer(2) = 0
            ObOffer(3) = 0
            ObOffer(4) = 0
            ObOffer(5) = ""
            Conn.Close()
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Net amount is locked whenever a bonus quantity is entered. Without a bonus, it is editable
    ''' only for users who hold permission 608.
    ''' </summary>
    Sub TotalNetPer()
        If Val(TxtBounsQty.Text) > 0 Then
            TxtNetItems.ReadOnly = True
        Else
            If ClsPer.HasPermission(PermissionString, 608) = True Then
                TxtNetItems.ReadOnly = False
            Else
                TxtNetItems.ReadOnly = True
            End If
        End If
    End Sub
    Private Sub TxtBounsQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBounsQty.KeyUp
        ' Errors during the key handling are ignored, so a failed focus change never interrupts
        ' data entry.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPrice.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Selects the first cell of the last grid row so a newly added line is brought into view; a
    ''' failure, such as on an empty grid, is silently ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If (DGVINVOICE.Rows.Count > 0) Then
                DGVINVOICE.CurrentCell = DGVINVOICE(0, DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only disables Edit and Delete, never enables them, so the buttons must already be in their
    ''' normal state before this is called.
    ''' </summary>
    Sub PostDone()
        Dim DFromDtToS As String = Format(Now, "yyyy/MM/dd")
        ' The deadline is the invoice date plus PostDayNo days. The "yyy" pattern still prints a
        ' four-digit year in full, so both strings share the year-first, zero-padded layout that
        ' lets them compare as text.
        Dim DateFromDE As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CType(DTInvoice.Text, Date)), "yyy/MM/dd")
        ' Once today's date string sorts after the deadline, the posting window has passed.
        If DFromDtToS > DateFromDE Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users without permission 342 also lose Edit and Delete when DocmentPost reports a
        ' non-zero state for this invoice.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 10) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' An invoice dated on or before the financial year's sales edit limit is locked as well.
        If (Clsmain.GetEnter2("FinancialYear", "DateEditSales") <= DTInvoice.Text) Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' The label reflects what remains open: Delete available shows the low level, only Edit
        ' shows the middle level, and neither shows the high level.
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
    ''' <summary>
    ''' Renumbers every real row each time any row is added, so numbering stays continuous after
    ''' reloads.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim iCount As Integer = 1
            For Each rw As DataGridViewRow In DGVINVOICE.Rows
                If Not rw.IsNewRow Then
                    ' The prefix marks tax status. For example, StatsTax values 1 and 0 give "/1"
                    ' and "!2".
                    If Val(rw.Cells("StatsTax").Value) = 0 Then
                        rw.Cells("S").Value = "!" & iCount
                    Else
                        rw.Cells("S").Value = "/" & iCount
                    End If
                    iCount += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the return invoice report as a sibling MDI child for searching, and hides this form
    ''' instead of closing it, so its entry state remains.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim theForm As New FrmReportOfReturnSalesInvoices
        theForm.GetTypeAddjR(1)
        theForm.MdiParent = Me.MdiParent
        theForm.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Returns "1" as soon as any real row has a ProductItem other than "0", otherwise "". If an
    ''' error occurs before a match, the result stays "".
    ''' </summary>
    Function IsValisProPrint() As String
        Try
            IsValisProPrint = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' The new-row placeholder is skipped because it holds no line data.
                If Not row.IsNewRow AndAlso row.Cells("ProductItem").Value <> "0" Then
                    IsValisProPrint = "1"
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
End Class
