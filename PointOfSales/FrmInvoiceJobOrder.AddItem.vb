' Adds and edits item lines on a job-order invoice grid. BtnAddItem_Click reads the item, unit,
' warehouse, batch, quantity, price and tax from the entry controls, and can take the quantity
' from a serial-number dialog. It then runs ValidationsData and either appends a row to TbD, the
' table bound to DGVINVOICE, or passes a row index to EditInvoice. The form field DeleteROW
' decides the mode: when it is non-empty it holds the index of the row being edited, and it is
' cleared after each successful click. IsValis and SumQty also read DeleteROW or the grid rows,
' and FillData refreshes the display columns and row colours after each rebinding.
Imports BasicData.ClsMain
Imports BasicData
Imports System.Data.SqlClient
Imports Accounting
Imports Accounting.ClsMain
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Classes.ClsMain
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the "S" column cell of the row being formatted dark blue with white text on every
    ''' formatting pass. DGVINVOICE.Rows(e.RowIndex).Index is simply e.RowIndex. Any exception is
    ''' swallowed so that formatting never interrupts grid painting.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = System.Drawing.Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the stored UnitID and WarehouseID into the CmbUnitD and CmbWare display columns so
    ''' they show the saved choice. It also colours rows whose ProductItem is not "0" pink and all
    ''' other rows white. It skips the grid's new-row placeholder, whose cells are empty, and must
    ''' be rerun after every rebinding of DGVINVOICE.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If (Not row.IsNewRow) Then


                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                row.Cells("CmbWare").Value = row.Cells("WarehouseID").Value
                If (row.Cells("ProductItem").Value <> "0") Then
                    row.DefaultCellStyle.BackColor = Color.Pink
                Else
                    row.DefaultCellStyle.BackColor = Color.White
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Returns the index, as a string, of the first plain row (OfferItem and ProductItem both "0")
    ''' whose item, unit, warehouse and batch match and whose price is numerically equal. Because
    ''' the prices go through Val, "5" and "5.000" match. It returns "" when no row matches or when
    ''' an exception is swallowed, so callers test for "" to mean "no match".
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal Price As String) As String
        Dim Exist As String = ""
        Try

            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If (row.Cells("OfferItem").Value = "0" _
                    And row.Cells("ProductItem").Value = "0") Then
                    If (row.Cells("ItemID").Value = (i) _
                        And row.Cells("UnitID").Value = (i1) _
                        And row.Cells("WareHouseID").Value = (i2) _
                        And row.Cells("BatchNo").Value = (i3) _
                        And Val(row.Cells("Price").Value) = Val(Price)) Then


                        Exist = row.Cells("ItemID").RowIndex.ToString
                        Exit For

                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        Return Exist
    End Function
    ''' <summary>
    ''' Works like IsValis but scans the DGVINVOICER grid with its R-suffixed columns. It does not
    ''' compare price and does not filter rows by offer or product type. It returns "" when nothing
    ''' matches.
    ''' </summary>
    Function IsValis1(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String) As String
        Dim Exist As String = ""
        Try


            For Each row As DataGridViewRow In DGVINVOICER.Rows

                If (row.Cells("ItemIDR").Value = (i) _
                    And row.Cells("UnitIDR").Value = (i1) _
                    And row.Cells("WareHouseIDR").Value = (i2) _
                            And row.Cells("BatchNoR").Value = (i3)) Then


                    Exist = row.Cells("ItemIDR").RowIndex.ToString
                    Exit For

                End If
            Next
        Catch ex As Exception
        End Try
        Return Exist
    End Function
    ''' <summary>
    ''' Returns False as soon as a row's ProductItem equals the given item ID, and True otherwise,
    ''' including for an empty grid. BtnAddItem_Click uses True to offer a duplicate line and False
    ''' to edit the matched row directly.
    ''' </summary>
    Function IsValisJoinItem(ByVal i As String) As Boolean
        Dim True1 As Boolean = True
        Try

            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ProductItem").Value <> "0" Then
                    If row.Cells("ProductItem").Value = i Then
                        True1 = False
                        Exit For

                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        Return True1
    End Function
    ''' <summary>
    ''' Sums the base quantity (Quantity × QuantityFull) of rows with the given item, warehouse and
    ''' batch, skipping the row whose index is in DeleteROW. Unit is not compared, so different
    ''' units add up in base quantity. For example, rows of 2×12 and 3×1 give 27. The result is an
    ''' Object that starts at 0.
    ''' </summary>
    Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        Dim xVal As Object = 0
        Try
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not DeleteROW = row.Cells("ItemID").RowIndex.ToString Then
                    If row.Cells("ItemID").Value = i And row.Cells("WareHouseID").Value = i1 _
                                   And row.Cells("BatchNo").Value = i2 Then

                        xVal = (Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value)) + Val(xVal)

                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        Return xVal
    End Function
    ''' <summary>
    ''' Checks the entry controls in a fixed order, and the ElseIf chain means only the first
    ''' failure is reported, with focus moved to the bad control. A price of zero passes, but a
    ''' negative price does not. The price checks in the Else branch run only after every field
    ''' check has passed.
    ''' </summary>
    Function ValidationsData() As Boolean
        Dim PS As Classes.ClsPermissions
        ValidationsData = True
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            ValidationsData = False
        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False

        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()

            ValidationsData = False

        ElseIf Len(CmbUnitName.Text) = 0 Then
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

        ElseIf Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPrice.Focus()
            ValidationsData = False

        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
        Else

            Dim Answer As String
            Dim Answer1 As String
            PS = New Classes.ClsPermissions
            ' Unit net price is (net − tax) / quantity, compared with price level 2 of PricsItems,
            ' the same level stored as CostPrice when a row is added. For example, net 115, tax 15
            ' and quantity 4 give 25, which is below a level-2 price of 30. Quantity is already
            ' known to be non-zero here, so the division is defined.
            If Math.Round((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2) Then

                ' Users with permission 287 may confirm a sale below the level-2 price. Without
                ' it, or on a No answer, the function returns False at once and skips the level-3
                ' check.
                If PS.HasPermission(PermissionString, 287) Then
                    Answer = MessageBox.Show(Clsmain.GetMsg("EnterCostN") & vbNewLine & _
                                Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Answer = vbYes Then
                    Else
                        ValidationsData = False
                        Exit Function

                    End If
                Else
                    MessageBox.Show(Clsmain.GetMsg("EnterCostN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False
                    Exit Function

                End If

            End If

            ' Same unit net price checked against price level 3. Permission 577 allows confirming,
            ' and a Yes answer leaves the result True.
            If Math.Round((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 2) Then

                If PS.HasPermission(PermissionString, 577) Then
                    Answer1 = MessageBox.Show(Clsmain.GetMsg("MinPrice") & vbNewLine & _
                                Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Answer1 = vbYes Then
                    Else
                        ' On a No answer, the price box is reset to the level-3 price rounded to 3
                        ' places and the add is refused, so the user can review the price and
                        ' click again.
                        TxtPrice.Text = (Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 3))
                        ValidationsData = False

                    End If
                Else
                    MessageBox.Show(Clsmain.GetMsg("MinPrice"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False

                End If
            Else

            End If


        End If
    End Function
    ''' <summary>
    ''' ItemJoin is looked up before the empty-item check, so the lookup also runs for a blank item
    ''' number.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim ItemJoin As String = Clsmain.GetItemJoin(CmbItemNo.Text)
        Dim Answer1 As String = ""
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' For items flagged with serial numbers, the dialog's TotalQty is in base units and is
            ' converted to the selected unit by dividing by the pack size. For example, 24 serials
            ' with a fill of 12 give a quantity of 2.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim sfrm As New FrmInvoiceSerialNo
                sfrm.IID = CmbItemNo.Text
                sfrm.ShowDialog()
                If Val(sfrm.TotalQty) > 0 Then

                    TxtQty.Text = Math.Round((Val(sfrm.TotalQty) / Val(TxtQtyFill.Text)), 2)
                End If


            End If

            If ValidationsData() = True Then


                ' An empty DeleteROW means add mode. Otherwise DeleteROW holds the index of the
                ' row to overwrite.
                If DeleteROW = "" Then

                    ' No plain row matches this item, unit, warehouse, batch and price, so a new
                    ' line is built from the controls.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then

                        Dim W As DataRow = TbD.NewRow
                        W("ItemID") = CmbItemNo.Text
                        ' When a batch is selected, it is appended to the display name after " # "
                        ' so batch lines can be told apart.
                        If CmbBatchNo.SelectedValue = "" Then
                            W("CmbItemNameD") = CmbItemName.Text
                        Else
                            W("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If

                        W("UnitID") = CmbUnitName.SelectedValue
                        W("WarehouseID") = Val(CmbWarehoseName.SelectedValue)

                        W("QuantityBouns") = 0
                        W("Quantity") = Val(TxtQty.Text)
                        W("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        ' TotalDetails is the gross quantity × price, while NetDetails and
                        ' TaxDetails are taken as shown in their text boxes rather than recomputed
                        ' here.
                        W("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        W("DiscountDetails") = 0
                        W("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                        W("QuantityFull") = Val(TxtQtyFill.Text)

                        W("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        W("OtherPrice") = 0

                        W("OfferItem") = 0
                        W("ProductItem") = 0
                        W("SerialNo") = SerialNoR
                        W("NotesItem") = NotesItemR

                        W("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        W("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                        W("EmployeeID") = EmpID
                        W("BatchNo") = CmbBatchNo.SelectedValue
                        W("ItemSpID") = ""
                        TbD.Rows.Add(W)

                        ' The grid is rebound to TbD after the add, and FillData then restores the
                        ' display columns and row colours that the table does not hold.
                        DGVINVOICE.DataSource = TbD

                        FillData()


                        ' Items with linked items offer to add them through loadDispalyItemJoin,
                        ' passing the base quantity quantity × fill (for example 2 × 12 = 24) and
                        ' "0".
                        If Val(ItemJoin) > 0 Then

                            Answer1 = MessageBox.Show(Clsmain.GetMsg("ItemJoinAdd"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                            If Answer1 = vbYes Then
                                loadDispalyItemJoin(CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)

                            End If

                        End If
                        ClearText()
                        CmbItemNo.Text = ""
                        CmbItemName.Text = ""
                        MoveRow(1)


                    Else
                        ' A matching line exists. If the item is not a product parent in the grid,
                        ' the user chooses between a separate duplicate line (Yes) and updating
                        ' the matched line (No). If it is a product parent, the matched line is
                        ' edited without asking.
                        If IsValisJoinItem(CmbItemNo.Text) = True Then

                            Answer1 = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbNewLine & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                            If Answer1 = vbYes Then

                                Dim W As DataRow = TbD.NewRow
                                W("ItemID") = CmbItemNo.Text
                                If CmbBatchNo.SelectedValue = "" Then
                                    W("CmbItemNameD") = CmbItemName.Text
                                Else
                                    W("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                                End If
                                W("UnitID") = CmbUnitName.SelectedValue
                                W("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                                W("QuantityBouns") = 0
                                W("Quantity") = Val(TxtQty.Text)
                                W("Price") = Math.Round(Val(TxtPrice.Text), 3)
                                W("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                                W("DiscountDetails") = 0
                                W("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                                W("QuantityFull") = Val(TxtQtyFill.Text)

                                W("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                                W("OtherPrice") = 0

                                W("OfferItem") = 0
                                W("ProductItem") = 0
                                W("SerialNo") = SerialNoR
                                W("NotesItem") = NotesItemR

                                W("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                                W("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                                W("EmployeeID") = EmpID
                                W("BatchNo") = CmbBatchNo.SelectedValue
                                ' This duplicate-line branch also sets SpeciaQty to 0, which the
                                ' first add branch does not set.
                                W("SpeciaQty") = 0
                                W("ItemSpID") = ""
                                TbD.Rows.Add(W)
                                DGVINVOICE.DataSource = TbD

                                FillData()

                                If Val(ItemJoin) > 0 Then

                                    Answer1 = MessageBox.Show(Clsmain.GetMsg("ItemJoinAdd"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                                    If Answer1 = vbYes Then
                                        loadDispalyItemJoin(CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)

                                    End If

                                End If
                                ClearText()
                                CmbItemNo.Text = ""
                                CmbItemName.Text = ""
                                MoveRow(1)

                            Else

                                ' IsValis is called again here only to get the matched row's index
                                ' for EditInvoice.
                                EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                                ClearText()
                            End If
                        Else
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                            ClearText()
                        End If

                    End If
                Else

                    ' Edit mode, where the row chosen earlier is overwritten from the current
                    ' controls.
                    EditInvoice(DeleteROW)
                    ClearText()
                End If
                ' Every successful path ends here. It recalculates totals, refreshes the display
                ' columns, clears DeleteROW so the next click adds, and hides the tax-per-item and
                ' batch controls.
                SumTotal()

                FillData()
                DeleteROW = ""
                CmbItemNo.Focus()
                TxtTaxPerItem.Visible = False
                LblPerTax.Visible = False
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If


        Catch ex As Exception
            ' Any failure during the add, including in the dialogs or the row building, is shown
            ' to the user instead of being swallowed.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub
End Class
