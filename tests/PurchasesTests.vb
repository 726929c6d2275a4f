Imports Xunit

''' <summary>
''' The purchase jobs through their own forms, against the database stand-in (db/start.sh): each
''' test opens the form as the main window does, fills its controls, clicks its buttons and reads
''' the database or the form back. The invoices a test saves, and purchase order 92001, are removed
''' again. Message boxes are answered Yes (or OK) and their texts kept in Shown.
''' </summary>
Public Class PurchasesTests
    Inherits JobTest

    ''' <summary>
    ''' Runs after every test, after the base class's own disposal. It removes each invoice code the
    ''' test kept in Saved, plus 92001, which the purchase-order test inserts by hand. Child rows go
    ''' first: expenses, then detail lines, then payments, and the header last. The detail and
    ''' payment deletes find their rows through the header, so they must run before it is gone. A
    ''' code listed twice, or never written, just matches nothing.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        For Each Code In Saved.Concat({"92001"})
            ' Limits the detail and payment deletes to codes whose header is one of the kinds
            ' these tests write. In this file, 12 is saved by the invoice form, 13 by the return
            ' form, and 11 and 36 by the order forms. Rows of other kinds that share a code are
            ' left alone.
            Dim Ours = " WHERE InvoiceCode = @P0 AND InvoiceCode IN (SELECT InvoiceCode FROM AllInvoices WHERE FrmValue IN (11, 12, 13, 36))"
            ' Expenses are matched by InvoiceID with TypeFrm 12. This is the same filter the
            ' expenses test reads them back with.
            Exec("DELETE FROM ExpensesPurchase_Sales WHERE TypeFrm = 12 AND InvoiceID = @P0", Code)
            Exec("DELETE FROM AllInvoicesDetails" & Ours, Code)
            Exec("DELETE FROM AllInvoicesDetailsPayment" & Ours, Code)
            Exec("DELETE FROM AllInvoices WHERE InvoiceCode = @P0 AND FrmValue IN (11, 12, 13, 36)", Code)
        Next
        ' Undoes the credit limit and period that the credit test puts on supplier account 2101.
        ' It runs even when that test failed halfway.
        Exec("UPDATE TreeAccount SET MaxBalance = 0, AccPeriod = '' WHERE AccID = '2101'")
    End Sub

    ''' <summary>Enters one line as a user does: the item number, leaving it, then quantity and price.</summary>
    Private Shared Sub AddLine(F As Form, Item As String, Qty As String, Price As String)
        ' Focus goes to the item box first so that the next focus change is a real leave. That
        ' leave lets the form take in the typed item before quantity and price are set.
        CType(C(F, "CmbItemNo"), Control).Focus()
        C(F, "CmbItemNo").Text = Item
        CType(C(F, "TxtQty"), Control).Focus()
        ' Pumps the message queue five times so the work queued by leaving the item box is done
        ' before the quantity is typed. Without it, the line could be added with the item's
        ' details not yet filled in.
        For I = 1 To 5
            Application.DoEvents()
        Next
        C(F, "TxtQty").Text = Qty
        C(F, "TxtPrice").Text = Price
        Click(F, "BtnAddItem")
    End Sub

    ''' <summary>A new invoice of the General Supplier with one line of 4 x 5 of item 1; returns its InvoiceCode.</summary>
    Private Function NewInvoice(F As Purchases.FrmPurchaseInvoices) As String
        ' The new code is read right after BtnNew and kept in Saved at once, so Dispose removes
        ' the invoice even if a later assertion fails.
        Click(F, "BtnNew")
        Dim Code As String = C(F, "TxtID").Text
        Saved.Add(Code)
        C(F, "CmbNameProvider").Text = "General Supplier"
        AddLine(F, "1", "4", "5")
        ' The joined message texts become the failure message, so a refused line shows why it was
        ' refused.
        Assert.True(Rows(F).Count = 1, String.Join(" / ", Shown))
        Return Code
    End Function

    ''' <summary>
    ''' One invoice is followed through saving, reopening by number and deleting. The stock of item
    ''' 1 goes up by 4 and comes back.
    ''' </summary>
    <Fact>
    Public Sub PurchaseInvoiceIsSavedFoundAgainAndDeleted()
        ' The starting stock of item 1. The test compares against it, so stock left by other data
        ' does not matter.
        Dim Before = QuantityAv("1")
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        Dim Code = NewInvoice(F)
        Dim No As String = C(F, "TxtInvoiceNo").Text
        Assert.Single(Rows(F))
        Click(F, "BtnSave")
        Assert.Equal(12, CInt(Scalar("SELECT FrmValue FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(No, CStr(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(CInt(Scalar("SELECT ProviderCustomerID FROM ProviderCustomers WHERE PCNameEng = 'General Supplier' AND FrmValueCust = 1")), CInt(Scalar("SELECT PrCuID FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        ' Total is 4 x 5 = 20. The net is that 20 plus the 15% tax of 3, which gives 23.
        Assert.Equal(20.0, CDbl(Scalar("SELECT TotalInv FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(23.0, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(4.0, CDbl(Scalar("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode = @P0 AND ItemID = '1'", Code)))
        Assert.Equal(Before + 4, QuantityAv("1"))

        ' Found again as the document search opens it.
        Dim G As New Purchases.FrmPurchaseInvoices
        ' The number is handed over before Open, as the document search does. The form then loads
        ' that invoice instead of starting empty.
        G.GetTypeAddj(0, No)
        Open(G)
        Assert.Equal(No, C(G, "TxtInvoiceNo").Text)
        Assert.Equal("1", CStr(Rows(G).Single().Cells("ItemID").Value))

        ' Deleting must remove the header and its lines and give the 4 pieces back to stock.
        Click(G, "BtnDelete")
        Assert.Equal(0, Count("AllInvoices WHERE InvoiceCode = @P0", Code))
        Assert.Equal(0, Count("AllInvoicesDetails WHERE InvoiceCode = @P0", Code))
        Assert.Equal(Before, QuantityAv("1"))
    End Sub

    <Fact>
    Public Sub PurchaseInvoiceEditedInItsWindowIsReplaced()
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        Dim Code = NewInvoice(F)
        Dim No As String = C(F, "TxtInvoiceNo").Text
        Click(F, "BtnSave")
        ' Picks the saved number in the form's list, so BtnEdit works on that invoice.
        Dim List As ListBox = C(F, "LisNo")
        List.SelectedIndex = List.FindStringExact(No)
        Click(F, "BtnEdit")
        ' A line clicked (the grid has the focus) comes back with its unit and warehouse, and goes back as it was.
        ClickLine(F)
        ' The clicked line must bring back the unit and warehouse it was saved with.
        Assert.Equal({"Piece", "Main Warehouse"}, {C(F, "CmbUnitName").Text, C(F, "CmbWarehoseName").Text})
        Click(F, "BtnAddItem")
        ' Re-adding the unchanged line must raise no message.
        Assert.Empty(Shown)
        ' The line must keep its price of 5.
        Assert.Equal(5.0, Val(Rows(F).Single().Cells("Price").Value))
        AddLine(F, "2", "3", "10")
        Click(F, "BtnSave")
        ' The code the form holds after saving is kept too. If it matches Code, the repeat is
        ' harmless.
        Saved.Add(C(F, "TxtID").Text)
        ' Exactly one header with this number must remain, so the edit replaced the invoice rather
        ' than adding a second one.
        Assert.Equal(1, Count("AllInvoices WHERE FrmValue = 12 AND InvoiceID = @P0 AND BranchID = 1 AND FinancialID = 1", No))
        ' The edited invoice keeps its first code and now has two lines: item 1 and item 2.
        Assert.Equal(2, Count("AllInvoicesDetails WHERE InvoiceCode = @P0", Code))
    End Sub

    <Fact>
    Public Sub PurchaseInvoiceNeedsALineAndALineNeedsAQuantity()
        ' Gives supplier account 2101 a limit of 5000 and a period of 30, so the status strip has
        ' values to show. Dispose sets them back to 0.
        Exec("UPDATE TreeAccount SET MaxBalance = 5000, AccPeriod = '30' WHERE AccID = '2101'")
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        Click(F, "BtnNew")
        Dim Code As String = C(F, "TxtID").Text
        Saved.Add(Code)
        ' On credit, the supplier's credit limit and period show in the status strip.
        C(F, "CmbNameProvider").Text = "General Supplier"
        ' Index 1 is the credit choice. It is this choice that makes the strip show the supplier's
        ' terms.
        C(F, "CmbTypeInvoice").SelectedIndex = 1
        Dim Strip As StatusStrip = C(F, "StatusStrip1")
        ' The limit must appear with thousands separators and two decimals.
        Assert.Equal({"5,000.00", "30"}, {Strip.Items("TsMaxCreditProvider").Text, Strip.Items("TsPeriodProvider").Text})
        ' An empty quantity must be refused: no row is added and there is one message.
        AddLine(F, "1", "", "5")
        Assert.Empty(Rows(F))
        Assert.Single(Shown)
        ' Saving with no lines is refused with a second message, and no header is written.
        Click(F, "BtnSave")
        Assert.Equal(0, Count("AllInvoices WHERE InvoiceCode = @P0", Code))
        Assert.Equal(2, Shown.Count)
    End Sub

    <Fact>
    Public Sub SearchOfPurchaseInvoicesListsTheSavedInvoice()
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        NewInvoice(F)
        Dim No As String = C(F, "TxtInvoiceNo").Text
        Click(F, "BtnSave")
        ' BtnFind opens the report form. Single also checks that only one such form is open.
        Click(F, "BtnFind")
        Dim R = Application.OpenForms.OfType(Of Purchases.FrmReportOfPurchasesInvoices)().Single()
        Dim Found = Rows(R).Single(Function(X) X.Cells("InvoiceID").Value.ToString() = No)
        Assert.Equal("General Supplier", Found.Cells("PCNameEng").Value.ToString())

        ' A double-click opens the invoice.
        DoubleClick(Found.Cells("InvoiceID"))
        ' More than one invoice form is open now. Exactly one may be visible, and it must be the
        ' one the double-click opened.
        Dim G = Application.OpenForms.OfType(Of Purchases.FrmPurchaseInvoices)().Single(Function(X) X.Visible)
        Assert.Equal(No, C(G, "TxtInvoiceNo").Text)
    End Sub

    <Fact>
    Public Sub PurchaseOrderIsShownAndHandedToANewInvoice()
        ' A hand-made order of kind 11 with number and code 92001. It has one line of item 2, 3 x
        ' 10 = 30. Dispose removes it through the fixed 92001 entry.
        Exec("INSERT INTO AllInvoices (InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID, DateGr, PrCuID, PayType, TotalInv, NetInv) VALUES (92001, 92001, 11, 1, 1, '2026/03/01', 1, 0, 30, 30)")
        Exec("INSERT INTO AllInvoicesDetails (InvoiceCode, ItemID, UnitID, WarehouseID, Quantity, QuantityFull, Price, TotalDetails, NetDetails) VALUES (92001, '2', 2, 2, 3, 1, 10, 30, 30)")
        Dim O As New Purchases.FrmOrderPurchase
        ' Loading by number before Open, as for invoices.
        O.GetTypeAddj(0, "92001")
        Open(O)
        Assert.Equal("2", CStr(Rows(O).Single().Cells("ItemID").Value))

        ' Transferring opens a new invoice form. Single checks that it is the only one open, and
        ' its code goes to Saved at once.
        Click(O, "BtnTransfer")
        Dim F = Application.OpenForms.OfType(Of Purchases.FrmPurchaseInvoices)().Single()
        Saved.Add(C(F, "TxtID").Text)
        Assert.Equal("92001", C(F, "TxtOrderNo").Text)
        Assert.Equal("2", CStr(Rows(F).Single().Cells("ItemID").Value))
    End Sub
    <Fact>
    Public Sub ReturnOfAPurchaseInvoiceTakesItsLinesAndIsSaved()
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        NewInvoice(F)
        Dim No As String = C(F, "TxtInvoiceNo").Text
        Click(F, "BtnSave")

        Dim R = Open(Of Purchases.FrmReturnPurchasesInvoices)()
        Click(R, "BtnNew")
        Dim Code As String = C(R, "TxtID").Text
        Saved.Add(Code)
        ' Typing the bought invoice's number and then moving focus away makes the form load that
        ' invoice. DoEvents lets the leave handling and its prompt run before the grid is read.
        Dim Inv As TextBox = C(R, "TxtInvoiceSalesNo")
        Inv.Focus()
        Inv.Text = No
        CType(C(R, "CmbItemNo"), Control).Focus()
        Application.DoEvents()
        ' "Return all items?" is answered Yes: the invoice's line comes over.
        Assert.Equal("1", CStr(Rows(R).Single().Cells("ItemID").Value))

        ' More than was bought is refused.
        AddLine(R, "1", "1", "5")
        Assert.Single(Rows(R))
        Assert.Equal(2, Shown.Count)

        Click(R, "BtnSave")
        Assert.Equal(13, CInt(Scalar("SELECT FrmValue FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        ' The return records the invoice it came from.
        Assert.Equal(No, CStr(Scalar("SELECT ReturnInvoiceID FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        ' The return's net equals the invoice's net of 23, since all 4 pieces came back.
        Assert.Equal(23.0, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
        Assert.Equal(4.0, CDbl(Scalar("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode = @P0", Code)))
    End Sub
    <Fact>
    Public Sub PurchasePricesAndMovementsReportTheSavedInvoice()
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        NewInvoice(F)
        Dim No As String = C(F, "TxtInvoiceNo").Text
        Click(F, "BtnSave")

        Dim P As New Purchases.FrmPricePurchaseItems
        ' The item is handed over before Open, so the form shows that item's purchase prices.
        P.GetItem("1")
        Open(P)
        Click(P, "BtnShow")
        Dim Line = Rows(P).Single(Function(R) Convert.ToString(R.Cells("InvoiceID").Value) = No)
        Assert.Equal("1", Convert.ToString(Line.Cells("ItemID").Value))
        Assert.Equal(4.0, Val(Line.Cells("Quantity").Value))
        ' The price and net before tax, and the net with the 15% tax the form adds: 4 x 5, 23.
        Assert.Equal({5.0, 20.0, 23.0}, {"Price", "NetDetails", "OtherPrice"}.Select(Function(X) Val(Line.Cells(X).Value)).ToArray())

        Dim M = Open(Of Purchases.FrmMovementsPurchaseInvoice)()
        C(M, "DTFrom").Text = "2026/01/01"
        C(M, "DTTo").Text = "2026/12/31"
        Click(M, "BtnShow")
        ' The last row is taken as the totals row.
        Dim Total = Rows(M).Last()
        ' Other invoices in the year may add to the totals, so the checks are at least 23 rather
        ' than equal to it.
        Assert.True(Val(Total.Cells("NETTotal").Value) >= 23)
        Assert.True(Val(Total.Cells("CASIN").Value) >= 23 AndAlso Val(Total.Cells("NCACIN").Value) >= 23)
    End Sub
    <Fact>
    Public Sub PurchaseMovementsKeepTheFractionOfTheQuantity()
        ' Bought today: 2.5 of item 1 and 1 of item 2, 3.5 in all, by day and by month.
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        ' This invoice is built by hand because it needs a fractional quantity, which NewInvoice
        ' does not enter.
        Click(F, "BtnNew")
        Saved.Add(C(F, "TxtID").Text)
        C(F, "CmbNameProvider").Text = "General Supplier"
        AddLine(F, "1", "2.5", "5")
        AddLine(F, "2", "1", "10")
        Click(F, "BtnSave")

        Dim M = Open(Of Purchases.FrmMovementsPurchaseInvoice)()
        ' Limiting both dates to today keeps earlier purchases out.
        C(M, "DTFrom").Text = Date.Today.ToString("yyyy/MM/dd")
        C(M, "DTTo").Text = Date.Today.ToString("yyyy/MM/dd")
        ' Indexes 0 and 1 group by day and by month. In each case the first and last rows must
        ' show 3.5 (2.5 + 1), not a rounded 3.
        For Each Period In {0, 1}
            CType(C(M, "DUPeriod"), ComboBox).SelectedIndex = Period
            Click(M, "BtnShow")
            Assert.Equal({3.5, 3.5}, {Rows(M).First(), Rows(M).Last()}.Select(Function(R) CDbl(R.Cells("Quantity").Value)).ToArray())
        Next
    End Sub
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub RequiredQuantitiesAreKeptAsAnOrderOfTheirKind(ByVal Shortages As Boolean)
        ' Items 2 and 3 get a request quantity of 10 and a request point of 200, so both show as
        ' required. The Finally block sets them back to 0, even after the Exit Sub below.
        Exec("UPDATE Quantity SET RequestQuantity = 10, RequestPoint = 200 WHERE ItemID IN ('2', '3') AND BranchID = 1")
        Try
            Dim F = Open(Of Purchases.FrmItemRequierdQuantity)()
            Click(F, "BtnShow")
            ' The shortages button and the transfer button each open an order form.
            Click(F, If(Shortages, "BtnSubBranch", "BtnTransfer"))
            ' OfType finds the shortages form too, because that form is a FrmOrderPurchase.
            Dim O = Application.OpenForms.OfType(Of Purchases.FrmOrderPurchase)().Single()
            Assert.Equal(Shortages, TypeOf O Is Purchases.FrmOrderShortagesBranches)
            Assert.Equal(10.0, Val(Rows(O).Single(Function(R) Convert.ToString(R.Cells("ItemID").Value) = "3").Cells("Quantity").Value))
            ' An unsaved order cannot be transferred yet.
            Assert.False(CType(C(O, "BtnTransfer"), Button).Enabled)

            Click(O, "BtnSave")
            ' The new order is taken as the highest code of its kind: 36 for shortages, 11
            ' otherwise.
            Dim Code As String = Convert.ToString(Scalar("SELECT MAX(InvoiceCode) FROM AllInvoices WHERE FrmValue = @P0", If(Shortages, 36, 11)))
            Saved.Add(Code)
            ' The form's title carries the order's InvoiceID.
            Assert.Equal(O.Text, Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode = @P0", Code)))
            Assert.Equal(2, Count("AllInvoicesDetails WHERE InvoiceCode = @P0 AND ItemID IN ('2', '3') AND Quantity = 10", Code))
            ' After saving, Save is off. Transfer turns on only for the plain order.
            Assert.False(CType(C(O, "BtnSave"), Button).Enabled)
            Assert.Equal(Not Shortages, CType(C(O, "BtnTransfer"), Button).Enabled)
            If Shortages Then Exit Sub

            ' The saved purchase order goes on to a new purchase invoice with its lines.
            Click(O, "BtnTransfer")
            Dim P = Application.OpenForms.OfType(Of Purchases.FrmPurchaseInvoices)().Single()
            Saved.Add(C(P, "TxtID").Text)
            Assert.Equal(O.Text, C(P, "TxtOrderNo").Text)
            Assert.Equal({"2", "3"}, Rows(P).Select(Function(R) Convert.ToString(R.Cells("ItemID").Value)).OrderBy(Function(I) I))

            ' The order's lines were priced, tax at their rate, so the invoice saves their net.
            Dim Priced = CDbl(Scalar("SELECT SUM(Quantity * Price * (100 + TaxPerItem) / 100) FROM AllInvoicesDetails WHERE InvoiceCode = @P0", Code))
            Assert.True(Priced > 0)
            ' A fund is picked so the invoice can be saved.
            CType(C(P, "CmbFund"), ComboBox).SelectedIndex = 0
            Click(P, "BtnSave")
            ' The invoice's net must match the order's priced total to two decimal places.
            Assert.Equal(Priced, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE FrmValue = 12 AND InvoiceCode = @P0", C(P, "TxtID").Text)), 2)
        Finally
            Exec("UPDATE Quantity SET RequestQuantity = 0, RequestPoint = 0 WHERE ItemID IN ('2', '3') AND BranchID = 1")
        End Try
    End Sub
    <Fact>
    Public Sub ExpensesOfAPurchaseInvoiceAreSavedAndReadBack()
        ' Adds account 52 as a purchase expense account, so the expenses grid has a line for it.
        ' The Finally block removes it again.
        Exec("INSERT INTO MainAccPurExp (AccPurchasesID) VALUES (52)")
        Try
            Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
            Dim Code = NewInvoice(F)
            Click(F, "BtnSave")
            ' InExp carries the invoice number, which the expense form opens with.
            Dim E As New Purchases.FrmExpPurchases_Sales With {.InExp = C(F, "TxtInvoiceNo").Text}
            Open(E)
            Dim Grid As DataGridView = C(E, "DGVINVOICE")
            ' Looks up a grid row's index by its expense account, so the cells are typed into the
            ' right line.
            Dim Line = Function(Acc As String) Rows(E).Single(Function(R) Convert.ToString(R.Cells("AccID").Value) = Acc).Index
            ' Paid from the Cash account picked in its list: 20 at 15% on 51 for the Main Cost Center (4), 12.5 without tax on 52.
            TypeCell(Grid, Line("51"), "AccNameTo", "Cash")
            TypeCell(Grid, Line("51"), "CmbCostCenter", "Main Cost Center")
            TypeCell(Grid, Line("51"), "Amount", "20")
            TypeCell(Grid, Line("51"), "PerTaxExp", "15")
            TypeCell(Grid, Line("52"), "AccNameTo", "Cash")
            TypeCell(Grid, Line("52"), "Amount", "12.5")
            Click(E, "BtnSave")
            ' Returns the number of expense rows, then for accounts 51 and 52 the paying account,
            ' amount, tax and cost center.
            Dim Kept = Function() Count("ExpensesPurchase_Sales WHERE InvoiceID = @P0 AND TypeFrm = 12", Code) & " " & String.Join(" ", {"51", "52"}.Select(Function(A) Scalar("SELECT CONCAT(AccID, ':', Amount, ':', TaxAmountExp, ':', CostCenterID) FROM ExpensesPurchase_Sales WHERE InvoiceID = @P0 AND TypeFrm = 12 AND AccIDExp = @P1", Code, A)))
            Assert.Equal("2 1101:20:3:4 1101:12.5:0:0", Kept())

            ' Opened again, the form reads both back and saves them unchanged.
            Dim Again = Open(New Purchases.FrmExpPurchases_Sales With {.InExp = E.InExp})
            ' Read back, the total is 20 + 3 + 12.5 = 35.5.
            Assert.Equal(35.5, Val(C(Again, "TxtTotals").Text))
            ' Saving again unchanged must leave the same two rows.
            Click(Again, "BtnSave")
            Assert.Equal("2 1101:20:3:4 1101:12.5:0:0", Kept())

            ' The reports of purchase invoices' expenses list the invoice with them, paid from Cash.
            Dim Report = Open(Of Purchases.FrmReportOfPurchase_SalesInvoices)()
            Click(Report, "BtnShow")
            Assert.Equal(35.5, Val(Rows(Report).Single(Function(X) Convert.ToString(X.Cells("InvoiceCode").Value) = Code).Cells("TotalInv").Value))
            Dim Details = Open(Of Purchases.FrmReportOfPurchase_SalesInvoices_Details)()
            C(Details, "TxtFromNo").Text = E.InExp
            Click(Details, "BtnShow")
            Assert.Equal({"Cash", "Cash"}, Rows(Details).Where(Function(X) Convert.ToString(X.Cells("InvoiceCode").Value) = Code).Select(Function(X) Convert.ToString(X.Cells("CustomerName").Value)))
            ' By the invoices' payment: the cash invoice is among the cash ones only.
            C(Details, "DTTo").Text = Date.Today.ToString("yyyy/MM/dd")
            ' Index 1 is the cash filter and index 2 is the other one. The invoice was saved as
            ' cash, so it appears under 1 only.
            For Each Pay In {1, 2}
                CType(C(Details, "CmbTypeInvoice"), ComboBox).SelectedIndex = Pay
                Click(Details, "BtnShow")
                Assert.Equal(Pay = 1, Rows(Details).Any(Function(X) Convert.ToString(X.Cells("InvoiceCode").Value) = Code))
            Next
            ' By the expense account, its line only; by the fund that paid, both lines, with their tax.
            CType(C(Details, "CmbTypeInvoice"), ComboBox).SelectedIndex = 0
            Dim Amounts = Function() Rows(Details).Where(Function(X) Convert.ToString(X.Cells("InvoiceCode").Value) = Code).Select(Function(X) Val(X.Cells("TotalInv").Value)).OrderBy(Function(A) A)
            ' Filtering by expense account 52 must leave only its 12.5 line.
            CType(C(Details, "CmbExp"), ComboBox).SelectedValue = "52"
            Click(Details, "BtnShow")
            Assert.Equal({12.5}, Amounts())
            ' Setting "0" clears the expense filter before the fund filter is tried.
            CType(C(Details, "CmbExp"), ComboBox).SelectedValue = "0"
            CType(C(Details, "CmbFund"), ComboBox).SelectedValue = 1101
            Click(Details, "BtnShow")
            ' Filtering by fund 1101 gives both lines, with tax included: 12.5 and 20 + 3 = 23.
            Assert.Equal({12.5, 23.0}, Amounts())
        Finally
            Exec("DELETE FROM MainAccPurExp WHERE AccPurchasesID = 52")
        End Try
    End Sub
    <Fact>
    Public Sub PercentDiscountOfALineComesOffBeforeItsTax()
        Dim F = Open(Of Purchases.FrmPurchaseInvoices)()
        Click(F, "BtnNew")
        C(F, "CmbNameProvider").Text = "General Supplier"
        CType(C(F, "CmbItemNo"), Control).Focus()
        C(F, "CmbItemNo").Text = "1"
        CType(C(F, "TxtQty"), Control).Focus()
        Application.DoEvents()
        C(F, "TxtQty").Text = "5"
        C(F, "TxtPrice").Text = "200"
        ' The trailing % makes the discount a percentage of the line rather than an amount.
        C(F, "TxtDiscountItems").Text = "10%"
        ' 5 x 200 less 10% is 900, and its 15% tax 135: the line comes to 1035.
        Assert.Equal({135.0, 1035.0}, {Val(C(F, "TxtTaxItem").Text), Val(C(F, "TxtNetItems").Text)})
    End Sub
    <Fact>
    Public Sub FundBalanceShowsWhenNoSupplierIsChosen()
        ' The old opening debit is kept so the Finally block can put it back exactly.
        Dim Old = Scalar("SELECT StartDebit FROM AccountBalance WHERE AccID = '1101' AND BranchID = 1 AND FinancialID = 1")
        ' Adding 500 to the fund's opening debit makes its balance one the label must really read.
        Exec("UPDATE AccountBalance SET StartDebit = StartDebit + 500 WHERE AccID = '1101' AND BranchID = 1 AND FinancialID = 1")
        Try
            ' The expected balance is read from the view after the change, so it includes the 500.
            Dim Balance = CDbl(Scalar("SELECT Balance FROM ViewChartOfAccount WHERE AccID = '1101' AND BranchID = 1 AND FinancialID = 1"))
            For Each F As Form In {Open(Of Purchases.FrmPurchaseInvoices)(), Open(Of Purchases.FrmReturnPurchasesInvoices)()}
                Click(F, "BtnNew")
                ' A supplier typed by name only, paid from the Main Fund picked in its list.
                Dim Supplier As ComboBox = C(F, "CmbNameProvider")
                ' Clearing the selection leaves only a typed name, so no supplier is chosen.
                Supplier.SelectedIndex = -1
                Supplier.Text = "Walk-in supplier"
                Dim Fund As ComboBox = C(F, "CmbFund")
                Fund.SelectedIndex = 0
                ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, which
                ' WinForms raises only for user changes. So the protected method is called through
                ' reflection, as a user's pick would.
                GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fund, {EventArgs.Empty})
                ' Commas are stripped so the formatted label can be compared as a number. The
                ' form's name marks which of the two forms failed.
                Assert.True(Balance = Val(CStr(C(F, "LblProviderBalance").Text).Replace(",", "")), F.Name)
            Next
        Finally
            Exec("UPDATE AccountBalance SET StartDebit = @P0 WHERE AccID = '1101' AND BranchID = 1 AND FinancialID = 1", Old)
        End Try
    End Sub
    <Fact>
    Public Sub ExpensesOfAPostedPurchaseInvoiceStayLockedWithoutTheRightToChangePosted()
        ' Invoice 92101 has its ledger entry (document type 18); the user may save and delete expenses (307, 308) but not change posted ones (342).
        Dim Today = Date.Today.ToString("yyyy/MM/dd")
        ' A hand-made purchase invoice (kind 12) dated today. It is kept in Saved so Dispose
        ' removes it.
        Exec("INSERT INTO AllInvoices (InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID, DateGr, TimeIN, PrCuID, NetInv) VALUES (92101, 92101, 12, 1, 1, @P0, '10:00', 1, 20)", Today)
        Saved.Add("92101")
        ' The ledger entry and its detail carry the invoice number as DocNo, which ties them to
        ' 92101.
        Exec("INSERT INTO MoveGaid (MoveID, MoveCode, BranchID, FinancialID, DateGr, DocNo, GaneralType) VALUES (92101, 92101, 1, 1, @P0, '92101', 18)", Today)
        Exec("INSERT INTO MoveGaidDetails (MovementID, AccID, DebitLocal, DocNo, GaneralType, BranchID, FinancialID) VALUES (92101, '1101', 20, '92101', 18, 1, 1)")
        ' A 1000-character permission string that is all ones except character 342, built as 341
        ' ones, one zero and 658 ones.
        Exec("UPDATE UserDataPermission SET PermssisonString = @P0 WHERE UserID = 1 AND BranchID = 1", New String("1"c, 341) & "0" & New String("1"c, 658))
        Try
            Dim E = Open(New Purchases.FrmExpPurchases_Sales With {.InExp = "92101"})
            ' With that one right off, both Save and Delete must be disabled on the posted
            ' invoice's expenses.
            Assert.False(CType(C(E, "BtnSave"), Button).Enabled)
            Assert.False(CType(C(E, "BtnDelete"), Button).Enabled)
        Finally
            ' Restores all 1000 permissions, then removes the ledger detail before its header.
            Exec("UPDATE UserDataPermission SET PermssisonString = @P0 WHERE UserID = 1 AND BranchID = 1", New String("1"c, 1000))
            Exec("DELETE FROM MoveGaidDetails WHERE MovementID = 92101")
            Exec("DELETE FROM MoveGaid WHERE MoveID = 92101")
        End Try
    End Sub
End Class
