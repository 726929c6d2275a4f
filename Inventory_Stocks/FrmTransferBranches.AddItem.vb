' Builds and keeps the item grid of a branch-transfer form up to date. BtnAddItems checks the
' entry controls and then does one of three things: it overwrites the row picked for editing,
' appends a row to the bound table TbD, or merges the entry into an existing matching row.
' EditInvoice does all in-place writes. DeleteROW holds the row under edit and is cleared after
' each add, while SerialNoR and NotesItemR are copied into every row written. GetDeliveryQty asks
' the database how much of the selected item other invoices of the same order already hold, and
' the remaining handlers number rows, lock the warehouse and open the report form.
Imports System.Data.SqlClient
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

#Region "Funcation"

    ''' <summary>
    ''' Returns the quantity in full units that other invoices of the same order already hold for
    ''' the selected item, unit and batch, read from the first matching detail row.
    ''' </summary>
    Public Function GetDeliveryQty()
        Dim MyCommand As SqlCommand
        Dim MyConnection As SqlConnection
        ' Correlated subquery: sums Quantity*QuantityFull over the current branch's
        ' FrmValue=5/TypeReturn=3 rows of this order, leaving out the invoice being edited. For
        ' example, rows of 2×12 and 1×12 give 36. isnull turns "no rows" into 0.
        Dim QTY As String = "isnull((select  Sum(Quantity*QuantityFull) from       ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID " & _
                        " and BatchNo=AllInvoicesDetails.BatchNo and BranchID=@BranchID and OrderPurchase=@OrderPurchase and FrmValue=5 and TypeReturn=3" & _
                        " and InvoiceCode<>@InvoiceCode),0)"

        ' Total stays Nothing when the outer query finds no FrmValue=9 detail row for the target
        ' branch, so callers can get Nothing rather than 0.
        Dim Total As Object
        Dim MyReader As SqlDataReader
        MyConnection = New SqlConnection()
        MyConnection.ConnectionString = SqlConstring
        MyCommand = New SqlCommand()
        MyCommand.Connection = MyConnection
        MyConnection.Open()
        Try
        ' The outer filter ties the result to the order number in TxtTypeOrderNo, through both
        ' @InvoiceID and @OrderPurchase.
        MyCommand.CommandText = "Select " & QTY & " as Quantity from AllInvoicesDetails where ItemID = @ItemID And UnitID=@UnitID And  WareHouseID = @WareHouseID And BatchNo=@BatchNo  And InvoiceCode in (Select InvoiceCode from AllInvoices where  BranchID= @BranchTo And InvoiceID =@InvoiceID And FrmValue=9)"
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        MyCommand.Parameters.AddWithValue("@OrderPurchase", TxtTypeOrderNo.Text)
        MyCommand.Parameters.AddWithValue("@InvoiceCode", Me.TxtID.Text)
        MyCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
        MyCommand.Parameters.AddWithValue("@UnitID", Me.CmbUnitName.SelectedValue)
        MyCommand.Parameters.AddWithValue("@WareHouseID", CmbWarehoseName.SelectedValue)
        MyCommand.Parameters.AddWithValue("@BatchNo", "" & CmbBatchNo.SelectedValue)
        MyCommand.Parameters.AddWithValue("@BranchTo", CmbBranchTo.SelectedValue)
        MyCommand.Parameters.AddWithValue("@InvoiceID", TxtTypeOrderNo.Text)
        MyReader = MyCommand.ExecuteReader
        ' Only the first row is read, so if several detail rows match, the rest are ignored.
        If MyReader.Read Then
            Total = Val(MyReader(0))
        End If
        MyReader.Close()
        Finally
            ' The connection is closed even when the query throws, and the exception still reaches
            ' the caller.
            MyConnection.Close()
        End Try
        Return Total
    End Function

    ''' <summary>
    ''' Locks the warehouse choice once the grid holds any row, so that all lines share one
    ''' warehouse. It unlocks again when the grid is empty.
    ''' </summary>
    Public Sub WareEnable()
        If DGVINVOICE.Rows.Count > 0 Then
            CmbWarehoseName.Enabled = False
        Else
            CmbWarehoseName.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the current entry controls into grid row ROW, recomputes its totals and then clears
    ''' the inputs. Any exception is swallowed, so a bad ROW leaves the grid unchanged without a
    ''' message.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            ' A non-empty DeleteROW means the user picked this row for editing, so the typed
            ' quantity replaces the old one. Otherwise the call comes from merging a duplicate,
            ' and the quantity is added.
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
                ' Val makes non-numeric text count as 0.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                ' Total and net are the same because no line discount is applied here. For
                ' example, quantity 5 at price 2.5 gives 12.5 in both.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' Cost price is looked up again for the current item, unit and branch each time
                ' the row is written.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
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
                ' Merge case: an existing quantity of 3 plus a typed 2 becomes 5, and the totals
                ' below use the new sum.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            End If
            ' Clears the inputs only after every cell is written, because the writes read from
            ' those controls.
            ClearText()
        Catch ex As Exception
        End Try
    End Function

