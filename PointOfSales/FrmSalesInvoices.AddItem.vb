' Handles adding a line to the sales invoice grid: it validates the entered item, then either
' appends a new row to the shared TbD table or hands an existing row to EditInvoice, and finally
' recalculates totals through SUMTotal and FillData. When the added item is made of other items,
' loadDispalyItemJoin reads those components from View_ItemsJoin and appends them as rows whose
' ProductItem holds the parent item id. IsValisJoinItem and IsValisProPrint read that link back
' from the grid. The form-level values DeleteROW, SerialNoR, NotesItemR and EmpID are read here
' while a row is built, and DeleteROW is reset to empty after each add.
Imports System.Data.SqlClient
Imports Accounting.ModAccounting
Imports Accounting.Clsmain
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form


    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim ItemJoin As String
        Dim OfferM As Integer = 0
        ' Read before the blank-item check, so the join lookup runs even when no item is entered;
        ' a value above zero later triggers the offer to add component rows.
        ItemJoin = Clsmain.GetItemJoin(CmbItemNo.Text)
        Dim TypeJ As String = ""
        ' Check And Insert Data In DataGridview
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
        Else

            Try
                ' Runs before validation so the discount text is processed before the row values
                ' are read.
                ShowAmountPercent(TxtDiscountItems.Text)

                ' Items with serial numbers open the serial picker first; the selected total is in
                ' base units, so it is divided by the units-per-pack in TxtQtyFill, e.g. 12
                ' serials with a fill of 5 gives a quantity of 2.4.
                If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                    Dim frm As New FrmInvoiceSerialNo
                    frm.CID = CmbCarName.SelectedValue
                    frm.IID = CmbItemNo.Text
                    frm.ShowDialog()
                    If Val(frm.TotalQty) > 0 Then
                        TxtQty.Text = Math.Round(Val(frm.TotalQty) / Val(TxtQtyFill.Text), 2)
                    End If
                End If

                If ValidationsData() = True Then

                    ' An empty DeleteROW means a new entry; otherwise the user earlier picked a
                    ' grid row and this click updates that row instead.
                    If DeleteROW = "" Then

                        ' An empty result from IsValis means no existing line matches this item,
                        ' unit, warehouse, batch and price, so a fresh row is added.
                        If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then


                            Dim ROW As DataRow
                            ROW = TbD.NewRow
                            ROW("ItemID") = CmbItemNo.Text
                            ' The batch number is appended to the display name so lines of the
                            ' same item in different batches can be told apart.
                            If CmbBatchNo.SelectedValue = "" Then
                                ROW("CmbItemNameD") = CmbItemName.Text
                            Else
                                ROW("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                            End If

                            ROW("UnitID") = CmbUnitName.SelectedValue
                            ROW("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                            ROW("QuantityBouns") = Val(TxtBounsQty.Text)
                            ROW("Quantity") = Val(TxtQty.Text)
                            ROW("Price") = Math.Round(Val(TxtPrice.Text), 3)
                            ' The line total is quantity times price with no discount or tax, e.g.
                            ' 3 × 2.5 = 7.5; the discounted net comes from TxtNetItems instead.
                            ROW("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                            ROW("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                            ROW("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                            ROW("QuantityFull") = Val(TxtQtyFill.Text)
                            ROW("CostPrice") = Math.Round(Val(TxtPriceCost.Text), 3)
                            ROW("OtherPrice") = Math.Round(Val(TxtPriceSalsman.Text), 3)
                            ROW("OfferItem") = OfferM
                            ' ProductItem 0 marks a normal line; component rows carry their parent
                            ' item id here.
                            ROW("ProductItem") = 0
                            ROW("SerialNo") = SerialNoR
                            ROW("NotesItem") = NotesItemR
                            ROW("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                            ROW("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                            ROW("EmployeeID") = EmpID
                            ROW("BatchNo") = CmbBatchNo.SelectedValue
                            ROW("ItemSpID") = ""
                            ROW("SNo") = 0
                            ROW("QuantityS") = 0
                            ROW("PriceS") = 0
                            ROW("St") = "0"

                            ' The tax status flag comes from PricsItems with selector 10 and is
                            ' rounded to a whole number; the RowsAdded handler uses it to prefix
                            ' the line number.
                            ROW("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                            TbD.Rows.Add(ROW)
                            DGVINVOICE.DataSource = TbD

                            FillData()
                            ' For a composite item the user may add its components; the quantity
                            ' passed is packs times units per pack, so 2 packs of 6 sends 12.
                            If Val(ItemJoin) > 0 Then
                                TypeJ = MessageBox.Show(Clsmain.GetMsg("ItemJoinAdd"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                If TypeJ = DialogResult.Yes Then
                                    loadDispalyItemJoin(CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)
                                End If
                            End If

                            ' Clearing the item fields before MoveRow leaves the form ready for
                            ' the next entry with the new line selected.
                            ClearText()
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""

                            MoveRow(1)
                        Else
                            ' Reached when a matching line already exists. If the item is not
                            ' already a parent of component rows, the user may still add it as a
                            ' separate line; otherwise the existing line is edited.
                            If IsValisJoinItem(CmbItemNo.Text) = True Then
                                Dim TypeJT As String
                                ' MessageBox.Show returns a DialogResult that is stored in a
                                ' String and then compared with DialogResult.Yes.
                                TypeJT = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbCrLf & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                If TypeJT = DialogResult.Yes Then
                                    Dim ROW As DataRow
                                    ROW = TbD.NewRow
                                    ROW("ItemID") = CmbItemNo.Text
                                    If CmbBatchNo.SelectedValue = "" Then
                                        ROW("CmbItemNameD") = CmbItemName.Text
                                    Else
                                        ROW("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                                    End If

                                    ROW("UnitID") = CmbUnitName.SelectedValue
                                    ROW("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                    ROW("QuantityBouns") = Val(TxtBounsQty.Text)
                                    ROW("Quantity") = Val(TxtQty.Text)
                                    ROW("Price") = Math.Round(Val(TxtPrice.Text), 3)
                                    ROW("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                                    ROW("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                                    ROW("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                                    ROW("QuantityFull") = Val(TxtQtyFill.Text)
                                    ROW("CostPrice") = Math.Round(Val(TxtPriceCost.Text), 3)
                                    ROW("OtherPrice") = Math.Round(Val(TxtPriceSalsman.Text), 3)
                                    ROW("OfferItem") = OfferM
                                    ROW("ProductItem") = 0
                                    ROW("SerialNo") = SerialNoR
                                    ROW("NotesItem") = NotesItemR
                                    ROW("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                                    ROW("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                                    ROW("EmployeeID") = EmpID
                                    ROW("BatchNo") = CmbBatchNo.SelectedValue
                                    ROW("ItemSpID") = ""
                                    ROW("SNo") = 0
                                    ROW("QuantityS") = 0
                                    ROW("PriceS") = 0
                                    ROW("St") = "0"

                                    ROW("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                                    TbD.Rows.Add(ROW)
                                    DGVINVOICE.DataSource = TbD

                                    FillData()
                                    If Val(ItemJoin) > 0 Then
                                        TypeJ = MessageBox.Show(Clsmain.GetMsg("ItemJoinAdd"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                        If TypeJ = DialogResult.Yes Then
                                            loadDispalyItemJoin(CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)
                                        End If
                                    End If

                                    ClearText()
                                    CmbItemNo.Text = ""
                                    CmbItemName.Text = ""

                                    MoveRow(1)
                                Else
                                    ' Declining the duplicate merges the entry into the matching
                                    ' line found by IsValis.
                                    EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                                    ClearText()
                                End If


                            Else

                                EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                                ClearText()
                            End If


                        End If
                    Else
                        EditInvoice(DeleteROW)
                        ClearText()

                    End If

                    ' Totals are recalculated after every path, including edits, and DeleteROW is
                    ' cleared so the next click adds rather than edits.
                    SUMTotal()
                    FillData()
                    DeleteROW = ""
                    CmbItemNo.Focus()
                    ' The optional cost, salesman price, tax, bonus and batch fields are hidden
                    ' again after each add.
                    LblCostPrice.Visible = False
                    TxtPriceCost.Visible = False
                    TxtPriceSalsman.Visible = False
                    LblPriceSalesman.Visible = False
                    TxtTaxPerItem.Visible = False
                    LblPerTax.Visible = False

                    LblQtyBouns.Visible = False
                    TxtBounsQty.Visible = False
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False


                End If

            Catch ex As Exception
                ' Any failure while building or adding the row is only shown to the user; earlier
                ' changes to TbD are kept.
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

    Private Sub TxtBounsQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBounsQty.KeyUp
        ' Enter in the bonus quantity box moves straight on to the price.
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                TxtPrice.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reads the components of a composite item and either appends them as new rows (NewR "0") or,
    ''' for any other NewR, updates the matching existing component rows in place.
    ''' </summary>
    Public Sub loadDispalyItemJoin(ByVal ItemID As String, ByVal Qty As String, ByVal WarID As String, ByVal NewR As String, ByVal BatchNo As String)
        Try
            ' A zero parent quantity is treated as one, so components are never added with zero
            ' quantity.
            If Qty = "0" Then
                Qty = "1"
            End If
            Dim item As String = ""
            ' The name column is chosen by the UI language; only Arabic and English are mapped.
            If currentLanguage = "ar-Sa" Then
                item = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                item = "ItemNameEng"
            End If

            ' GetPrice turns the selected price list index into a column name that is placed
            ' directly into the SELECT as PriceJ.
            Dim TypePrice As String = Clsmain.GetPrice(CmbPrice.SelectedIndex)
            Dim sqlcon As New SqlClient.SqlConnection
            sqlcon.ConnectionString = SqlConstring
            ' The connection is opened before the inner Try, so an open failure goes to the outer
            ' Catch and only shows a message.
            If sqlcon.State = ConnectionState.Closed Then sqlcon.Open()
            Dim Sqlcom As New SqlCommand
            Dim RS As SqlDataReader = Nothing
            Try
            Sqlcom.Connection = sqlcon
            ' Each component quantity is its per-unit quantity times the parent quantity, e.g. 2
            ' per unit × 12 gives 24. Components are not listed when the parent item has TypeItems
            ' 5.
            Sqlcom.CommandText = "SELECT ItemID  As ItemIDJ," & item & " as ItemName,UnitID as UnitIDJ,@WarID as WareHouseIDJ,(Quantity*@Qty) as QuantityJ,Quantity, Qty as QuantityFullJ,JoinItem ," & TypePrice & " as PriceJ,UnitPriceAverage as CostPriceJ,HidePriceJoin,HidePriceMain,AmountVan,BatchNo,StatsTax  FROM View_ItemsJoin  where BranchID= @BranchID And JoinItem=@ItemID and JoinItem in (Select ItemID from items where TypeItems<>5) "
            Sqlcom.Parameters.AddWithValue("@WarID", WarID)
            Sqlcom.Parameters.AddWithValue("@Qty", Val(Qty))
            Sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
            Sqlcom.Parameters.AddWithValue("@ItemID", ItemID)
            RS = Sqlcom.ExecuteReader()

            While RS.Read()

                If NewR = "0" Then

                    Dim ROW As DataRow
                    ROW = TbD.NewRow
                    ROW("ItemID") = RS("ItemIDJ").ToString
                    If RS("BatchNo").ToString = "" Then
                        ROW("CmbItemNameD") = RS("ItemName").ToString
                    Else
                        ROW("CmbItemNameD") = RS("ItemName").ToString & " # " & RS("BatchNo").ToString
                    End If

                    ROW("UnitID") = RS("UnitIDJ").ToString
                    ROW("WarehouseID") = RS("WareHouseIDJ").ToString
                    ROW("Quantity") = RS("QuantityJ").ToString

                    ROW("QuantityBouns") = 0

                    ' HidePriceJoin set on a component makes its line free, so its total, tax and
                    ' net are all zero.
                    If Not CBool(RS("HidePriceJoin").ToString) Then
                        ROW("Price") = Math.Round(Val(RS("PriceJ").ToString), 3)

                    Else
                        ROW("Price") = 0

                    End If
                    ROW("TotalDetails") = Math.Round(Val(ROW("Quantity")) * Val(ROW("Price")), 3)
                    ROW("DiscountDetails") = 0


                    ' Tax is the line total times AmountVan as a percentage, e.g. 50 × 15 × 0.01 =
                    ' 7.5, giving a net of 57.5; new component rows carry no discount.
                    ROW("TaxDetails") = Math.Round(Val(ROW("TotalDetails") * Val(RS("AmountVan").ToString) * 0.01), 3)
                    ROW("TaxPerItem") = Math.Round(Val(RS("AmountVan").ToString), 3)
                    ROW("NetDetails") = Math.Round(Val(ROW("TotalDetails")) + Val(ROW("TaxDetails")), 3)
                    ROW("QuantityFull") = Val(RS("QuantityFullJ").ToString)
                    ROW("CostPrice") = Math.Round(Val(RS("CostPriceJ").ToString), 3)
                    ROW("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(ROW("ItemID"), ROW("UnitID"), BranchID, PriceSalesman)), 3)
                    ROW("OfferItem") = 0
                    ' ProductItem stores the parent item id, which links the component to its
                    ' parent for IsValisJoinItem and IsValisProPrint.
                    ROW("ProductItem") = RS("JoinItem").ToString
                    ROW("SerialNo") = ""
                    ROW("NotesItem") = ""
                    ROW("EmployeeID") = EmpID
                    ROW("BatchNo") = RS("BatchNo").ToString
                    ' ItemSpID keeps the parent line's batch, while BatchNo holds the component's
                    ' own batch.
                    ROW("ItemSpID") = BatchNo

                    ROW("SNo") = 0
                    ' QuantityS keeps the per-unit component quantity, so it can be scaled again
                    ' when the parent quantity changes.
                    ROW("QuantityS") = Val(RS("Quantity").ToString)
                    ROW("PriceS") = 0
                    ROW("St") = "0"
                    ROW("StatsTax") = Val(RS("StatsTax").ToString)
                    TbD.Rows.Add(ROW)
                    DGVINVOICE.DataSource = TbD
                Else
                    ' IsValisJoin locates the existing component row for this component, batch and
                    ' parent; the grid row is then updated directly instead of TbD.
                    Dim Rowsdex As Integer = IsValisJoin(RS("ItemIDJ").ToString, RS("UnitIDJ").ToString, RS("WareHouseIDJ").ToString, RS("BatchNo").ToString, BatchNo, ItemID)
                    DGVINVOICE.Rows(Rowsdex).Cells("Quantity").Value = Val(RS("QuantityJ").ToString)

                    DGVINVOICE.Rows(Rowsdex).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rowsdex).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(Rowsdex).Cells("Price").Value), 3)
                    ' On update, tax is taken after the row's discount, e.g. (50 − 10) × 15% = 6,
                    ' and the net is 50 − 10 + 6 = 46.
                    DGVINVOICE.Rows(Rowsdex).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(Rowsdex).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rowsdex).Cells("DiscountDetails").Value)) * Val(RS("AmountVan").ToString) * 0.01, 3)
                    DGVINVOICE.Rows(Rowsdex).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(Rowsdex).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(Rowsdex).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(Rowsdex).Cells("TaxDetails").Value), 3)

                End If


            End While
            Finally
            ' The reader is closed before the command is disposed and the connection closed, and
            ' this runs even if reading fails.
            If RS IsNot Nothing Then RS.Close()
            Sqlcom.Dispose()
            sqlcon.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns False when some grid line already has this item as its ProductItem parent, meaning
    ''' its components are already on the invoice; any exception leaves the True set at the start.
    ''' </summary>
    Public Function IsValisJoinItem(ByVal i As String) As Boolean
        Try
            IsValisJoinItem = True
            For Each RowA As DataGridViewRow In DGVINVOICE.Rows
                ' Lines whose ProductItem is "0" are ordinary items and are skipped.
                If RowA.Cells("ProductItem").Value <> "0" Then
                    If RowA.Cells("ProductItem").Value = i Then
                        IsValisJoinItem = False
                        Exit For
                    End If

                End If

            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns "1" as soon as any line is a component of another item, and an empty string when
    ''' there is none or when reading the grid fails.
    ''' </summary>
    Public Function IsValisProPrint() As String
        Try
            IsValisProPrint = ""
            For Each RowA As DataGridViewRow In DGVINVOICE.Rows
                If RowA.Cells("ProductItem").Value <> "0" Then
                    Return "1"

                End If

            Next
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' The argument is ignored; this always selects the first cell of the grid's last row, and does
    ''' nothing on an empty grid.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then

                Dim SelectRow As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, SelectRow)

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every added row triggers a full renumbering of the S column over all real rows, so numbers
    ''' stay consecutive. The prefix is "!" for tax status 0 and "/" otherwise, e.g. tax statuses 1
    ''' and 0 give "/1" and "!2".
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim ROW As Integer = 1
            For Each rowA As DataGridViewRow In DGVINVOICE.Rows
                If Not rowA.IsNewRow Then

                    If Val(rowA.Cells("StatsTax").Value) = 0 Then
                        rowA.Cells("S").Value = "!" & ROW
                    Else
                        rowA.Cells("S").Value = "/" & ROW
                    End If


                    ROW = ROW + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The report form's MDI parent is read from this form before it is closed, then the report
    ''' form is shown in its place.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfSalesInvoices
        frm.GetTypeAddjR(1)
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click

        BTNPRINTED()

    End Sub

    ''' <summary>
    ''' Enter is suppressed on these header fields so the key press goes no further.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbPrice.KeyDown, CmbTypeInvoice.KeyDown, CmbPayments.KeyDown, CmbFund.KeyDown, CmbNameCustomers.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If

    End Sub


    ''' <summary>
    ''' Only digits, Enter, backspace and the null character reach the invoice and salesman number
    ''' boxes; every other key is dropped.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtSalesmanNo.KeyPress
        If Not (Asc(e.KeyChar) = CInt(Keys.Enter)) AndAlso Not (Asc(e.KeyChar) = 0) AndAlso Not (Asc(e.KeyChar) = CInt(Keys.Back)) AndAlso Not (IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub


End Class
