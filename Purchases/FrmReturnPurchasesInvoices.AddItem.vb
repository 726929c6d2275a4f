' Manages the line items of a return purchases invoice, held in the DataTable TbD and shown in
' DGVINVOICE. BtnAddItem_Click is the entry point: after validation it appends a new DataRow,
' merges the entry into a matching row, or overwrites the row whose index is held in DeleteROW,
' with EditInvoice doing both in-place updates. After any accepted change it recomputes totals,
' resets DeleteROW so the next click adds again, and hides the tax-percent, bonus and batch
' controls. Other routines lock editing once an invoice is posted or old enough, renumber the grid
' and open the search report.
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ROW is the grid row to update. The caller chooses the mode through DeleteROW: non-empty
    ''' overwrites the row with the form values, empty adds the form values onto the row's existing
    ''' amounts.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            ' A failure part-way through leaves the cells already written in place and skips
            ' ClearText; the Catch below reports the error.
            If DeleteROW <> "" Then

                ' Overwrite mode. Every cell is replaced and the line totals are rebuilt from the
                ' new values.
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                ' When a batch is chosen, the display name carries it after " # ", so one item in
                ' two batches reads as two lines.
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
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                ' The total uses the price already rounded to three places, not the raw textbox
                ' value.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                ' Net is total minus discount plus tax. For example, quantity 4 at price 2.5 gives
                ' total 10; with discount 1 and tax 0.9, net is 9.9.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
                ' StatsTax is rounded to a whole number. DGVINVOICE_RowsAdded reads it to choose
                ' the row's marker.
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            Else

                ' Merge mode, used when the entry matches an existing row. Quantities and discount
                ' add onto the row, but the price is replaced.
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                ' Quantity accumulates. Existing 3 plus an entry of 2 gives 5.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                ' The discount also accumulates, so 1 already on the row plus 0.5 entered gives
                ' 1.5.
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)
                ' Unlike overwrite mode, tax is recalculated from the percent in TxtTaxPerItem. At
                ' quantity 5, price 4 and discount 1.5: (20 − 1.5) × 15 × 0.01 = 2.775, so net
                ' becomes 21.275.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                ' QuantityFull is replaced, not added, even in merge mode.
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            End If
            ' The entry controls are cleared only when every cell was written.
            ClearText()

            Exit Function
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Function
        End Try
    End Function
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim i As Integer = 0
        Dim res As String
        ' An empty item number puts focus back on the item box and stops before any validation.
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' Items flagged for serial numbers open the serial-number dialog modally before
            ' validation. The add continues whatever the dialog returns.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Using FrmASN As New FrmInvoiceSerialNo
                    FrmASN.ShowDialog()
                End Using
            End If
            If ValidationsData() = True Then
                Dim NRow As DataRow
                ' An empty DeleteROW means add mode. Otherwise it holds the index of the grid row
                ' being edited.
                If DeleteROW = "" Then
                    ' IsValis returns "" when no row has the same item, unit, warehouse, batch and
                    ' price. Otherwise its result is used as the row index of the match.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then
                        NRow = TbD.NewRow
                        NRow.Item("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            NRow.Item("CmbItemNameD") = CmbItemName.Text
                        Else
                            NRow.Item("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        NRow.Item("UnitID") = CmbUnitName.SelectedValue
                        NRow.Item("WarehouseID") = CmbWarehoseName.SelectedValue
                        NRow.Item("QuantityBouns") = Val(TxtBounsQty.Text)
                        NRow.Item("Quantity") = Val(TxtQty.Text)
                        NRow.Item("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        NRow.Item("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        NRow.Item("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                        ' Unlike EditInvoice, a new row takes its net from TxtNetItems rather than
                        ' computing it. TotalNetPer controls whether that box can be edited.
                        NRow.Item("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                        NRow.Item("QuantityFull") = Val(TxtQtyFill.Text)
                        NRow.Item("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        ' New rows always start with OfferItem and ProductItem at zero.
                        NRow.Item("OfferItem") = 0
                        NRow.Item("ProductItem") = 0
                        NRow.Item("SerialNo") = SerialNoR
                        NRow.Item("NotesItem") = NotesItemR
                        NRow.Item("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        NRow.Item("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                        NRow.Item("BatchNo") = CmbBatchNo.SelectedValue
                        NRow.Item("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                        TbD.Rows.Add(NRow)

                        ' The grid is rebound to TbD after the row is added.
                        DGVINVOICE.DataSource = TbD
                        ClearText()
                        ' MoveRow makes the grid's last row current, so the new line is brought
                        ' into view.
                        MoveRow(1)
                    Else
                        ' With no sales invoice number, the user chooses between a separate line
                        ' and merging. With a sales invoice number, a duplicate always merges into
                        ' the existing row.
                        If Val(TxtInvoiceSalesNo.Text) = 0 Then
                            res = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbNewLine & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If res = vbYes Then
                                NRow = TbD.NewRow
                                NRow.Item("ItemID") = CmbItemNo.Text
                                If CmbBatchNo.SelectedValue = "" Then
                                    NRow.Item("CmbItemNameD") = CmbItemName.Text
                                Else
                                    NRow.Item("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                                End If
                                NRow.Item("UnitID") = CmbUnitName.SelectedValue
                                NRow.Item("WarehouseID") = CmbWarehoseName.SelectedValue
                                NRow.Item("QuantityBouns") = Val(TxtBounsQty.Text)
                                NRow.Item("Quantity") = Val(TxtQty.Text)
                                NRow.Item("Price") = Math.Round(Val(TxtPrice.Text), 3)
                                NRow.Item("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                                NRow.Item("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                                NRow.Item("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                                NRow.Item("QuantityFull") = Val(TxtQtyFill.Text)
                                NRow.Item("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                                NRow.Item("OfferItem") = 0
                                NRow.Item("ProductItem") = 0
                                NRow.Item("SerialNo") = SerialNoR
                                NRow.Item("NotesItem") = NotesItemR
                                NRow.Item("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                                NRow.Item("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                                NRow.Item("BatchNo") = CmbBatchNo.SelectedValue
                                NRow.Item("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                                TbD.Rows.Add(NRow)
                                DGVINVOICE.DataSource = TbD
                                ClearText()
                                MoveRow(1)
                            Else
                                EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                            End If
                        Else
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                        End If
                    End If
                Else
                    ' Edit mode. The stored row index is passed to EditInvoice, which overwrites
                    ' that row.
                    Me.EditInvoice(DeleteROW)
                End If
                ' Totals are recomputed after the row change, so they include the new or updated
                ' line.
                SUMTotal()
                FillData()
                ' Resetting DeleteROW after the change returns the form to add mode for the next
                ' click.
                DeleteROW = ""
                CmbItemNo.Focus()
                ' These optional entry controls are hidden again after each successful add or
                ' edit.
                TxtTaxPerItem.Visible = False
                LblPerTax.Visible = False
                LblQtyBouns.Visible = False
                TxtBounsQty.Visible = False
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' The net amount can be typed in only when there is no bonus quantity and permission 608 is
    ''' held. A positive bonus quantity always locks it.
    ''' </summary>
    Public Sub TotalNetPer()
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
    ''' <summary>
    ''' The current cell goes to the first column of the last row. The argument does not affect
    ''' which row is chosen, and any error is ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE(0, DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Disables edit and delete once the posting window has passed, or when the document is posted
    ''' and the user lacks permission 342. It then shows the resulting protection level.
    ''' </summary>
    Public Sub PostDone()
        Dim tm As String = Format(Now, "yyyy/MM/dd")
        ' The deadline is the invoice date plus PostDayNo days.
        Dim Edittm As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        ' Both strings are zero-padded year/month/day, so a plain string comparison orders them
        ' like dates. For example, a deadline of day 15 is passed on day 16.
        If tm > Edittm Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Holding permission 342 skips the posting check entirely, leaving only the date rule.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 13) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' The label reflects the stricter outcome: delete still allowed gives "LewSe" on pink,
        ' edit only gives "MidSe" on khaki, and neither gives "HiSe" on green-yellow.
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
    ''' Every time rows are added, all rows are renumbered, so the numbers follow the current order
    ''' of the grid.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try

            ' The numbering starts at 1 and skips the grid's new-entry row.
            Dim i As Integer = 1
            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                If Not ROW.IsNewRow Then
                    ' Rows whose StatsTax is zero get "!" in front of their number, and the others
                    ' get "/". For example, StatsTax values 1 then 0 give "/1" then "!2". Any
                    ' error here is ignored.
                    If Val(ROW.Cells("StatsTax").Value) = 0 Then
                        ROW.Cells("S").Value = "!" & i
                    Else
                        ROW.Cells("S").Value = "/" & i
                    End If
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the return purchases report as a child of the same MDI parent and passes it 1 first.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim RPT As New FrmReportOfReturnPurchasesInvoices
        RPT.GetTypeAddjR(1)
        RPT.MdiParent = Me.MdiParent
        RPT.Show()
        ' The form is hidden, not closed, so its current state remains.
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()

    End Sub

End Class
