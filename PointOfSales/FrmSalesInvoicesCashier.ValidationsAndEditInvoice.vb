' Checks and edits the lines of a cashier sales invoice held in the DGVINVOICE grid. Validations
' checks the header before saving: customer, cash fund, invoice date, salesman and mobile number.
' IsValis and IsValisOffer find an existing grid line for an item, unit, warehouse and batch, and
' EditInvoice writes the entry controls into a given row, either replacing its values or adding to
' its quantity. EditInvoice copies the shared values SerialNoR, NotesItemR and EmpID into the row,
' and ClearText resets them, so without ClearText between entries they carry over to the next
' line. FillData and the CellFormatting handler only set the look of rows and cells.
Imports System.Data.SqlClient

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 unless objDis(2) is 1 and the invoice total reaches objDis(1). "Di" returns
    ''' objDis(0) percent of the net less tax. "Po" scales that same amount by objDis(3). Any
    ''' exception, or any other T, leaves the result at 0.
    ''' </summary>
    Function GetPointCustomer(ByVal T As String)
        Try
            GetPointCustomer = 0
            If objDis(2) = 1 And Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                Select Case T
                    Case "Di"
                        ' Example: net 115 and tax 15 at objDis(0) = 5 gives (100 × 5) / 100 =
                        ' 5.00.
                        GetPointCustomer = Math.Round(((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0))) / 100, 2)
                    Case "Po"
                        GetPointCustomer = Math.Round(((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0))) / 100, 2)
                        ' With objDis(3) = 2, the 5.00 above becomes 10.00.
                        GetPointCustomer = Math.Round(Val(GetPointCustomer) * Val(objDis(3)), 2)
                End Select
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Starts as True and returns False at the first failed check, after focusing the control to
    ''' correct. All checks but the date-parse one first show a message.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        ' Which check applies depends on the invoice type. Index 1 needs a chosen customer
        ' (SelectedValue "0" means none), and index 0 needs a cash fund.
        If CmbNameCustomers.SelectedValue = "0" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameCustomers.Focus()
            Return False
        ElseIf CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbFund.Focus()
            Return False
        ElseIf IsDate(DTInvoice.Text) = True Then
        Else
            ' A date that does not parse fails with no message; only the date picker gets focus.
            DTInvoice.Focus()
            Return False
        End If
        ' The allowed range is the beginning and ending dates read for the current FinancialID.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or _
            DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False
        End If
        ' An empty salesman is accepted only for users who hold permission 499.
        If CmbNameSalesman.SelectedValue = 0 Then
            If Not ClsPer.HasPermission(PermissionString, 499) Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameSalesman.Focus()
                Return False
            End If
        End If
        ' When a mobile number is required and none is stored, ShowCustomer is given one chance to
        ' supply it before the check fails.
        If SelectMobile = "True" Then
            If NewMobieCu = "" Then
                ShowCustomer()
                If NewMobieCu = "" Then
                    Return False
                End If
            End If
        End If
    End Function
    Private Sub BTNUNDORECORD()
        Dim Answer As String
        ' The second button (No) is the default, so pressing Enter keeps the current record. Only
        ' Yes resets it through NEWRECORD.
        Answer = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Answer = vbYes Then
            NEWRECORD()
        End If
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes the entry controls into row ROW. A nonempty DeleteROW overwrites the row with the
    ''' entered quantity, discount and tax. An empty DeleteROW adds the entered quantity and
    ''' discount to what the row already holds and recomputes the tax. Any exception stops the
    ''' update part-way, with no message.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
            DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            DGVINVOICE.Rows(ROW).Cells("EmployeeID").Value = EmpID
            ' Replace mode: the quantity, discount and tax amount are taken as typed, and only the
            ' totals are derived.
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
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text).ToString
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                ' Line total is quantity × price, rounded to 3 places. Net is then total −
                ' discount + tax.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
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
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(TxtQty.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value + Val(TxtDiscountItems.Text)), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                DGVINVOICE.Rows(ROW).Cells("StatsTax").Value = Math.Round(Val(Clsmain.PricsItems(DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "", "", 10)), 0)
            End If
            ' The full quantity passed on is quantity × QuantityFull, read back from the row just
            ' written.
            Call loadDispalyItemJoin(CmbItemNo.Text, Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value), CmbWarehoseName.SelectedValue, "1", CmbBatchNo.SelectedValue)
            Dim SHOWPOSITIIONS As Integer = ROW
            ' Moves the grid's current cell to the first column of the edited row.
            DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, SHOWPOSITIIONS)

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Resets the entry fields so the next line starts empty, price and discount at 0, with no
    ''' serial, note or employee.
    ''' </summary>
    Public Sub ClearText()
        TxtQty.Text = ""
        TxtPrice.Text = "0"
        TxtDiscountItems.Text = "0"
        TxtNetItems.Text = "0"
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
        EmpID = 0
    End Sub
    ''' <summary>
    ''' Copies the stored unit and warehouse IDs into their display columns and colours each real
    ''' row by its kind. The grid's new row is skipped.
    ''' </summary>
    Private Sub FillData()
        For Each DtRow As DataGridViewRow In DGVINVOICE.Rows
            If Not DtRow.IsNewRow Then
                DtRow.Cells("CmbUnitD").Value = DtRow.Cells("UnitID").Value
                DtRow.Cells("CmbWare").Value = DtRow.Cells("WarehouseID").Value
                ' Offer is tested first, so a row marked as both offer and product shows green
                ' with the image in its Delete cell.
                If DtRow.Cells("OfferItem").Value <> "0" Then
                    DtRow.Cells("Delete").Value = ImageList1.Images(0)
                    DtRow.DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf DtRow.Cells("ProductItem").Value <> "0" Then
                    DtRow.DefaultCellStyle.BackColor = Color.Pink
                Else
                    DtRow.DefaultCellStyle.BackColor = Color.White
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Gives the "S" column of each formatted row a dark blue background and white text. Any error,
    ''' such as the column not existing, is ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
        Handles DGVINVOICE.CellFormatting
        Try
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Returns the index, as a string, of the first plain row matching item, unit, warehouse and
    ''' batch, or "" when none matches. Offer, product, St = "1" and serial-numbered rows are never
    ''' matched.
    ''' </summary>
    Public Function IsValis(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String) As String
        Try
            IsValis = ""
            For Each DtRow As DataGridViewRow In DGVINVOICE.Rows
                If DtRow.Cells("OfferItem").Value = "0" And DtRow.Cells("ProductItem").Value = "0" And DtRow.Cells("St").Value <> "1" And DtRow.Cells("SNo").Value = "0" Then
                    If DtRow.Cells("ItemID").Value = It And DtRow.Cells("UnitID").Value = Un And DtRow.Cells("WareHouseID").Value = Wr And DtRow.Cells("BatchNo").Value = Ba Then
                        IsValis = DtRow.Cells("ItemID").RowIndex.ToString
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Like IsValis but searches only offer rows, and also needs the same offer and ItemSpID. It
    ''' returns "" when no row matches.
    ''' </summary>
    Public Function IsValisOffer(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Off As String, ByVal ItSp As String) As String
        Try
            IsValisOffer = ""
            For Each DtRow As DataGridViewRow In DGVINVOICE.Rows
                If DtRow.Cells("OfferItem").Value <> "0" Then
                    If DtRow.Cells("ItemID").Value = It And DtRow.Cells("UnitID").Value = Un And DtRow.Cells("WareHouseID").Value = Wa And DtRow.Cells("BatchNo").Value = Ba And DtRow.Cells("OfferItem").Value = Off And DtRow.Cells("ItemSpID").Value = ItSp Then
                        IsValisOffer = DtRow.Cells("ItemID").RowIndex.ToString
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
End Class
