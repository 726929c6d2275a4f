' Adds and edits the item lines of a purchase invoice grid (DGVINVOICE, bound to the table TbD).
' BtnAddItem_Click checks the entry controls, then takes one of three paths: it overwrites the row
' named in DeleteROW through EditInvoice, appends a new DataRow to TbD, or, when IsValis finds a
' matching line, asks whether to add a separate line or merge into the existing one through
' EditInvoice. Every successful path then recomputes totals with SUMTotal and FillData and clears
' DeleteROW and ItemsNo, so the next click adds again. The RowsAdded handler renumbers the S
' column with a tax marker, and the find button swaps this form for the report form.
Imports System.Data.SqlClient
Imports Accounting
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the entry controls into grid row ROW. When DeleteROW is set, the values replace the
    ''' row's values. Otherwise the quantities and the discount are added to the row and its tax is
    ''' recomputed. Every cell is snapshotted first so that a failure leaves the row as it was.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Dim OldValues As Object() = Nothing
        Try
            ' Cells are copied by column index. A bad ROW throws here before OldValues is
            ' assigned, so the Catch block has nothing to restore.
            Dim Snapshot(DGVINVOICE.Columns.Count - 1) As Object
            For c As Integer = 0 To Snapshot.Length - 1
                Snapshot(c) = DGVINVOICE.Rows(ROW).Cells(c).Value
            Next
            OldValues = Snapshot
            ' A non-empty DeleteROW means a selected line is being edited. The Else branch is
            ' reached from the duplicate-merge path in BtnAddItem_Click, where DeleteROW is "".
            If DeleteROW <> "" Then

                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                ' A batch number is appended to the display name after " # ".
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
                ' The total is read back from cells already written, so it uses the rounded price.
                ' For example, 4 × 2.5 gives 10.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                ' Tax is taken from TxtTaxItem as entered and is not recomputed, unlike in the
                ' merge branch.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                ' Net is total minus discount plus tax, for example 10 − 1 + 0.9 = 9.9.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' Cost price comes from Clsmain.PricsItems with mode 2 for this item, unit and
                ' branch, rounded to 3 places.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
                ' StatsTax comes from PricsItems mode 10 for the item alone, rounded to a whole
                ' number. The RowsAdded handler reads it to choose the "!" or "/" marker.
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
                ' Merge: the new quantity and bonus are added to the existing ones (3 + 2 gives
                ' 5), while the price is replaced rather than averaged.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                ' The discount also accumulates, so an existing 1 plus an entered 0.5 gives 1.5.
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)

                ' Checked is compared with the string "False" through VB conversion. When
                ' unchecked, tax is (total − discount) × rate%. For example, total 10, discount 1
                ' and rate 15 give 1.35.
                If ChkBons.Checked = "False" Then
                    DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text)) * 0.01), 3)
                Else
                    ' When checked, bonus units join the taxable base: price × (qty + bonus) −
                    ' discount. For example, 2.5 × (4 + 1) − 1 = 11.5, which at 15% gives 1.725.
                    DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) * (Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value))) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                End If

                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                ' QuantityFull is overwritten, not accumulated, even when merging.
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)


            End If

            ' An exception in the assignments above restores the row's previous values, skips
            ' ClearText and is passed on to the caller.
            ClearText()

        Catch ex As Exception
            ' Every column is put back from the snapshot, undoing any partial update.
            If OldValues IsNot Nothing Then
                For c As Integer = 0 To OldValues.Length - 1
                    DGVINVOICE.Rows(ROW).Cells(c).Value = OldValues(c)
                Next
            End If
            ' The exception is rethrown unchanged. BtnAddItem_Click's Catch block then shows it,
            ' and the reset steps after the edit are skipped.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Filters typing in three discount boxes. Digits (ASCII 48–57), the period, backspace and the
    ''' percent sign pass through; any other key is marked handled and so discarded.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountItems.KeyPress, _
                                                                    TxtDiscountAmount.KeyPress, TxtDiscountPer.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        ElseIf Asc(e.KeyChar) = 37 Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Entry point for adding or updating one invoice line from the entry controls.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim ISValDB As Integer = 0
        ' An empty item code only moves focus back to the item box; nothing else runs.
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' Items whose StatusSerialNo column reads "True" open the serial-number dialog
            ' modally. It appears before validation, so it shows even if ValidationsData then
            ' fails.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Using FrmInvoiceSerialNonV As New FrmInvoiceSerialNo
                    FrmInvoiceSerialNonV.ShowDialog()
                End Using
            End If
            ' When validation fails, no row changes and DeleteROW and ItemsNo keep their values.
            If ValidationsData() = True Then
                ' DeleteROW is a string passed as the Integer row index. The code shown never
                ' clears it inside EditInvoice, so the next If is skipped after an edit.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If
                If DeleteROW = "" Then
                    ' IsValis looks for a line with the same item, unit, warehouse, batch and
                    ' price. A result of "" means none exists.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then
                        Dim NewR As DataRow = TbD.NewRow
                        NewR("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            NewR("CmbItemNameD") = CmbItemName.Text
                        Else
                            NewR("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        NewR("UnitID") = CmbUnitName.SelectedValue
                        NewR("WarehouseID") = CmbWarehoseName.SelectedValue
                        NewR("QuantityBouns") = Val(TxtBounsQty.Text)
                        NewR("Quantity") = Val(TxtQty.Text)
                        NewR("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        ' The total uses the unrounded price text, while the net is copied from
                        ' TxtNetItems instead of being derived.
                        NewR("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        NewR("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                        NewR("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                        NewR("QuantityFull") = Val(TxtQtyFill.Text)
                        NewR("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        ' The foreign-currency price is stored unrounded here but rounded in the
                        ' duplicate branch.
                        NewR("PriceF") = Val(TxtPriceCurr.Text)
                        NewR("OfferItem") = 0
                        NewR("ProductItem") = 0
                        NewR("SerialNo") = SerialNoR
                        NewR("NotesItem") = NotesItemR
                        NewR("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        NewR("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                        NewR("BatchNo") = CmbBatchNo.SelectedValue
                        NewR("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)


                        ' Adding to TbD fires RowsAdded, which renumbers S. MoveRow then selects
                        ' the last line.
                        TbD.Rows.Add(NewR)
                        DGVINVOICE.DataSource = TbD
                        ClearText()
                        MoveRow(1)
                    Else
                        Dim Result1 As String
                        ' Yes adds the duplicate as its own line. No merges it into the existing
                        ' line.
                        Result1 = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbCrLf & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                        If Result1 = vbYes Then
                            Dim NewRr As DataRow = TbD.NewRow
                            NewRr("ItemID") = CmbItemNo.Text
                            If CmbBatchNo.SelectedValue = "" Then
                                NewRr("CmbItemNameD") = CmbItemName.Text
                            Else
                                NewRr("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                            End If
                            NewRr("UnitID") = CmbUnitName.SelectedValue
                            NewRr("WarehouseID") = CmbWarehoseName.SelectedValue
                            NewRr("QuantityBouns") = Val(TxtBounsQty.Text)
                            NewRr("Quantity") = Val(TxtQty.Text)
                            NewRr("Price") = Math.Round(Val(TxtPrice.Text), 3)
                            NewRr("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                            NewRr("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                            NewRr("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                            NewRr("QuantityFull") = Val(TxtQtyFill.Text)
                            NewRr("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            NewRr("PriceF") = Math.Round(Val(TxtPriceCurr.Text), 3)
                            NewRr("OfferItem") = 0
                            NewRr("ProductItem") = 0
                            NewRr("SerialNo") = SerialNoR
                            NewRr("NotesItem") = NotesItemR
                            NewRr("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                            NewRr("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                            NewRr("BatchNo") = CmbBatchNo.SelectedValue
                            NewRr("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                            TbD.Rows.Add(NewRr)
                            DGVINVOICE.DataSource = TbD

                            ClearText()
                            MoveRow(1)
                        Else
                            ' IsValis is called again and its result is used as the row index.
                            ' With DeleteROW empty, EditInvoice takes its accumulate branch.
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                        End If
                    End If
                End If
                ' Totals are recomputed after every path, including a merge.
                SUMTotal()
                FillData()
                ' Clearing the edit state makes the next click add a new line instead of
                ' overwriting.
                DeleteROW = ""
                ItemsNo = ""
                CmbItemNo.Focus()
                ' The tax-rate, bonus and batch controls are hidden again after each line.
                TxtTaxPerItem.Visible = False : LblPerTax.Visible = False : LblQtyBouns.Visible = False
                TxtBounsQty.Visible = False : LblBatchNo.Visible = False : CmbBatchNo.Visible = False
            End If
        Catch ex As Exception
            ' Any failure, including one rethrown by EditInvoice after its rollback, is shown, and
            ' the state reset above does not run.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the current cell in the first column of the last grid row so the newest line is
    ''' visible. Errors, such as a hidden column, are ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)

        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE(0, DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Renumbers every row, not just the added ones, as "!" plus a count when StatsTax is 0 and "/"
    ''' plus a count otherwise. The placeholder new row is skipped, so the numbers run 1 to n.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Ic As Integer = 1
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    If Val(Row.Cells("StatsTax").Value) = 0 Then
                        Row.Cells("S").Value = "!" & Ic
                    Else
                        Row.Cells("S").Value = "/" & Ic
                    End If

                    Ic = Ic + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the purchase invoice report with GetTypeAddjR(1) under the same MDI parent. This form
    ''' is hidden rather than closed, so its grid and fields are kept.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim Frm As New FrmReportOfPurchasesInvoices
        Frm.GetTypeAddjR(1)
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    ''' <summary>
    ''' Printing is delegated to BTNPRINTED.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub


End Class
