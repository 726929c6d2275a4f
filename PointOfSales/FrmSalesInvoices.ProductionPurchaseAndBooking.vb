' Fills the invoice detail grid from three kinds of source document: a production transfer, a
' purchase invoice and a booking header with its lines. The loaders share one adapter (Ad),
' command builder (cmd) and table (TbD), which is bound to DGVINVOICE. Each loader picks a
' UnitsItems price column from PriceSalesman, and for purchases also from CmbPrice, and an
' item-name column from currentLanguage, then recomputes line totals, tax and net to 3 decimals.
' For a booking, LoadDispaBooking reads the header first, then the payment details, then the
' remaining lines, then runs SUMTotal and FillData. The remaining helpers set which buttons are
' enabled from the archive flag, permission codes, the posting state and date limits, and show the
' result in a security label.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Math

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the lines of production transfer ProdNo from View_TransferProduction. ID is returned
    ''' as 0 and discounts are zeroed. Price is taken from the view, and OtherPrice from the
    ''' salesman's price column. Unlike FillPurchase, it does not call SUMTotal or FillData itself.
    ''' </summary>
    Private Sub FillProduction()


        Dim NameItme As String = ""
        Dim NewPrice As String = ""
        ' PriceSalesman values 0 to 4 each select one UnitsItems price column name, which is later
        ' spliced into the SQL text.
        If PriceSalesman = 0 Then
            NewPrice = "UnitSalesPrice"
        ElseIf PriceSalesman = 1 Then
            NewPrice = "UnitPriceCost"
        ElseIf PriceSalesman = 2 Then
            NewPrice = "UnitPriceAverage"
        ElseIf PriceSalesman = 3 Then
            NewPrice = "UnitMinSalesPrice"
        ElseIf PriceSalesman = 4 Then
            NewPrice = "UnitWholePrice"
        End If

        ' Chooses the Arabic or English item-name column for the display name built in the query.
        If currentLanguage = "ar-Sa" Then

            NameItme = "ItemName"

        ElseIf currentLanguage = "en-Us" Then

            NameItme = "ItemNameEng"
        End If

        ' Column names are concatenated into the SQL because identifiers cannot be passed as
        ' parameters, while the document number and branch go in as parameters. Batch items
        ' display as "name # batch", and OtherPrice is the chosen branch price rounded to 3
        ' decimals.
        Ad = New SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & NameItme & " else " & NameItme & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails,UnitPriceAverage as CostPrice,Round((Select " & NewPrice & " from UnitsItems where ItemID=View_TransferProduction.ItemID and UnitID=View_TransferProduction.UnitID and BranchID=@BranchID),3) as OtherPrice,0 as OfferItem,0 as ProductItem,SerialNo,NotesItem,AmountVan as TaxPerItem,EmployeeID,ItemSpID,0 as SNo,SpeciaQty as QuantityS,0.000 as PriceS,0 as St,'' as SGroNo,StatsTax from View_TransferProduction where InvoiceCode=@ProdNo", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@ProdNo", ProdNo & "")
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID & "")
        ' The builder derives insert, update and delete commands from Ad's select and keeps them
        ' in the shared cmd.
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first keeps lines from a previously loaded document from mixing with this one.
        TbD.Clear()
        Ad.Fill(TbD)


        For c = 0 To TbD.Rows.Count - 1
            ' Example: Quantity 4 and Price 2.5 give Total 10. With TaxPerItem 15, Tax is 10 × 15
            ' × 0.01 = 1.5, and Net is 11.5.
            TbD.Rows(c)("TotalDetails") = Math.Round(Val(TbD.Rows(c)("Quantity")) * Val(TbD.Rows(c)("Price")), 3)
            ' TaxPerItem is a percentage, hence the 0.01 factor.
            TbD.Rows(c)("TaxDetails") = Math.Round(Val(TbD.Rows(c)("TotalDetails")) * Val(TbD.Rows(c)("TaxPerItem") * 0.01), 3)
            TbD.Rows(c)("NetDetails") = Math.Round(Val(TbD.Rows(c)("TotalDetails")) + Val(TbD.Rows(c)("TaxDetails")), 3)
        Next
        DGVINVOICE.DataSource = TbD

    End Sub
    ''' <summary>
    ''' Loads the lines of purchase invoice PurchNo. Price is not the purchase price but the
    ''' UnitsItems column chosen in CmbPrice. CostPrice is the average price, and OtherPrice is the
    ''' salesman's column. Source IDs, offer flags and product flags are kept, and line order
    ''' follows ID.
    ''' </summary>
    Private Sub FillPurchase()
        Dim NameItme As String = ""
        Dim NewPrice As String = ""
        Dim LastPrice As String = ""
        If PriceSalesman = 0 Then
            NewPrice = "UnitSalesPrice"
        ElseIf PriceSalesman = 1 Then
            NewPrice = "UnitPriceCost"
        ElseIf PriceSalesman = 2 Then
            NewPrice = "UnitPriceAverage"
        ElseIf PriceSalesman = 3 Then
            NewPrice = "UnitMinSalesPrice"
        ElseIf PriceSalesman = 4 Then
            NewPrice = "UnitWholePrice"
        End If
        ' CmbPrice index 0 to 4 maps to the same column list as PriceSalesman, but its result
        ' becomes the line's selling Price.
        If CmbPrice.SelectedIndex = 0 Then
            LastPrice = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            LastPrice = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            LastPrice = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            LastPrice = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            LastPrice = "UnitWholePrice"
        End If
        NameItme = ""
        If currentLanguage = "ar-Sa" Then

            NameItme = "ItemName"

        ElseIf currentLanguage = "en-Us" Then

            NameItme = "ItemNameEng"
        End If
        ' Each subquery is correlated to the current view row by ItemID and UnitID and limited to
        ' the branch, so it yields one value per line.
        Dim NewPricel As String = "(Select " & LastPrice & " from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"

        Dim NewPriceAver As String = "(Select UnitPriceAverage from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"

        Dim NewPriceLast As String = "(Select  " & NewPrice & " from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"

        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & NameItme & " else " & NameItme & "+' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull,Round(" & NewPricel & ",3) as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails,Round(" & NewPriceAver & ",3) as CostPrice,Round(" & NewPriceLast & ",3) as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,AmountVan as TaxPerItem,EmployeeID, ItemSpID,0 as SNo,SpeciaQty as QuantityS,0.000 as PriceS,0 as St,'' as SGroNo,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode=@PurchNo Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID & "")
        Ad.SelectCommand.Parameters.AddWithValue("@PurchNo", PurchNo & "")
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)


        For c = 0 To TbD.Rows.Count - 1
            TbD.Rows(c)("TotalDetails") = Math.Round(Val(TbD.Rows(c)("Quantity")) * Val(TbD.Rows(c)("Price")), 3)
            TbD.Rows(c)("TaxDetails") = Math.Round(Val(TbD.Rows(c)("TotalDetails")) * Val(TbD.Rows(c)("TaxPerItem") * 0.01), 3)
            TbD.Rows(c)("NetDetails") = Math.Round(Val(TbD.Rows(c)("TotalDetails")) + Val(TbD.Rows(c)("TaxDetails")), 3)
        Next
        DGVINVOICE.DataSource = TbD

        ' Totals and dependent fields are refreshed only after the recomputed lines are bound.
        Call SUMTotal()
        Call FillData()

    End Sub
    ''' <summary>
    ''' Reads the customer mobile and address of booking BookNo, for this branch and financial year,
    ''' into NewMobieCu and NewAddreCu. Both are blanked when no row matches. Errors are shown in a
    ''' message box.
    ''' </summary>
    Sub ShowInvoicePaymentBooking()
        Dim DT As SqlDataReader
        Dim Cmd As SqlCommand
        Dim cn As SqlConnection
        Try
            cn = New SqlConnection
            cn.ConnectionString = SqlConstring
            Cmd = New SqlCommand
            Cmd.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()
            Cmd.CommandText = "Select * from AllInvoicesDetailsPayment where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceCode=@BookNo"
            Cmd.Parameters.AddWithValue("@BranchID", BranchID & "")
            Cmd.Parameters.AddWithValue("@FinancialID", FinancialID & "")
            Cmd.Parameters.AddWithValue("@BookNo", BookNo & "")
            DT = Cmd.ExecuteReader
            If DT.Read Then

                NewMobieCu = DT("MobileCustomer").ToString
                NewAddreCu = DT("AddressCustomer").ToString
            Else
                NewMobieCu = ""
                NewAddreCu = ""
            End If
            Cmd.Dispose()
            DT.Close()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Private Sub LoadDispaBooking()
        Dim DT As SqlDataReader
        Dim Cmd As SqlCommand
        Dim cn As SqlConnection
        Try
            cn = New SqlConnection
            cn.ConnectionString = SqlConstring
            Cmd = New SqlCommand
            Cmd.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()
            Cmd.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=30 and InvoiceCode=@BookNo"
            Cmd.Parameters.AddWithValue("@BranchID", BranchID & "")
            Cmd.Parameters.AddWithValue("@FinancialID", FinancialID & "")
            Cmd.Parameters.AddWithValue("@BookNo", BookNo & "")
            DT = Cmd.ExecuteReader
            If DT.Read Then

                TxtBookID.Text = DT("InvoiceID").ToString
                TxtNote.Text = "رقم أمر العمل / " & DT("InvoiceID").ToString
                ' The string is converted implicitly to the integer SelectedIndex.
                CmbPrice.SelectedIndex = DT("PriceID").ToString
                CmbTypeInvoice.SelectedIndex = DT("PayType").ToString
                CmbPayments.SelectedIndex = 0
                ' A non-zero PrCuID means a registered customer, whose name is looked up in the
                ' current language. Zero means a walk-in customer, whose typed name is stored on
                ' the invoice and shown with SelectedValue 0.
                If DT("PrCuID").ToString <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", DT("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", DT("PrCuID").ToString)
                    End If

                Else
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = DT("CustomerName").ToString
                End If
                FillCustomerBranch(DT("PrCuID").ToString)
                CmbFund.SelectedValue = CInt(Val(DT("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(DT("SalesManCode").ToString))
                CmbCarName.SelectedValue = CInt(Val(DT("CarID").ToString))
                ' Header amounts are shown rounded to 2 decimals, and the discount starts at 0 for
                ' the new invoice.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(DT("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = 0
                TxtTaxTotal.Text = Math.Round(Val(DT("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(DT("NetInv").ToString), 2))
                ' When the booking carried a discount, payment is forced to option 3 and both
                ' payment and invoice-type choices are locked.
                If Val(DT("DiscountInv").ToString) > 0 Then
                    CmbPayments.SelectedIndex = 3
                    CmbPayments.Enabled = False
                    CmbTypeInvoice.Enabled = False
                End If
                TaxNoCu = DT("PCTaxNo").ToString
            Else
                Call CLEARDATA()
            End If
            Cmd.Dispose()
            DT.Close()
            cn.Close()
            ' These run after the reader and connection are closed. FillBooking depends on
            ' TxtBookID set above, and SUMTotal and FillData need the lines it loads.
            Call ShowInvoicePaymentBooking()
            Call FillBooking()
            Call SUMTotal()
            Call FillData()
        Catch ex As Exception
            If DT IsNot Nothing Then DT.Close()
            If cn IsNot Nothing Then cn.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Loads booking lines with the quantity still outstanding. Rows with nothing left are removed,
    ''' and cost and tax are recomputed for the rest.
    ''' </summary>
    Private Sub FillBooking()
        Dim NewPricel As String
        Dim NameItme As String = ""
        Dim NewPrice As String = ""
        If PriceSalesman = 0 Then
            NewPrice = "UnitSalesPrice"
        ElseIf PriceSalesman = 1 Then
            NewPrice = "UnitPriceCost"
        ElseIf PriceSalesman = 2 Then
            NewPrice = "UnitPriceAverage"
        ElseIf PriceSalesman = 3 Then
            NewPrice = "UnitMinSalesPrice"
        ElseIf PriceSalesman = 4 Then
            NewPrice = "UnitWholePrice"
        End If
        If currentLanguage = "ar-Sa" Then

            NameItme = "ItemName"

        ElseIf currentLanguage = "en-Us" Then

            NameItme = "ItemNameEng"
        End If
        ' Sums quantities already issued on FrmValue 9 documents linked to this booking through
        ' BookingID. Matching is on item, unit, warehouse, batch and ProductItem, and isnull turns
        ' "no rows" into 0.
        Dim OutQty As String = "isnull((select  sum(Quantity) from       ViewAllInvoice_InvoiceDetails as Va where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID  and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID  and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem and BranchID=@BranchID and  FrmValue=9  and BookingID=@BookID),0)"
        ' Same match over FrmValue 31 documents whose ReturnInvoiceID is this booking.
        Dim BackPres As String = "isnull((select  sum(Quantity) from       ViewAllInvoice_InvoiceDetails as Va where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID  and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID  and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and ProductItem=ViewAllInvoice_InvoiceDetails.ProductItem and BranchID=@BranchID and  FrmValue=31 and ReturnInvoiceID=@BookID),0)"

        NewPricel = "(Select  " & NewPrice & " from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"
        Dim NewPriceAver As String = "(Select UnitPriceAverage from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"

        ' In the Quantity expression, OtherPrice is the view's own column, because a SELECT alias
        ' cannot be referenced in the same SELECT list. Example: booked 10, OtherPrice 0, returned
        ' 2, issued 5 leaves Quantity 3.
        Ad = New SqlDataAdapter("Select  ID, InvoiceCode, ItemID,Case When  BatchNo ='' then " & NameItme & " else " & NameItme & " +' # '+ BatchNo end  as CmbItemNameD, UnitID, WarehouseID,BatchNo, Round(Quantity-OtherPrice-" & BackPres & "-" & OutQty & ",3)  as Quantity, 0 as QuantityBouns, QuantityFull , " & " Price, 0 as TotalDetails, 0 as DiscountDetails,TaxDetails as TaxDetails, 0 as NetDetails,Round(" & NewPriceAver & ",3) as CostPrice,Round(" & NewPricel & ",3) as OtherPrice,TaxPerItem,0 as OfferItem,SerialNo,NotesItem, ProductItem,EmployeeID,ItemSpID,0 as SNo,SpeciaQty as QuantityS,0.000 as PriceS,0 as St,'' as SGroNo,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@BookNo Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID & "")
        ' @BookID is the booking's InvoiceID from TxtBookID, while @BookNo matches its
        ' InvoiceCode.
        Ad.SelectCommand.Parameters.AddWithValue("@BookID", TxtBookID.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@BookNo", BookNo & "")
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)

        For c = 0 To TbD.Rows.Count - 1
            ' Lines with a positive remaining quantity are kept, and their OtherPrice is replaced
            ' by CostPrice.
            If TbD.Rows(c)("Quantity") > 0 Then
                TbD.Rows(c)("OtherPrice") = Math.Round(Val(TbD.Rows(c)("CostPrice")), 3)
                TbD.Rows(c)("TotalDetails") = Math.Round(Val(TbD.Rows(c)("Quantity")) * Val(TbD.Rows(c)("Price")), 3)
                TbD.Rows(c)("TaxDetails") = Math.Round(Val(TbD.Rows(c)("TotalDetails")) * Val(TbD.Rows(c)("TaxPerItem")) * Val(0.01), 3)
                TbD.Rows(c)("NetDetails") = Math.Round(Val(TbD.Rows(c)("TotalDetails")) + Val(TbD.Rows(c)("TaxDetails")), 3)
            Else
                TbD.Rows(c).BeginEdit()
                ' Filled rows are Unchanged, so Delete only marks them, and later row indexes do
                ' not shift during the loop.
                TbD.Rows(c).Delete()
            End If

        Next
        ' AcceptChanges physically removes the marked rows, so the grid does not show them and the
        ' builder's commands will not treat them as pending deletes.
        TbD.AcceptChanges()
        DGVINVOICE.DataSource = TbD
    End Sub
    ''' <summary>
    ''' Shows the invoice selected in LisNo: loads it, updates the record count, then applies the
    ''' archive lock last so it overrides earlier button states. Any exception is silently ignored.
    ''' </summary>
    Public Sub GetInvoiceShow()

        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When FYear is True, every button that creates, changes, undoes or repeats an invoice is
    ''' disabled. Buttons that are already disabled are left as they are.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            BtnRepetInvoice.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each control is enabled from its own permission code.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 171)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 172)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 173)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 174)

        BtnCashier.Enabled = ClsPer.HasPermission(PermissionString, 590)

        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 66)
        BtnRepetInvoice.Enabled = ClsPer.HasPermission(PermissionString, 171)

        FrmArchive.Enabled = ClsPer.HasPermission(PermissionString, 762)
        BtnBrows.Enabled = ClsPer.HasPermission(PermissionString, 18)

        ToolStripMenuItem2.Enabled = ClsPer.HasPermission(PermissionString, 36)
        ToolStripMenuItem1.Enabled = ClsPer.HasPermission(PermissionString, 41)
        TSDeliveryReport.Enabled = ClsPer.HasPermission(PermissionString, 359)
        ExpInvoice.Enabled = ClsPer.HasPermission(PermissionString, 303)
        ToolStripMenuItem3.Enabled = ClsPer.HasPermission(PermissionString, 76)
        ' This overrides the value set from code 171 above, so code 283 alone decides
        ' BtnRepetInvoice.
        BtnRepetInvoice.Enabled = ClsPer.HasPermission(PermissionString, 283)
        ' Invoice type index 0 disables this menu item whatever the permission.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ToolStripMenuItem3.Enabled = False
        End If
        If ClsPer.HasPermission(PermissionString, 337) = False Then
            LblProfit.Text = "****"
        End If
        If ClsPer.HasPermission(PermissionString, 608) Then

            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        ' Without permission 783, an invoice that has already been printed (copy count above 0)
        ' cannot be printed again.
        If ClsPer.HasPermission(PermissionString, 783) = False Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Disables edit and delete when the invoice falls outside its allowed period, is posted (for
    ''' users lacking permission 342), or reaches the sales edit date. It then sets the security
    ''' label to match.
    ''' </summary>
    Public Sub PostDone()
        Dim D As String = Format(Now, "yyyy/MM/dd")
        Dim DayNo As String = Format(DateAdd(DateInterval.Day, Val(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        ' Both values use year/month/day text, so comparing them as strings orders them by date.
        ' "yyy" still prints a four-digit year. Once today passes the invoice date plus PostDayNo
        ' days, editing is locked.
        If D > DayNo Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            ' A non-zero result for document type 9 counts as posted.
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 9) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If

        If Clsmain.GetEnter2("FinancialYear", "DateEditSales") <= DTInvoice.Text Then

            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Delete still allowed shows the low level in pink. Only edit allowed shows the middle
        ' level in khaki. Neither allowed shows the high level in green-yellow.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub

    ''' <summary>
    ''' Stores the adjustment value and document number in adjuR and DocNoR for later use. No value
    ''' is returned.
    ''' </summary>
    Function GetTypeAddj(Addj As String, DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
End Class
