' Handles the cashier sales form's item grid and save checks: computing a loyalty discount or
' point award, checking an invoice before it is saved, and writing the item entry fields into a
' row of DGVINVOICE. The search functions return the index of an existing row that matches a new
' entry. They keep plain rows, offer rows and product-join rows apart, and EditInvoice can then
' update that row. EditInvoice depends on the form-level DeleteROW to choose between overwriting a
' row and adding to it. FillData recolours both grids after their rows change. ClearText empties
' the entry fields once a line has been taken.
Imports BasicData.ClsMain
Imports Accounting.ClsMain
Imports Classes.ClsMain
Imports PointOfSales.Reports.ClsReports
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports Purchases.ClsMainPurchases
Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 unless objDis(2) is 1 and the invoice total reaches the threshold in objDis(1).
    ''' The base is (net minus tax) times the percentage in objDis(0), rounded to 2 places; "Di"
    ''' returns that base and "Po" multiplies it by objDis(3). Example: net 115, tax 15 and
    ''' objDis(0)=5 give 5.00 for "Di"; with objDis(3)=10, "Po" gives 50.00. Any other T gives 0,
    ''' and an exception leaves the 0 set first.
    ''' </summary>
    Public Function GetPointCustomer(ByVal T As String)
        Try
            GetPointCustomer = 0

            ' Both conditions are evaluated because this is And rather than AndAlso.
            If objDis(2) = 1 And Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                If T = "Di" Then
                    GetPointCustomer = Math.Round((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0)) / 100, 2)
                ElseIf T = "Po" Then
                    GetPointCustomer = Math.Round((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0)) / 100, 2)
                    GetPointCustomer = Math.Round(Val(GetPointCustomer) * Val(objDis(3)), 2)
                End If
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, putting focus on the control at
    ''' fault; the result is True only if every check passes. Invoice type index 1 requires a
    ''' customer and index 0 requires a cash fund.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True

        If CmbNameCustomers.SelectedValue = "0" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameCustomers.Focus()
            Validations = False
            Exit Function
        ElseIf CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbFund.Focus()
            Validations = False
            Exit Function
        ElseIf IsDate(DTInvoice.Text) Then
        Else
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' Rejects a date after the ending value or before the beginning value looked up for the
        ' current FinancialID.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) _
            Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' A salesman value of 0 passes only for users who hold permission 499.
        If CmbNameSalesman.SelectedValue = 0 Then
            If Not ClsPer.HasPermission(PermissionString, 499) Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameSalesman.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' This check runs last, so the mobile-number prompt in ShowCustomer appears only after
        ' every other check has passed. If the prompt still leaves NewMobieCu empty, the result is
        ' False with no message.
        If SelectMobile = "True" Then
            If NewMobieCu = "" Then
                ShowCustomer()
                If NewMobieCu = "" Then
                    Validations = False
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Button2 is the default, so pressing Enter answers No. Only Yes discards the entry by calling
    ''' NEWRECORD.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim Answer As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), _
         MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
          MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        ' Any other answer than Yes keeps the current record.
        If Answer = vbYes Then

            NEWRECORD()

        Else
        End If

    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' When DeleteROW is set, the row is overwritten with the entry fields, and its tax is copied
    ''' from TxtTaxItem. Otherwise the entry is merged into the row: quantity and discount are added
    ''' to the stored values, and tax is recalculated from the percentage. Merge example: stored qty
    ''' 2 plus 3 at price 10 gives total 50; discount 0+5=5; at 15% the tax is (50-5)*0.15=6.75; net
    ''' is 50-5+6.75=51.75. Exceptions are swallowed, so a bad row index leaves the grid unchanged.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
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
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text).ToString
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                ' The total is taken from the rounded values just stored in the cells, not from
                ' the text boxes.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString
                ' The cost comes from price level 2, and OtherPrice from the level held in
                ' PriceSalesman.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                ' The quantity passed is the line quantity times QuantityFull; for example, 3
                ' units with a QuantityFull of 12 give 36.
                loadDispalyItemJoin(CmbItemNo.Text, Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value), CmbWarehoseName.SelectedValue, "1", CmbBatchNo.SelectedValue)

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
                ' In merge mode the stored quantity is added to, so the same item entered twice
                ' accumulates on one row.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(TxtQty.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)
                ' Tax is recalculated on the discounted total, so it follows the new quantity and
                ' discount instead of keeping the entered tax amount.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                loadDispalyItemJoin(CmbItemNo.Text, Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value), CmbWarehoseName.SelectedValue, "1", CmbBatchNo.SelectedValue)

            End If

            ' Both grids move to the same row index, so the code assumes DataGridViewD lines up
            ' with DGVINVOICE row by row.
            Dim IR As Integer = ROW
            DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, IR)
            DataGridViewD.CurrentCell = DataGridViewD.Item(0, IR)
            DataGridViewD.Refresh()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Quantity is cleared to empty while the amounts reset to "0". Unit, warehouse and batch
    ''' selections are kept for the next entry.
    ''' </summary>
    Public Sub ClearText()

        TxtQty.Text = ""
        TxtPrice.Text = "0"
        TxtDiscountItems.Text = "0"
        TxtNetItems.Text = "0"
        TxtTaxItem.Text = "0"
        TxtTaxPerItem.Text = "0"
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub
    ''' <summary>
    ''' Copies UnitID into the unit combo cell of each row. It colours offer rows light green and
    ''' gives them image 0, and colours product-join rows pink. In DataGridViewD, non-offer rows get
    ''' image 1, while in the main grid non-offer rows keep their current Delete image.
    ''' </summary>
    Private Sub FillData()
        Dim row As DataGridViewRow
        For Each row In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                If row.Cells("OfferItem").Value <> "0" Then
                    row.Cells("Delete").Value = ImageList1.Images(0)
                    row.DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf row.Cells("ProductItem").Value <> "0" Then
                    row.DefaultCellStyle.BackColor = Color.Pink
                Else
                    row.DefaultCellStyle.BackColor = Color.White
                End If
            End If
        Next
        Dim rowD As DataGridViewRow
        For Each rowD In DataGridViewD.Rows
            If Not rowD.IsNewRow Then
                rowD.Cells("CmbUnitDD").Value = rowD.Cells("UnitIDD").Value
                If rowD.Cells("OfferItemD").Value <> "0" Then
                    rowD.DefaultCellStyle.BackColor = Color.LightGreen
                    rowD.Cells("DeleteD").Value = ImageList1.Images(0)

                Else
                    rowD.DefaultCellStyle.BackColor = Color.White
                    rowD.Cells("DeleteD").Value = ImageList1.Images(1)

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns, as a string such as "3", the index of the first plain row matching item, unit,
    ''' warehouse and batch, or "" when there is none. Plain means not an offer, not a product-join,
    ''' St not "1" and SNo "0", so offer, join and serial-numbered lines are never merged here.
    ''' </summary>
    Public Function IsValis(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String) As String
        Try
            IsValis = ""
            Dim row As DataGridViewRow
            For Each row In DGVINVOICE.Rows
                If row.Cells("OfferItem").Value = "0" And row.Cells("ProductItem").Value = "0" And row.Cells("St").Value <> "1" _
                    And row.Cells("SNo").Value = "0" Then
                    If row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un _
                        And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba Then
                        IsValis = row.Cells("ItemID").RowIndex.ToString
                        Exit For
                    Else
                    End If
                Else
                End If
            Next
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Searches only offer rows and also requires the offer and ItemSpID to match, so the same item
    ''' under two offers stays on separate rows.
    ''' </summary>
    Public Function IsValisOffer(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Off As String, ByVal ItSp As String) As String
        Try


            IsValisOffer = ""
            Dim row As DataGridViewRow
            For Each row In DGVINVOICE.Rows
                If row.Cells("OfferItem").Value <> "0" Then
                    If row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un _
                        And row.Cells("WareHouseID").Value = Wa And row.Cells("BatchNo").Value = Ba _
                        And row.Cells("OfferItem").Value = Off And row.Cells("ItemSpID").Value = ItSp Then
                        IsValisOffer = row.Cells("ItemID").RowIndex.ToString
                        Exit For
                    Else
                    End If
                Else

                End If
            Next


        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Searches only product-join rows: PrBa is compared with ItemSpID and Pr with ProductItem, and
    ''' the first match's index is returned, or "" when none matches.
    ''' </summary>
    Public Function IsValisJoin(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String, ByVal PrBa As String, ByVal Pr As String) As String
        Try
            IsValisJoin = ""

            Dim row As DataGridViewRow
            For Each row In DGVINVOICE.Rows
                If row.Cells("ProductItem").Value <> "0" Then
                    If row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un _
                        And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba _
                        And row.Cells("ItemSpID").Value = PrBa And row.Cells("ProductItem").Value = Pr Then
                        IsValisJoin = row.Cells("ItemID").RowIndex.ToString
                        Exit For
                    Else
                    End If
                Else

                End If
            Next

        Catch ex As Exception

        End Try


    End Function
End Class
