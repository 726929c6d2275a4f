' Validates one sales-invoice line before it is accepted, reading the item, unit, warehouse,
' batch, quantity and price controls on the form. ValidationsData runs the field checks, then the
' two price-floor checks, then CheckQtyJobOrder when a booking is set, then GetQuantity for stock.
' CheckQtyJobOrder subtracts GetDeliveryQty and SumQty from the booked quantity. Every check
' reports through a message box, moves focus where it can and signals failure, so callers only
' need the Boolean. Quantities are converted to the selected unit by dividing by TxtQtyFill and
' rounding to two decimals.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False at the first failing check; later checks are skipped once one fails. ClsItems
    ''' must hold the typed item's data before the ItemCodeID, ItemStats and ItemType tests, which
    ''' is why GetItemsData runs first.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        ClsItems.GetItemsData(CmbItemNo.Text)
        Dim Arr, Arr1 As String
        If ClsItems.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            ValidationsData = False
        ElseIf ClsItems.ItemStats = "1" Then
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
            Dim ClsPermissions As New Classes.ClsPermissions

            ' The per-unit net price excludes tax: for example, net 110, tax 10 and quantity 4
            ' give 25.00, and a selector-2 price of 26 makes 25 < 26 true. TxtQty is already known
            ' to be non-zero here, so the division cannot fail on zero.
            If Round(((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text)), 2) < Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2) Then
                ' With permission 287 the user may accept the lower price by answering Yes.
                ' Without it, the line is rejected outright and focus goes to the price box.
                If ClsPermissions.HasPermission(PermissionString, 287) = True Then
                    Arr = MessageBox.Show(Clsmain.GetMsg("EnterCostN") + vbNewLine + Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Arr = vbYes Then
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


            ' Same per-unit comparison against the price returned for selector 3, guarded by
            ' permission 383. Both floors are checked, so a price can pass the first and still
            ' fail here.
            If Round(((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text)), 2) < Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 2) Then
                If ClsPermissions.HasPermission(PermissionString, 383) = True Then
                    Arr1 = MessageBox.Show(Clsmain.GetMsg("MinPrice") + vbNewLine + Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Arr1 = vbYes Then
                    Else
                        ' When the user declines, the price box is reset to the selector-3 price,
                        ' rounded to three decimals rather than two.
                        TxtPrice.Text = Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 3)
                        ValidationsData = False
                        Exit Function
                    End If
                Else
                    MessageBox.Show(Clsmain.GetMsg("MinPrice"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If

            ' The booking quantity check only runs when a booking ID has been entered; a blank or
            ' non-numeric ID gives Val 0 and skips it.
            If Val(TxtBookID.Text) <> 0 Then
                If CheckQtyJobOrder() = True Then
                    TxtQty.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If

            ' The stock check is skipped when ItemType is "1". No Exit Function is needed because
            ' this is the last step.
            If ClsItems.ItemType <> "1" Then
                If GetQuantity() = True Then
                    ValidationsData = False
                    TxtQty.Focus()
                Else

                End If
            Else

            End If
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the requested quantity exceeds what remains on the booking, after
    ''' capping TxtQty to that remainder. Any exception is swallowed and the result stays False, so
    ''' the line is not blocked.
    ''' </summary>
    Public Function CheckQtyJobOrder() As Boolean
        Try
            CheckQtyJobOrder = False
            Dim AtualQty, QtyFill As String
            QtyFill = ""
            Dim JoBookQty As String = "0"
            ' Remaining booked quantity: what GetQuantityReturn gives for code 30, minus the
            ' amounts already delivered or returned against the booking, minus the SumQty amount
            ' for this item, warehouse and batch.
            AtualQty = Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtBookID.Text, FinancialID, 30, CmbBatchNo.SelectedValue) - GetDeliveryQty() - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
            ' With a fill factor of 0, JoBookQty stays "0", so any positive quantity will exceed
            ' it.
            If Val(TxtQtyFill.Text) = "0" Then
            Else
                JoBookQty = Round(Val(Val(AtualQty) / Val(TxtQtyFill.Text)), 2)
            End If

            ' For example, 30 remaining with fill 12 gives 2.5; a requested 3 is then replaced by
            ' 2.5.
            If Val(TxtQty.Text) > Val(JoBookQty) Then
                MessageBox.Show(Clsmain.GetMsg("RetuntQtyJobOrder") + vbNewLine + Clsmain.GetMsg("AtualQtyNDel") + JoBookQty, Clsmain.GetMsg("HeaderRepN"))
                TxtQty.Text = JoBookQty
                CheckQtyJobOrder = True
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns Object. When the query yields no row, the result
    ''' is never assigned.
    ''' </summary>
    Public Function GetDeliveryQty()
        Dim Sqlcom As SqlCommand
        Dim Sqlconn As SqlConnection
        Dim Reader As SqlDataReader
        Dim ItemsSold1, ItemsSold2 As String
        ' Sums Quantity*QuantityFull over code-9 invoice lines tied to the booking, matched to the
        ' outer row's item, unit, warehouse and batch. The invoice now being edited is excluded so
        ' it is not counted twice.
        ItemsSold1 = "isnull((select  Sum(Quantity*QuantityFull) from       ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID  and WarehouseID=AllInvoicesDetails.WarehouseID and BatchNo=AllInvoicesDetails.BatchNo and BranchID=@BranchID and BookingID=@BookID and FrmValue=" & 9 & " and InvoiceCode<>@InvoiceCode),0)"
        ' Sums the matching code-31 lines whose ReturnInvoiceID is the booking.
        ItemsSold2 = "isnull((select  Sum(Quantity*QuantityFull) from       ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID  and WarehouseID=AllInvoicesDetails.WarehouseID and BatchNo=AllInvoicesDetails.BatchNo and BranchID=@BranchID and ReturnInvoiceID=@BookID and FrmValue=" & 31 & "),0)"
        Sqlconn = New SqlConnection
        Sqlconn.ConnectionString = SqlConstring
        Sqlcom = New SqlCommand
        Sqlcom.Connection = Sqlconn
        Try
        If Sqlconn.State = ConnectionState.Closed Then
            Sqlconn.Open()
        End If
        ' The outer query picks the code-30 booking's detail rows for this item, unit, warehouse
        ' and batch. Each row carries both correlated sums.
        Sqlcom.CommandText = ("" + _
                              "Select " + ItemsSold2 + "+" + ItemsSold1 + " as Quantity from AllInvoicesDetails where ItemID = @ItemID And UnitID=" _
                              & "@UnitID And  WareHouseID = @WarehouseID And BatchNo=@BatchNo " _
                             & " And InvoiceCode in (Select InvoiceCode from AllInvoices where  BranchID= @BranchID And InvoiceID =@BookID And FrmValue=30)")
        Sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
        Sqlcom.Parameters.AddWithValue("@BookID", TxtBookID.Text)
        Sqlcom.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        Sqlcom.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
        Sqlcom.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue)
        Sqlcom.Parameters.AddWithValue("@WarehouseID", CmbWarehoseName.SelectedValue)
        Sqlcom.Parameters.AddWithValue("@BatchNo", Convert.ToString(CmbBatchNo.SelectedValue))

        Reader = Sqlcom.ExecuteReader
        ' Only the first matching row is read, so duplicate detail rows on the booking do not add
        ' up.
        If Reader.Read Then
            GetDeliveryQty = Val(Reader(0))
        End If

        Finally
        Sqlcom.Dispose()
        ' Reader is still Nothing if Open or ExecuteReader threw, hence the guard.
        If Reader IsNot Nothing Then Reader.Close()
        Sqlconn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns True when the quantity plus the bonus quantity exceeds the available stock. Items
    ''' whose TypeItems is "1" are never checked. Any exception shows its message and returns True.
    ''' </summary>
    Public Function GetQuantity() As Boolean
        GetQuantity = False
        Dim QtyFill As String
        Dim QuantityReal As String = ""
        QtyFill = ""
        Dim ReturnQty As String = "0"
        ' Item type is read from the Items table here, independently of ClsItems.ItemType.
        If Clsmain.GetEnter4("Items", "TypeItems", "ItemID", CmbItemNo.Text) = "1" Then
        Else
            Try
                ' VB's Or does not short-circuit, so GetSalesmanHisGoods is called even when no
                ' salesman ("0") is selected. Either case uses warehouse stock; otherwise the
                ' salesman's own stock is used.
                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                    If X = False Then
                        QuantityReal = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, (BranchID), CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                    ElseIf X = True Then
                        ' When X is True, the quantity already held by the saved invoice TxtID is
                        ' added back. This keeps an edited invoice from being counted against
                        ' itself.
                        QuantityReal = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, (BranchID), CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, CmbWarehoseName.SelectedValue, TxtID.Text, CmbBatchNo.SelectedValue)
                    End If

                    ' A zero fill factor leaves ReturnQty at "0". Any positive quantity then
                    ' counts as a shortage.
                    If Val(TxtQtyFill.Text) = "0" Then
                    Else
                        ReturnQty = Round(Val(Val(QuantityReal) / Val(TxtQtyFill.Text)), 2)
                    End If

                    ' Bonus quantity counts against stock too. For example, 50 base units with
                    ' fill 12 gives 4.17, and quantity 4 plus bonus 1 exceeds it.
                    If Val(TxtQty.Text) + Val(TxtBounsQty.Text) > Val(ReturnQty) Then
                        Dim ClsPermissions As New Classes.ClsPermissions
                        ' Users with the negative-balance permission may override the shortage by
                        ' answering Yes. Anyone else is blocked.
                        If ClsPermissions.HasPermission(PermissionString, Programs.NegativeBalanceItems) = True Then
                            Dim Arr As String = MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") + vbNewLine + Clsmain.GetMsg("AtualQtyN") + ReturnQty, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If Arr = vbYes Then
                                GetQuantity = False
                            Else
                                GetQuantity = True
                            End If
                        Else
                            GetQuantity = True
                            MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") + vbNewLine + Clsmain.GetMsg("AtualQtyN") + ReturnQty, Clsmain.GetMsg("HeaderRepN"))
                        End If

                    End If
                Else
                    ' Salesman stock is read without a warehouse, so 0 is passed as the warehouse
                    ' to SumQty and GetQuantityCurrentInvoice.
                    If X = False Then
                        QuantityReal = Clsmain.TestQuantitySalesman(CmbItemNo.Text, BranchID, CmbNameSalesman.SelectedValue) - Val(SumQty(CmbItemNo.Text, 0, CmbBatchNo.SelectedValue))
                    ElseIf X = True Then
                        QuantityReal = Clsmain.TestQuantitySalesman(CmbItemNo.Text, BranchID, CmbNameSalesman.SelectedValue) - Val(SumQty(CmbItemNo.Text, 0, CmbBatchNo.SelectedValue)) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, 0, TxtID.Text, CmbBatchNo.SelectedValue)
                    End If

                    If Val(TxtQtyFill.Text) = "0" Then
                    Else
                        ReturnQty = Round(Val(Val(QuantityReal) / Val(TxtQtyFill.Text)), 2)
                    End If

                    ' Unlike the warehouse path, no permission can override a salesman shortage.
                    If Val(TxtQty.Text) + Val(TxtBounsQty.Text) > Val(ReturnQty) Then
                        GetQuantity = True
                        MessageBox.Show(Clsmain.GetMsg("NotQtyINWarSalesmanN") + vbNewLine + Clsmain.GetMsg("AtualQtyN") + ReturnQty, Clsmain.GetMsg("HeaderRepN"))
                    End If
                End If
            Catch ex As Exception
                ' Failures count as a shortage, so the line is rejected rather than saved
                ' unchecked.
                GetQuantity = True
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try
        End If
    End Function
End Class