#End Region


    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        BtnAddItems()
    End Sub

    ''' <summary>
    ''' Main add path, called by the button and callable from elsewhere because it is Public.
    ''' </summary>
    Public Sub BtnAddItems()
        Dim Result As Integer = 0
        ' An empty item number stops here and puts the focus back, before any lookup or dialog.
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' Items flagged for serial numbers open the serial dialog modally before validation,
            ' so serial data is gathered before the row is written.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim FRMSerialItem As New PointOfSales.FrmInvoiceSerialNo
                FRMSerialItem.ShowDialog()
            End If
            ' Nothing is written and no state is reset when validation fails.
            If ValidationsData() = True Then
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If
                ' DeleteROW is read again here, so the add branch runs only when no row was being
                ' edited.
                If DeleteROW = "" Then
                    ' IsValis returns an empty string when no row matches item, unit, warehouse,
                    ' batch and price. Otherwise its value is passed on as the row index to merge
                    ' into.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then
                        Dim TbsD As DataRow = TbD.NewRow
                        TbsD("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            TbsD("CmbItemNameD") = CmbItemName.Text
                        Else
                            TbsD("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        TbsD("UnitID") = CmbUnitName.SelectedValue
                        ' The warehouse is stored through Val, so a non-numeric selection is saved
                        ' as 0.
                        TbsD("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        TbsD("QuantityBouns") = 0
                        TbsD("Quantity") = Val(TxtQty.Text)
                        TbsD("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        TbsD("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        TbsD("DiscountDetails") = 0
                        TbsD("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        TbsD("QuantityFull") = Val(TxtQtyFill.Text)
                        TbsD("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        TbsD("OfferItem") = 0
                        TbsD("ProductItem") = 0
                        TbsD("SerialNo") = SerialNoR
                        TbsD("NotesItem") = NotesItemR
                        TbsD("BatchNo") = CmbBatchNo.SelectedValue
                        TbD.Rows.Add(TbsD)
                        ' Binding the table again makes the grid show the newly added DataRow.
                        DGVINVOICE.DataSource = TbD
                        ClearText()
                        ' Moves the selection to the last row so the new line is visible.
                        MoveRow(1)
                    Else
                        ' A matching row already exists, so the user chooses between a separate
                        ' line (Yes) and merging into the existing one (No).
                        Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbNewLine & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If Msg = Windows.Forms.DialogResult.Yes Then
                            Dim TbsD As DataRow = TbD.NewRow
                            TbsD("ItemID") = CmbItemNo.Text
                            If CmbBatchNo.SelectedValue = "" Then
                                TbsD("CmbItemNameD") = CmbItemName.Text
                            Else
                                TbsD("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                            End If
                            TbsD("UnitID") = CmbUnitName.SelectedValue
                            TbsD("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                            TbsD("QuantityBouns") = 0
                            TbsD("Quantity") = Val(TxtQty.Text)
                            TbsD("Price") = Math.Round(Val(TxtPrice.Text), 3)
                            TbsD("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                            TbsD("DiscountDetails") = 0
                            TbsD("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                            TbsD("QuantityFull") = Val(TxtQtyFill.Text)
                            TbsD("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            TbsD("OfferItem") = 0
                            TbsD("ProductItem") = 0
                            TbsD("SerialNo") = SerialNoR
                            TbsD("NotesItem") = NotesItemR
                            TbsD("BatchNo") = CmbBatchNo.SelectedValue
                            TbD.Rows.Add(TbsD)
                            DGVINVOICE.DataSource = TbD
                            ClearText()
                            MoveRow(1)
                        Else
                            ' The No answer merges through EditInvoice. Because DeleteROW is empty
                            ' here, the typed quantity is added to the matched row.
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                        End If
                    End If
                End If
                ' Grand totals and dependent data are refreshed after every successful add, edit
                ' or merge.
                SUMTotal()
                FillData()
                ' Resetting DeleteROW makes the next add create a new row unless a row is picked
                ' for editing again.
                DeleteROW = ""
                CmbItemNo.Focus()
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If
        Catch ex As Exception
            ' Errors in the add path are shown to the user rather than raised.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    ''' <summary>
    ''' Makes the first cell of the grid's last row the current cell. The argument does not change
    ''' which row is chosen.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 on every add, skipping the placeholder new row, so the numbers
    ''' stay consecutive.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Cot As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If (Not row.IsNewRow) Then
                    row.Cells("S").Value = Cot
                    Cot = Cot + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

#Region "PrintOrder"

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    ''' <summary>
    ''' Opens the transfer report as a child of the same MDI parent and hides this form, so its
    ''' state is kept for when it is shown again.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim Frm As New FrmReportOfTransferBranches
        ' The report's type is set before Show, so the report is set up before it appears.
        Frm.GetTypeAddjR(0)
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Print click goes through BTNPRINTED, so other code can trigger the same print.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

#End Region

End Class
