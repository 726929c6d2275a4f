' Adds quotation lines to the DataTable TbD, which is bound to DGVINVOICE, from the item entry
' controls, and edits lines already there. The add button takes one of three paths: it appends a
' new row, merges into a matching row through EditInvoice, or overwrites the row named by
' DeleteROW. It then recalculates totals with SUMTotal and FillData and clears the entry fields.
' When GetItemJoin reports components for the item, loadDispalyItemJoin reads them from
' View_ItemsJoin and either appends them as rows whose ProductItem holds the parent item ID or
' rescales rows already present. Each grid row addition renumbers the S column, and the find and
' print buttons hand off to other routines.
Imports Classes
Imports System.Data.SqlClient
Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim Result As String
        ' GetItemJoin runs before the blank check, but its result is only read after a row has
        ' been added, where a value above zero offers to add the item's components.
        Result = Clsmain.GetItemJoin(CmbItemNo.Text)
        Dim FrmSerial As FrmInvoiceSerialNo
        Dim R As String = ""

        ' An item code of only spaces counts as empty, so focus goes back to the item box and no
        ' validation or lookup happens.
        If CmbItemNo.Text.Trim = "" Then

            CmbItemNo.Focus()
            Exit Sub

        End If
        ' An exception anywhere below ends the handler with a message, and a row already added to
        ' TbD stays in the grid.
        Try
            ShowAmountPercent(TxtDiscountItems.Text)

            ' Items whose StatusSerialNo reads "True" go through the serial number dialog before
            ' validation.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then

                FrmSerial = New FrmInvoiceSerialNo
                FrmSerial.IID = CmbItemNo.Text
                FrmSerial.ShowDialog()
                If Val(FrmSerial.TotalQty) > 0 Then
                    ' The dialog's serial count is divided by the units per package in TxtQtyFill
                    ' to get the entry quantity: 10 serials with a fill of 4 gives 2.5. A count of
                    ' zero leaves the typed quantity unchanged.
                    TxtQty.Text = Math.Round(Val(FrmSerial.TotalQty) / Val(TxtQtyFill.Text), 2)
                End If
            End If
            If ValidationsData() = True Then

                ' An empty DeleteROW means no grid row was chosen for editing, so the entry is
                ' matched against existing lines. Otherwise the outer else branch overwrites the
                ' chosen row.
                If DeleteROW = "" Then
                    ' IsValis is given item, unit, warehouse, batch and price. An empty result
                    ' builds a new row, and a non-empty result is what EditInvoice receives in the
                    ' branches below.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then
                        Dim Row As DataRow
                        Row = TbD.NewRow

                        Row("ItemID") = CmbItemNo.Text
                        ' When a batch is selected, the display name carries it after " # " so
                        ' lines for different batches of the same item can be told apart.
                        If CmbBatchNo.SelectedValue = "" Then
                            Row("CmbItemNameD") = CmbItemName.Text
                        Else
                            Row("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If

                        Row("UnitID") = CmbUnitName.SelectedValue
                        Row("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        Row("QuantityBouns") = Val(TxtBounsQty.Text)
                        Row("Quantity") = Val(TxtQty.Text)
                        Row("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        ' The line total is quantity times price before discount and tax, e.g. 3 ×
                        ' 12.5 = 37.5. The net amount is copied as already computed in
                        ' TxtNetItems.
                        Row("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        Row("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                        Row("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                        Row("QuantityFull") = Val(TxtQtyFill.Text)
                        ' Cost and other price both come from PricsItems for the chosen unit and
                        ' branch: price kind 2 for cost, and the PriceSalesman kind for the other
                        ' price.
                        Row("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        Row("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                        ' ProductItem 0 marks a line entered directly. Component rows from
                        ' loadDispalyItemJoin carry their parent item ID here, which
                        ' IsValisProPrint tests.
                        Row("OfferItem") = 0
                        Row("ProductItem") = 0
                        Row("SerialNo") = SerialNoR
                        Row("NotesItem") = NotesItemR
                        Row("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        Row("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                        Row("EmployeeID") = EmpID
                        Row("BatchNo") = CmbBatchNo.SelectedValue
                        Row("ItemSpID") = ""
                        Row("SpeciaQty") = 0
                        ' StatsTax is rounded to a whole number. DGVINVOICE_RowsAdded uses it to
                        ' choose the marker in the S column.
                        Row("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                        TbD.Rows.Add(Row)
                        DGVINVOICE.DataSource = TbD
                        FillData()
                        If Val(Result) > 0 Then
                            R = MessageBox.Show(Clsmain.GetMsg("ItemJoinAdd"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If R = vbYes Then
                                ' Components are requested for the quantity times units per
                                ' package, so 2 packages of 6 pass 12. NewR "0" makes
                                ' loadDispalyItemJoin append rows rather than update existing
                                ' ones.
                                loadDispalyItemJoin(CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)

                            End If
                        End If
                        ClearText()
                        CmbItemNo.Text = ""
                        CmbItemName.Text = ""
                        ' Puts the current cell on the last grid row, where the lines just
                        ' appended sit.
                        MoveRow(1)
                    Else


                        ' A matching line exists. When IsValisJoinItem is true, the user may still
                        ' add a separate line. Answering No, or a false result, merges the entry
                        ' into the matched row through EditInvoice.
                        If IsValisJoinItem(CmbItemNo.Text) = True Then
                            Dim R1 As String = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbCrLf & Clsmain.GetMsg("AddItemsN"), _
                                            Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If R1 = vbYes Then

                                ' This row is built column for column like the new-line branch
                                ' above, so a column change has to be made in both places.
                                Dim Row As DataRow
                                Row = TbD.NewRow

                                Row("ItemID") = CmbItemNo.Text
                                If CmbBatchNo.SelectedValue = "" Then
                                    Row("CmbItemNameD") = CmbItemName.Text
                                Else
                                    Row("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                                End If


                                Row("UnitID") = CmbUnitName.SelectedValue
                                Row("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                Row("QuantityBouns") = Val(TxtBounsQty.Text)
                                Row("Quantity") = Val(TxtQty.Text)
                                Row("Price") = Math.Round(Val(TxtPrice.Text), 3)
                                Row("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                                Row("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                                Row("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                                Row("QuantityFull") = Val(TxtQtyFill.Text)
                                Row("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                                Row("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                                Row("OfferItem") = 0
                                Row("ProductItem") = 0
                                Row("SerialNo") = SerialNoR
                                Row("NotesItem") = NotesItemR
                                Row("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                                Row("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                                Row("EmployeeID") = EmpID
                                Row("BatchNo") = CmbBatchNo.SelectedValue
                                Row("ItemSpID") = ""
                                Row("SpeciaQty") = 0
                                Row("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                                TbD.Rows.Add(Row)
                                DGVINVOICE.DataSource = TbD
                                FillData()
                                If Val(Result) > 0 Then
                                    R = MessageBox.Show(Clsmain.GetMsg("ItemJoinAdd"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                    If R = vbYes Then
                                        loadDispalyItemJoin(CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)

                                    End If
                                End If

                                ClearText()
                                CmbItemNo.Text = ""
                                CmbItemName.Text = ""
                                MoveRow(1)
                            Else
                                ' IsValis is called again to get the matched row that EditInvoice
                                ' updates.
                                EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                                ClearText()

                            End If
                        Else
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                            ClearText()
                        End If


                    End If
                Else
                    ' A row chosen for editing is updated in place without any duplicate check.
                    EditInvoice(DeleteROW)
                    ClearText()
                End If

                ' All three paths end here. Totals and the bound grid are refreshed, and DeleteROW
                ' is reset so the next click starts a fresh match.
                SUMTotal()
                FillData()
                DeleteROW = ""
                CmbItemNo.Focus()

                ' The tax percent, bonus quantity and batch fields are hidden again until the next
                ' item shows them.
                TxtTaxPerItem.Visible = False
                LblPerTax.Visible = False
                LblQtyBouns.Visible = False
                TxtBounsQty.Visible = False
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False

            End If
        Catch ex As Exception
            ' The handler only reports the error. Rows already added to TbD and component rows
            ' already written stay as they are.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub TxtBounsQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBounsQty.KeyUp
        ' Enter in the bonus quantity box moves straight to the price box, and any error in the
        ' handler is ignored.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPrice.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Reads the components of parent item ItemID. With NewR "0" it appends them as grid rows; with
    ''' any other value it rescales the matching component rows already in the grid. Qty multiplies
    ''' each component's per-unit Quantity, and BatchNo is the parent's batch, which is stored in
    ''' ItemSpID and used to find the parent's rows again.
    ''' </summary>
    Sub loadDispalyItemJoin(ByVal ItemID As String, ByVal Qty As String, ByVal WarID As String, ByVal NewR As String, ByVal BatchNo As String)
        Dim ConnectionDetails As SqlConnection = Nothing
        Try
            Dim CommandDetails As SqlCommand
            Dim Row As DataRow
            Dim CreatTable As String
            Dim PriceItems As String
            CreatTable = ""
            ' The name column read depends on the current UI language: ItemName for "ar-Sa" and
            ' ItemNameEng for "en-Us".
            If currentLanguage = "ar-Sa" Then
                CreatTable = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                CreatTable = "ItemNameEng"
            End If

            ' A parent quantity of "0" is treated as 1, so components are still added with their
            ' per-unit quantities.
            If Qty = "0" Then
                Qty = "1"
            End If

            ' The price column for the selected price list is placed directly into the SQL text.
            ' Warehouse, quantity, branch and parent item are passed as parameters.
            PriceItems = Clsmain.GetPrice(CmbPrice.SelectedIndex)



            ConnectionDetails = New SqlConnection
            ConnectionDetails.ConnectionString = SqlConstring
            ConnectionDetails.Open()
            CommandDetails = New SqlCommand
            CommandDetails.Connection = ConnectionDetails

            ' QuantityJ is the component's per-unit Quantity times @Qty, so 2 per parent with @Qty
            ' 12 gives 24. Only this branch's components of the parent are returned, and parents
            ' whose TypeItems is 5 are excluded.
            CommandDetails.CommandText = "SELECT ItemID  As ItemIDJ," & CreatTable & " as ItemName,UnitID as UnitIDJ," & _
            "@WarID as WareHouseIDJ,(Quantity*@Qty) as QuantityJ,Quantity, Qty as QuantityFullJ,JoinItem ," & _
            "" & PriceItems & " as PriceJ,UnitPriceAverage as CostPriceJ,HidePriceJoin,HidePriceMain,AmountVan,BatchNo,StatsTax  FROM View_ItemsJoin  where BranchID= @BranchID And JoinItem=@JoinItem and JoinItem in (Select ItemID from items where TypeItems<>5) "
            CommandDetails.Parameters.AddWithValue("@WarID", WarID)
            CommandDetails.Parameters.AddWithValue("@Qty", CDec(Val(Qty)))
            CommandDetails.Parameters.AddWithValue("@BranchID", BranchID)
            CommandDetails.Parameters.AddWithValue("@JoinItem", ItemID)
            Dim ReaderDetails As SqlDataReader
            ReaderDetails = CommandDetails.ExecuteReader

            Dim NumRowIDT As Integer
            While ReaderDetails.Read

                If NewR = "0" Then
                    Row = TbD.NewRow
                    Row("ItemID") = ReaderDetails("ItemIDJ").ToString
                    If ReaderDetails("BatchNo").ToString = "" Then
                        Row("CmbItemNameD") = ReaderDetails("ItemName").ToString
                    Else
                        Row("CmbItemNameD") = ReaderDetails("ItemName").ToString & " # " & ReaderDetails("BatchNo").ToString
                    End If

                    Row("UnitID") = ReaderDetails("UnitIDJ").ToString
                    Row("WarehouseID") = ReaderDetails("WareHouseIDJ").ToString

                    Row("Quantity") = ReaderDetails("QuantityJ").ToString
                    Row("QuantityBouns") = 0
                    ' When HidePriceJoin is set, the component is priced at zero, so it adds
                    ' nothing to the totals.
                    If Not CBool(ReaderDetails("HidePriceJoin").ToString) Then

                        Row("Price") = Math.Round(Val(ReaderDetails("PriceJ").ToString), 3)
                    Else
                        Row("Price") = 0
                    End If


                    Row("TotalDetails") = Math.Round(Val(Row("Quantity")) * Val(Row("Price")), 3)
                    Row("DiscountDetails") = 0
                    ' New component rows have no discount, so tax is total × AmountVan × 0.01. For
                    ' example, 12 at price 2 gives a total of 24, tax of 3.6 at AmountVan 15, and
                    ' a net of 27.6.
                    Row("TaxDetails") = Math.Round(Val(Row("TotalDetails") * Val(ReaderDetails("AmountVan").ToString) * 0.01), 3)
                    Row("TaxPerItem") = Math.Round(Val(ReaderDetails("AmountVan").ToString), 3)
                    Row("NetDetails") = Math.Round(Val(Row("TotalDetails")) + Val(Row("TaxDetails")), 3)
                    Row("QuantityFull") = Val(ReaderDetails("QuantityFullJ").ToString)
                    Row("CostPrice") = Math.Round(Val(ReaderDetails("CostPriceJ").ToString), 3)
                    Row("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(Row("ItemID"), Row("UnitID"), BranchID, PriceSalesman)), 3)
                    Row("OfferItem") = 0
                    ' ProductItem holds the parent item ID, which ties this row to its parent
                    ' line.
                    Row("ProductItem") = ReaderDetails("JoinItem").ToString
                    Row("SerialNo") = ""
                    Row("NotesItem") = ""
                    Row("EmployeeID") = EmpID
                    Row("BatchNo") = ReaderDetails("BatchNo").ToString
                    ' ItemSpID holds the parent line's batch. The update branch passes it to
                    ' IsValisJoin to find this row again.
                    Row("ItemSpID") = BatchNo


                    ' SpeciaQty keeps the per-unit component quantity, not the quantity scaled by
                    ' the parent.
                    Row("SpeciaQty") = Val(ReaderDetails("Quantity").ToString)
                    Row("StatsTax") = Val(ReaderDetails("StatsTax").ToString)
                    TbD.Rows.Add(Row)
                    ' The grid is rebound after each appended row.
                    DGVINVOICE.DataSource = TbD

                Else

                    ' Finds the existing component row by its own keys plus the parent batch and
                    ' parent item.
                    ' A component that was not expanded into the grid has no row to update.
                    Dim RowJ As String = IsValisJoin(ReaderDetails("ItemIDJ").ToString, ReaderDetails("UnitIDJ").ToString, ReaderDetails("WareHouseIDJ").ToString, ReaderDetails("BatchNo").ToString, BatchNo, ItemID)
                    If RowJ = "" Then Continue While
                    ' RowJ is converted to an integer and used as a row index in DGVINVOICE, so it
                    ' must match the grid's row order.
                    NumRowIDT = RowJ

                    ' Unlike new rows, updated rows keep their discount. Tax is charged on total
                    ' minus discount: total 24, discount 4 and AmountVan 15 give tax 3 and net 23.
                    DGVINVOICE.Rows(NumRowIDT).Cells("Quantity").Value = Val(ReaderDetails("QuantityJ").ToString)
                    DGVINVOICE.Rows(NumRowIDT).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(NumRowIDT).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(NumRowIDT).Cells("Price").Value), 3)
                    DGVINVOICE.Rows(NumRowIDT).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(NumRowIDT).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(NumRowIDT).Cells("DiscountDetails").Value)) * Val(ReaderDetails("AmountVan").ToString)) * 0.01, 3)
                    DGVINVOICE.Rows(NumRowIDT).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(NumRowIDT).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(NumRowIDT).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(NumRowIDT).Cells("TaxDetails").Value), 3)

                End If



            End While
            ' The reader is closed only when every component row has been processed.
            ReaderDetails.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The connection is disposed whether the read succeeded or failed.
            If ConnectionDetails IsNot Nothing Then
                ConnectionDetails.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns "1" as soon as any grid row has a ProductItem other than "0", which means component
    ''' lines are present, and "" otherwise. Any exception is swallowed and leaves the value already
    ''' set.
    ''' </summary>
    Function IsValisProPrint() As String
        Try
            IsValisProPrint = ""
            For Each Myrow As DataGridViewRow In DGVINVOICE.Rows
                If Myrow.Cells("ProductItem").Value <> "0" Then
                    IsValisProPrint = "1"
                    Exit Function
                End If
            Next

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' When the grid has rows, makes the first column of the last row current. With no rows it does
    ''' nothing, and any exception from setting the cell is ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim x As Integer
                x = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, x)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Each time rows are added, every non-new row is renumbered from 1. A row whose StatsTax is 0
    ''' gets "!" and any other row gets "/", so the third row with StatsTax 1 shows "/3".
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
                    i = i + 1
                End If


            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the quotation report form, after GetTypeAddjR(1) is called on it, in place of this
    ''' form.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfQuotation

        frm.GetTypeAddjR(1)

        ' MdiParent is copied before Close so the report opens in the same MDI container.
        frm.MdiParent = MdiParent
        Me.Close()
        frm.Show()
    End Sub


    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
End Class
