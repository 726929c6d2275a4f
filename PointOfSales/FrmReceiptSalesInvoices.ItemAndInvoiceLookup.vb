' Drives the item, customer and source-invoice fields of a form that builds a document against an
' earlier invoice. Leaving the item number or item name box resolves the other one, fills the unit
' and warehouse lists for the branch and sets the per-item tax from the item's AmountVan times
' ProTax. ProTax is shared form state: the chosen customer's Taxable flag sets it to "1" or "0",
' and it is "1" when there is no listed customer. Later item lookups read it, so the customer
' should be settled before items. Entering an earlier invoice number loads its header and fills
' TbD, the grid's table, with the quantities not yet taken by FrmValue 10 and 20 documents, then
' recalculates totals.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Math

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Imports Classes.Clsmain

Partial Public Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On leaving the item-number box, the typed ItemID is matched against Items, and the name
    ''' column for the current language is read back. An empty result sends the text down the
    ''' barcode path instead. Any exception is swallowed, so a failed lookup leaves the fields as
    ''' they were.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim = "" Then
            Else
                Dim VS As String = ""

                If currentLanguage = "ar-Sa" Then
                    VS = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    VS = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                ' No item has this ItemID, so the text is tried as a barcode. When GetUnitBarcode
                ' returns 1, the barcode loads with "0". Otherwise GetBarcodeUnitItems("1") must
                ' return True, and a miss clears both item fields and returns focus to the number
                ' box.
                If VS = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")

                        ' On the barcode path only the unit handler is run; the warehouse handler
                        ' is not called here.
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else ''' To Solve Problem Get Barcode And Not Selection Get 
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""
                            CmbItemNo.Focus()
                        End If
                    End If
                Else
                    CmbItemName.Text = VS
                    ' Per-item tax is the item's AmountVan times ProTax, so ProTax "0" gives 0.
                    ' For example, AmountVan 15 gives 15 when ProTax is "1".
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName) ' Unit
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName) ' Unit
                    End If
                    ' Warehouses are listed only when no salesman is chosen or when
                    ' GetSalesmanHisGoods returns 0 for the salesman in this branch. Otherwise the
                    ' warehouse box becomes plain text showing the SalesmanWareN message, with
                    ' SelectedValue 0.
                    If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName) 'Warehouse
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName) 'Warehouse
                        End If
                        ' WareID is a one-shot preset. It picks the warehouse after the list is
                        ' refilled and is then cleared, so the next item starts from the list's
                        ' default.
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    Else
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    ' The handlers are called directly because setting lists in code does not
                    ' raise SelectionChangeCommitted, which fires only on a user's choice. The
                    ' unit handler runs first, then the warehouse handler, even when the warehouse
                    ' box shows the salesman text.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches the keyboard input language to match the UI language, so names can be typed in the
    ''' script of the list.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Reverse of the item-number handler: the typed name is matched against the current language's
    ''' name column to get the ItemID. An unknown name shows CmbItemNameNotN, clears both fields and
    ''' keeps focus on the name box; there is no barcode fallback here. From that point the steps
    ''' match the item-number path.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim = "" Then
            Else
                Dim VS As String = ""
                If currentLanguage = "ar-Sa" Then
                    VS = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    VS = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If VS = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()
                Else
                    CmbItemNo.Text = VS
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)


                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName) ' Unit
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName) ' Unit
                    End If
                    If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then


                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName) 'Warehouse
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName) 'Warehouse
                        End If
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    Else
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' While the form is editable, choosing price option index 3 forces invoice type index 1. That
    ''' type then makes CmbNameCustomers_Leave reject customers not in the list.
    ''' </summary>
    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            If CmbPrice.SelectedIndex = 3 Then
                CmbTypeInvoice.SelectedIndex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-checks warehouse access when the salesman changes. A salesman for whom
    ''' GetSalesmanHisGoods returns nonzero locks the warehouse box to the SalesmanWareN text with
    ''' value 0. No salesman ("0") leaves the box as it was.
    ''' </summary>
    Private Sub CmbNameSalesman_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.Leave
        Try
            If CmbNameSalesman.SelectedValue <> "0" Then
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                Else
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbNameCustomers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' With invoice type index 1, the customer must come from the list, so free text with no
    ''' SelectedValue is rejected and cleared. An empty or unlisted customer resets ProTax to "1". A
    ''' listed one loads its salesman and tax flag through GetDisCustomer.
    ''' </summary>
    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        If CmbNameCustomers.Text.Trim <> "" Then
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                End If

            End If
            If CmbNameCustomers.SelectedValue Is Nothing Then
                ProTax = "1"
            Else
                GetDisCustomer()
            End If

        Else
            ProTax = "1"
        End If
    End Sub
    ''' <summary>
    ''' Reads the chosen customer's ProviderCustomers row for this branch (FrmValueCust=0) and
    ''' copies its salesman and Taxable flag into the form. It does nothing once BtnSave is
    ''' disabled. If no row matches, the salesman and ProTax keep their earlier values.
    ''' </summary>
    Private Sub GetDisCustomer()
        Try
            If BtnSave.Enabled = True Then
                Dim cn As SqlConnection
                cn = New SqlConnection
                cn.ConnectionString = SqlConstring
                Try
                cn.Open()
                Dim cm As SqlCommand
                cm = New SqlCommand
                cm.Connection = cn
                cm.CommandText = "Select DiscountPriceType,DiscountPriceValue,SalemanID,Taxable from ProviderCustomers where BranchID=@BranchID and " & _
                "FrmValueCust=0 and ProviderCustomerID=@ProviderCustomerID"
                cm.Parameters.AddWithValue("@BranchID", BranchID)
                cm.Parameters.AddWithValue("@ProviderCustomerID", CmbNameCustomers.SelectedValue)
                Dim dr As SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    CmbNameSalesman.SelectedValue = CInt(Val(dr("SalemanID").ToString))
                    ' Taxable maps to ProTax "1" or "0", the multiplier applied to each item's
                    ' AmountVan in the item lookups.
                    If CBool(dr("Taxable").ToString) = True Then
                        ProTax = "1"
                    Else
                        ProTax = "0"
                    End If

                End If
                ' A customer with no salesman falls back to SalesmanPosID when that is not "0", so
                ' the document still gets a salesman.
                If CmbNameSalesman.SelectedValue = 0 Then
                    If SalesmanPosID <> "0" Then
                        CmbNameSalesman.SelectedValue = SalesmanPosID
                    End If
                End If
                dr.Close()
                Finally
                cn.Close()
                End Try
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the invoice number moves on to the car list only when a number is present. The
    ''' lookup itself runs in the Leave handler.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceSalesNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtInvoiceSalesNo.Text.Trim = "" Then
                    TxtInvoiceSalesNo.Focus()
                Else
                    CmbCarName.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads the referenced invoice only while the form is editable and a number is typed. Errors
    ''' are swallowed here because LoadDispayInvoicesReturn reports its own.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceSalesNo.Leave
        Try
            If BtnSave.Enabled = True Then
                If TxtInvoiceSalesNo.Text <> "" Then
                    LoadDispayInvoicesReturn()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fetches the referenced invoice (FrmValue 9) from ViewAllInvoice by number, financial period
    ''' and branch. It copies pay type, price list, customer, salesman and car into the header, then
    ''' fills the detail grid from its InvoiceCode. Totals are recomputed whether or not a row was
    ''' found.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Try
            Dim cn As SqlConnection
            cn = New SqlConnection
            cn.ConnectionString = SqlConstring

            Dim cm As SqlCommand
            cm = New SqlCommand
            Dim dr As SqlDataReader
            cm.Connection = cn

            Try
            cn.Open()
            cm.CommandText = "Select * from ViewAllInvoice where InvoiceID=@InvoiceID And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=9"
            cm.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text)
            cm.Parameters.AddWithValue("@FinancialID", FinancialID)
            cm.Parameters.AddWithValue("@BranchID", BranchID)
            dr = cm.ExecuteReader
            If dr.Read Then
                ' PayType and PriceID are used directly as list indexes, so the stored values must
                ' match the order of the combo items.
                CmbTypeInvoice.SelectedIndex = CInt(dr("PayType").ToString)
                CmbPrice.SelectedIndex = CInt(dr("PriceID").ToString)
                CmbNameCustomers.SelectedValue = CInt(Val(dr("PrCuID").ToString))
                ' A nonzero PrCuID is a listed customer, whose name and tax flag come from
                ' ProviderCustomers. A PrCuID of 0 takes the CustomerName stored on the invoice
                ' and ProTax "1".
                If dr("PrCuID").ToString <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", dr("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", dr("PrCuID").ToString)
                    End If
                    ' ProTax becomes the number GetCount7 returns for this customer, filtered on
                    ' Taxable = 'True' in this branch.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                Else
                    ProTax = "1"
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = dr("CustomerName").ToString
                End If
                CmbNameSalesman.SelectedValue = CInt(Val(dr("SalesManCode").ToString))
                CmbCarName.SelectedValue = CInt(Val(dr("CarID").ToString))

                FillGridAdjuReturn(dr("InvoiceCode").ToString)
            Else
                ' When no row is found, the message shows the typed number, the grid table is
                ' emptied and the number box is cleared for another entry.
                MessageBox.Show(Clsmain.GetMsg("ReturnInveNotFN") & TxtInvoiceSalesNo.Text, Clsmain.GetMsg("HeaderRepN"))

                TbD.Clear()


                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            ' Runs after both outcomes, so totals, prices and bound data reflect either the loaded
            ' lines or the empty grid.
            SUMTotal()
            PerPrice()
            FillData()
            dr.Close()
            Finally
            cn.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))

        End Try
    End Sub
    ''' <summary>
    ''' Builds the open lines of invoice ID. Each group of item, unit, warehouse and batch gets its
    ''' summed quantity and bonus quantity, minus what other documents already reference through
    ''' ReturnInvoiceID. Those are FrmValue 10 documents in this financial period and FrmValue 20
    ''' documents other than the one in TxtID. Excluding TxtID lets an open document reload without
    ''' subtracting its own lines.
    ''' </summary>
    Private Sub FillGridAdjuReturn(ByVal ID As String)
        Dim Itemname As String = ""
        If currentLanguage = "ar-Sa" Then
            Itemname = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            Itemname = "ItemNameEng"
        End If
        ' Each subquery is correlated: it matches inner rows to the outer group's ItemID, UnitID,
        ' WarehouseID and BatchNo. ISNULL turns "no such documents" into 0.
        Dim MQuantity As String = "isnull((select  sum(Quantity) from       ViewAllInvoice_InvoiceDetails As Av where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID " & _
        " and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID and ReturnInvoiceID=@ReturnInvoiceID and FrmValue=20 and InvoiceCode<>@InvoiceCode),0)"

        Dim M_Q_Bouns As String = "isnull((select sum(QuantityBouns) from  ViewAllInvoice_InvoiceDetails As AV where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID " & _
           " and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID and ReturnInvoiceID=@ReturnInvoiceID and FrmValue=20 and InvoiceCode<>@InvoiceCode),0)"

        Dim RQuantity As String = "isnull((select  sum(Quantity) from       ViewAllInvoice_InvoiceDetails As Av where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID " & _
        " and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID and ReturnInvoiceID=@ReturnInvoiceID and FinancialID=@FinancialID and FrmValue=10),0)"

        Dim RQuantity_Bouns As String = "isnull((select  sum(QuantityBouns) from       ViewAllInvoice_InvoiceDetails As Av where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID " & _
        " and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID and ReturnInvoiceID=@ReturnInvoiceID and FinancialID=@FinancialID and FrmValue=10),0)"

        ' Price is the group's average unit price (total over quantity, rounded to 3 places), and
        ' PerDis is the discount as a percent of total (rounded to 5). NULLIF makes a zero divisor
        ' give 0 instead of an error. For example, lines of 4 for 40 and 6 for 66 give Price
        ' 106/10 = 10.6, and a 10.6 discount gives PerDis 10. The money columns start at 0 and are
        ' filled in the loop below.
        Ad = New SqlDataAdapter("Select 0 as ID, InvoiceCode, ItemID,Case When  BatchNo ='' then " & Itemname & " else " & Itemname & " +' # '+ BatchNo end  as CmbItemNameD, UnitID, WarehouseID,BatchNo," & _
          " Sum(Quantity)-" & RQuantity & "-" & MQuantity & " as Quantity, sum(QuantityBouns)-" & RQuantity_Bouns & "-" & M_Q_Bouns & " as QuantityBouns, min(QuantityFull) as QuantityFull, Round(ISNULL(Sum(TotalDetails)/NULLIF(Sum(Quantity),0),0),3) as Price,0 as TotalDetails,Round(ISNULL((Sum(DiscountDetails)*100)/NULLIF(Sum(TotalDetails),0),0),5) as PerDis,0 as DiscountDetails,0 as TaxDetails, 0 as NetDetails, min(CostPrice) as CostPrice,min(OtherPrice) as OtherPrice,Min(TaxPerItem) as TaxPerItem,Min(StatsTax) as StatsTax" & _
                    " from ViewAllInvoice_InvoiceDetails where InvoiceCode =@ID GROUP BY InvoiceCode, ItemID, UnitID ,WarehouseID,BatchNo," & Itemname & " Order By Min(ID)", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad.SelectCommand.Parameters.AddWithValue("@ReturnInvoiceID", TxtInvoiceSalesNo.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@ID", ID)
        Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)

        ' The SqlCommandBuilder derives insert, update and delete commands for Ad from this
        ' select, for use when the adapter writes TbD back.
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        ' Recomputes the money columns for the remaining quantity. With Quantity 3, Price 10.6,
        ' PerDis 10 and TaxPerItem 15: TotalDetails = 31.8, DiscountDetails = 3.18, TaxDetails =
        ' 28.62 × 0.15 = 4.293 and NetDetails = 32.913, each rounded to 3 places.
        For i As Integer = 0 To TbD.Rows.Count - 1
            If TbD.Rows(i)("Quantity") > 0 Then
                TbD.Rows(i)("TotalDetails") = Math.Round(Val(TbD.Rows(i)("Quantity")) * Val(TbD.Rows(i)("Price")), 3)
                TbD.Rows(i)("DiscountDetails") = Math.Round(Val(TbD.Rows(i)("PerDis")) * (Val(TbD.Rows(i)("TotalDetails")) * 0.01), 3)
                TbD.Rows(i)("TaxDetails") = Math.Round((Val(TbD.Rows(i)("TotalDetails")) - Val(TbD.Rows(i)("DiscountDetails"))) * Val(TbD.Rows(i)("TaxPerItem")) * 0.01, 3)
                TbD.Rows(i)("NetDetails") = Math.Round(Val(TbD.Rows(i)("TotalDetails")) - Val(TbD.Rows(i)("DiscountDetails")) + Val(TbD.Rows(i)("TaxDetails")), 3)
            Else
                TbD.Rows(i).BeginEdit()
                TbD.Rows(i).Delete()
            End If
        Next
        TbD.AcceptChanges()
        DGVINVOICE.DataSource = TbD
        ' When no group has quantity left, the user is told, the invoice number is cleared and
        ' focus returns to it so another number can be entered.
        If TbD.Rows.Count = 0 Then
            MessageBox.Show(Clsmain.GetMsg("ReturnAllItemsRec"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceSalesNo.Text = ""
            TxtInvoiceSalesNo.Focus()
            TbD.Clear()
        End If
        FillData()
    End Sub
End Class
