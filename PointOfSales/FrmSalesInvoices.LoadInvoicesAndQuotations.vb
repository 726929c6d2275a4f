' Loads a saved sales invoice (FrmValue 9), a quotation (FrmValue 8) or a preparation order
' (FrmValue 38) from AllInvoices into this form, each limited to the current BranchID and
' FinancialID. LoadDispayInvoices looks up the code in TxtID, fills the header controls, and calls
' PostGaid to show the posting state in the title. It then closes its connection and runs the
' detail, totals and permission loaders in a fixed order. The quotation and preparation loaders
' copy only header values and totals, then pass their code to FillQuotation. FillGridAdju binds
' the invoice lines to DGVINVOICE through the shared adapter Ad and table TbD.
Imports System.Data.SqlClient
Imports Accounting.clsMain
Imports Classes.ClsMainData
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

#Region "Sub"

    ''' <summary>
    ''' Reloads a stored sales invoice by the code typed in TxtID, replacing the header controls
    ''' with the saved values before rebuilding the lines and totals.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        ' Any exception ends the load with a message, and the steps after the failing one do not run,
        ' including the control locking and permissions.
        Try
            Dim CountRow As Int16, BarCod As String = ""
            ' The Using block disposes the connection even when a read fails and control jumps to
            ' the Catch.
            Using CnnTest As New SqlClient.SqlConnection
            CnnTest.ConnectionString = SqlConstring
            ''check connect database
            If CnnTest.State = ConnectionState.Closed Then CnnTest.Open()
            Dim SqlCommand As New SqlClient.SqlCommand
            Dim SQlRead As SqlClient.SqlDataReader
            SqlCommand.Connection = CnnTest
            CountRow = 0
            ' ExAm sums Amount+TaxAmountExp over the expense rows of this invoice and branch with
            ' TypeFrm=9. With no such rows it is NULL, which becomes an empty string and then Val
            ' gives 0 when TxtExAmount is filled.
            SqlCommand.CommandText = "Select *,(Select Sum(Amount+TaxAmountExp) as D from ExpensesPurchase_Sales where InvoiceID=AllInvoices.InvoiceCode and BranchID=AllInvoices.BranchID and TypeFrm=9) as ExAm from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and InvoiceCode=@InvoiceCode"
            ' Only the invoice code goes in as a parameter; branch and financial period are joined
            ' into the text as numbers.
            SqlCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            SQlRead = SqlCommand.ExecuteReader
            ' Only the first matching row is used. If none matches, the controls keep their
            ' earlier values, yet the follow-on loaders after the Using block still run.
            If SQlRead.Read Then
                TxtID.Text = SQlRead.Item("InvoiceCode").ToString
                TxtInvoiceNo.Text = SQlRead.Item("InvoiceID").ToString
                DTInvoice.Text = SQlRead.Item("DateGr").ToString
                TxtNote.Text = SQlRead.Item("Note").ToString
                TxtTime.Text = SQlRead.Item("TimeIN").ToString
                ' The column text is turned into an index by implicit conversion, so a non-numeric
                ' value throws and ends the whole load in the Catch.
                CmbPrice.SelectedIndex = SQlRead.Item("PriceID").ToString
                CmbTypeInvoice.SelectedIndex = SQlRead.Item("PayType").ToString
                ' A nonzero PrCuID means a registered customer whose name is looked up. Zero means
                ' a walk-in customer whose typed name was stored in CustomerName.
                If Val(SQlRead.Item("PrCuID").ToString) <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        ' The name column follows the UI language; for any language other than
                        ' these two the combo text is left unchanged.
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", SQlRead.Item("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", SQlRead.Item("PrCuID").ToString)
                    End If
                    ' Uses CmbNameCustomers.SelectedValue, which depends on the name set just
                    ' above matching an item. The customer's AccID is found first, and CStr(Val())
                    ' turns a missing one into "0". Its Balance is then read for this branch and
                    ' period.
                    LblCustomerBalance.Text = Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", CStr(Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CStr(CmbNameCustomers.SelectedValue)))), "BranchID", BranchID, "FinancialID", FinancialID))
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CStr(CmbNameCustomers.SelectedValue)))
                Else
                    ' Walk-in customers get ProTax 1 and a zero balance without any lookup.
                    ProTax = 1
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = SQlRead.Item("CustomerName").ToString
                    LblCustomerBalance.Text = 0
                End If
                ' The customer's branch list is refilled before its SelectedValue is set, so the
                ' stored value can match an item of the new list.
                FillCustomerBranch(SQlRead.Item("PrCuID").ToString)
                ' The customer-branch selection is stored in the QutationID column of the invoice
                ' row.
                CmbBranchCustomer.SelectedValue = CInt(Val(SQlRead.Item("QutationID").ToString))
                CmbPayments.SelectedIndex = SQlRead.Item("UpdatePrice").ToString
                CmbFund.SelectedValue = CInt(Val(SQlRead.Item("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(SQlRead.Item("SalesManCode").ToString))
                TxtSalesmanNo.Text = SQlRead.Item("ProvInvNo").ToString
                DTSalesman.Text = SQlRead.Item("ProvInvDate").ToString
                CmbCostCenter.SelectedValue = CInt(Val(SQlRead.Item("CostCenterID").ToString))
                CmbCarName.SelectedValue = CInt(Val(SQlRead.Item("CarID").ToString))
                ' Amounts are rounded to two places before GetDis formats them; for example
                ' 123.456 becomes 123.46 first.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(SQlRead.Item("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(SQlRead.Item("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(SQlRead.Item("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(SQlRead.Item("NetInv").ToString), 2))
                TxtExAmount.Text = Clsmain.GetDis(Math.Round(Val(SQlRead.Item("ExAm").ToString), 2))
                ' The balance set above as plain text is rounded and formatted here, after the
                ' rest of the row has been read.
                LblCustomerBalance.Text = Clsmain.GetDis(Math.Round(Val(LblCustomerBalance.Text), 2))
                TxtQutNo.Text = Val(SQlRead.Item("OrderPurchase").ToString)
                TxtOrderPOs.Text = Val(SQlRead.Item("OrderPosNo").ToString)
                TxtTablePos.Text = Val(SQlRead.Item("TablePosNo").ToString)
                TxtTypePOS.Text = Val(SQlRead.Item("TypeOrderPos").ToString)
                TxtDepID.Text = Val(SQlRead.Item("PostionID").ToString)
                TxtBookID.Text = Val(SQlRead.Item("BookingID").ToString)
                TxtTypeClose.Text = Val(SQlRead.Item("TypeReturn").ToString)
                LblCopyNo.Text = Val(SQlRead.Item("CopyNo").ToString)
                TxtPreparaNo.Text = Val(SQlRead.Item("PreparationID").ToString)
                CmbCarName.SelectedValue = CInt(Val(SQlRead.Item("CarID").ToString))
                TxtPoint.Text = Val(SQlRead.Item("CustPoint").ToString)
                ' DeriveNo keeps the raw CarID text, not the combo selection.
                DeriveNo = SQlRead.Item("CarID").ToString
                BooKDate = SQlRead.Item("DateDelivery").ToString
                BookTime = SQlRead.Item("TimeDelivery").ToString
                WaybillNo = SQlRead.Item("WaybillNo").ToString
                ' UserOldNo keeps the user who saved the invoice, which PostGaid also shows in the
                ' title.
                UserOldNo = SQlRead.Item("UserID").ToString
                PostGaid(SQlRead.Item("UserID").ToString)
            End If
            SqlCommand.Dispose()
            SQlRead.Close()
            CnnTest.Close()
            End Using
            ' These steps run only after the header is loaded and the connection is closed,
            ' because they read the controls filled above, starting with TxtID.
            FillGridAdju()
            GetDataInvoice()
            SUMTotal()
            FillData()
            MaxBalanceCustomers()
            ' The price list and payments choice are locked for a loaded invoice.
            CmbPrice.Enabled = False
            CmbPayments.Enabled = False
            SetThisFormPermissions()
            GetReturnNo()
            GetReceiNo()
            PostDone()
        Catch ex As Exception
            ' With an empty TxtID the error is dropped silently, so a blank lookup shows no
            ' message.
            If TxtID.Text <> "" Then MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks DocmentPost for the posting entry of this invoice number with form type 9. A nonzero
    ''' result shows the entry number and the saving user's name in the title and enables
    ''' BtnBrowseGaid; zero shows the not-posted text and disables it. Nothing happens when
    ''' TxtInvoiceNo is blank, and errors are ignored.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim IDNo As String
                IDNo = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 9)
                If IDNo <> 0 Then
                    Me.Text = Clsmain.GetMsg("SalesInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & IDNo & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("SalesInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                ' The entry number and user id are kept in labels for use outside this method.
                LblGaidNo.Text = IDNo
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Binds the lines of the invoice in TxtID to the grid, showing the item name in the UI
    ''' language with " # " and the batch appended when BatchNo is not empty, for example an item
    ''' with batch B12 appears as its name followed by " # B12".
    ''' </summary>
    Private Sub FillGridAdju()
        Dim CurrentLanguageName As String = ""
        If currentLanguage = "ar-Sa" Then
            CurrentLanguageName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CurrentLanguageName = "ItemNameEng"
        End If
        ' Columns are renamed to the grid's names (SNo, QuantityS, PriceS, SGroNo), and St is
        ' always 0 for loaded rows.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & CurrentLanguageName & " else " & CurrentLanguageName & " +' # '+ BatchNo end  as CmbItemNameD,UnitID," _
                                & "WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails," _
                                & "TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,EmployeeID,ItemSpID,SpecialNo as SNo,SpeciaQty as QuantityS," _
                                & "SpeciaPrice as PriceS,0 as St,SpeciaState as SGroNo,StatsTax from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder derives insert, update and delete commands from this select, so
        ' later saves through Ad depend on the ID key staying in the column list.
        cmd = New SqlCommandBuilder(Ad)
        ' TbD is cleared first so the lines of an earlier invoice do not stay in the grid.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub
    ''' <summary>
    ''' Copies the header of the quotation whose code is in QuotNo into the form. The note is
    ''' labelled with the quotation number, payments is reset to the first choice, and FillQuotation
    ''' then loads its lines.
    ''' </summary>
    Private Sub LoadDispaQuotation()
        Try
            Using CnnTest As New SqlClient.SqlConnection
            CnnTest.ConnectionString = SqlConstring
            Dim SqlCommand As New SqlClient.SqlCommand
            Dim SQlRead As SqlClient.SqlDataReader
            SqlCommand.Connection = CnnTest
            If CnnTest.State = ConnectionState.Closed Then CnnTest.Open()
            SqlCommand.CommandText = "Select * from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=8 and InvoiceCode=@InvoiceCode"
            SqlCommand.Parameters.AddWithValue("@InvoiceCode", QuotNo)
            SQlRead = SqlCommand.ExecuteReader
            If SQlRead.Read Then
                TxtQutNo.Text = SQlRead.Item("InvoiceID").ToString
                ' The Arabic prefix is written whatever the UI language is.
                TxtNote.Text = "رقم عرض السعر / " & SQlRead.Item("InvoiceID").ToString
                CmbPrice.SelectedIndex = SQlRead.Item("PriceID").ToString
                CmbTypeInvoice.SelectedIndex = SQlRead.Item("PayType").ToString
                CmbPayments.SelectedIndex = 0
                If Val(SQlRead.Item("PrCuID").ToString) <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", SQlRead.Item("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", SQlRead.Item("PrCuID").ToString)
                    End If
                Else
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = SQlRead.Item("CustomerName").ToString
                End If
                FillCustomerBranch(SQlRead.Item("PrCuID").ToString)
                CmbFund.SelectedValue = CInt(Val(SQlRead.Item("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(SQlRead.Item("SalesManCode").ToString))
                CmbCarName.SelectedValue = CInt(Val(SQlRead.Item("CarID").ToString))
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(SQlRead.Item("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(SQlRead.Item("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(SQlRead.Item("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(SQlRead.Item("NetInv").ToString), 2))
            Else
                ' A missing quotation clears the form, but FillQuotation below still runs with the
                ' same code.
                CLEARDATA()
            End If
            SqlCommand.Dispose()
            SQlRead.Close()
            CnnTest.Close()
            End Using
            FillQuotation(QuotNo)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the quotation loader but reads preparation orders by PreparNo. It also fills
    ''' TxtNameSale and stores the order number in TxtPreparaNo.
    ''' </summary>
    Private Sub LoadDispaPreparation()
        Try
            Using CnnTest As New SqlClient.SqlConnection
            CnnTest.ConnectionString = SqlConstring
            Dim SqlCommand As New SqlClient.SqlCommand
            Dim SQlRead As SqlClient.SqlDataReader
            SqlCommand.Connection = CnnTest
            If CnnTest.State = ConnectionState.Closed Then CnnTest.Open()
            SqlCommand.CommandText = "Select * from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=38 and InvoiceCode=@InvoiceCode"
            SqlCommand.Parameters.AddWithValue("@InvoiceCode", PreparNo)
            SQlRead = SqlCommand.ExecuteReader
            If SQlRead.Read Then
                TxtPreparaNo.Text = SQlRead.Item("InvoiceID").ToString
                TxtNote.Text = "رقم أمر تحضير / " & SQlRead.Item("InvoiceID").ToString
                CmbPrice.SelectedIndex = SQlRead.Item("PriceID").ToString
                CmbTypeInvoice.SelectedIndex = SQlRead.Item("PayType").ToString
                CmbPayments.SelectedIndex = 0
                If Val(SQlRead.Item("PrCuID").ToString) <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", SQlRead.Item("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", SQlRead.Item("PrCuID").ToString)
                    End If
                Else
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = SQlRead.Item("CustomerName").ToString
                End If
                FillCustomerBranch(SQlRead.Item("PrCuID").ToString)
                CmbFund.SelectedValue = CInt(Val(SQlRead.Item("CashierID").ToString))
                CmbNameSalesman.SelectedValue = CInt(Val(SQlRead.Item("SalesManCode").ToString))
                CmbCarName.SelectedValue = CInt(Val(SQlRead.Item("CarID").ToString))
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(SQlRead.Item("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(SQlRead.Item("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(SQlRead.Item("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(SQlRead.Item("NetInv").ToString), 2))
                ' The sales name is taken from payment rows with FrmValue 5, keyed by this
                ' preparation order's InvoiceCode and the branch.
                TxtNameSale.Text = Clsmain.GetEnter8("AllInvoicesDetailsPayment", "NameSales", "BranchID", BranchID, "InvoiceCode", SQlRead.Item("InvoiceCode").ToString, "FrmValue", 5)
            Else
                CLEARDATA()
            End If
            SqlCommand.Dispose()
            SQlRead.Close()
            CnnTest.Close()
            End Using
            ' Preparation lines go through the same FillQuotation method used for quotations.
            FillQuotation(ModPointOfSales.PreparNo)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
