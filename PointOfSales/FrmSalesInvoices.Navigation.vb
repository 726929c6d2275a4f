' Loads quotation lines into the sales invoice grid, moves between saved invoices, and handles the
' entry grid, the price fields and the keyboard shortcuts of the sales invoice form. FillQuotation
' fills the shared table TbD, which is bound to DGVINVOICE, then recomputes totals through
' SUMTotal and FillData. Navigation works by moving LisNo.SelectedIndex and then calling
' GetInvoiceShow, while RecordCount syncs the position label and buttons with that index.
' BTNENABLEDTRUE puts the form in browse mode, and the grid click handler edits rows only while
' BtnSave is enabled.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a query over ViewTransferQuotationSales for quotation QuNo. When the user lacks the
    ''' NegativeBalanceItems permission, it also caps each line at the stock available in its
    ''' warehouse and batch. Lines that cannot be covered at all are dropped, and the user gets a
    ''' list of the lines that were cut.
    ''' </summary>
    Private Sub FillQuotation(ByVal QuNo As String)
        Dim PriceQuantity As String, PriceUnit As String
        Dim ItemField As String = ""
        Dim PriceField As String = ""
        ' PriceSalesman 0 to 4 picks which UnitsItems price column feeds OtherPrice; this is the
        ' same index that PricsItems receives in CmbUnitName_SelectionChangeCommitted.
        If PriceSalesman = 0 Then
            PriceField = "UnitSalesPrice"
        ElseIf PriceSalesman = 1 Then
            PriceField = "UnitPriceCost"
        ElseIf PriceSalesman = 2 Then
            PriceField = "UnitPriceAverage"
        ElseIf PriceSalesman = 3 Then
            PriceField = "UnitMinSalesPrice"
        ElseIf PriceSalesman = 4 Then
            PriceField = "UnitWholePrice"
        End If


        ' Only these two culture names choose a name column for the display text.
        If currentLanguage = "ar-Sa" Then
            ItemField = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemField = "ItemNameEng"
        End If
        ' CostPrice is always the average unit price, whatever PriceSalesman holds.
        PriceQuantity = "(Select UnitPriceAverage from UnitsItems where ItemID=ViewTransferQuotationSales.ItemID and UnitID=ViewTransferQuotationSales.UnitID and BranchID=" & BranchID & ")"
        PriceUnit = "(Select  " & PriceField & " from UnitsItems where ItemID=ViewTransferQuotationSales.ItemID and UnitID=ViewTransferQuotationSales.UnitID and BranchID=" & BranchID & ")"

        ' The literal "0" doubles as a flag: it yields a zero Qty column and skips the
        ' stock-capping loop further down.
        Dim StrQuantity As String = "0"
        Dim ItemNameNo As String = ""
        ' Without the negative-balance permission, Qty is replaced by the available quantity for
        ' the line's item, warehouse, batch and branch, and a missing Quantity row counts as 0.
        If ClsPer.HasPermission(PermissionString, Programs.NegativeBalanceItems) = False Then
            StrQuantity = "isnull((Select QuantityAv from Quantity Where ItemID=ViewTransferQuotationSales.ItemID and WareHouseID=ViewTransferQuotationSales.WareHouseID and BatchNo=ViewTransferQuotationSales.BatchNo And  BranchID=" & BranchID & "),0)"
        End If

        ' ID is fixed at 0 and SNo, PriceS, St and SGroNo are constant placeholders for every row;
        ' the display name gets " # " plus the batch number only when BatchNo is non-empty.
        Ad = New SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo =''" & _
                              " then " & ItemField & " else " & ItemField & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails," & _
                                "Round(" & PriceQuantity & ",3) as CostPrice,Round(" & PriceUnit & ",3) as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem, EmployeeID, ItemSpID,0 as SNo,SpeciaQty as QuantityS,0.000 as PriceS,0 as St,'' as SGroNo,StatsTax," & StrQuantity & " as Qty" & _
                            " from ViewTransferQuotationSales where InvoiceCode=@QuNo", SqlConstring)
        ' A Nothing quotation number is sent as an empty string, not as a null parameter.
        Ad.SelectCommand.Parameters.AddWithValue("@QuNo", If(QuNo, ""))
        ' The builder is attached to Ad and held in the form-level cmd.
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first keeps rows from an earlier load from piling up in TbD.
        TbD.Clear()
        Ad.Fill(TbD)


        Dim Qty As String, txt As String
        If StrQuantity <> "0" Then

            Dim k As Integer
            For k = 0 To TbD.Rows.Count - 1
                ' Stock is integer-divided by QuantityFull before the comparison. Example: Qty 25
                ' and QuantityFull 10 give 2, so an ordered Quantity of 5 drops to 2 and the line
                ' reports 3. Qty 8 gives 0, so the row is removed instead.
                If Math.Round(Val(TbD.Rows(k)("Qty") \ Val(TbD.Rows(k)("QuantityFull"))), 0) > 0 Then
                    If Math.Round(Val(TbD.Rows(k)("Qty") \ Val(TbD.Rows(k)("QuantityFull"))), 0) < Val(TbD.Rows(k)("Quantity")) Then

                        ' The old quantity and the per-unit discount are kept so that the loss
                        ' message and the rescaled discount can be computed after Quantity
                        ' changes.
                        Qty = Val(TbD.Rows(k)("Quantity"))
                        txt = Val(TbD.Rows(k)("DiscountDetails")) / Val(TbD.Rows(k)("Quantity"))

                        TbD.Rows(k)("Quantity") = Math.Round(Val(TbD.Rows(k)("Qty") \ Val(TbD.Rows(k)("QuantityFull"))), 0)
                        ' Totals are rebuilt in order from the new quantity. Example: 2 × price 10
                        ' = 20; a per-unit discount of 1 gives 2; at 15% tax, (20 − 2) × 15 × 0.01
                        ' = 2.7; net is 20 − 2 + 2.7 = 20.7.
                        TbD.Rows(k)("TotalDetails") = Math.Round(Val(TbD.Rows(k)("Quantity")) * Val(TbD.Rows(k)("Price")), 3)
                        TbD.Rows(k)("DiscountDetails") = Math.Round(Val(TbD.Rows(k)("Quantity")) * Val(txt), 3)
                        TbD.Rows(k)("TaxDetails") = Math.Round(((Val(TbD.Rows(k)("TotalDetails")) - Val(TbD.Rows(k)("DiscountDetails"))) * Val(TbD.Rows(k)("TaxPerItem")) * Val(0.01)), 3)
                        TbD.Rows(k)("NetDetails") = Math.Round(Val(TbD.Rows(k)("TotalDetails")) - Val(TbD.Rows(k)("DiscountDetails")) + Val(TbD.Rows(k)("TaxDetails")), 3)
                        ItemNameNo = ItemNameNo & vbCr & Clsmain.GetMsg("ItemNotTransferdLoss") & TbD.Rows(k)("ItemID") & ":" & TbD.Rows(k)("CmbItemNameD") & "=" & Val(Qty) - Val(TbD.Rows(k)("Quantity"))
                    End If
                Else
                    ItemNameNo = ItemNameNo & vbCr & Clsmain.GetMsg("ItemNotTransferZero") & TbD.Rows(k)("ItemID") & ":" & TbD.Rows(k)("CmbItemNameD") & "=" & Val(TbD.Rows(k)("Quantity"))
                    ' Fill leaves rows unchanged, so Delete only marks them and they stay in Rows,
                    ' which keeps index k valid for the rest of the loop.
                    TbD.Rows(k).BeginEdit()
                    TbD.Rows(k).Delete()
                End If
            Next
            ' Only at this point are the marked rows removed from TbD, and the remaining rows
            ' become unchanged.
            TbD.AcceptChanges()
        End If


        ' Binding has to happen before SUMTotal and FillData so that they see the capped rows.
        DGVINVOICE.DataSource = TbD

        SUMTotal()
        FillData()

        ' The message is shown only when at least one line was shortened or dropped.
        If ItemNameNo <> "" Then
            MessageBox.Show(Clsmain.GetMsg("ItemNotTransferd") & vbCr & ItemNameNo, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Shows the sum of expense amounts plus their tax recorded against this invoice for the
    ''' branch, restricted to TypeFrm 9, rounded to 2 places.
    ''' </summary>
    Private Sub LoadDisplayExp()
        Try
            ' This is reset first so that any swallowed error leaves the box at 0.
            TxtExAmount.Text = 0
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "Select sum(Amount+TaxAmountExp) As D from ExpensesPurchase_Sales where" & _
                    " InvoiceID=@InvoiceID and BranchID=" & BranchID & " and TypeFrm=9"
            cmd.Parameters.AddWithValue("@InvoiceID", TxtID.Text)
            Dim MyRead As SqlDataReader = cmd.ExecuteReader
            ' SUM over no rows still returns one row holding NULL; its ToString is empty and Val
            ' turns it into 0.
            If MyRead.Read() Then
                TxtExAmount.Text = Clsmain.GetDis(Math.Round(Val(MyRead("D").ToString), 2))
            End If
            cmd.Dispose()
            MyRead.Close()
            con.Close()
        Catch myex As Exception
        End Try
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' Each move sets the LisNo position, then reloads the invoice at that position through
    ''' GetInvoiceShow.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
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
    ''' <summary>
    ''' Updates the "position of count" label and enables First/Previous only past the first entry
    ''' and Next/Last only before the last. Example: 5 entries at index 0 show position 1 of 5, with
    ''' First/Previous off and Next/Last on.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim First As Boolean = False
            Dim Last As Boolean = False
            Dim Count As Integer = LisNo.Items.Count
            ' SelectedIndex is zero-based, so 1 is added for display; an empty list gives -1 and
            ' shows 0.
            Dim Pose As Integer = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + Pose.ToString + Clsmain.GetMsg("ToN") + Count.ToString
            If LisNo.SelectedIndex > 0 Then
                First = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                Last = True
            End If
            BtnFirst.Enabled = First
            BtnPrevious.Enabled = First
            BtnNext.Enabled = Last
            BtnLast.Enabled = Last

            ' With no invoices, the input fields are cleared.
            If Count = 0 Then
                CLEARDATA()
            End If
            ' FYear is set only when Demo is not "1" and the list holds more than 100 entries;
            ' nothing here resets it.
            If Demo <> "1" Then
                If Val(Count) > 100 Then
                    FYear = True
                End If
            End If
        Catch myex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' These two helpers switch the four navigation buttons together, without checking the current
    ''' position as RecordCount does.
    ''' </summary>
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
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountItems.KeyPress
        ' Accepts digits 48 to 57, '.' (46), backspace (8) and '%' (37); any other typed key is
        ' marked handled and never reaches the box.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        ElseIf Asc(e.KeyChar) = 37 Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter as the discount box but without '%', shared by all the quantity, price and tax
    ''' boxes.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtNetItems.KeyPress, TxtPriceCost.KeyPress, TxtPriceSalsman.KeyPress, TxtBounsQty.KeyPress, TxtTaxItem.KeyPress, TxtTaxPerItem.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Fills the unit's Qty value from UnitsItems for the chosen item, unit and branch.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", Me.CmbUnitName.SelectedValue, "BranchID", BranchID))

        ' Price list entry 5 means a customer-specific price; the other indexes go to PricsItems
        ' as a price level.
        If CmbPrice.SelectedIndex = 5 Then
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsCustomerItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbNameCustomers.SelectedValue)), 3)
        Else
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 3)
        End If
        ' Level 2 is used for the cost box, and the salesman box uses PriceSalesman, matching the
        ' mapping in FillQuotation.
        TxtPriceCost.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
        TxtPriceSalsman.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
    End Sub
    ''' <summary>
    ''' Edits and deletes are allowed only on rows whose OfferItem is "0" while the form is in edit
    ''' mode (BtnSave enabled). The serial/notes column opens its dialog in either mode. Exceptions
    ''' are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick

        Try

            Dim Result As String, ItemNo As String, ItemBatch As String
            If DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString = "0" Then
                If BtnSave.Enabled = True Then


                    DeleteROW = ""
                    DeleteROW = e.RowIndex.ToString

                    ' The confirmation defaults to No, so pressing Enter does not delete.
                    If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                        Result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        If Result = vbYes Then


                            ' Item and batch are read before RemoveAt, because after removal
                            ' CurrentRow points to a different row.
                            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                            ItemBatch = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                            DGVINVOICE.Rows.RemoveAt(DeleteROW)
                            ' Other grid rows tied to the same item and batch are removed too,
                            ' then totals are recomputed.
                            DeleteMulteRows(DGVINVOICE, ItemNo, ItemBatch)

                            ItemNo = ""
                            SUMTotal()
                            FillData()
                            DeleteROW = ""
                            ClearText()

                            CmbItemNo.Focus()
                        End If
                    Else

                        ' Copies the clicked row into the entry fields for editing; TxtIDDe keeps
                        ' the row's ID.
                        TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                        CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                        ' The item must be set and its leave logic run before the unit can be
                        ' selected; selecting the unit recomputes prices, which the row's own
                        ' stored prices then overwrite below.
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString))
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        ' The warehouse is set before GetBatchNo because the batch list is loaded
                        ' for that warehouse.
                        CmbWarehoseName.SelectedValue = CInt(Val(DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString))
                        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                        CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString

                        TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                        TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                        TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                        TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 3)
                        TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 3)
                        TxtPriceCost.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("CostPrice").Value.ToString), 3)
                        TxtPriceSalsman.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("OtherPrice").Value.ToString), 3)

                        TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 3)
                        SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                        NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                        EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value.ToString
                        TxtQty.Focus()

                    End If
                End If
            Else

                ClearText()
            End If
            ' This check runs separately from the OfferItem branch, so offer rows can still open
            ' the serial and notes dialog.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then

                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                EmpID = DGVINVOICE.CurrentRow.Cells("EmployeeID").Value
                Dim Search As New FrmInvoiceSerialNo
                ' The dialog is editable only when the invoice itself is in edit mode.
                If BtnSave.Enabled Then
                    Search.DGVINVOICE.ReadOnly = False
                    Search.TxtNote.ReadOnly = False
                    Search.BtnSave.Enabled = True
                    Search.CmbEmpName.Enabled = True
                    Search.DGVINVOICE.AllowUserToAddRows = True
                Else
                    Search.DGVINVOICE.ReadOnly = True
                    Search.TxtNote.ReadOnly = True
                    Search.BtnSave.Enabled = False
                    Search.CmbEmpName.Enabled = False
                    Search.DGVINVOICE.AllowUserToAddRows = False
                End If
                Search.CID = CmbCarName.SelectedValue
                Search.IID = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Search.ShowDialog()
                Search.Dispose()


                ' The row takes whatever SerialNoR, NotesItemR and EmpID hold once the modal
                ' dialog has closed.
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                DGVINVOICE.CurrentRow.Cells("EmployeeID").Value = EmpID


                ClearText()

                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch myex As Exception
        End Try
    End Sub
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub
    ''' <summary>
    ''' Handling this event at all suppresses the grid's default data-error dialog; the body does
    ''' nothing.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch myex As Exception
            myex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Function keys map to toolbar actions, each run only if its button is enabled, so permissions
    ''' and mode are respected. Keys are processed only when PK is 0, which then sets it to 1; the
    ''' next call just resets PK to 0, so calls alternate between handling and skipping. The
    ''' function never assigns a result, so it returns False and normal key processing continues.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If PK = 0 Then
            If keyData = Keys.F1 Then
                ShowCustomer()
            End If
            If keyData = Keys.F8 Then
                If BtnDelete.Enabled = True Then
                    DELETERECORDmESSGE()
                End If
            End If
            If keyData = Keys.F2 Then
                If BtnNew.Enabled = True Then
                    NEWRECORD()
                End If
            End If

            If keyData = Keys.F6 Then
                If BtnUndo.Enabled = True Then
                    BTNUNDORECORD()
                End If
            End If

            If keyData = Keys.F7 Then
                If BtnFind.Enabled = True Then
                    BTNFINDRECORD()
                End If
            End If
            If keyData = Keys.F3 Then
                If BtnEdit.Enabled = True Then
                    BTNEDITRECORD()
                End If
            End If
            If keyData = Keys.F4 Then
                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                End If
            End If

            If keyData = Keys.F5 Then
                If BtnSave.Enabled = True Then
                    BTNSAVEANDUPDATERECORD()
                End If
            End If

            If keyData = Keys.Escape Then
                If BtnExit.Enabled = True Then
                    Me.Close()
                End If
            End If

            PK = 1
        Else
            PK = 0
        End If
    End Function
    ''' <summary>
    ''' Switches the form to browse mode: save and undo off, the other commands on, and the text
    ''' boxes disabled.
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
        BtnRepetInvoice.Enabled = True
        FrmCashierSendEmail.Enabled = True
        FrmInvoiceSendEmail.Enabled = True
        FrmQrCode.Enabled = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        ' This runs after the blanket enabling above, so whatever it sets on these controls
        ' overrides those lines.
        SetThisFormPermissions()

        ExpInvoice.Enabled = True
        TxtTime.Enabled = False
        ' Cost price, salesman price, tax percent, bonus quantity and batch inputs are hidden
        ' while browsing.
        LblCostPrice.Visible = False
        TxtPriceCost.Visible = False
        TxtPriceSalsman.Visible = False
        LblPriceSalesman.Visible = False

        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False

        ' The pending-row marker is cleared so that no earlier grid selection carries into browse
        ' mode.
        DeleteROW = ""
        Panel4.Enabled = True
        TxtInvoiceNo.ReadOnly = True
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False

        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False

    End Sub
End Class
