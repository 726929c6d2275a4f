Imports Xunit

''' <summary>
''' The sales report jobs of PointOfSales through their own forms, against the database stand-in
''' (db/start.sh): each test writes its documents (AllInvoices codes 99100 to 99199, today's date),
''' opens the form as the main window does, sets its filters, clicks Show and Print and reads the
''' grid and the report form back. Message boxes are answered Yes (or OK) and their texts kept in Shown.
''' </summary>
Public Class PointOfSalesReportsTests
    Inherits JobTest

    ''' <summary>
    ''' Shared and computed once, so every inserted DateGr and every date filter below receives the
    ''' same yyyy/MM/dd text and they agree.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Today.ToString("yyyy/MM/dd")

    ''' <summary>
    ''' xUnit creates a new instance for each test, so the code range is cleared before every test
    ''' and leftovers of an aborted run do not leak in.
    ''' </summary>
    Public Sub New()
        Clean()
    End Sub

    ''' <summary>
    ''' Base disposal runs first, then the range is cleared again so no documents of this class stay
    ''' behind.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Clean()
    End Sub

    ''' <summary>
    ''' Deletes by the whole range rather than by the codes each test used, so no record of written
    ''' codes is needed; vouchers use the same range through VoucherID.
    ''' </summary>
    Private Shared Sub Clean()
        For Each T In {"AllInvoices", "AllInvoicesDetails", "AllInvoicesDetailsPayment"}
            Exec("DELETE FROM " & T & " WHERE InvoiceCode BETWEEN 99100 AND 99199")
        Next
        Exec("DELETE FROM VouchersDetails WHERE VoucherID BETWEEN 99100 AND 99199")
        Exec("DELETE FROM AllVouchers WHERE VoucherID BETWEEN 99100 AND 99199")
    End Sub

    ''' <summary>
    ''' A document of today: FrmValue 9 sale, 10 return, 8 quotation, 30 job order (its lines'
    ''' OtherPrice is the quantity delivered), 31 job order return, 20 delivery. As the sales forms
    ''' save them, lines hold their net with tax and a sale's or return's lines the selling price
    ''' in OtherPrice; the payment row holds the net as AmountCash, nothing paid or remaining.
    ''' </summary>
    Private Shared Sub AddInvoice(Code As Integer, FrmValue As Integer, Optional PayType As Integer = 0, Optional Item As String = "1", Optional Quantity As Double = 2, Optional Price As Double = 50, Optional Cost As Double = 30, Optional User As Integer = 1)
        ' With the defaults: 2 x 50 = 100 total, 15 tax, 115 net, the 115 the sales report test
        ' looks for.
        Dim Total = Quantity * Price, Tax = Total * 0.15
        ' @P0 fills both InvoiceCode and InvoiceID, so the invoice number equals its code until a
        ' test updates it; @P2 puts today into DateGr, DueDate and DateDelivery.
        Exec("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,DateGr,TimeIN,DueDate,DateDelivery,PrCuID,SalesManCode,CostCenterID,PayType,TotalInv,TaxAmount,NetInv,UserID,CashierID,Note) VALUES (@P0,@P0,@P1,1,1,@P2,'10:00',@P2,@P2,1,1,4,@P3,@P4,@P5,@P6,@P7,1,'test')",
             Code, FrmValue, Today, PayType, Total, Tax, Total + Tax, User)

        ' Arguments map in order to @P0 to @P8: CostPrice is @P6, OtherPrice @P7 takes the price
        ' for sales (9) and returns (10) and the cost otherwise, NetDetails @P8 is Total + Tax.
        Exec("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,Quantity,QuantityFull,Price,TotalDetails,NetDetails,TaxDetails,OtherPrice,CostPrice,EmployeeID) VALUES (@P0,@P1,2,2,@P2,1,@P3,@P4,@P8,@P5,@P7,@P6,'0')",
             Code, Item, Quantity, Price, Total, Tax, Cost, If(FrmValue = 9 OrElse FrmValue = 10, Price, Cost), Total + Tax)
        ' Keyed by the same code and number; a later UPDATE of AllInvoices.InvoiceID leaves this
        ' row's InvoiceID at the code.
        Exec("INSERT INTO AllInvoicesDetailsPayment (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,AccCashID,AmountCash,PaymentInv,RemainInv) VALUES (@P0,@P0,@P1,1,1,1,@P2,0,0)",
             Code, FrmValue, Total + Tax)
    End Sub

    ''' <summary>Types a text into an input box (a plain form with a text box) and confirms it.</summary>
    Protected Overrides Sub AnswerForm(F As Form)
        ' Only a bare Form shown modally is answered; any derived form type falls through
        ' unchanged. First throws if the input box has no TextBox.
        If F.GetType() Is GetType(Form) AndAlso F.Modal Then
            ' This is the text the SMS test later expects after the recipient line of each gateway
            ' message.
            F.Controls.OfType(Of TextBox)().First().Text = "Thank you"
            F.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>Opens the form, sets its period to the whole financial year up to today and shows it.</summary>
    Private Overloads Function Open(Of T As {Form, New})() As T
        ' Passes a new instance to the base Open, then fills only the period fields the form has;
        ' Find with True also searches nested containers.
        Dim F = Open(New T)
        For Each Name In {"DTTo", "DTToEnd"}
            ' Both end fields get today, so documents dated today fall inside the period.
            If F.Controls.Find(Name, True).Any() Then C(F, Name).Text = Today
        Next
        If F.Controls.Find("DTFromEnd", True).Any() Then C(F, "DTFromEnd").Text = "2026/01/01"
        ' The times span the whole day, so the 10:00 documents written by AddInvoice fall inside.
        If F.Controls.Find("FromTime", True).Any() Then C(F, "FromTime").Text = "00:00"
        If F.Controls.Find("ToTime", True).Any() Then C(F, "ToTime").Text = "23:59"
        Return F
    End Function

    ''' <summary>The values of one column of the rows the form's grid shows.</summary>
    Private Shared Function Column(F As Form, Name As String, Optional Grid As String = "DGVINVOICE") As List(Of String)
        ' The bound DataTable is read rather than the grid rows, so only a grid bound to a
        ' DataTable yields values.
        Dim G = CType(C(F, Grid), DataGridView)
        Dim T = TryCast(G.DataSource, DataTable)
        ' An unbound grid or a missing column gives an empty list instead of throwing, which lets
        ' tests assert absence with DoesNotContain or Empty.
        If T Is Nothing OrElse Not T.Columns.Contains(Name) Then Return New List(Of String)
        ' Convert.ToString turns DBNull into an empty string, so null cells appear as "".
        Return T.Rows.Cast(Of DataRow)().Select(Function(R) Convert.ToString(R(Name))).ToList()
    End Function

    ''' <summary>Clicks the print button and returns the rows of the report form it opens.</summary>
    Private Function Print(F As Form, Optional Button As String = "BtnPrint") As Reports.FrmMainReport
        ' Counting report forms before the click lets the assert tell a newly opened report from
        ' one left open by an earlier call.
        Dim Before = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Count()
        Click(F, Button)
        Dim All = Application.OpenForms.OfType(Of Reports.FrmMainReport)().ToList()
        Assert.True(All.Count > Before, "no report form opened")
        ' Relies on OpenForms listing forms in the order they opened, so the last one is the
        ' report this click opened.
        Return All.Last()
    End Function

    Private Shared Function ReportColumn(R As Reports.FrmMainReport, Name As String) As List(Of String)
        ' Unlike Column, this throws when the report table lacks the column, so a renamed column
        ' fails loudly.
        Return R.ReportTable().Rows.Cast(Of DataRow)().Select(Function(X) Convert.ToString(X(Name))).ToList()
    End Function

    <Fact>
    Public Sub SalesInvoicesReportListsPrintsAndFilters()
        AddInvoice(99101, 9)
        ' A return of the same day must stay out of the sales report.
        AddInvoice(99102, 10)
        Dim F = Open(Of PointOfSales.FrmReportOfSalesInvoices)()
        Click(F, "BtnShow")
        Dim Ids = Column(F, "InvoiceID")
        Assert.Contains("99101", Ids)
        Assert.DoesNotContain("99102", Ids)
        ' 115 is the default net: 2 x 50 plus 15% tax.
        Assert.Contains("115", Column(F, "NetInv"))
        Assert.Contains("99101", ReportColumn(Print(F), "InvoiceID"))
        ' A customer name that matches nothing must empty the list on the next Show.
        C(F, "TxtCustomerName").Text = "No such customer"
        Click(F, "BtnShow")
        Assert.DoesNotContain("99101", Column(F, "InvoiceID"))
        ' Show, print and filtering must all finish without any message box.
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub ReturnSalesInvoicesReportListsReturns()
        AddInvoice(99103, 10)
        ' A sale of the same day must stay out of the returns report.
        AddInvoice(99104, 9)
        Dim F = Open(Of PointOfSales.FrmReportOfReturnSalesInvoices)()
        Click(F, "BtnShow")
        Assert.Contains("99103", Column(F, "InvoiceID"))
        Assert.DoesNotContain("99104", Column(F, "InvoiceID"))
        Assert.Contains("99103", ReportColumn(Print(F), "InvoiceID"))
    End Sub
    <Fact>
    Public Sub QuotationsReportListsQuotations()
        ' FrmValue 8 is a quotation.
        AddInvoice(99105, 8)
        Dim F = Open(Of PointOfSales.FrmReportOfQuotation)()
        Click(F, "BtnShow")
        Assert.Contains("99105", Column(F, "InvoiceID"))
        Assert.Contains("99105", ReportColumn(Print(F), "InvoiceID"))
    End Sub

    <Fact>
    Public Sub JobOrdersReportsListOrdersReturnsAndQuantities()
        ' With Cost 0 the job order lines' OtherPrice is 0, because OtherPrice takes the cost for
        ' any FrmValue other than 9 and 10; per AddInvoice that is the quantity delivered, so
        ' nothing is delivered.
        AddInvoice(99106, 30, Item:="2", Quantity:=4, Cost:=0)
        ' A job order return (31) of 1 of the same item, which only the returns report should
        ' list.
        AddInvoice(99107, 31, Item:="2", Quantity:=1, Cost:=0)

        Dim F = Open(Of PointOfSales.FrmReportOfBookingCustomer)()
        Click(F, "BtnShow")
        Assert.Contains("99106", Column(F, "InvoiceID"))
        Assert.Contains("99106", ReportColumn(Print(F), "InvoiceID"))
        Dim B = Open(Of PointOfSales.FrmReportOfBookingCustomerBranchs)()
        Click(B, "BtnShow")
        Assert.Contains("99106", Column(B, "InvoiceID"))
        Dim R = Open(Of PointOfSales.FrmReportOfBookingReturnCustomer)()
        Click(R, "BtnShow")
        Assert.Contains("99107", Column(R, "InvoiceID"))
        ' The returns report must not list the order itself.
        Assert.DoesNotContain("99106", Column(R, "InvoiceID"))
        Dim Q = Open(Of PointOfSales.FrmReportOfBookingQuntitys)()
        Click(Q, "BtnShow")
        Assert.Contains("99106", Column(Q, "InvoiceID"))
        Assert.NotEmpty(ReportColumn(Print(Q), "InvoiceID"))
    End Sub

    <Fact>
    Public Sub DeliveryReportsListDeliveriesAndQuantities()
        AddInvoice(99108, 20)
        ' A sale of 5 of item 3, which the delivery quantities report lists although it is not a
        ' delivery (20).
        AddInvoice(99109, 9, Item:="3", Quantity:=5)
        Dim F = Open(Of PointOfSales.FrmReportOfDeliverySalesInvoices)()
        Click(F, "BtnShow")
        Assert.Contains("99108", Column(F, "InvoiceID"))
        Assert.Contains("99108", ReportColumn(Print(F), "InvoiceID"))
        Dim Q = Open(Of PointOfSales.FrmReportOfDeliveryQuntirys)()
        Click(Q, "BtnShow")
        Assert.Contains("99109", Column(Q, "InvoiceID"))
        Assert.NotEmpty(ReportColumn(Print(Q), "InvoiceID"))
    End Sub

    <Fact>
    Public Sub DueDateReportListsUnpaidCreditInvoices()
        ' PayType 1 marks the invoice as credit; 99126 keeps the default PayType 0 and must be
        ' left out.
        AddInvoice(99110, 9, PayType:=1)
        AddInvoice(99126, 9)
        ' 15 received on the credit invoice later, by a voucher the report takes off.
        Exec("INSERT INTO AllVouchers (VoucherID,VoucherCode,FrmValueVoucher,BranchID,FinancialID,DateGr) VALUES (99110,99110,2,1,1,@P0)", Today)
        ' VoucherID 99110 falls in the cleared range; InvoiceNo ties the 15 to the credit
        ' invoice's number.
        Exec("INSERT INTO VouchersDetails (VoucherID,VoucherAmount,InvoiceNo,TypeDoc) VALUES (99110,15,99110,1)")
        Dim F = Open(Of PointOfSales.FrmReportOfDueDateCustomer)()
        Click(F, "BtnShow")
        Dim Ids = Column(F, "InvoiceID")
        ' 115 net less the 15 received leaves 100 due for 99110.
        Assert.Equal(100.0, Val(Column(F, "NetTotal")(Ids.IndexOf("99110"))))
        Assert.DoesNotContain("99126", Ids)
        Assert.Contains("99110", ReportColumn(Print(F), "InvoiceID"))
    End Sub

    <Fact>
    Public Sub SalesInvoicesProfitPaymentCommissionReportsListTheSale()
        AddInvoice(99111, 9, PayType:=1)
        ' The same checks run on three report types; T.Name labels which form failed.
        For Each T In {GetType(PointOfSales.FrmReportOfSalesInvoicesProfit), GetType(PointOfSales.FrmReportOfSalesInvoicesPayment), GetType(PointOfSales.FrmReportOfSalesInvoicesComission)}
            Dim F = Open(CType(Activator.CreateInstance(T), Form))
            C(F, "DTTo").Text = Today
            ' In a single-line If, every colon-separated statement belongs to Then, so both times
            ' are set only on forms that have ToTime.
            If F.Controls.Find("ToTime", True).Any() Then C(F, "FromTime").Text = "00:00" : C(F, "ToTime").Text = "23:59"
            Click(F, "BtnShow")
            Assert.True(Column(F, "InvoiceID").Contains("99111"), T.Name)
            Assert.True(ReportColumn(Print(F), "InvoiceID").Contains("99111"), T.Name)
        Next
    End Sub

    <Fact>
    Public Sub CommissionCountsTheSalesInvoicesOwnProfit()
        ' A sale at the salesman price 40 (100 less 2 x 40: profit 20) and a job order of the same number (20 less 5: profit 15).
        AddInvoice(99114, 9)
        ' Sets the sale's salesman price to 40, giving 100 - 2 x 40 = 20 profit.
        Exec("UPDATE AllInvoicesDetails SET OtherPrice=40 WHERE InvoiceCode=99114")
        AddInvoice(99115, 30, Quantity:=1, Price:=20, Cost:=5)
        ' Gives the job order the sale's invoice number, so both share InvoiceID 99114 and the
        ' profit must still be the sale's own 20, not 20 + 15.
        Exec("UPDATE AllInvoices SET InvoiceID = 99114 WHERE InvoiceCode = 99115")
        Dim F = Open(Of PointOfSales.FrmReportOfSalesInvoicesComission)()
        Click(F, "BtnShow")
        ' Single also fails if the report gives the shared number two rows.
        Dim Sale = CType(CType(C(F, "DGVINVOICE"), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)().Single(Function(R) Convert.ToString(R("InvoiceID")) = "99114")
        Assert.Equal(20.0, CDbl(Sale("ProfitSales")))
    End Sub

    <Fact>
    Public Sub CommissionWithExpensesTakesTheInvoicesExpenses()
        ' Sale 99121 is invoice number 99122; 25 of expenses entered for it, paid from Cash.
        AddInvoice(99121, 9)
        ' The sale's number becomes 99122 while its code stays 99121.
        Exec("UPDATE AllInvoices SET InvoiceID = 99122 WHERE InvoiceCode = 99121")
        Try
            ' The object initializer sets InExp before Open receives the form.
            Dim E = Open(New PointOfSales.FrmExpeesSales With {.InExp = "99122"})
            Dim G = CType(C(E, "DGVINVOICE"), DataGridView)
            ' Single requires exactly one line for account 51; its Index addresses the cells typed
            ' below.
            Dim Line = G.Rows.Cast(Of DataGridViewRow)().Single(Function(R) Convert.ToString(R.Cells("AccID").Value) = "51").Index
            TypeCell(G, Line, "AccNameTo", "Cash")
            TypeCell(G, Line, "Amount", "25")
            Click(E, "BtnSave")
            Dim F = Open(Of PointOfSales.FrmReportOfSalesInvoicesComission)()
            ' Checked so the report includes expense amounts, which ExpAmount is then read from.
            CType(C(F, "ChKStartBalance"), CheckBox).Checked = True
            Click(F, "BtnShow")
            Dim Sale = CType(CType(C(F, "DGVINVOICE"), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)().Single(Function(R) Convert.ToString(R("InvoiceID")) = "99122")
            Assert.Equal(25.0, CDbl(Sale("ExpAmount")))
        Finally
            ' Removed by the sale's code 99121, not its number 99122; the branch test below also
            ' stores the code in InvoiceID.
            Exec("DELETE FROM ExpensesPurchase_Sales WHERE TypeFrm=9 AND InvoiceID=99121")
        End Try
    End Sub

    <Fact>
    Public Sub CashPaymentReportsListTheCashSale()
        AddInvoice(99112, 9)
        Dim F = Open(Of PointOfSales.FrmReportOfSalesInvoicesDetailsPayment)()
        ' Open sets only end dates, so DTFrom is set to today as well.
        C(F, "DTFrom").Text = Today
        Click(F, "BtnShow")
        Assert.Contains("99112", Column(F, "InvoiceID"))
        Assert.Contains("99112", ReportColumn(Print(F), "InvoiceID"))
        Dim B = Open(Of PointOfSales.FrmReportOfSalesInvoicesTotalPaymentBranches)()
        C(B, "DTFrom").Text = Today
        Click(B, "BtnShow")
        ' These totals print from btnPrintCashier, not the default BtnPrint.
        Assert.NotEmpty(ReportColumn(Print(B, "btnPrintCashier"), "NetInv"))
        Dim T = Open(Of PointOfSales.FrmReportOfSalesInvoicesTotalPayment)()
        C(T, "DTFrom").Text = Today
        Click(T, "BtnShow")
        ' The first Details row is the text GetMsg returns for TotalSalesCash.
        Assert.Equal(New Classes.ClsClasses().GetMsg("TotalSalesCash"), Column(T, "Details").First())
        Assert.NotEmpty(ReportColumn(Print(T, "btnPrintCashier"), "Amount"))
    End Sub
    <Fact>
    Public Sub SalesmanBalanceAndCommissionCountProfitAtTheSalesmanPriceAndReturnsNegative()
        ' 2 sold at 50, salesman price 40 (cost 30): 115 with tax, 80 at the salesman price, profit 20
        ' before tax; 1 of them returned: 57.5, 40, profit -10.
        AddInvoice(99113, 9)
        ' The return uses the defaults with Quantity 1: 50 + 7.5 tax = 57.5.
        AddInvoice(99125, 10, Quantity:=1)
        ' Sets the salesman price on both documents at once.
        Exec("UPDATE AllInvoicesDetails SET OtherPrice=40 WHERE InvoiceCode IN (99113,99125)")
        Dim F = Open(Of PointOfSales.FrmAccountSalesmanBalance)()
        Click(F, "BtnShow")
        ' Single fails if salesman 1 appears on more than one row.
        Dim Mine = Rows(F).Single(Function(R) Convert.ToString(R.Cells("SalesManCode").Value) = "1")
        ' 20 profit on the sale less 10 on the return gives 10.
        Assert.Equal(10.0, Val(Mine.Cells("ProfitSales").Value))
        Assert.Contains("1", ReportColumn(Print(F), "SalesManCode"))
        Dim M = Open(Of PointOfSales.FrmCommissarySalesmanSales)()
        Click(M, "BtnShow")
        Assert.Contains("99113", Column(M, "InvoiceID"))
        Dim Cash = CType(CType(C(M, "DGVINVOICE"), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)().Single(Function(R) Convert.ToString(R("ItemName")) = New Classes.ClsClasses().GetMsg("NetSalesCash"))
        ' Net of sale and return: quantity 2 - 1 = 1, total 115 - 57.5 = 57.5, salesman price 80 -
        ' 40 = 40, profit 20 - 10 = 10.
        Assert.Equal({1.0, 57.5, 40.0, 10.0}, {"NetQuantity", "NetTotal", "NetCostPriceTotal", "Profit"}.Select(Function(X) Val(Cash(X))).ToArray())
        Assert.Contains("99113", ReportColumn(Print(M), "InvoiceID"))
    End Sub

    <Fact>
    Public Sub SalesmanStockIsSavedForTheChosenSalesmanOnly()
        ' Clears salesman 1's stock in branch 1 so the insert below is the only row.
        Exec("DELETE FROM SalesmanQuantity WHERE SalesmanID=1 AND BranchID=1")
        Exec("INSERT INTO SalesmanQuantity (BranchID,ItemID,Quantity,SalesmanID) VALUES (1,'1',10,1)")
        AddInvoice(99114, 9, Item:="1", Quantity:=3)
        Dim F = Open(Of PointOfSales.FrmMovementSalesman)()
        ' No salesman is picked yet: one message and the stored 10 stays.
        Click(F, "BtnSave")
        Assert.Single(Shown)
        Assert.Equal(10.0, CDbl(Scalar("SELECT Quantity FROM SalesmanQuantity WHERE SalesmanID=1 AND ItemID='1'")))
        ' With salesman 1 picked, the second save goes through and shows a second message.
        CType(C(F, "CmbNameSalesman"), ComboBox).SelectedValue = 1
        Click(F, "BtnSave")
        Assert.Equal(2, Shown.Count)
        Dim G = CType(C(F, "DGVINVOICE"), DataGridView)
        Dim Row = G.Rows.Cast(Of DataGridViewRow)().First(Function(R) Convert.ToString(R.Cells("ItemID").Value) = "1")
        ' At least the 3 sold in 99114; other documents in the database may add to it.
        Assert.True(CDbl(Row.Cells("QtyS").Value) >= 3)
        Dim Remain = Row.Cells("OtyRemain").Value
        ' The remaining quantity the grid shows is what the save wrote for the item.
        Assert.Equal(CDbl(Remain), CDbl(Scalar("SELECT Quantity FROM SalesmanQuantity WHERE SalesmanID=1 AND ItemID='1'")))
        Exec("DELETE FROM SalesmanQuantity WHERE SalesmanID=1 AND BranchID=1")
    End Sub

    <Fact>
    Public Sub SalesMovementsByPeriodClassAndProfitCountTheSale()
        AddInvoice(99115, 9)
        Dim F = Open(Of PointOfSales.FrmMovementsSalesInvoice)()
        Click(F, "BtnShow")
        ' The maximum over all period rows is taken, so the check holds whichever row today's sale
        ' lands in.
        Dim Cash = Column(F, "CASIN").Select(Function(X) Val(X)).ToList()
        Assert.True(Cash.Max() >= 85)
        Assert.NotEmpty(ReportColumn(Print(F), "CASIN"))
        Dim K = Open(Of PointOfSales.FrmMovementsSalesInvoiceClasses)()
        Click(K, "BtnShow")
        Assert.True(Column(K, "CASIN").Select(Function(X) Val(X)).Max() >= 85)

        Dim P = Open(Of PointOfSales.FrmMovementsSalesInvoiceProfit)()
        Click(P, "BtnShow")
        Assert.True(Column(P, "CASIN").Select(Function(X) Val(X)).Max() > 0)
        Assert.NotEmpty(ReportColumn(Print(P), "CASIN"))
    End Sub

    <Fact>
    Public Sub PriceOfSalesItemsListsTheSoldItem()
        ' A price with a fraction, 4 x 12.5 = 50 total.
        AddInvoice(99116, 9, Item:="2", Quantity:=4, Price:=12.5)
        Dim F = Open(Of PointOfSales.FrmPriceSalesItems)()
        Click(F, "BtnShow")
        Assert.Contains("99116", Column(F, "InvoiceID"))
        Assert.Contains("99116", ReportColumn(Print(F), "InvoiceID"))
    End Sub

    <Fact>
    Public Sub SpecialOffersReportListsTheOfferAndFiltersByItem()
        ' FrmValue 21, a document the special offers report lists.
        AddInvoice(99117, 21, Item:="1")
        Dim F = Open(Of PointOfSales.FrmReportOfSpecailOffer)()
        Click(F, "BtnShow")
        Assert.Contains("99117", Column(F, "InvoiceID"))
        Assert.Contains("99117", ReportColumn(Print(F), "InvoiceID"))
        ' Filtering on item 3 must drop the offer written for item 1.
        C(F, "CmbItemNo").Text = "3"
        Click(F, "BtnShow")
        Assert.DoesNotContain("99117", Column(F, "InvoiceID"))
    End Sub

    <Fact>
    Public Sub CustomerPointsListTheCardAndItsMovement()
        ' Deleted first so the insert cannot duplicate a card left by an aborted run.
        Exec("DELETE FROM CustomersPoints WHERE PoCustomerCardNo='99101'")
        Exec("INSERT INTO CustomersPoints (PoCustomerNo,PoCustomerName,PoCustomerCardNo,PoCustomerMobile,PoOpenBalance,PoMoveBalance,PoBranchNo,PoDateCreate) VALUES (99101,'Test points','99101','0500000001',50,10,1,@P0)", Today)
        Dim F = Open(Of PointOfSales.FrmReportOfCustomerPoint)()
        Click(F, "BtnShow")
        Assert.Contains("99101", Column(F, "PoCustomerCardNo"))
        Assert.Contains("99101", ReportColumn(Print(F), "PoCustomerCardNo"))
        Dim M = Open(Of PointOfSales.FrmMovementCustomerPoint)()
        ' Cleared so only the messages of the next click are counted.
        Shown.Clear()
        Click(M, "BtnShow")
        ' Show with no card picked answers with one message.
        Assert.Single(Shown)
        C(M, "CmbSubCardNo").Text = "99101"
        Click(M, "BtnShow")
        Assert.Equal("99101", Column(M, "ItemID").First())
        ' QtyIn is 50, the PoOpenBalance inserted above.
        Assert.Equal(50.0, Val(Column(M, "QtyIn").First()))
        Exec("DELETE FROM CustomersPoints WHERE PoCustomerCardNo='99101'")
    End Sub

    ''' <summary>Each gateway gets the text; the send counts the replies "1" (TypeID 0) and "100" (TypeID 2) as sent and counts no other TypeID.</summary>
    <Theory>
    <InlineData(0, "mobiley", 1)>
    <InlineData(1, "resalty", 0)>
    <InlineData(2, "4jawaly", 1)>
    Public Sub CustomerPointsSendTextsTheCustomers(TypeID As Integer, Gateway As String, Sent As Integer)
        Exec("DELETE FROM CustomersPoints WHERE PoCustomerCardNo='99102'")
        Exec("INSERT INTO CustomersPoints (PoCustomerNo,PoCustomerName,PoCustomerCardNo,PoCustomerMobile,PoOpenBalance,PoMoveBalance,PoBranchNo,PoDateCreate) VALUES (99102,'Test points','99102','0500000002',40,5,1,@P0)", Today)
        ' The UPDATE has no WHERE, so every SMSSettings row takes this gateway type and these
        ' credentials.
        Exec("UPDATE SMSSettings SET TypeID=@P0,UserName='shop',Password='pw',SenderName='MyShop'", TypeID)
        ' The length before sending lets Substring keep only the text this test adds.
        Dim Before = GatewayTexts().Length
        Try
            Dim F = Open(Of PointOfSales.FrmReportOfCustomerPoint)()
            C(F, "TxtCardNo").Text = "99102"
            Click(F, "BtnShow")
            Click(F, "BtnSend")
            Dim Cls As New Classes.ClsClasses
            ' Sent and not-sent counts are joined by vbCr; the not-sent count stays 0 even where
            ' Sent is 0.
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("DoneSendSMS") & " = " & Sent & vbCr & Cls.GetMsg("NoDoneSendSMS") & " = 0"))
            Dim Text = GatewayTexts().Substring(Before)
            ' The recipient is the inserted mobile 0500000002 with its leading 0 replaced by 966;
            ' after the line feed comes the text AnswerForm typed.
            Assert.Contains(Gateway & " from MyShop to 966500000002" & vbLf & "Thank you", Text)
            ' 45 is the card's 40 opening plus 5 movement balance.
            Assert.Contains(" إجمال قيمة النقاط : 45 ", Text)
        Finally
            ' Resets the gateway to TypeID 0 with empty credentials whatever the test's outcome.
            Exec("UPDATE SMSSettings SET TypeID=0,UserName='',Password='',SenderName=''")
            Exec("DELETE FROM CustomersPoints WHERE PoCustomerCardNo='99102'")
        End Try
    End Sub

    <Fact>
    Public Sub CashCountIsSavedListedLockedAndDeleted()
        Dim Day As String = Today
        ' Removes any count saved today for user 1, so saving starts from none.
        Exec("DELETE FROM ChecksInventory WHERE DateDayin=@P0 AND UserID=1", Day)
        AddInvoice(99121, 9)
        ' A return of 1, 57.5, so the day nets 115 - 57.5.
        AddInvoice(99127, 10, Quantity:=1)
        Dim F = Open(Of PointOfSales.FrmReportOfInventoryCash)()
        C(F, "DTFrom").Text = Day
        CType(C(F, "CmbUserName"), ComboBox).SelectedValue = 1
        Click(F, "BtnDetails")
        Dim G = CType(C(F, "DataGridView1"), DataGridView)
        ' New rows are excluded, so a grid that allows adding rows still counts 14.
        Assert.Equal(14, G.Rows.Cast(Of DataGridViewRow)().Count(Function(R) Not R.IsNewRow))
        ' Before the count, net cash and the total are the day's by its documents: 115 sold, 57.5 returned.
        Assert.Equal({57.5, 57.5}, {Val(G.Rows(10).Cells("AmountCa").Value), Val(G.Rows(13).Cells("AmountCa").Value)})
        ' The current cell is moved to each cell before its value is set, as a user's edit would
        ' be.
        G.CurrentCell = G.Rows(0).Cells("Number")
        G.Rows(0).Cells("Number").Value = 2
        G.CurrentCell = G.Rows(9).Cells("Number")
        G.Rows(9).Cells("Number").Value = 100
        Assert.Equal(900.0, Val(G.Rows(13).Cells("AmountCa").Value))
        Click(F, "BtnSave")
        Assert.Single(Shown)
        Assert.Equal(14, CInt(Scalar("SELECT COUNT(*) FROM ChecksInventory WHERE DateDayin=@P0 AND UserID=1", Day)))
        ' Row 0 is the 500 group: 2 x 500 = 1000, stored as that group's Amount.
        Assert.Equal(1000.0, CDbl(Scalar("SELECT Amount FROM ChecksInventory WHERE DateDayin=@P0 AND UserID=1 AND GroupName='500'", Day)))
        ' After a save the button is disabled and the grid shows 16 rows instead of 14.
        Assert.False(CType(C(F, "BtnSave"), Button).Enabled)
        Assert.Equal(16, G.Rows.Cast(Of DataGridViewRow)().Count(Function(R) Not R.IsNewRow))
        Dim D = Open(Of PointOfSales.FrmReportOfInventoryCashDetails)()
        C(D, "DTFrom").Text = Day
        Click(D, "BtnShow")
        Dim Users = CType(CType(C(D, "DGVINVOICE"), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)()
        Dim Mine = Users.First(Function(R) Convert.ToString(R("C")) = "14")
        ' The details report shows the 900 total set in the count.
        Assert.Equal(900.0, Val(Mine("AmounFund")))
        Assert.NotEmpty(ReportColumn(Print(D), "UserName"))
        ' Delete removes all 14 saved rows for the day and user.
        Click(F, "BtnDelete")
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM ChecksInventory WHERE DateDayin=@P0 AND UserID=1", Day)))

    End Sub

    <Fact>
    Public Sub ItemByModelNumberShowsTheItemAndItsStock()
        Dim F = Open(Of PointOfSales.FrmShowItemModeNo)()
        C(F, "TxtBarcodeNo").Text = "1"
        ' ShowItems is called directly instead of through a key or button event.
        F.ShowItems()
        Assert.Equal("Item One", C(F, "LblItemName").Text)
        Assert.NotEmpty(Column(F, "QuantityAv"))
    End Sub
    <Fact>
    Public Sub SalesmanDetailsOpenFromTheSalesmanBalance()
        AddInvoice(99118, 9)
        Dim F = Open(Of PointOfSales.FrmAccountSalesmanBalance)()
        Click(F, "BtnShow")
        Dim G = CType(C(F, "DGVINVOICE"), DataGridView)
        Dim Row = G.Rows.Cast(Of DataGridViewRow)().First(Function(R) Convert.ToString(R.Cells("SalesManCode").Value) = "1")
        DoubleClick(Row.Cells("SalesManCode"))
        ' The last form of that type in OpenForms is the one the double click opened.
        Dim D = Application.OpenForms.OfType(Of PointOfSales.FrmReportOfSalesmanDetails)().Last()
        Opened.Add(D)
        Assert.Contains("99118", Column(D, "InvoiceID"))
        Assert.Contains("99118", ReportColumn(Print(D), "InvoiceID"))
    End Sub

    <Fact>
    Public Sub InvoiceExpensesAreSavedForTheInvoiceReadBackAndRefusedWithoutIt()
        AddInvoice(99119, 9)
        ' Deleted first so the counts below see only this test's rows.
        Exec("DELETE FROM ExpensesPurchase_Sales WHERE TypeFrm=9 AND InvoiceID=99119")
        ' Adds account 52 to the expense lines the form lists, beside 51; removed again in
        ' Finally.
        Exec("INSERT INTO MainAccPurExp (AccPurchasesID) VALUES (52)")
        Try
            Dim N = Open(New PointOfSales.FrmExpeesSales)
            ' Without an invoice number the save is refused with one message.
            Click(N, "BtnSave")
            Assert.Single(Shown)
            Dim E = Open(New PointOfSales.FrmExpeesSales With {.InExp = "99119"})
            Dim G = CType(C(E, "DGVINVOICE"), DataGridView)
            Dim Line = Function(Acc As String) G.Rows.Cast(Of DataGridViewRow)().Single(Function(R) Convert.ToString(R.Cells("AccID").Value) = Acc).Index
            ' Paid from the Cash account picked in its list: 40 at 15% on 51 for the Main Cost Center (4), 12.5 without tax on 52.
            TypeCell(G, Line("51"), "AccNameTo", "Cash")
            TypeCell(G, Line("51"), "CmbCostCenter", "Main Cost Center")
            TypeCell(G, Line("51"), "Amount", "40")
            TypeCell(G, Line("51"), "PerTaxExp", "15")
            TypeCell(G, Line("52"), "AccNameTo", "Cash")
            TypeCell(G, Line("52"), "Amount", "12.5")
            Click(E, "BtnSave")
            ' Kept returns the row count, then AccID:Amount:TaxAmountExp:CostCenterID for account
            ' 51 and then 52.
            Dim Kept = Function() Scalar("SELECT COUNT(*) FROM ExpensesPurchase_Sales WHERE TypeFrm=9 AND InvoiceID=99119") & " " & String.Join(" ", {"51", "52"}.Select(Function(A) Scalar("SELECT CONCAT(AccID, ':', Amount, ':', TaxAmountExp, ':', CostCenterID) FROM ExpensesPurchase_Sales WHERE TypeFrm=9 AND InvoiceID=99119 AND AccIDExp=@P0", A)))
            ' 40 at 15% gives 6 tax and cost center 4; 12.5 has no tax and no cost center; both
            ' are paid from 1101, stored for the Cash account.
            Assert.Equal("2 1101:40:6:4 1101:12.5:0:0", Kept())

            ' Opened again, the form reads both back and saves them unchanged.
            Dim Again = Open(New PointOfSales.FrmExpeesSales With {.InExp = "99119"})
            ' 40 + 6 tax + 12.5 = 58.5.
            Assert.Equal(58.5, Val(C(Again, "TxtTotals").Text))
            Click(Again, "BtnSave")
            Assert.Equal("2 1101:40:6:4 1101:12.5:0:0", Kept())
        Finally
            Exec("DELETE FROM MainAccPurExp WHERE AccPurchasesID=52")
            Exec("DELETE FROM ExpensesPurchase_Sales WHERE TypeFrm=9 AND InvoiceID=99119")
        End Try
    End Sub

    <Fact>
    Public Sub CreditCardReportShowsTheCardTotals()
        AddInvoice(99120, 9)
        Dim F = Open(Of PointOfSales.FrmReportCreditCard)()
        Click(F, "BtnShow")
        Assert.NotEmpty(Column(F, "MName"))
        Assert.NotEmpty(ReportColumn(Print(F, "btnPrintCashier"), "MName"))
    End Sub
    <Fact>
    Public Sub ItemByBarcodeShowsNameAndPrices()
        Dim F = Open(Of PointOfSales.FrmShowItemBarCode)()
        C(F, "TxtBarcodeNo").Text = "1"
        F.ShowItems()
        Assert.Equal("1", C(F, "ItemNo").Text)
        Assert.Equal("Item One", C(F, "ItemName").Text)
        ' The price with tax can never be lower than the price without it.
        Assert.True(Val(C(F, "PriceWithTax").Text) >= Val(C(F, "PriceNotTax").Text))
    End Sub

    <Fact>
    Public Sub ItemsMapHandsBackTheClickedFavouriteItem()
        ' Marks item 3 as a favourite so the map lists a button for it; reset in Finally.
        Exec("UPDATE Items SET FavoritesItems='True' WHERE ItemID='3'")
        Try
            Dim F = Open(Of PointOfSales.FrmItemsMap)()
            ' The item's button is named by its ItemID; Find with False looks only at the panel's
            ' direct children, and Single requires one.
            Dim Item = CType(CType(C(F, "Panel2"), Control).Controls.Find("3", False).Single(), Button)
            Assert.Equal(Scalar("SELECT ItemName FROM Items WHERE ItemID='3'"), Item.Text)
            Item.PerformClick()
            Assert.Equal("3", F.ItemNo)
            ' The click hands the item back through ItemNo and hides the form.
            Assert.False(F.Visible)
        Finally
            Exec("UPDATE Items SET FavoritesItems='False' WHERE ItemID='3'")
        End Try
    End Sub
    <Fact>
    Public Sub CustomerDetailsHandBackTheCustomerAndRegisterItsCardOnce()
        Exec("DELETE FROM CustomersPoints WHERE PoCustomerMobile='0500099102'")
        ' The calling sales screen has read the user's permissions (415 lets this form register a card).
        PointOfSales.ModPointOfSales.PermissionString = CStr(Scalar("SELECT PermssisonString FROM UserDataPermission WHERE UserID=1 AND BranchID=1"))
        ' The second pass uses the same mobile with another name.
        For Each Name In {"Test card customer", "Same mobile again"}

            Dim F = Open(Of PointOfSales.FrmDetailCustomer)()
            C(F, "TxtMobileNo").Text = "0500099102"
            C(F, "TxtCustomerName").Text = Name
            C(F, "TxtCardNo").Text = "99102"
            Click(F, "BtnSave")
            Assert.False(F.Visible)
            Assert.Equal(Name, PointOfSales.ModPointOfSales.NewCusName)
            Assert.Equal("0500099102", PointOfSales.ModPointOfSales.NewMobieCu)
        Next
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM CustomersPoints WHERE PoCustomerMobile='0500099102'")))
        ' The first name is kept: the second save registers no new card.
        Assert.Equal("Test card customer", Scalar("SELECT PoCustomerName FROM CustomersPoints WHERE PoCustomerMobile='0500099102'"))
        Exec("DELETE FROM CustomersPoints WHERE PoCustomerMobile='0500099102'")
    End Sub
    <Fact>
    Public Sub OfferItemsPickerHandsBackDiscountedItemsAndRefusesFreeQuantityAboveQuantity()
        ' Ty "1" with a free quantity of 2 above the quantity of 1 must be refused, keeping the
        ' form open.
        Dim Refused = Open(New PointOfSales.FrmItemsSpecialOffers With {.Ty = "1"})
        C(Refused, "TxtQty").Text = "1"
        C(Refused, "TxtQtyBouns").Text = "2"
        Click(Refused, "BtnShow")
        Assert.Single(Shown)
        Assert.True(Refused.Visible)
        ' Ty "0" applies a 10% discount and returns the items through the shared TbAddItems table.
        Dim F = Open(New PointOfSales.FrmItemsSpecialOffers With {.Ty = "0"})
        C(F, "TxtDiscount").Text = "10"
        Click(F, "BtnShow")
        Assert.False(F.Visible)
        Dim Items = PointOfSales.ModPointOfSales.TbAddItems.Rows.Cast(Of DataRow)().ToList()
        Assert.Contains("1", Items.Select(Function(R) Convert.ToString(R("ItemID"))))
        Dim One = Items.First(Function(R) Convert.ToString(R("ItemID")) = "1")
        ' A 10% discount gives NetDetails = price x 0.9, both compared at 2 decimals.
        Assert.Equal(Math.Round(Val(One("price")) * 0.9, 2), Math.Round(Val(One("NetDetails")), 2))
        ' TbAddItems is shared module state, so it is cleared for later tests.
        PointOfSales.ModPointOfSales.TbAddItems.Clear()
    End Sub
    <Fact>
    Public Sub BlankToDateMeansNoDateFilterAndTimesBoundTheDay()
        AddInvoice(99122, 9)
        Dim F = Open(New PointOfSales.FrmReportOfSalesInvoices)
        ' An empty masked date shows only its separators, and BtnShow then applies no date filter.
        Assert.Equal("/  /", C(F, "DTTo").Text.Trim)
        Click(F, "BtnShow")
        Assert.Contains("99122", Column(F, "InvoiceID"))
        C(F, "DTFrom").Text = Today
        C(F, "DTTo").Text = Today
        C(F, "FromTime").Text = "10:30"
        C(F, "ToTime").Text = "23:59"
        ' Confirms the masked box accepted 10:30 as typed.
        Assert.Equal("10:30", C(F, "FromTime").Text)
        Click(F, "BtnShow")
        ' From 10:30 excludes the 10:00 document; from 09:59 it is listed again.
        Assert.DoesNotContain("99122", Column(F, "InvoiceID"))
        C(F, "FromTime").Text = "09:59"
        Click(F, "BtnShow")
        Assert.Contains("99122", Column(F, "InvoiceID"))
    End Sub
    <Fact>
    Public Sub OwnResourcesAndSettingsLoad()
        ' Culture and ResourceManager are excluded, leaving only the resource entries.
        Dim Props = GetType(PointOfSales.My.Resources.Resources).GetProperties(Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Where(Function(P) P.PropertyType IsNot GetType(Globalization.CultureInfo) AndAlso P.PropertyType IsNot GetType(Resources.ResourceManager)).ToList()
        ' Exactly 45 resource entries are expected, and each must load to a non-null value.
        Assert.Equal(45, Props.Count)
        For Each P In Props
            Assert.True(P.GetValue(Nothing) IsNot Nothing, P.Name)
        Next
    End Sub
    <Fact>
    Public Sub UserWithoutAllUsersRightSeesOnlyOwnInvoices()
        Exec("DELETE FROM UsersData WHERE UserID=99101")
        Exec("DELETE FROM UserDataPermission WHERE UserID=99101")
        Exec("INSERT INTO UsersData (UserID,UserName) VALUES (99101,'Test clerk')")
        ' 1000 positions, all 1 except position 134 (index 133), the right the branch cash test
        ' below names as picking the cashier.
        Exec("INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString) VALUES (99101,1,@P0)", New String("1"c, 133) & "0" & New String("1"c, 866))
        AddInvoice(99123, 9)
        AddInvoice(99124, 9, User:=99101)
        ' The logged-in user is switched to the clerk and restored to 1 in Finally.
        PointOfSales.ModPointOfSales.UserLoginID = "99101"
        Try
            For Each T In {GetType(PointOfSales.FrmReportOfSalesInvoices), GetType(PointOfSales.FrmReportOfSalesInvoicesPayment), GetType(PointOfSales.FrmReportOfSalesInvoicesProfit)}
                Dim F = Open(CType(Activator.CreateInstance(T), Form))
                C(F, "DTTo").Text = Today
                If F.Controls.Find("ToTime", True).Any() Then C(F, "FromTime").Text = "00:00" : C(F, "ToTime").Text = "23:59"
                Dim Users = CType(C(F, "CmbUserName"), ComboBox)
                Assert.False(Users.Enabled, T.Name)
                ' The disabled list is fixed on the clerk's own ID.
                Assert.Equal(99101, CInt(Users.SelectedValue))
                Click(F, "BtnShow")
                Assert.True(Column(F, "InvoiceID").Contains("99124"), T.Name)
                Assert.False(Column(F, "InvoiceID").Contains("99123"), T.Name)
            Next
        Finally
            PointOfSales.ModPointOfSales.UserLoginID = "1"
            Exec("DELETE FROM UsersData WHERE UserID=99101")
            Exec("DELETE FROM UserDataPermission WHERE UserID=99101")
        End Try
    End Sub
    <Fact>
    Public Sub QuotationsReportFindsPartOfTheCustomerName()
        AddInvoice(99155, 8)
        Dim F = Open(Of PointOfSales.FrmReportOfQuotation)()
        ' The filter must match when the text is only part of the customer's name.
        C(F, "TxtCustomerName").Text = "Cash"
        Click(F, "BtnShow")
        Assert.Contains("99155", Column(F, "InvoiceID"))
    End Sub

    <Fact>
    Public Sub UserWithoutShowRightSeesNoListOnOpening()
        ' All rights but showing the sales (244), delivery (246), sales movement (248), movement profit (238) and invoice profit (795) reports.
        Dim Rights = New String("1"c, 1000).ToCharArray()
        For Each N In {244, 246, 248, 238, 795}
            ' Positions are 1-based, so right N sits at index N - 1.
            Rights(N - 1) = "0"c
        Next
        Exec("DELETE FROM UsersData WHERE UserID=99101")
        Exec("DELETE FROM UserDataPermission WHERE UserID=99101")
        Exec("INSERT INTO UsersData (UserID,UserName) VALUES (99101,'Test clerk')")
        Exec("INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString) VALUES (99101,1,@P0)", New String(Rights))
        AddInvoice(99128, 9)
        AddInvoice(99129, 10)
        AddInvoice(99130, 20)
        PointOfSales.ModPointOfSales.UserLoginID = "99101"
        Try
            For Each T In {GetType(PointOfSales.FrmReportOfSalesInvoices), GetType(PointOfSales.FrmReportOfReturnSalesInvoices), GetType(PointOfSales.FrmReportOfDeliverySalesInvoices), GetType(PointOfSales.FrmMovementsSalesInvoice), GetType(PointOfSales.FrmMovementsSalesInvoiceClasses), GetType(PointOfSales.FrmMovementsSalesInvoiceProfit), GetType(PointOfSales.FrmReportOfSalesInvoicesProfit)}
                Dim F = Open(CType(Activator.CreateInstance(T), Form))
                Assert.False(CType(C(F, "BtnShow"), Button).Enabled, T.Name)
                ' The list is empty on opening, and Show stays disabled.
                Assert.True(Rows(F).Count = 0, T.Name)
            Next
        Finally
            PointOfSales.ModPointOfSales.UserLoginID = "1"
            Exec("DELETE FROM UsersData WHERE UserID=99101")
            Exec("DELETE FROM UserDataPermission WHERE UserID=99101")
        End Try
    End Sub

    <Fact>
    Public Sub CommissionTakesOnlyTheExpensesOfTheInvoicesOwnBranch()
        ' Sale 99128 of branch 1 and sale 99129 of branch 2 have the same number; each has expenses of its own.
        AddInvoice(99128, 9)
        AddInvoice(99129, 9)
        ' Moves the second sale to branch 2 under the same number 99128.
        Exec("UPDATE AllInvoices SET InvoiceID = 99128, BranchID = 2 WHERE InvoiceCode = 99129")
        Try
            Exec("INSERT INTO ExpensesPurchase_Sales (AccID,AccIDExp,Amount,BranchID,FinancialID,InvoiceID,TypeFrm,DateGr) VALUES ('1101','51',25,1,1,99128,9,@P0)", Today)
            ' 25 for branch 1's sale and 40 for branch 2's; only the 25 may reach the branch 1
            ' row.
            Exec("INSERT INTO ExpensesPurchase_Sales (AccID,AccIDExp,Amount,BranchID,FinancialID,InvoiceID,TypeFrm,DateGr) VALUES ('1101','51',40,2,1,99129,9,@P0)", Today)
            Dim F = Open(Of PointOfSales.FrmReportOfSalesInvoicesComission)()
            CType(C(F, "ChKStartBalance"), CheckBox).Checked = True
            Click(F, "BtnShow")
            Dim Sale = CType(CType(C(F, "DGVINVOICE"), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)().Single(Function(R) Convert.ToString(R("InvoiceID")) = "99128")
            Assert.Equal(25.0, CDbl(Sale("ExpAmount")))
        Finally
            Exec("DELETE FROM ExpensesPurchase_Sales WHERE TypeFrm=9 AND InvoiceID IN (99128,99129)")
        End Try
    End Sub

    <Fact>
    Public Sub WeeklySalesMovementStartsANewWeekOnItsFirstDay()
        ' From a week ago to today: the week of seven days, then today on its own.
        AddInvoice(99128, 9)
        ' Yesterday closes the seven days starting a week ago.
        Dim WeekAgo = Date.Today.AddDays(-7).ToString("yyyy/MM/dd"), Yesterday = Date.Today.AddDays(-1).ToString("yyyy/MM/dd")
        Dim F = Open(Of PointOfSales.FrmMovementsSalesInvoice)()
        C(F, "DtFrom").Text = WeekAgo
        ' Index 1 picks the weekly period.
        CType(C(F, "DUPeriod"), ComboBox).SelectedIndex = 1
        Click(F, "BtnShow")
        ' The first period runs from a week ago to yesterday, and the second holds only today.
        Assert.Equal({WeekAgo, Today}, Column(F, "FromDate").Take(2).ToArray())
        Assert.Equal({Yesterday, Today}, Column(F, "ToDate").Take(2).ToArray())
        ' The second row is today, where 99128's sale falls.
        Assert.True(Val(Column(F, "CASIN")(1)) >= 85)
    End Sub

    <Fact>
    Public Sub ItemByModelNumberClearsTheItemWhenAnUnknownNumberFollows()
        Dim F = Open(Of PointOfSales.FrmShowItemModeNo)()
        C(F, "TxtBarcodeNo").Text = "1"
        F.ShowItems()
        Assert.Equal("Item One", C(F, "LblItemName").Text)
        C(F, "TxtBarcodeNo").Text = "99999"
        F.ShowItems()
        Assert.Equal("", C(F, "LblItemName").Text)
        Assert.Empty(Column(F, "QuantityAv"))
    End Sub

    <Fact>
    Public Sub ItemByBarcodeReadsTheItemOfAWeighedBarcodeAfterItsFlag()
        ' Flag "22" ends at 2, item "1" at 3, price "00500" at 8.
        Dim Cls As New Classes.ClsClasses()
        Dim Names = {"PostFlag", "PosCode", "Price", "Weight", "CheckDigit"}
        ' Current values are kept so Finally can restore the registry settings whatever happens.
        Dim Kept = Names.Select(Function(N) Cls.GetRegValue(Cls.GetApplicationName, N)).ToArray()
        Try
            ' Zip pairs each setting with its value; Weight and CheckDigit are set to 0.
            For Each Pair In Names.Zip({"2", "3", "8", "0", "0"}, Function(N, V) {N, V})
                Cls.SetCommCurrentUserVar(Cls.GetApplicationName, Pair(0), Pair(1))
            Next
            Dim F = Open(Of PointOfSales.FrmShowItemBarCode)()
            C(F, "TxtBarcodeNo").Text = "22100500"
            F.ShowItems()
            Assert.Equal("1", C(F, "ItemNo").Text)
            Assert.Equal("Item One", C(F, "ItemName").Text)
        Finally
            For I = 0 To Names.Length - 1
                Cls.SetCommCurrentUserVar(Cls.GetApplicationName, Names(I), Kept(I))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub BranchCashTotalsOpenOnTheOwnCashierWithoutTheRightToPickOne()
        ' All rights but picking the cashier (134): the clerk has sold nothing, another user has.
        Dim Rights = New String("1"c, 1000).ToCharArray()
        ' Positions are 1-based, so right 134 sits at index 133.
        Rights(134 - 1) = "0"c
        Exec("DELETE FROM UsersData WHERE UserID=99101")
        Exec("DELETE FROM UserDataPermission WHERE UserID=99101")
        Exec("INSERT INTO UsersData (UserID,UserName) VALUES (99101,'Test clerk')")
        Exec("INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString) VALUES (99101,1,@P0)", New String(Rights))
        AddInvoice(99128, 9)
        PointOfSales.ModPointOfSales.UserLoginID = "99101"
        Try
            Dim B = Open(Of PointOfSales.FrmReportOfSalesInvoicesTotalPaymentBranches)()
            ' The last row is the clerk's own cashier total, 0, although user 1 sold 99128 today.
            Assert.Equal(0.0, Val(Column(B, "NetInv").Last()))
        Finally
            PointOfSales.ModPointOfSales.UserLoginID = "1"
            Exec("DELETE FROM UsersData WHERE UserID=99101")
            Exec("DELETE FROM UserDataPermission WHERE UserID=99101")
        End Try
    End Sub
End Class
