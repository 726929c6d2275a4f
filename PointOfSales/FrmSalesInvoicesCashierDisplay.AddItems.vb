' Adds a line item to the cashier invoice. BtnAddItems first loads the item's flags into the
' shared ObItemsData array through GetItemsData, then optionally takes a serial-number total, then
' runs ValidationsData, which reads ObItemsData and the input boxes. A valid entry is either
' appended as a new row of TbD or handed to EditInvoice as an existing row. The entry is wrapped
' in GetOffer calls, and totals, grid data and inputs are refreshed afterwards. GetItemsData must
' run before ValidationsData, and the two-argument GetOffer fills ObOffer just before its slots
' are copied into the new row.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals the base-unit quantity already in the grid for one item, warehouse and batch,
    ''' skipping the row being edited. Each row adds Quantity × QuantityFull, so a row of 3 with
    ''' QuantityFull 12 adds 36. Any exception is swallowed, and whatever sum was reached by then is
    ''' returned.
    ''' </summary>
    Function SumQty(ByVal It As String, ByVal Wr As String, ByVal Ba As String)
        Try
            SumQty = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                ' DeleteROW holds the edited row's index as a string, so the comparison is against
                ' the row index converted to text.
                If DeleteROW <> r.Cells("ItemID").RowIndex.ToString Then
                    Dim bb As Boolean
                    bb = (r.Cells("ItemID").Value = It And r.Cells("WareHouseID").Value = Wr And r.Cells("BatchNo").Value = Ba)
                    If bb = True Then
                        SumQty = Val(r.Cells("Quantity").Value) * Val(r.Cells("QuantityFull").Value) + Val(SumQty)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Checks run in a fixed order and only the first failing one is reported, because each check
    ''' is an ElseIf. The price and stock checks in the final Else run only when every field check
    ''' has passed.
    ''' </summary>
    Function ValidationsData() As Boolean
        Dim Answer As String
        Dim AnswerM As String
        ValidationsData = True
        ' An unknown item leaves slot 3 empty in GetItemsData, so it is rejected here before any
        ' other check.
        If ObItemsData(3) = "" Then '"اسم الصنف غير صحيح"
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            ' When BarCodeAdd is "True" the message is still shown, but focus is not moved.
            If BarCodeAdd = "True" Then
            Else
                CmbItemNo.Focus()
            End If
            ValidationsData = False
        ElseIf ObItemsData(4) = "1" Then '"الصنف موقوف التعامل عليه"
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                CmbItemNo.Focus()
            End If
            ValidationsData = False
        ElseIf Len(CmbItemName.Text) = 0 Then '"اسم الصنف غير صحيح"
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                CmbItemName.Focus()
            End If
            ValidationsData = False
        ElseIf Len(CmbUnitName.Text) = 0 Then '"الوحدة غير صحيحة"
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                CmbUnitName.Focus()
            End If
            ValidationsData = False
        ElseIf CmbWarehoseName.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                CmbWarehoseName.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtQty.Text) = 0 Then '"ادخل الكمية"
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                TxtQty.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtPrice.Text) < 0 Then 'ادخل سعر الصنف

            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                TxtPrice.Focus()
            End If

            ValidationsData = False
        ElseIf Val(TxtQtyFill.Text) = 0 Then '"لم تتم اضافة الكمية"
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
        ElseIf Val(TxtQty.Text) > 100000 Then '"الكمية اكبر من 100000"
            MessageBox.Show(Clsmain.GetMsg("CheckQunatity"), Clsmain.GetMsg("HeaderRepN"))
            If BarCodeAdd = "True" Then
            Else
                TxtQty.Focus()
            End If
            ValidationsData = False
        Else
            Dim Ctrl As New Classes.ClsPermissions
            ' The per-unit net price without tax is compared with PricsItems kind 2, both rounded
            ' to 2 places. For example, a net of 115 with tax 15 and quantity 2 gives 50. The
            ' quantity cannot be zero here because the earlier quantity check would have failed
            ' first.
            If Math.Round((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2) Then
                ' With permission 287 the user may confirm and carry on. Without it, the entry is
                ' refused outright.
                If Ctrl.HasPermission(PermissionString, 287) Then
                    Answer = MessageBox.Show(Clsmain.GetMsg("EnterCostN") & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Answer = vbYes Then
                    Else
                        ValidationsData = False
                        Exit Function
                    End If
                Else
                    PlayBackgroundSoundFile()
                    MessageBox.Show(Clsmain.GetMsg("EnterCostN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If
            ' The same per-unit figure is then checked against PricsItems kind 3, so both price
            ' checks can prompt for one entry.
            If Math.Round((Val(TxtNetItems.Text) - Val(TxtTaxItem.Text)) / Val(TxtQty.Text), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 2) Then
                If Ctrl.HasPermission(PermissionString, 343) Then
                    AnswerM = MessageBox.Show(Clsmain.GetMsg("MinPrice") & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If AnswerM = vbYes Then
                    Else
                        ' Declining resets the price box to the kind-3 price, rounded to 3 places,
                        ' and fails validation, so the user must add the item again.
                        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 3)
                        ValidationsData = False
                        Exit Function
                    End If
                Else
                    PlayBackgroundSoundFile()
                    MessageBox.Show(Clsmain.GetMsg("MinPrice"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPrice.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If
            ' GetQuantity is consulted only when the item type in slot 1 is not "1". A True result
            ' rejects the entry and clears the inputs.
            If ObItemsData(1) <> "1" Then
                If GetQuantity() = True Then
                    PlayBackgroundSoundFile()
                    ValidationsData = False
                    ClearText()
                    CmbItemNo.Focus()
                Else
                End If
            Else
            End If
        End If
    End Function

    Sub BtnAddItems()
        Dim i As Integer = 0
        ' The count of ItemsJoin rows for this item is taken before the empty check. It is used
        ' later to offer adding joined items.
        Dim JoinCount As String = Clsmain.GetCount3("ItemsJoin", "JoinItem", CmbItemNo.Text)
        Dim AnswerAdd As String = ""
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
        Else
            Try
                GetItemsData(CmbItemNo.Text)
                If ObItemsData(0) = "True" Then
                    ' For serial-tracked items, the serial dialog's total is in base units, so it
                    ' is divided by the unit fill. For example, 24 ÷ 12 gives a quantity of 2.
                    Dim FrmSNO As New FrmInvoiceSerialNo
                    FrmSNO.IID = CmbItemNo.Text
                    FrmSNO.ShowDialog()
                    If Val(FrmSNO.TotalQty) > 0 Then
                        TxtQty.Text = Math.Round(Val(FrmSNO.TotalQty) / Val(TxtQtyFill.Text), 2)
                    End If
                End If
                If ValidationsData() = True Then
                    ' An empty DeleteROW means a fresh entry. Otherwise the grid row being edited
                    ' is updated in place.
                    If DeleteROW = "" Then

                        ' A new row is appended when IsValis finds no matching row or when the
                        ' item type is "2". Type-2 items therefore never merge into an existing
                        ' row; for other types, the value IsValis returns is passed to
                        ' EditInvoice.
                        If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Or ObItemsData(1) = "2" Then

                            Dim Dr As DataRow
                            Dr = TbD.NewRow
                            GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "0", CmbBatchNo.SelectedValue)
                            Dr("ItemID") = CmbItemNo.Text
                            If CmbBatchNo.SelectedValue = "" Then
                                Dr("CmbItemNameD") = CmbItemName.Text
                            Else
                                Dr("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                            End If
                            Dr("UnitID") = CmbUnitName.SelectedValue
                            Dr("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                            Dr("Quantity") = Val(TxtQty.Text).ToString
                            Dr("Price") = Math.Round(Val(TxtPrice.Text), 3)
                            ' The line total uses the unrounded price. For example, 2 × 10.1234 =
                            ' 20.2468, stored as 20.247, while the Price column stores 10.123.
                            Dr("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                            Dr("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                            Dr("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                            Dr("QuantityFull") = Val(TxtQtyFill.Text).ToString
                            Dr("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            Dr("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                            Dr("OfferItem") = 0
                            Dr("ProductItem") = 0
                            Dr("SerialNo") = ""
                            Dr("NotesItem") = ""
                            Dr("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                            Dr("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                            Dr("BatchNo") = CmbBatchNo.SelectedValue
                            Dr("ItemSpID") = ""
                            ' This two-argument call refills ObOffer just before its three slots
                            ' are copied into SNo, QuantityS and PriceS.
                            GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue)
                            Dr("SNo") = ObOffer(0)
                            Dr("QuantityS") = ObOffer(1)
                            Dr("PriceS") = ObOffer(2)
                            Dr("St") = "0"
                            TbD.Rows.Add(Dr)
                            ' Both grids are bound to the same TbD table, so they show the same
                            ' rows.
                            DGVINVOICE.DataSource = TbD
                            DataGridViewD.DataSource = TbD
                            If Val(JoinCount) > 0 Then
                                AnswerAdd = MessageBox.Show(Clsmain.GetMsg("ItemJoinAdd"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                If AnswerAdd = vbYes Then
                                    ' The joined items receive the quantity in base units,
                                    ' quantity × fill, for example 2 × 12 = 24.
                                    loadDispalyItemJoin(CmbItemNo.Text, Val(TxtQty.Text) * Val(TxtQtyFill.Text), CmbWarehoseName.SelectedValue, "0", CmbBatchNo.SelectedValue)
                                End If
                            End If
                            GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "1", CmbBatchNo.SelectedValue)

                            MoveRow(1)
                        Else
                            GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "0", CmbBatchNo.SelectedValue)
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                            GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "1", CmbBatchNo.SelectedValue)
                            ClearText()
                        End If

                    Else
                        GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "0", CmbBatchNo.SelectedValue)
                        EditInvoice(DeleteROW)
                        GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "1", CmbBatchNo.SelectedValue)
                        ClearText()
                    End If
                    GetOfferPrice("S")

                    SUMTotal()
                    FillData()

                    ' Clearing DeleteROW makes the next add append or merge rather than edit this
                    ' row again.
                    DeleteROW = ""

                    ClearText()

                    DeletePermission()

                    ClearText()
                    CmbItemNo.Focus()
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                End If

            Catch ex As Exception
                ' Any failure is shown as a message, and the refresh and clear steps after the add
                ' are skipped.
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills ObItemsData slots 0 to 4 with serial status, type, tax status, item number and item
    ''' status. On an exception the slots get the same values as for an unknown item.
    ''' </summary>
    Function GetItemsData(ByVal ItemsID As String)
        Dim Sqlconn As New SqlConnection
        Try

            Dim Sql As String
            Dim Da As SqlDataReader
            Dim SqlCom As SqlCommand
            Sqlconn.ConnectionString = SqlConstring
            Sqlconn.Open()
            SqlCom = New SqlCommand
            SqlCom.Connection = Sqlconn
            Dim ss As Short = 0
            SqlCom.CommandText = "Select ItemID,StatusSerialNo,TypeItems,StatsTax,StatsItems from Items where ItemID=@ItemID"  'TypeItems:نوع الصنف خدمة او لا   StatsTax:حالة الصنف من جهة الضريبة  
            ' A Nothing item ID is sent as an empty string.
            SqlCom.Parameters.AddWithValue("@ItemID", If(ItemsID, ""))
            Da = SqlCom.ExecuteReader 'ExecuteReader 
            If Da.Read Then 'وجود سجل
                ObItemsData(0) = Da("StatusSerialNo").ToString
                ObItemsData(1) = Da("TypeItems").ToString
                ObItemsData(2) = Da("StatsTax").ToString
                ObItemsData(3) = Da("ItemID").ToString
                ObItemsData(4) = Da("StatsItems").ToString

            Else

                ' Slot 3 is left empty, which makes ValidationsData reject the item first.
                ObItemsData(0) = "False"
                ObItemsData(1) = 0
                ObItemsData(2) = 0
                ObItemsData(3) = ""
                ObItemsData(4) = 0
            End If

            SqlCom.Dispose()
            Sqlconn.Close()
            Da.Close()

            ' The shared array itself is returned, so callers can use either the result or
            ' ObItemsData.
            Return (ObItemsData)
        Catch x As Exception
            ObItemsData(0) = "False"
            ObItemsData(1) = 0
            ObItemsData(2) = 0
            ObItemsData(3) = ""
            ObItemsData(4) = 0
        Finally
            ' The connection is disposed on success and on failure alike.
            Sqlconn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Looks up the offer for the item and unit in this branch and financial period, and fills
    ''' ObOffer slots 0 to 2 with the offer invoice, the offer quantity and the offer price.
    ''' </summary>
    Function GetOffer(ByVal ItemsID As String, ByVal UnitsID As String) 'ارجاع بيانات العرض
        Dim Sqlconn As New SqlConnection
        Try
            Dim Sql As String
            Dim Da As SqlDataReader
            Dim SqlCom As SqlCommand
            Sqlconn.ConnectionString = SqlConstring
            Sqlconn.Open()
            SqlCom = New SqlCommand
            SqlCom.Connection = Sqlconn
            Dim ss As Short = 0


            ' Only the first matching row is read. The invoice date box text is used as the date,
            ' and it must lie between DateGr and DateEnd inclusive.
            SqlCom.CommandText = "Select Quantity,Price,InvoiceID,UpdatePrice from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=21 and ItemID=@ItemID and UnitID=@UnitID and DateEnd>=@DateInvoice and DateGr<=@DateInvoice and PayType=2"
            SqlCom.Parameters.AddWithValue("@BranchID", BranchID)
            SqlCom.Parameters.AddWithValue("@FinancialID", FinancialID)
            SqlCom.Parameters.AddWithValue("@ItemID", If(ItemsID, ""))
            SqlCom.Parameters.AddWithValue("@UnitID", UnitsID)
            SqlCom.Parameters.AddWithValue("@DateInvoice", DTInvoice.Text)

            Da = SqlCom.ExecuteReader 'ExecuteReader 
            If Da.Read Then 'وجود سجل
                ObOffer(0) = Da("InvoiceID").ToString
                ObOffer(1) = Math.Round(Val(Da("Quantity").ToString), 3)
                ' The price slot is filled only when UpdatePrice is 0. For example, a price of
                ' 9.87654 becomes 9.877, while any non-zero UpdatePrice leaves the slot at 0.
                If Val(Da("UpdatePrice").ToString) = 0 Then
                    ObOffer(2) = Math.Round(Val(Da("Price").ToString), 3)
                Else
                    ObOffer(2) = 0
                End If

            Else

                ' When no offer matches, all three slots become 0, and these zeros are what the
                ' new invoice row receives.
                ObOffer(0) = 0
                ObOffer(1) = 0
                ObOffer(2) = 0
            End If


            SqlCom.Dispose()
            Sqlconn.Close()
            Da.Close()
            Return (ObOffer)
        Catch ex As Exception
            ' A failed lookup leaves the same zeros as when no offer is found.
            ObOffer(0) = 0
            ObOffer(1) = 0
            ObOffer(2) = 0
        Finally
            Sqlconn.Dispose()
        End Try
    End Function

End Class
