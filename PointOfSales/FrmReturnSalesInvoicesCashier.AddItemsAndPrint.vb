' Adds and edits lines of a cashier's sales-return invoice kept in the in-memory table TbD shown
' by DGVINVOICE, checks returned quantities against the original sales invoice, and prints a saved
' return through a Crystal Reports file. BtnAddItems drives entry: it fills the shared ObOffer
' array either from the original invoice through GetOffer or from the selected grid row, then adds
' or edits a row and recalculates totals. DeleteROW is shared state: empty means a new entry,
' otherwise it holds the grid row index being edited, and BtnAddItems resets it afterwards. Lines
' of the original sale are read with FrmValue 9 and return lines with FrmValue 10.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.IO.File
Imports Reports
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs CmbItemNo filled. The whole body runs in a Try, so any failure in lookups or grid
    ''' access is shown as a message box and leaves DeleteROW unchanged.
    ''' </summary>
    Sub BtnAddItems()
        Dim i As Integer = 0
        ' this sub for  add items to table in memory or Datagridview
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' With DeleteROW empty, the offer data comes from the original sales invoice line.
            ' Otherwise the row being edited keeps its own offer, product and special values.
            If DeleteROW = "" Then
                GetOffer()
            Else
                ObOffer(0) = DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString
                ObOffer(1) = DGVINVOICE.CurrentRow.Cells("ProductItem").Value.ToString
                ' Special quantity and price are rounded to three decimals like the other amounts
                ' stored in TbD.
                ObOffer(2) = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("QuantityS").Value.ToString), 3)
                ObOffer(3) = DGVINVOICE.CurrentRow.Cells("SNo").Value.ToString
                ObOffer(4) = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("PriceS").Value.ToString), 3)
                ObOffer(5) = DGVINVOICE.CurrentRow.Cells("St").Value.ToString

            End If

            If ValidationsData() = True Then
                Dim Order As DataRow
                Dim Location As Integer
                If DeleteROW = "" Then
                    ' IsValis returns an empty string when no grid row matches the same item,
                    ' unit, warehouse, batch, offer item and product item. Any other result is
                    ' used as the index of the matching row, so a repeated entry edits that row
                    ' instead of adding a duplicate.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(0), ObOffer(1)) = "" Then
                        'add new
                        Order = TbD.NewRow
                        Order.Item("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            Order.Item("CmbItemNameD") = CmbItemName.Text
                        Else
                            ' The batch number is appended to the displayed name, e.g. an item
                            ' named Milk with batch B7 shows "Milk # B7".
                            Order.Item("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        Order.Item("UnitID") = CmbUnitName.SelectedValue
                        Order.Item("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        Order.Item("QuantityBouns") = 0
                        Order.Item("Quantity") = Val(TxtQty.Text)
                        Order.Item("Price") = Math.Round(Val(TxtPrice.Text), 3)
                        ' The line total is quantity times price at three decimals, e.g. 4 × 2.5 =
                        ' 10. Discount, net and tax are taken already computed from their text
                        ' boxes.
                        Order.Item("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        Order.Item("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                        Order.Item("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                        Order.Item("QuantityFull") = Val(TxtQtyFill.Text)
                        ' When an original sales invoice is given, cost and other price are taken
                        ' per full unit from that invoice's FrmValue 9 line and scaled by
                        ' TxtQtyFill, e.g. 2.5 per full unit with QtyFill 12 gives 30. Otherwise
                        ' they come from PricsItems for the item and unit.
                        If Val(TxtInvoiceSalesNo.Text) <> 0 Then
                            Order.Item("CostPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", Order.Item("ItemID").ToString, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                            Order.Item("OtherPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", Order.Item("ItemID").ToString, "InvoiceID", TxtInvoiceSalesNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                        Else
                            Order.Item("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            Order.Item("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)

                        End If
                        Order.Item("OfferItem") = ObOffer(0)
                        Order.Item("ProductItem") = ObOffer(1)
                        Order.Item("SerialNo") = SerialNoR
                        Order.Item("NotesItem") = NotesItemR
                        Order.Item("EmployeeID") = EmpID

                        Order.Item("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        Order.Item("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                        Order.Item("BatchNo") = CmbBatchNo.SelectedValue
                        Order.Item("ItemSpID") = "" 'this line for items except free item 
                        Order.Item("SNo") = ObOffer(3)
                        Order.Item("QuantityS") = ObOffer(2)
                        Order.Item("PriceS") = ObOffer(4)
                        Order.Item("St") = ObOffer(5)
                        ' StatsTax comes from PricsItems with code 10 and is rounded to a whole
                        ' number. DGVINVOICE_RowsAdded uses zero versus non-zero to pick each
                        ' row's label prefix.
                        Order.Item("StatsTax") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, "", "", 10)), 0)
                        TbD.Rows.Add(Order)
                        DGVINVOICE.DataSource = TbD
                        GetOffer(Order.Item("QuantityS"), Order.Item("St"), ObOffer(0), ObOffer(1))
                        ClearText()
                        ' MoveRow selects the last grid row, which is the one just appended.
                        MoveRow(1)
                    Else
                        'update data in datatable
                        Location = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(0), ObOffer(1))
                        EditInvoice(Location)
                        ' The follow-up GetOffer call reads QuantityS and St from the edited grid
                        ' row, not from TbD.
                        GetOffer(DGVINVOICE.Rows(Location).Cells("QuantityS").Value, DGVINVOICE.Rows(Location).Cells("St").Value, ObOffer(0), ObOffer(1))
                        ClearText()
                    End If

                Else
                    ' DeleteROW is passed to EditInvoice and used directly as the grid row index.
                    EditInvoice(DeleteROW)
                    GetOffer(DGVINVOICE.Rows(DeleteROW).Cells("QuantityS").Value, DGVINVOICE.Rows(DeleteROW).Cells("St").Value, ObOffer(0), ObOffer(1))
                    ClearText()
                End If
                SUMTotal() 'this sun for calculate all total (total ,tax,discount,net)
                FillData() 'data for cash of customer
                ' Resetting DeleteROW returns the form to add mode for the next entry. This
                ' happens only after a successful pass, since an exception skips it.
                DeleteROW = ""
                DeletePermission()
                CmbItemNo.Focus()
                ' The batch label and combo are hidden after every completed entry.
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads offer data for the current item from the original sales invoice into the shared
    ''' ObOffer array and returns that array. Only the first matching row is used. With no original
    ''' invoice number, or no match, indices 0 to 4 become 0 and index 5 an empty string. An
    ''' exception is swallowed and the function returns Nothing, and whatever ObOffer held at the
    ''' failure stays in place.
    ''' </summary>
    Function GetOffer()
        Dim connection As SqlConnection
        Try
            If Val(TxtInvoiceSalesNo.Text) <> 0 Then
                connection = New SqlConnection()
                connection.ConnectionString = SqlConstring
                If connection.State = ConnectionState.Closed Then connection.Open()
                Dim command As New SqlCommand
                command.Connection = connection
                Dim i As Short = 0
                ' The query targets the original sale (FrmValue 9) and matches on item, unit,
                ' warehouse, batch and branch, so the same item in another batch or warehouse has
                ' its own offer data.
                command.CommandText = "Select OfferItem,ProductItem,SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState from ViewAllInvoice_InvoiceDetails " & _
                    "where ItemID = @ItemID and UnitID=@UnitID and  WareHouseID = @WareHouseID and BatchNo=@BatchNo and BranchID= @BranchID and FrmValue=9 and InvoiceID=@InvoiceID"
                ' Appending "" turns a Nothing value into an empty string, so AddWithValue always
                ' gets a string.
                command.Parameters.AddWithValue("@ItemID", CmbItemNo.Text & "")
                command.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue & "")
                command.Parameters.AddWithValue("@WareHouseID", CmbWarehoseName.SelectedValue & "")
                command.Parameters.AddWithValue("@BatchNo", CmbBatchNo.SelectedValue & "")
                command.Parameters.AddWithValue("@BranchID", BranchID & "")
                command.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text & "")
                Dim reader As SqlDataReader = command.ExecuteReader
                If reader.Read Then


                    ' ObOffer layout: 0 offer item, 1 product item, 2 special quantity, 3 special
                    ' number, 4 special price, 5 special state. BtnAddItems copies these into
                    ' OfferItem, ProductItem, QuantityS, SNo, PriceS and St.
                    ObOffer(0) = reader.Item("OfferItem").ToString
                    ObOffer(1) = reader.Item("ProductItem").ToString
                    ObOffer(2) = Math.Round(Val(reader.Item("SpeciaQty").ToString), 3)
                    ObOffer(3) = reader.Item("SpecialNo").ToString
                    ObOffer(4) = Math.Round(Val(reader.Item("SpeciaPrice").ToString), 3)
                    ObOffer(5) = reader.Item("SpeciaState").ToString
                Else
                    ObOffer(0) = 0
                    ObOffer(1) = 0
                    ObOffer(2) = 0
                    ObOffer(3) = 0
                    ObOffer(4) = 0
                    ObOffer(5) = ""
                End If
                command.Dispose()
                reader.Close()
                connection.Close()
            Else
                ObOffer(0) = 0
                ObOffer(1) = 0
                ObOffer(2) = 0
                ObOffer(3) = 0
                ObOffer(4) = 0
                ObOffer(5) = ""
            End If

            Return ObOffer
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Puts the current cell in the first column of the last grid row so that row is selected and
    ''' in view. An empty grid is left as is, and errors are ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Dim num As Integer


        Try
            If DGVINVOICE.Rows.Count > 0 Then
                num = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, num)
            End If


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Relabels every data row in column S on each add, counting from 1 and skipping the new-row
    ''' placeholder. Rows with StatsTax 0 get "!" and others "/", so StatsTax values 0 then 15 yield
    ''' "!1" and "/2".
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded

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
    ''' Calls GetTypeAddjR(1) and opens FrmReportOfReturnSalesInvoices under the same MDI parent. It
    ''' then hides this form rather than closing it, so the form's state stays in memory.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim H As New FrmReportOfReturnSalesInvoices
        H.GetTypeAddjR(1)
        H.MdiParent = Me.MdiParent
        H.Show()
        Me.Hide()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTLASTINVOICE()
    End Sub

    ''' <summary>
    ''' Prints the invoice in TxtID. When TxtID is empty, it prints the highest InvoiceCode saved
    ''' with FrmValue 10 by the logged-in user in the current branch and financial year. TxtID is
    ''' cleared after printing in both cases, and errors are ignored.
    ''' </summary>
    Sub BTNPRINTLASTINVOICE()

        Try

            If TxtID.Text = "" Then
                TxtID.Text = Clsmain.MaxAccount("Select  max(InvoiceCode) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and UserID=" & UserLoginID & " and FrmValue=10")
            End If
            If Not TxtID.Text = "" Then
                BTNPRINTED()
                TxtID.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills a DSReport dataset with the return lines and company data, and binds it to the
    ''' language-specific report file. It then sends one copy straight to the cashier printer named
    ''' in the registry. Errors show as a message box.
    ''' </summary>
    Function BTNPRINTED()
        Dim da As SqlClient.SqlDataAdapter
        Dim CompanyAdapter As SqlClient.SqlDataAdapter

        Dim strSql As String
        Dim connn As SqlClient.SqlConnection
        Dim DS As DSReport
        Dim Footer As String
        Dim CashierFooter As String
        Dim CR As String
        Try
            DS = New DSReport
            strSql = ""
            connn = New SqlClient.SqlConnection
            connn.ConnectionString = SqlConstring
            ' Only lines whose ProductItem is '0' are printed, so rows carrying a product item
            ' value are left off the receipt.
            strSql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID and FrmValue=10 and ProductItem='0'"
            da = New SqlClient.SqlDataAdapter(strSql, connn)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text & "")
            da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID & "")
            da.Fill(DS, "ViewAllInvoice_InvoiceDetails")
            ' Branch values override company ones. Phone and fax join the company and branch
            ' numbers with " - ". The branch image is used when not null, and the branch VAT
            ' number is used unless it equals an empty string.
            strSql = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
            CompanyAdapter = New SqlClient.SqlDataAdapter(strSql, connn)
            CompanyAdapter.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID & "")
            CompanyAdapter.Fill(DS, "ViewCompanyData")
            CR = ""
            Footer = ""
            ' Only "ar-Sa" and "en-Us" select a report file. For any other language CR stays
            ' empty, and Report.Load fails into the catch.
            If currentLanguage = "ar-Sa" Then

                CR = Application.StartupPath & "\SalesInvoicesReturnCash.rpt"

            ElseIf currentLanguage = "en-Us" Then
                CR = Application.StartupPath & "\SalesInvoicesReturnCashEng.rpt"

            End If
            Footer = NameComPrint
            CashierFooter = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter")
            Report.Load(CR)
            Report.SetDataSource(DS)
            paramFields = Report.DataDefinition.ParameterFields
            ' Per is set to 0, Per1 carries the company print name and Per2 is blank.
            SetParameter(paramFields, "Per", 0)
            SetParameter(paramFields, "Per1", Footer)
            SetParameter(paramFields, "Per2", "")
            Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
            ' Prints one copy, collated, with page range 0 to 0, which Crystal Reports treats as
            ' all pages.
            Report.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Returns True when the typed quantity exceeds what can still be returned. In that case it
    ''' warns, puts the allowed amount in TxtQty and calls ClearText. The check runs only when
    ''' permission 285 is missing or an original invoice number is entered. Otherwise, or on an
    ''' exception, it returns False.
    ''' </summary>
    Function CheckQty() As Boolean

        Try
            Dim bol As Boolean
            bol = False
            Dim SumQ As String = ""
            Dim qty As String = ""


            Dim AtualQty As String = "0"
            If ClsPer.HasPermission(PermissionString, 285) = False Or TxtInvoiceSalesNo.Text.Trim <> "" Then
                ' If GetSalesmanHisGoods gives 0, the sold quantity is looked up in the chosen
                ' warehouse. Otherwise warehouse 0 is passed for that lookup, while the
                ' already-returned lookup still uses the chosen warehouse.
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    ' Remaining quantity is the amount sold on the original invoice (FrmValue 9),
                    ' minus the amount already returned (FrmValue 10), minus what SumQty counts in
                    ' the current grid. All three are keyed on the offer's product item and state.
                    SumQ = (Clsmain.GetQuantityReturnOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue, ObOffer(1), ObOffer(5)) - Clsmain.GetQuantityReturnOfferR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 10, CmbBatchNo.SelectedValue, TxtID.Text, ObOffer(1), ObOffer(5)) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(1))))
                Else
                    SumQ = (Clsmain.GetQuantityReturnOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, 0, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue, ObOffer(1), ObOffer(5)) - Clsmain.GetQuantityReturnOfferR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 10, CmbBatchNo.SelectedValue, TxtID.Text, ObOffer(1), ObOffer(5)) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(1))))
                End If
                ' With TxtQtyFill at 0 the allowed quantity stays "0", so any positive quantity is
                ' refused.
                If Val(TxtQtyFill.Text) = "0" Then

                Else
                    ' Dividing by TxtQtyFill converts to the selected unit at two decimals. For
                    ' example, 24 remaining with QtyFill 12 allows 2, so typing 3 triggers the
                    ' warning.
                    AtualQty = Math.Round(Val(Val(SumQ) / Val(TxtQtyFill.Text)), 2)

                End If

                If Val(TxtQty.Text) > Val(AtualQty) Then
                    MessageBox.Show(Clsmain.GetMsg("QrtChekSales") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & AtualQty, Clsmain.GetMsg("HeaderRepN"))
                    TxtQty.Text = AtualQty
                    bol = True
                    ClearText()
                End If
            End If
            Return bol
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Lets through Enter (13), the null character (0), Backspace (8) and digits in both invoice
    ''' number boxes. Every other key is discarded.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtInvoiceSalesNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub



End Class
