' Adds entered items to the cashier invoice grid or updates lines already there. BtnAddItems
' drives the flow. GetItemsData loads the item's flags into the shared ObItemsData array.
' ValidationsData checks the entry fields and price floors against those flags. Then a row is
' appended to the TbD table bound to DGVINVOICE, or an existing row is changed through
' EditInvoice. DeleteROW holds the index of the row being edited; it changes how SumQty and
' SumQtyOffer count rows, and is cleared after each successful add. IsValisJoin, SumQty and
' SumQtyOffer only read the grid, matching rows on item, warehouse and batch plus further keys.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports BasicData.clsGL
Imports Classes

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the index, as a string, of the first grid row matching all six keys, or "" when none
    ''' matches. Rows whose ProductItem cell is "0" are skipped, and BtnAddItems writes 0 for plain
    ''' entered lines. So only rows with a nonzero ProductItem can be found, and Pr must be nonzero
    ''' to match. If a cell read throws, the scan stops and returns the value reached so far.
    ''' </summary>
    Public Function IsValisJoin(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String, ByVal PrBa As String, ByVal Pr As String) As String
        Try
            IsValisJoin = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows


                If row.Cells("ProductItem").Value <> "0" Then
                    If row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba And row.Cells("ItemSpID").Value = PrBa And row.Cells("ProductItem").Value = Pr Then
                        Dim RowNumber As Integer = row.Cells("ItemID").RowIndex
                        IsValisJoin = RowNumber.ToString()
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Totals an item's quantity in base units for one warehouse and batch, across every unit. Each
    ''' matching row adds Quantity times QuantityFull, so rows of 2 at QuantityFull 12 and 3 at
    ''' QuantityFull 1 give 27. With no match the result stays 0.
    ''' </summary>
    Public Function SumQty(ByVal It As String, ByVal Wr As String, ByVal Ba As String)
        Try
            SumQty = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' The row index is compared as text with DeleteROW, so the row being edited is
                ' left out and its old quantity is not counted twice. When DeleteROW is "", no
                ' index equals it and every row counts.
                If DeleteROW <> row.Cells("ItemID").RowIndex.ToString Then
                    If row.Cells("ItemID").Value = It And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba Then
                        SumQty = Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value) + Val(SumQty)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Sums the raw Quantity cells, without unit conversion, of rows matching item, unit, warehouse
    ''' and batch. The total comes back as a string, so rows of 2 and 5 give "7", and "" means no
    ''' match. Outside edit mode every matching row counts. While DeleteROW is set, only rows whose
    ''' OfferItem cell is "0" count.
    ''' </summary>
    Public Function SumQtyOffer(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String) As String
        Try
            SumQtyOffer = ""
            If DeleteROW = "" Then
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba Then
                        SumQtyOffer = Val(row.Cells("Quantity").Value) + Val(SumQtyOffer)
                    End If
                Next
            Else
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If row.Cells("OfferItem").Value = "0" Then
                        If row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba Then
                            SumQtyOffer = Val(row.Cells("Quantity").Value) + Val(SumQtyOffer)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns False at the first failing rule, after showing that rule's message. It reads
    ''' ObItemsData, so GetItemsData must already have run for the same item. Focus moves to the
    ''' offending control only when BarCodeAdd is not "True", except on the QtyFill check, which
    ''' always moves focus.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        Dim ADD As String
        Dim phMin As String
        If ObItemsData(3) = "" Then
            MessageBox.Show(clsmain.GetMsg("CmbItemNameNotN"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                CmbItemNo.Focus()
            End If
            ValidationsData = False
            Exit Function
        End If
        ' Slot 4 holds the StatsItems column, and "1" blocks the item with the NotActive message.
        If ObItemsData(4) = "1" Then
            MessageBox.Show(clsmain.GetMsg("NotActive"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                CmbItemNo.Focus()
            End If
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(clsmain.GetMsg("CmbItemNameN"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                CmbItemName.Focus()
            End If
            ValidationsData = False
            Exit Function
        End If

        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(clsmain.GetMsg("CmbUnitN"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                CmbUnitName.Focus()
            End If
            ValidationsData = False
            Exit Function
        End If
        If CmbWarehoseName.Text.Trim = "" Then
            MessageBox.Show(clsmain.GetMsg("CmbWareN"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                CmbWarehoseName.Focus()
            End If
            ValidationsData = False
            Exit Function
        End If

        ' Val of blank or non-numeric text is 0, so such quantities fail here. Passing this check
        ' also keeps the divisions by TxtQty below from dividing by zero.
        If Val(TxtQty.Text) = 0 Then
            MessageBox.Show(clsmain.GetMsg("EnterQunatityN"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                TxtQty.Focus()

            End If
            ValidationsData = False
            Exit Function
        End If


        ' A zero price passes; only a negative price is refused.
        If Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(clsmain.GetMsg("EnterPriceItemN"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                TxtPrice.Focus()
            End If
            ValidationsData = False
            Exit Function
        End If
        '****************************************** 
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(clsmain.GetMsg("NotAddQuelZeroN"), clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Val(TxtQty.Text) > 100000 Then
            MessageBox.Show(clsmain.GetMsg("CheckQunatity"), clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else

                TxtQty.Focus()

            End If
            ValidationsData = False
            Exit Function
        End If
        ' The next two checks take the net unit price without tax, (TxtNetItems − TxtTaxItem) /
        ' TxtQty rounded to 2 places. They compare it first with PricsItems level 2, the value
        ' BtnAddItems stores as CostPrice, then with level 3. For example, net 115, tax 15 and
        ' quantity 4 give 25, which fails against a level-2 price of 26.
        Dim pr As New ClsPermissions
        '***********************************************
        If Math.Round(((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text)), 2) < Math.Round(Val(clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2) Then
            ' With permission 287 the cashier may confirm the lower price. Answering No, or
            ' lacking the permission, refuses the line.
            If pr.HasPermission(PermissionString, 287) Then
                ADD = MessageBox.Show(clsmain.GetMsg("EnterCostN") & vbNewLine & clsmain.GetMsg("ConN"), clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ADD = DialogResult.Yes Then

                Else
                    ValidationsData = False
                    Exit Function
                End If
            Else
                MessageBox.Show(clsmain.GetMsg("EnterCostN"), clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus()
                ValidationsData = False
                Exit Function
            End If
        End If
        '******************************************
        If Math.Round(((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text)), 2) < Math.Round(Val(clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 2) Then
            ' Same rule under permission 343, except that answering No also resets TxtPrice to the
            ' level-3 price rounded to 3 places.
            If pr.HasPermission(PermissionString, 343) Then
                phMin = MessageBox.Show(clsmain.GetMsg("MinPrice") & vbNewLine & clsmain.GetMsg("ConN"), clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If phMin = DialogResult.Yes Then

                Else
                    Me.TxtPrice.Text = Math.Round(Val(clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 3)
                    ValidationsData = False
                    Exit Function
                End If
            Else
                MessageBox.Show(clsmain.GetMsg("MinPrice"), clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus()
                ValidationsData = False
                Exit Function
            End If
        End If

        ' Slot 1 holds the TypeItems column, and items of type "1" skip GetQuantity. When
        ' GetQuantity returns True, the entry is refused and cleared. Otherwise the result stays
        ' True.
        If ObItemsData(1) <> "1" Then
            If GetQuantity() = True Then
                ValidationsData = False
                Call ClearText()
                CmbItemNo.Focus()
            Else


            End If
        End If

    End Function

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        BtnAddItems()
    End Sub
    ''' <summary>
    ''' When DeleteROW is empty, an entry matching an existing line by IsValis is merged through
    ''' EditInvoice rather than given a second row. Items with TypeItems "2" always get a new row.
    ''' When DeleteROW holds a row index, that row is edited instead.
    ''' </summary>
    Public Sub BtnAddItems()
        Dim IsJoin As String
        ' GetItemJoin is queried before the blank check. A value above 0 later offers to add the
        ' joined items.
        IsJoin = clsmain.GetItemJoin(Me.CmbItemNo.Text)
        Dim ddlg As String = ""
        If Me.CmbItemNo.Text.Trim = "" Then
            Me.CmbItemNo.Focus()
            Exit Sub
        Else
            Try

                GetItemsData(CmbItemNo.Text)
                ' Slot 0 holds StatusSerialNo. For these items the serial dialog's total is
                ' divided by QtyFill, so 24 serials at QtyFill 12 set quantity 2.
                If ObItemsData(0) = "True" Then
                    Dim FrmSerial As New FrmInvoiceSerialNo
                    FrmSerial.IID = Me.CmbItemNo.Text
                    FrmSerial.ShowDialog()
                    If Val(FrmSerial.TotalQty) > 0 Then
                        Me.TxtQty.Text = Math.Round(Val(FrmSerial.TotalQty) / Val(Me.TxtQtyFill.Text), 2)
                    End If
                End If

                If ValidationsData() = True Then

                    If DeleteROW = "" Then

                        If IsValis(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue) = "" Or ObItemsData(1) = "2" Then

                            Dim RowTb As DataRow
                            RowTb = TbD.NewRow

                            ' On each of the three paths, GetOffer is called with "0" before the
                            ' grid changes and with "1" after. New paths should keep that pairing.
                            GetOffer(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, "0", Me.CmbBatchNo.SelectedValue)

                            RowTb("ItemID") = Me.CmbItemNo.Text
                            If Me.CmbBatchNo.SelectedValue = "" Then
                                RowTb("CmbItemNameD") = Me.CmbItemName.Text
                            Else
                                RowTb("CmbItemNameD") = Me.CmbItemName.Text + " # " & Me.CmbBatchNo.SelectedValue
                            End If
                            RowTb("UnitID") = Me.CmbUnitName.SelectedValue
                            RowTb("WarehouseID") = Val(Me.CmbWarehoseName.SelectedValue)
                            RowTb("Quantity") = Val(Me.TxtQty.Text).ToString
                            RowTb("Price") = Math.Round(Val(Me.TxtPrice.Text), 3)
                            ' Gross line total before discount and tax: 3 at price 2.5 gives 7.5.
                            RowTb("TotalDetails") = Math.Round(Val(Me.TxtQty.Text) * Val(Me.TxtPrice.Text), 3)
                            RowTb("DiscountDetails") = Math.Round(Val(Me.TxtDiscountItems.Text), 3)
                            RowTb("NetDetails") = Math.Round((Val(Me.TxtNetItems.Text)), 3)
                            RowTb("QuantityFull") = Val(TxtQtyFill.Text).ToString
                            RowTb("CostPrice") = Math.Round(Val(clsmain.PricsItems(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            ' OtherPrice uses the price level held in PriceSalesman, not a fixed
                            ' level.
                            RowTb("OtherPrice") = Math.Round(Val(clsmain.PricsItems(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                            ' Both flags are 0 for an entered line. IsValisJoin skips such rows,
                            ' while SumQtyOffer's edit branch counts them.
                            RowTb("OfferItem") = 0
                            RowTb("ProductItem") = 0
                            RowTb("SerialNo") = SerialNoR
                            RowTb("NotesItem") = NotesItemR
                            RowTb("TaxDetails") = Math.Round(Val(Me.TxtTaxItem.Text), 3)
                            RowTb("TaxPerItem") = Math.Round(Val(Me.TxtTaxPerItem.Text), 3)
                            RowTb("EmployeeID") = EmpID
                            RowTb("BatchNo") = Me.CmbBatchNo.SelectedValue
                            RowTb("ItemSpID") = ""
                            ' The two-argument GetOffer fills ObOffer, whose first three slots
                            ' become SNo, QuantityS and PriceS.
                            GetOffer(CmbItemNo.Text, Me.CmbUnitName.SelectedValue)
                            RowTb("SNo") = ObOffer(0)
                            RowTb("QuantityS") = ObOffer(1)
                            RowTb("PriceS") = ObOffer(2)
                            RowTb("St") = "0"
                            RowTb("StatsTax") = Math.Round(Val(ObItemsData(2)), 0)
                            TbD.Rows.Add(RowTb)
                            DGVINVOICE.DataSource = TbD

                            Call FillData()
                            '***********************************************
                            If Val(IsJoin) > 0 Then

                                '*********************
                                ddlg = (MessageBox.Show(clsmain.GetMsg("ItemJoinAdd"), clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question))
                                If ddlg = vbYes Then
                                    ' Joined items are requested for the base-unit quantity, so 2
                                    ' units of 12 request 24.
                                    loadDispalyItemJoin(Me.CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)
                                Else
                                End If
                            End If
                            GetOffer(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, "1", Me.CmbBatchNo.SelectedValue)


                            Call MoveRow(1)


                        Else
                            GetOffer(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, "0", Me.CmbBatchNo.SelectedValue)

                            ' IsValis is called again with the same keys, and its result goes to
                            ' EditInvoice just as DeleteROW does on the edit path.
                            Call EditInvoice(IsValis(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue))

                            GetOffer(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, "1", Me.CmbBatchNo.SelectedValue)
                            Call ClearText()
                        End If
                    Else

                        GetOffer(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, "0", Me.CmbBatchNo.SelectedValue)

                        Call EditInvoice(DeleteROW)

                        GetOffer(CmbItemNo.Text, Me.CmbUnitName.SelectedValue, "1", Me.CmbBatchNo.SelectedValue)
                        Call ClearText()


                    End If

                    ' Runs after any path: offer prices and totals are recomputed, and DeleteROW
                    ' is cleared so the next entry counts as new. The batch controls are hidden
                    ' again.
                    GetOfferPrice("S")
                    Call SUMTotal()
                    Call FillData()
                    DeleteROW = ""
                    DeletePermission()
                    Call ClearText()
                    Me.CmbItemNo.Focus()
                    Me.LblBatchNo.Visible = False
                    Me.CmbBatchNo.Visible = False

                End If


            Catch ex As Exception
                ' Changes made to the grid before the failure remain.
                MessageBox.Show(ex.Message, clsmain.GetMsg("HeaderRepN"))
            End Try
        End If



    End Sub

    ''' <summary>
    ''' Reads the serial, type, tax, ID and status columns of one item into ObItemsData slots 0 to
    ''' 4, in that order, and returns the array. ValidationsData and BtnAddItems read these slots,
    ''' so this must run for the current item first.
    ''' </summary>
    Public Function GetItemsData(ByVal ItemsID As String)
        Try
            Using SQLcon As New SqlConnection
            SQLcon.ConnectionString = SqlConstring
            If SQLcon.State = ConnectionState.Closed Then
                SQLcon.Open()
            End If
            Using SqlCommand2 As New SqlCommand
            SqlCommand2.Connection = SQLcon
            Dim sqlReader2 As SqlDataReader
            SqlCommand2.CommandText = "Select ItemID,StatusSerialNo,TypeItems,StatsTax,StatsItems from Items where ItemID=@ItemID"
            ' A Nothing ID is sent as "", so the parameter always has a value.
            SqlCommand2.Parameters.AddWithValue("@ItemID", If(ItemsID, ""))
            sqlReader2 = SqlCommand2.ExecuteReader()

            If sqlReader2.Read Then

                ObItemsData(0) = sqlReader2.Item("StatusSerialNo").ToString()
                ObItemsData(1) = sqlReader2.Item("TypeItems").ToString()
                ObItemsData(2) = sqlReader2.Item("StatsTax").ToString()
                ObItemsData(3) = sqlReader2.Item("ItemID").ToString()
                ObItemsData(4) = sqlReader2.Item("StatsItems").ToString()
            Else
                ' When no row is found these defaults are used; ItemID "" makes ValidationsData
                ' reject the item. If the query throws, the same defaults are set and the function
                ' returns Nothing.
                ObItemsData(0) = "False"
                ObItemsData(1) = 0
                ObItemsData(2) = 0
                ObItemsData(3) = ""
                ObItemsData(4) = 0

            End If

            SqlCommand2.Dispose()
            SQLcon.Close()
            sqlReader2.Close()
            Return ObItemsData
            End Using
            End Using

        Catch ex As Exception
            ObItemsData(0) = "False"
            ObItemsData(1) = 0
            ObItemsData(2) = 0
            ObItemsData(3) = ""
            ObItemsData(4) = 0
        End Try

    End Function

End Class
