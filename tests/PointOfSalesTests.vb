Imports System.Data.SqlClient
Imports Xunit

''' <summary>
''' The selling jobs of PointOfSales through their own forms, against the database stand-in
''' (db/start.sh): each test opens the form as the main window does, fills its controls, clicks its
''' buttons and reads the database or the form back. The documents a test saves are removed again.
''' Message boxes are answered Yes and their texts kept in Shown.
''' </summary>
Public Class PointOfSalesTests
    Inherits JobTest

    ''' <summary>
    ''' Deletes the rows of every document a test saved from the three invoice tables by
    ''' InvoiceCode. Only tests that called AddSecondChoices also have the extra funds, cars,
    ''' branches, carton unit, warehouse, stock, van salesman and alternative item removed. The
    ''' deletes match the inserts of AddSecondChoices row for row, so a change to one needs the same
    ''' change to the other.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' Saved may hold the same code twice. A repeated code only runs the same three deletes
        ' again, which find nothing.
        For Each Code In Saved
            ' The same InvoiceCode keys the header, its lines and its payments, so one parameter
            ' clears a whole document across the three tables.
            For Each T In {"AllInvoices", "AllInvoicesDetails", "AllInvoicesDetailsPayment"}
                Exec("DELETE FROM " & T & " WHERE InvoiceCode=@P0", Code)
            Next
        Next
        ' Stays False unless AddSecondChoices ran in this test, so tests that never added the
        ' second choices leave those tables alone.
        If SecondChoices Then
            Exec("DELETE FROM MainData WHERE MDCode IN (9,10,11)")
            Exec("DELETE FROM CarsData WHERE NoID IN (1,2)")
            Exec("DELETE FROM CustomersBranch WHERE ID IN (1,2)")
            Exec("DELETE FROM UnitsItems WHERE UnitID=11")
            Exec("DELETE FROM BranchsAndWarehouse WHERE BWCode=3")
            Exec("DELETE FROM Quantity WHERE WareHouseID=3")
            Exec("DELETE FROM SalesManInfo WHERE SalesManCode=2")
            Exec("DELETE FROM ItemsAlternative WHERE AlterItem='1'")
        End If
    End Sub

    ''' <summary>
    ''' Set by AddSecondChoices and read by Dispose: a single flag that decides whether the fixed
    ''' second-choice rows are deleted.
    ''' </summary>
    Private SecondChoices As Boolean

    ''' <summary>Gives branch 1 a second fund (9), cost centre (10), cars 1 and 2, branches 1 and 2 of the Cash Customer, a carton (unit 11) of items 1 and 2 and a second warehouse (3) holding them, item 2 as an alternative of item 1 and a van salesman (2) selling his own goods; Dispose takes them away again.</summary>
    Private Sub AddSecondChoices()
        ' Set before any insert runs, so Dispose still cleans up the rows that did go in if a
        ' later insert throws.
        SecondChoices = True
        ' Three MainData rows under branch 1: code 9 with account 1101, code 10 and code 11. The
        ' tests pick 9 in CmbFund, 10 in CmbCostCenter and 11 as a unit, and read them back as
        ' "Second Fund", "Second Cost Center" and "Carton".
        Exec("INSERT INTO MainData(MDCode,MDCodeID,MBranchID,MName,MNameEng,MFrmValue,MAccID) VALUES(9,2,1,'صندوق ثان','Second Fund',0,1101),(10,2,1,'مركز ثان','Second Cost Center',5,0),(11,2,1,'كرتون','Carton',1,0)")
        Exec("INSERT INTO CarsData(NoID,TypeCar,PlantNo) VALUES(1,'Van','A 1'),(2,'Truck','B 2')")
        Exec("INSERT INTO CustomersBranch(ID,BranchID,CustomerID,PCName) VALUES(1,1,1,'North'),(2,1,1,'South')")
        ' One carton row per item, built from Items so both items get one: 12 pieces, barcode
        ' '200' followed by the item id, not the default unit, and a price of ItemID*120. Item 1
        ' gives 120 and item 2 gives 240.
        Exec("INSERT INTO UnitsItems(BranchID,ItemID,UnitID,Qty,UnitBarcode,UnitDefaut,UnitSalesPrice) SELECT 1,ItemID,11,12,CONCAT('200',ItemID),'False',ItemID*120 FROM Items WHERE ItemID IN ('1','2')")
        Exec("INSERT INTO BranchsAndWarehouse(BWCode,BwCodeID,BWAccID,BWBrWaName,BWBrWaNameEng,BWType) VALUES(3,'3','110301','مستودع ثان','Second Warehouse',1)")
        ' Stock of 100 in warehouse 3 with an empty batch for items 1 and 2. The item search and
        ' Alternative Items answers in AnswerForm look for exactly these rows.
        Exec("INSERT INTO Quantity(ItemID,BranchID,WareHouseID,BatchNo,QuantityIn,QuantityAv) SELECT ItemID,1,3,'',100,100 FROM Items WHERE ItemID IN ('1','2')")
        ' Salesman 2 has HisWarhouse set to 1. The sales invoice test expects the form to refuse
        ' him while the lines come from a warehouse.
        Exec("INSERT INTO SalesManInfo(SalesManCode,SalName,SalNameEng,BranchID,AccID,SalType,HisWarhouse) VALUES(2,'مندوب متجول','Van Salesman',1,'',0,1)")
        ' AlterItem '1' with ItemID '2' lists item 2 as the alternative for item 1, which is what
        ' MAlterItems offers.
        Exec("INSERT INTO ItemsAlternative(AlterItem,AlterNotes,ItemID) VALUES('1','','2')")
    End Sub

    ''' <summary>Finds document No through the form's Find report and opens it by a double click, as a user does; returns the form that shows it.</summary>
    Private Shared Function FindAgain(Of TReport As Form, TForm As Form)(F As Form, No As String) As TForm
        ' BtnFind must open exactly one report of type TReport. Single throws if there are none or
        ' several, so any earlier report of that type has to be closed first.
        Click(F, "BtnFind")
        Dim R = Application.OpenForms.OfType(Of TReport)().Single()
        ' The report is filtered from this number only. The row is then looked up by InvoiceID, so
        ' other rows the report shows do no harm.
        C(R, "TxtFromNo").Text = No
        Click(R, "BtnShow")
        ' The double click goes to the InvoiceID cell of the one row whose InvoiceID equals No.
        ' Single fails the test when the report shows that document twice or not at all.
        DoubleClick(Rows(R).Single(Function(X) Convert.ToString(X.Cells("InvoiceID").Value) = No).Cells("InvoiceID"))
        ' Returns the single visible form of type TForm. If a second form of that type were
        ' visible, Single would throw.
        Return Application.OpenForms.OfType(Of TForm)().Single(Function(X) X.Visible)
    End Function

    ''' <summary>The texts the named lists of the form show.</summary>
    Private Shared Function Texts(F As Form, ParamArray Names() As String) As String()
        ' Returns one text per name, in the order the names are given, so callers compare the
        ' result with an array in that same order.
        Return Names.Select(Function(N) CStr(C(F, N).Text)).ToArray()
    End Function

    ''' <summary>Fund, cost centre, car and customer branch of a document as AllInvoices keeps them.</summary>
    Private Shared Function HeaderChoices(Code As String) As String
        ' The columns are joined as CashierID, CostCenterID, CarID and QutationID with single
        ' spaces. "9 10 2 2" therefore reads as fund 9, cost centre 10, car 2 and customer branch
        ' 2.
        Return Convert.ToString(Scalar("SELECT CONCAT(CashierID,' ',CostCenterID,' ',CarID,' ',QutationID) FROM AllInvoices WHERE InvoiceCode=@P0", Code))
    End Function

    ''' <summary>Confirms the payment dialog as it stands, takes every line the original invoice offers for return, picks item 1 in warehouse 3 in the item search and item 2 in warehouse 3 in Alternative Items.</summary>
    Protected Overrides Sub AnswerForm(F As Form)
        ' Each If checks its own dialog type and acts only on modal dialogs, so a form of the same
        ' type shown modelessly by a test is not answered.
        If TypeOf F Is PointOfSales.FrmPaymentInvoiceBooking AndAlso F.Modal Then CType(F, PointOfSales.FrmPaymentInvoiceBooking).BtnOk.PerformClick()
        ' Select all and then Add take every line the original invoice offers for return.
        If TypeOf F Is PointOfSales.FrmShowOragnalInvoice AndAlso F.Modal Then
            CType(F, PointOfSales.FrmShowOragnalInvoice).BtnSelectAll.PerformClick()
            CType(F, PointOfSales.FrmShowOragnalInvoice).BtnAdd.PerformClick()
        End If
        ' First throws when no row has item 1 in warehouse 3. The tests that open the item search
        ' therefore call AddSecondChoices, which puts stock of item 1 in warehouse 3.
        If TypeOf F Is BasicData.FrmSearchItemsAll AndAlso F.Modal Then DoubleClick(Rows(F).First(Function(R) Convert.ToString(R.Cells("ItemID").Value) = "1" AndAlso Convert.ToString(R.Cells("WareHouseID").Value) = "3").Cells("ItemID"))
        If TypeOf F Is BasicData.FrmSearchItemsAlternative AndAlso F.Modal Then DoubleClick(Rows(F).First(Function(R) Convert.ToString(R.Cells("ItemID").Value) = "2" AndAlso Convert.ToString(R.Cells("WareHouseID").Value) = "3").Cells("ItemID"))
        ' The name and mobile typed here come back in the SMS test. There the gateway text shows
        ' the mobile 0501234567 as 966501234567.
        If TypeOf F Is PointOfSales.FrmDetailCustomer AndAlso F.Modal Then
            CType(F, PointOfSales.FrmDetailCustomer).TxtCustomerName.Text = "Walk-in Ali"
            CType(F, PointOfSales.FrmDetailCustomer).TxtMobileNo.Text = "0501234567"
            CType(F, PointOfSales.FrmDetailCustomer).BtnSave.PerformClick()
        End If
    End Sub

    ''' <summary>Types an item number and leaves the box, as the cashier does.</summary>
    Private Shared Sub EnterItem(F As Form, Item As String, Qty As String)
        C(F, "CmbItemNo").Text = Item
        ' Calls the form's non-public leave handler by reflection, as focus leaving the box would.
        ' GetMethod returns Nothing if the form has no handler of that name, and Invoke on Nothing
        ' then throws. The form itself is passed as sender.
        F.GetType().GetMethod("CmbItemNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        ' Runs any messages the leave handler posted before the quantity is typed.
        Application.DoEvents()
        ' Typed after the handler ran, so this quantity replaces whatever the handler put in
        ' TxtQty.
        C(F, "TxtQty").Text = Qty
    End Sub

    ''' <summary>Types the offer's special item number and leaves the box, as the user does.</summary>
    Private Shared Sub EnterSpecialItem(F As PointOfSales.FrmSpecialOffers, Item As String)
        F.CmbItemSpNo.Text = Item
        ' Same reflection call as EnterItem, made for the offer's special-item box, without a
        ' DoEvents or a quantity afterwards.
        F.GetType().GetMethod("CmbItemSpNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
    End Sub

    ''' <summary>Runs Job with the scale barcode layout in the registry (flag at 2, item code to 3, price to 8, check digit 9), then takes the layout away.</summary>
    Private Shared Sub WithScaleLayout(Job As Action)
        ' Four name and value pairs written as registry strings. The values are end positions in
        ' the scanned code: flag in 1–2, item code in 3, price in 4–8 and check digit in 9.
        Dim Layout = {({"PostFlag", "2"}), ({"PosCode", "3"}), ({"Price", "8"}), ({"CheckDigit", "9"})}
        ' The values live under HKEY_CURRENT_USER\Software\ followed by the application name that
        ' ClsClasses reports.
        Dim Key = "Software\" & New Classes.ClsClasses().GetApplicationName()
        Using K = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Key)
            For Each L In Layout
                K.SetValue(L(0), L(1))
            Next
        End Using
        ' The Finally deletes the layout even when an assertion inside Job fails, so a failed
        ' scale test does not leave the layout for later tests.
        Try
            Job()
        Finally
            ' DeleteValue with False does not throw for a value that is already gone.
            Using K = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Key)
                For Each L In Layout
                    K.DeleteValue(L(0), False)
                Next
            End Using
        End Try
    End Sub

    ''' <summary>Scans 201002305 into the item box: flag "20", item 1, price 002.30 and a check digit, that is 0.23 of item 1 at 10.</summary>
    Private Shared Sub ScanWeighedItem(F As Form)
        ' With the layout of WithScaleLayout, the nine characters split as 20 | 1 | 00230 | 5. A
        ' price of 2.30 for item 1 at 10 is the 0.23 the scale tests expect in TxtQty.
        C(F, "CmbItemNo").Text = "201002305"
        F.GetType().GetMethod("CmbItemNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The newest document of a form value: its code, or "" when there is none.</summary>
    ''' <summary>Enters the number of the invoice Code in the form's invoice box and leaves it, as a user does.</summary>
    Private Shared Sub TakeInvoice(F As Form, Code As String)
        ' Enters InvoiceID, the number a user sees, which is looked up from InvoiceCode, the key
        ' the tests keep. Controls.Find searches child containers too. Index (0) throws if the
        ' form has no TxtInvoiceSalesNo.
        F.Controls.Find("TxtInvoiceSalesNo", True)(0).Text = Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode=@P0", Code))
        F.GetType().GetMethod("TxtInvoiceSalesNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Shared Function LastCode(FrmValue As Integer) As String
        ' Gives the largest code of the form value in branch 1. Convert.ToString turns a NULL into
        ' "", so a form value with no documents gives "". The tests use 9 for sales, 10 for
        ' returns, 20 for deliveries, 21 for offers, 30 and 31 for job orders and their returns,
        ' and 8 for quotations.
        Return Convert.ToString(Scalar("SELECT MAX(InvoiceCode) FROM AllInvoices WHERE FrmValue=@P0 AND BranchID=1", FrmValue))
    End Function

    ''' <summary>A cash sales invoice of the Salesman, 3 x item 1 (34.5 with tax), saved through the form (Pick sets its other lists); returns its code.</summary>
    Private Function NewSalesInvoice(Optional Pick As Action(Of PointOfSales.FrmSalesInvoices) = Nothing) As String
        Dim S = Open(Of PointOfSales.FrmSalesInvoices)()
        Click(S, "BtnNew")
        ' Index 0 of CmbTypeInvoice is the cash invoice that this helper's summary describes.
        S.CmbTypeInvoice.SelectedIndex = 0
        S.CmbNameSalesman.SelectedValue = 1
        ' Pick runs after the salesman is chosen and before the item is entered, so its lists are
        ' already set when the line is added and saved.
        If Pick IsNot Nothing Then Pick(S)
        EnterItem(S, "1", "3")
        Click(S, "BtnAddItem")
        Click(S, "BtnSave")
        ' The saved invoice is taken to be the newest code of form value 9 in branch 1. It is
        ' added to Saved at once so Dispose removes it even if a later assertion fails. 34.5 is 3
        ' x 10 plus 15% tax.
        Dim Code = LastCode(9)
        Saved.Add(Code)
        Return Code
    End Function

    ''' <summary>A sales invoice of 3 x item 1, and a return of an earlier financial year under the same number that took back all 3; returns the sale's code.</summary>
    Private Function SaleWithAnotherYearsReturn() As String
        Dim Code = NewSalesInvoice()
        ' The new code is one above the largest code in the whole table. It also becomes the
        ' return's InvoiceID, so it cannot collide with an existing code.
        Dim Ret = Convert.ToString(CInt(Scalar("SELECT MAX(InvoiceCode) FROM AllInvoices")) + 1)
        Saved.Add(Ret)
        ' The copied header has form value 10, FinancialID one below the sale's, and
        ' ReturnInvoiceID pointing at the sale's InvoiceID. The return names the sale's number but
        ' belongs to the year before it.
        Exec("INSERT INTO AllInvoices(InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,ReturnInvoiceID,DateGr) SELECT @P1,@P1,10,BranchID,FinancialID-1,InvoiceID,DateGr FROM AllInvoices WHERE InvoiceCode=@P0", Code, Ret)
        ' Copies each sale line unchanged under the return's code, so the earlier-year return
        ' takes back all 3 of item 1.
        Exec("INSERT INTO AllInvoicesDetails(InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityFull,Price,TotalDetails,OfferItem,ProductItem,SpeciaState) SELECT @P1,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityFull,Price,TotalDetails,OfferItem,ProductItem,SpeciaState FROM AllInvoicesDetails WHERE InvoiceCode=@P0", Code, Ret)
        Return Code
    End Function

    ''' <summary>The sales (before tax) of the Salesman up to today as Account Salesman Balance shows them.</summary>
    Private Function SalesmanSales() As Double
        Dim F = Open(Of PointOfSales.FrmAccountSalesmanBalance)()
        ' The end date is today in yyyy/MM/dd, so an invoice saved earlier in the test falls
        ' within the report.
        F.DTTo.Text = Date.Today.ToString("yyyy/MM/dd")
        Click(F, "BtnShow")
        ' Single throws unless the report shows exactly one row for salesman 1. Val reads a
        ' non-numeric cell as 0.
        Return Val(Rows(F).Single(Function(R) Convert.ToString(R.Cells("SalesManCode").Value) = "1").Cells("TotalSales").Value)
    End Function

    <Fact>
    Public Sub SalesInvoiceEditedOrFoundAgainKeepsItsLists()
        AddSecondChoices()
        ' The lambda runs inside NewSalesInvoice after the salesman is chosen, so every list below
        ' is set before item 1 is added and the invoice saved.
        Dim Code = NewSalesInvoice(Sub(F)
                                       ' Clearing the selection first makes the choice of customer
                                       ' 1 a change from no selection.
                                       F.CmbNameCustomers.SelectedIndex = -1
                                       F.CmbNameCustomers.SelectedValue = 1
                                       F.CmbFund.SelectedValue = 9
                                       F.CmbCostCenter.SelectedValue = 10
                                       C(F, "CmbCarName").SelectedValue = 2
                                       F.CmbBranchCustomer.SelectedValue = 2
                                   End Sub)
        Assert.Equal("9 10 2 2", HeaderChoices(Code))
        ' NewSalesInvoice's sales form is the last one opened. Edit and Save with no changes must
        ' leave the stored header as it was.
        Click(Opened.Last(), "BtnEdit")
        Click(Opened.Last(), "BtnSave")
        Assert.Equal("9 10 2 2", HeaderChoices(Code))
        ' FindAgain works with the number users see, so the InvoiceID is fetched for the
        ' InvoiceCode.
        Dim No = Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode=@P0", Code))
        Dim S = FindAgain(Of PointOfSales.FrmReportOfSalesInvoices, PointOfSales.FrmSalesInvoices)(Opened.Last(), No)
        Assert.Equal(No, C(S, "TxtInvoiceNo").Text)
        Assert.Equal("Salesman", C(S, "CmbNameSalesman").Text)
        Assert.Equal("Second Fund", S.CmbFund.Text)
        Assert.Equal("South", S.CmbBranchCustomer.Text)

        ' In Edit, the clicked line comes back with its unit and warehouse and is added again.
        Click(S, "BtnEdit")
        ClickLine(S)
        ' Unit 2 and warehouse 2 are what the line was first saved with, as the later count of one
        ' line with UnitID 2 and WarehouseID 2 confirms.
        Assert.Equal(2, S.CmbUnitName.SelectedValue)
        Assert.Equal(2, S.CmbWarehoseName.SelectedValue)
        Click(S, "BtnAddItem")
        ' A van salesman is refused while the lines come from a warehouse: the Salesman comes back.
        S.CmbNameSalesman.Focus()
        S.CmbNameSalesman.SelectedValue = 2
        ' Reading back 1 means the form put the Salesman back instead of keeping the van salesman.
        Assert.Equal(1, S.CmbNameSalesman.SelectedValue)
        ' Item Prices: item 1 picked in the second warehouse keeps it and is added from there.
        S.CmbItemNo.Focus()
        ' The price menu opens the item search, and AnswerForm double clicks item 1 in warehouse 3
        ' there. The next line checks that warehouse 3 carried over.
        S.MPriceItems.PerformClick()
        Application.DoEvents()
        Assert.Equal(3, S.CmbWarehoseName.SelectedValue)
        C(S, "TxtQty").Text = "2"
        Click(S, "BtnAddItem")
        ' Alternative Items: item 2 picked in the second warehouse for item 1 likewise.
        S.CmbItemNo.Text = "1"
        S.CmbItemNo.Focus()
        ' The alternative menu opens Alternative Items for item 1, and AnswerForm picks item 2 in
        ' warehouse 3.
        S.MAlterItems.PerformClick()
        Application.DoEvents()
        Assert.Equal(3, S.CmbWarehoseName.SelectedValue)
        C(S, "TxtQty").Text = "2"
        Click(S, "BtnAddItem")
        Click(S, "BtnSave")
        ' No message may contain the unit or fund texts that ClsClasses gives for those keys.
        ' Shown has kept every message box since the test began.
        Assert.DoesNotContain(Shown, Function(M) M.Contains(New Classes.ClsClasses().GetMsg("CmbUnitN")) OrElse M.Contains(New Classes.ClsClasses().GetMsg("CashFundN")))
        Assert.Equal("9 10 2 2", HeaderChoices(Code))
        ' The re-added edited line is still one line in unit 2 and warehouse 2. The two lines
        ' picked in the second warehouse make up the count of 2 below.
        Assert.Equal(1, Count("AllInvoicesDetails WHERE InvoiceCode=@P0 AND UnitID=2 AND WarehouseID=2", Code))
        Assert.Equal(2, Count("AllInvoicesDetails WHERE InvoiceCode=@P0 AND WarehouseID=3", Code))
    End Sub

    ''' <summary>With the settings file fixing this station's warehouse (3) and fund (9), a sales invoice opens with both selected and locked and saves them.</summary>
    <Fact>
    Public Sub StationsFixedWarehouseAndFundAreSelectedLockedAndSaved()
        AddSecondChoices()
        ' Opens the .exe.config of the assembly that holds FrmPrintes. Settings written here are
        ' saved to that file, not held in memory only.
        Dim Config = System.Configuration.ConfigurationManager.OpenExeConfiguration(GetType(SettingSystem.FrmPrintes).Assembly.Location)
        Dim Fix = Sub(Warehouse As String, Fund As String)
                      Config.AppSettings.Settings("WarehousePosID").Value = Warehouse
                      Config.AppSettings.Settings("CashierPosID").Value = Fund
                      Config.Save()
                      ' StartSession runs after each save, so the form opened next sees the new
                      ' values.
                      SettingSystem.FrmPrintes.StartSession()
                  End Sub
        Try
            Fix("3", "9")
            Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
            Click(F, "BtnNew")
            F.CmbTypeInvoice.SelectedIndex = 0
            Assert.Equal(9, F.CmbFund.SelectedValue)
            Assert.False(F.CmbFund.Enabled)
            EnterItem(F, "1", "3")
            Assert.Equal(3, F.CmbWarehoseName.SelectedValue)
            Assert.False(F.CmbWarehoseName.Enabled)
            Click(F, "BtnAddItem")
            Click(F, "BtnSave")
            Dim Code = LastCode(9)
            Saved.Add(Code)
            ' Scalar takes the first row of the join. With a single line the result is the
            ' header's fund 9 and the line's warehouse 3.
            Assert.Equal("9 3", Convert.ToString(Scalar("SELECT CONCAT(CashierID,' ',WarehouseID) FROM AllInvoices JOIN AllInvoicesDetails ON AllInvoicesDetails.InvoiceCode=AllInvoices.InvoiceCode WHERE AllInvoices.InvoiceCode=@P0", Code)))
        Finally
            ' Puts "0" back for both settings whether the test passed or failed, since the config
            ' file outlives the test.
            Fix("0", "0")
        End Try
    End Sub

    <Fact>
    Public Sub SalesInvoiceSavesFindsAndDeletes()
        Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
        Click(F, "BtnNew")
        Click(F, "BtnSave")
        ' Saving a new invoice with no lines only shows the enter-item message. Before is read
        ' after it, so Before is the newest code before any save.
        Assert.Contains(Shown, Function(S) S.Contains(New Classes.ClsClasses().GetMsg("ENTREITEMN")))
        ' Stock is read before the sale so the later checks can compare against it: down by 3
        ' after the save, back to it after the delete.
        Dim Before = LastCode(9), InStock = QuantityAv("1")

        F.CmbTypeInvoice.SelectedIndex = 0
        EnterItem(F, "1", "2")
        Assert.Equal("Item One", F.CmbItemName.Text)
        ' Ctrl+F in the quantity box shows the bonus box: 2 sold and 1 given.
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TxtQty, {New KeyEventArgs(Keys.Control Or Keys.F)})
        Assert.True(F.TxtBounsQty.Visible)
        F.TxtBounsQty.Text = "1"
        Click(F, "BtnAddItem")
        Assert.Equal(1, Rows(F).Count)
        ' 2 sold at 10 is 20 and 15% tax brings it to 23. The bonus unit adds nothing to the net.
        Assert.Equal(23, Val(F.TxtNet.Text))
        Click(F, "BtnSave")
        Dim Code = LastCode(9)
        Assert.NotEqual(Before, Code)
        Saved.Add(Code)
        Assert.Equal(23, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
        ' FrmValue 1 picks the payment row that holds the 23 paid in cash.
        Assert.Equal(23, CDbl(Scalar("SELECT AmountCash FROM AllInvoicesDetailsPayment WHERE InvoiceCode=@P0 AND FrmValue=1", Code)))
        Assert.Equal("1 2 1", Convert.ToString(Scalar("SELECT CONCAT(ItemID,' ',Quantity,' ',QuantityBouns) FROM AllInvoicesDetails WHERE InvoiceCode=@P0", Code)))
        ' The 2 sold and the 1 given both leave stock: 2 + 1 = 3.
        Assert.Equal(InStock - 3, QuantityAv("1"))

        ' Moving to the first document and back to the last reloads the newest invoice from the
        ' database. TxtID shows its InvoiceCode.
        Click(F, "BtnFirst")
        Click(F, "BtnLast")
        Assert.Equal(Code, F.TxtID.Text)
        Assert.Equal(1, Rows(F).Count)

        ' Added to Opened before Show, like the payment form below, so the test's teardown can
        ' close it.
        Dim Qr As New PointOfSales.FrmQRCodeInvoice With {.ID = Code}
        Opened.Add(Qr)
        Qr.Show()
        Assert.NotNull(Qr.PicQr.Image)
        ' NetInvP is given as 50, but the cash box shows 23, the amount stored for the invoice.
        Dim Pay As New PointOfSales.FrmPaymentInvoice With {.InvoiceNoP = Code, .NetInvP = "50", .AccFIDP = "1"}
        Opened.Add(Pay)
        Pay.Show()
        Application.DoEvents()
        Assert.Equal(23, Val(Pay.TxtAmountCash.Text))

        Click(F, "BtnPrint")
        ' The report form printed last is taken. Row 0 of its table must be the saved line of item
        ' 1.
        Dim Printed = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Last()
        Assert.Equal("1", Convert.ToString(Printed.ReportTable().Rows(0)("ItemID")))

        Click(F, "BtnDelete")
        ' Deleting removes the header, and stock returns to the amount read before the sale.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
        Assert.Equal(InStock, QuantityAv("1"))
    End Sub

    <Fact>
    Public Sub SalesInvoiceTextsItsAmountToTheCustomer()
        ' Only gateway text written after this point counts. Substring(Before) below cuts off what
        ' earlier tests left.
        Dim Before = GatewayTexts().Length
        ' Gateway credentials and MainDataDefault row 18 with AddSMSAuto set turn on a text on
        ' save. The Finally block puts both back.
        Exec("UPDATE SMSSettings SET TypeID=0,UserName='shop',Password='pw',SenderName='MyShop'")
        Exec("INSERT INTO MainDataDefault (MDDCode,AddSMSAuto,TypeSMSAuto) VALUES (18,'True','1')")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
            Click(F, "BtnNew")
            F.CmbTypeInvoice.SelectedIndex = 0
            Click(F, "BtnBrows")
            EnterItem(F, "1", "3")
            Click(F, "BtnAddItem")
            Dim Net = F.TxtNet.Text
            Click(F, "BtnSave")
            Saved.Add(LastCode(9))
            ' The text must name the sender and the mobile typed in the customer dialog, then the
            ' customer's name and the invoice net as the form showed it.
            Dim Text = GatewayTexts().Substring(Before)
            Assert.Contains("mobiley from MyShop to 966501234567", Text)
            Assert.Contains("Walk-in Ali" & vbCrLf & " مبلغ الفاتورة " & Net, Text)
        Finally
            Exec("UPDATE SMSSettings SET TypeID=0,UserName='',Password='',SenderName=''")
            Exec("DELETE FROM MainDataDefault WHERE MDDCode=18")
            ' Clears any points row kept under the mobile typed in the customer dialog.
            Exec("DELETE FROM CustomersPoints WHERE PoCustomerMobile='0501234567'")
        End Try
    End Sub

    <Fact>
    Public Sub EditPaymentRewritesTheInvoicePayment()
        Dim Code = NewSalesInvoice()
        Dim No = Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode=@P0", Code))

        Dim F = Open(Of PointOfSales.FrmEditPaymentSalesInovice)()
        F.TxtFromNo.Text = No
        Click(F, "BtnShow")
        Dim G = F.DGVINVOICE
        ' The grid row whose InvoiceCode is this invoice is made current before its double click.
        Dim Row = G.Rows.Cast(Of DataGridViewRow)().First(Function(R) Convert.ToString(R.Cells("InvoiceCode").Value) = Code)
        G.CurrentCell = Row.Cells("InvoiceCode")
        ' The double-click handler gets column 0 and the row's index, as a real double click on
        ' that row would pass.
        F.GetType().GetMethod("DGVINVOICE_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {G, New DataGridViewCellEventArgs(0, Row.Index)})
        Application.DoEvents()
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AllInvoicesDetailsPayment WHERE InvoiceCode=@P0 AND FrmValue=1", Code)))
        Assert.Equal(34.5, CDbl(Scalar("SELECT AmountCash FROM AllInvoicesDetailsPayment WHERE InvoiceCode=@P0 AND FrmValue=1", Code)))
        ' Afterwards exactly one cash payment row holds the full 34.5, and UpdatePrice holds 3.
        Assert.Equal(3, CInt(Scalar("SELECT UpdatePrice FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
    End Sub

    <Fact>
    Public Sub ReturnOfASalesInvoiceSaves()
        AddSecondChoices()
        ' Read before the sale. The sale adds 30 before tax and the return takes 30 off, so after
        ' both the figure must be the same.
        Dim Sales = SalesmanSales()
        Dim Code = NewSalesInvoice()
        Dim Before = LastCode(10)
        ' The sale went to the Cash Customer's second branch, from the second fund and cost centre, by
        ' the second car, in cartons from the second warehouse.
        Exec("UPDATE AllInvoices SET PrCuID=1,CashierID=9,CostCenterID=10,CarID=2,QutationID=2 WHERE InvoiceCode=@P0", Code)
        Exec("UPDATE AllInvoicesDetails SET UnitID=11,WarehouseID=3 WHERE InvoiceCode=@P0", Code)
        Dim Lists = {"CmbFund", "CmbCostCenter", "CmbCarName", "CmbBranchCustomer"}
        ' Paired by position with Lists. The car list text joins the car type and plate of
        ' CarsData row 2.
        Dim Chosen = {"Second Fund", "Second Cost Center", "Truck | B 2", "South"}

        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoices)()
        Click(F, "BtnNew")
        F.CmbTypeReturn.SelectedIndex = 0
        TakeInvoice(F, Code)
        Assert.Equal(1, Rows(F).Count)
        Assert.Equal(34.5, Val(F.TxtNet.Text))
        ' TakeInvoice loaded the one sale line at 34.5 and all four header lists from the sale.
        Assert.Equal(Chosen, Texts(F, Lists))
        Click(F, "BtnSave")
        Dim Ret = LastCode(10)
        Assert.NotEqual(Before, Ret)
        Saved.Add(Ret)
        Assert.Equal(34.5, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode=@P0", Ret)))
        Assert.Equal("9 10 2 2", HeaderChoices(Ret))
        ' The return is the Salesman's too: his sales are as they were.
        Assert.Equal(Sales, SalesmanSales())

        ' Found again, the return shows them, its clicked line its unit and warehouse, and edited it saves.
        Dim No = Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode=@P0", Ret))
        Dim E = FindAgain(Of PointOfSales.FrmReportOfReturnSalesInvoices, PointOfSales.FrmReturnSalesInvoices)(F, No)
        Assert.Equal(No, C(E, "TxtInvoiceNo").Text)
        Assert.Equal(Chosen, Texts(E, Lists))
        Click(E, "BtnEdit")
        ClickLine(E)
        Assert.Equal({"Carton", "Second Warehouse"}, Texts(E, "CmbUnitName", "CmbWarehoseName"))
        Shown.Clear()
        Click(E, "BtnSave")
        Assert.Empty(Shown)
        ' The return is looked up again by form value, branch and number after the edit, in case
        ' it was stored under a new code. Adding an unchanged code to Saved only repeats the
        ' deletes.
        Dim Edited = Convert.ToString(Scalar("SELECT InvoiceCode FROM AllInvoices WHERE FrmValue=10 AND BranchID=1 AND InvoiceID=@P0", No))
        Saved.Add(Edited)
        Assert.Equal("9 10 2 2", HeaderChoices(Edited))
        Assert.Equal("11 3", Convert.ToString(Scalar("SELECT CONCAT(UnitID,' ',WarehouseID) FROM AllInvoicesDetails WHERE InvoiceCode=@P0", Edited)))
    End Sub

    <Fact>
    Public Sub CashierReturnTakesTheLinesOfTheOriginalInvoice()
        AddSecondChoices()
        ' As in the return test, the sale and the cashier return cancel out in the salesman's
        ' sales.
        Dim Sales = SalesmanSales()
        Dim Code = NewSalesInvoice()
        Dim Before = LastCode(10)
        ' Only the lines are moved to the carton and the second warehouse. That is what the
        ' clicked line must show.
        Exec("UPDATE AllInvoicesDetails SET UnitID=11,WarehouseID=3 WHERE InvoiceCode=@P0", Code)

        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoicesCashier)()
        TakeInvoice(F, Code)
        Assert.Equal(1, Rows(F).Count)
        ' A line clicked comes back with its unit and warehouse.
        ClickLine(F)
        Assert.Equal({"Carton", "Second Warehouse"}, Texts(F, "CmbUnitName", "CmbWarehoseName"))
        Click(F, "BtnSave")
        Dim Ret = LastCode(10)
        Assert.NotEqual(Before, Ret)
        Saved.Add(Ret)
        Assert.Equal(34.5, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode=@P0", Ret)))
        ' 34.5 is the whole sale returned, and it leaves the salesman's figure where it was before
        ' the sale.
        Assert.Equal(Sales, SalesmanSales())
    End Sub

    <Fact>
    Public Sub DeliveryOfASalesInvoiceSaves()
        Dim Code = NewSalesInvoice()
        Dim Before = LastCode(20)

        Dim F = Open(Of PointOfSales.FrmReceiptSalesInvoices)()
        Click(F, "BtnNew")
        TakeInvoice(F, Code)
        Assert.Equal(1, Rows(F).Count)
        Click(F, "BtnSave")
        Dim Receipt = LastCode(20)
        Assert.NotEqual(Before, Receipt)
        Saved.Add(Receipt)
        ' The delivery receipt holds the sale's full 3 units of item 1.
        Assert.Equal(3.0, CDbl(Scalar("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode=@P0", Receipt)))
    End Sub

    <Fact>
    Public Sub SpecialOfferSaves()
        Dim Before = LastCode(21)
        Dim F = Open(Of PointOfSales.FrmSpecialOffers)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 0
        ' The offer runs to today, so it is in force on the day the test saves it.
        F.DTTo.Text = Format(Now, "yyyy/MM/dd")
        EnterItem(F, "3", "2")
        F.TxtPrice.Text = "25"
        Click(F, "BtnAddItem")
        Assert.Equal(1, Rows(F).Count)
        Click(F, "BtnSave")
        Dim Code = LastCode(21)
        Assert.NotEqual(Before, Code)
        Saved.Add(Code)
        Assert.Equal("3", Convert.ToString(Scalar("SELECT ItemID FROM AllInvoicesDetails WHERE InvoiceCode=@P0", Code)))
    End Sub

    <Fact>
    Public Sub SpecialOfferDiscountLineAddedAgainIsMerged()
        Dim F = Open(Of PointOfSales.FrmSpecialOffers)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 0
        For Each Qty In {"2", "1"}
            EnterItem(F, "3", Qty)
            F.TxtPrice.Text = "25"
            Click(F, "BtnAddItem")
        Next
        ' A second add of item 3 at the same price merges into the first line: 2 + 1 = 3.
        Assert.Equal(3.0, CDbl(Rows(F).Single().Cells("Quantity").Value))
    End Sub

    <Fact>
    Public Sub SpecialOfferBonusLineAddedAgainTotalsWithItsNewDiscount()
        Dim F = Open(Of PointOfSales.FrmSpecialOffers)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 1
        For Each Discount In {"0", "5"}
            EnterItem(F, "3", "2")
            EnterSpecialItem(F, "1")
            F.TxtPrice.Text = "25"
            ' The first pass adds the line without a discount and the second adds it with 5.
            ' Single checks that the second did not leave a second row.
            F.TxtDiscountItems.Text = Discount
            Click(F, "BtnAddItem")
        Next
        Assert.Equal(20.0, CDbl(Rows(F).Single().Cells("TotalDetails").Value))
    End Sub

    <Fact>
    Public Sub SpecialOfferBonusLineOfABatchAddedAgainIsMerged()
        ' Stock of batch B1 of item 1 in warehouse 2, so the batch list offers B1. The Finally
        ' removes it.
        Exec("INSERT INTO Quantity(ItemID,BranchID,WareHouseID,BatchNo,QuantityIn,QuantityAv) VALUES('1',1,2,'B1',10,10)")
        Try
            Dim F = Open(Of PointOfSales.FrmSpecialOffers)()
            Click(F, "BtnNew")
            F.CmbTypeInvoice.SelectedIndex = 1
            For Each Qty In {"2", "3"}
                EnterItem(F, "3", Qty)
                EnterSpecialItem(F, "1")
                F.CmbBatchNoSp.SelectedValue = "B1"
                F.TxtPrice.Text = "25"
                Click(F, "BtnAddItem")
            Next
            ' Two adds of the same special item in batch B1 merge: 2 + 3 = 5.
            Assert.Equal(5.0, CDbl(Rows(F).Single().Cells("Quantity").Value))
        Finally
            Exec("DELETE FROM Quantity WHERE BatchNo='B1'")
        End Try
    End Sub

    <Fact>
    Public Sub SpecialOfferCapsTheUnitDiscountAtTheUsersPercentOfThePrice()
        ' The discount comes off each unit: 10% of a price of 50 allows 5, whatever the quantity.
        Dim Limit = Scalar("SELECT DiscountCash FROM UsersData WHERE UserID=1")
        ' The user's allowed discount is set to 10%. The old value read just before is put back in
        ' the Finally.
        Exec("UPDATE UsersData SET DiscountCash=10 WHERE UserID=1")
        Try
            Dim F = Open(Of PointOfSales.FrmSpecialOffers)()
            Click(F, "BtnNew")
            EnterItem(F, "3", "2")
            F.TxtPrice.Text = "50"
            F.TxtDiscountItems.Text = "6"
            F.GetType().GetMethod("TxtDiscountItems_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
            ' The leave handler lowers a unit discount of 6 to the 5 that 10% of 50 allows.
            Assert.Equal("5", F.TxtDiscountItems.Text)
        Finally
            Exec("UPDATE UsersData SET DiscountCash=@P0 WHERE UserID=1", Limit)
        End Try
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub JobOrderAndItsReturnSave(ByVal ReturnAll As Boolean)
        AddSecondChoices()
        ' Read first so the save can be proven by a newer code.
        Dim Before = LastCode(30)
        Dim F = Open(Of PointOfSales.FrmInvoiceJobOrder)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 0
        F.CmbFund.SelectedValue = 9
        EnterItem(F, "2", "12")
        Click(F, "BtnAddItem")
        EnterItem(F, "3", "1")
        Click(F, "BtnAddItem")
        Assert.Equal(2, Rows(F).Count)
        Click(F, "BtnSave")
        Dim Code = LastCode(30)
        Assert.NotEqual(Before, Code)
        Saved.Add(Code)
        Assert.Equal(2, Count("AllInvoicesDetails WHERE InvoiceCode=@P0", Code))
        Assert.Equal(9, CInt(Scalar("SELECT CashierID FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
        Click(F, "BtnFirst")
        Click(F, "BtnLast")
        Assert.Equal("Second Fund", F.CmbFund.Text)

        Dim BeforeRet = LastCode(31)
        Dim R = Open(Of PointOfSales.FrmReturnInvoiceJobOrder)()
        Click(R, "BtnNew")
        ' "Return all items?" Yes takes the order's lines; No leaves them to be typed: 2 x 10, then
        ' 2 x 1 again as a line of its own, then 3 x 1.
        If Not ReturnAll Then Answers.Enqueue(DialogResult.No)
        TakeInvoice(R, Code)
        If Not ReturnAll Then
            ' Item 2 is typed as 10 and then 1 again on a line of its own, and item 3 as 1, so
            ' three rows are expected.
            For Each Line In {({"2", "10"}), ({"2", "1"}), ({"3", "1"})}
                EnterItem(R, Line(0), Line(1))
                Click(R, "BtnAddItem")
            Next
        End If
        ' Returning all gives the order's 2 lines. Typing gives the 3 lines just added.
        Assert.Equal(If(ReturnAll, 2, 3), Rows(R).Count)
        ' The order's fund comes with it.
        Assert.Equal("Second Fund", R.CmbFund.Text)
        Click(R, "BtnSave")
        Dim Ret = LastCode(31)
        Assert.NotEqual(BeforeRet, Ret)
        Saved.Add(Ret)
        Assert.Equal(9, CInt(Scalar("SELECT CashierID FROM AllInvoices WHERE InvoiceCode=@P0", Ret)))
        Assert.Equal(If(ReturnAll, 2, 3), Count("AllInvoicesDetails WHERE InvoiceCode=@P0", Ret))
        ' Item 2 totals 12 when the order's line is taken whole, or 10 + 1 = 11 across the two
        ' typed lines.
        Assert.Equal(If(ReturnAll, 12.0, 11.0), CDbl(Scalar("SELECT SUM(Quantity) FROM AllInvoicesDetails WHERE InvoiceCode=@P0 AND ItemID='2'", Ret)))
    End Sub

    <Fact>
    Public Sub JobOrderReturnTaxesTheLinesOfATypedCustomer()
        ' A cash return to a buyer typed by name, not in the list: item 1 carries its tax of 15.
        Dim R = Open(Of PointOfSales.FrmReturnInvoiceJobOrder)()
        Click(R, "BtnNew")
        R.CmbTypeInvoice.SelectedIndex = 0
        ' Clearing the selection leaves the typed name as text only, matching no listed customer.
        R.CmbNameCustomers.SelectedIndex = -1
        R.CmbNameCustomers.Text = "Walk-in buyer"
        R.GetType().GetMethod("CmbNameCustomers_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(R, {R, EventArgs.Empty})
        EnterItem(R, "1", "1")
        ' The customer leave handler ran before the item was entered, so the line is priced for
        ' the typed buyer.
        Assert.Equal(15.0, Val(R.TxtTaxPerItem.Text))
    End Sub

    <Fact>
    Public Sub ClosedYearLocksEditing()
        ' FYear is shared across the module. The Finally puts it back to False so later tests are
        ' not locked.
        PointOfSales.ModPointOfSales.FYear = True
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
            Assert.False(F.BtnNew.Enabled)
            Assert.False(F.BtnSave.Enabled)
            ' Inside this test C names the cashier form, so the shared C helper cannot be called
            ' after this line.
            Dim C = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
            Assert.False(C.BtnSave.Enabled)
        Finally
            PointOfSales.ModPointOfSales.FYear = False
        End Try
    End Sub

    <Fact>
    Public Sub QuotationSaves()
        AddSecondChoices()
        Dim F = Open(Of PointOfSales.FrmQuotations)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 0
        F.CmbFund.SelectedValue = 9
        EnterItem(F, "1", "2")
        Click(F, "BtnAddItem")
        Click(F, "BtnSave")
        Dim Code = LastCode(8)
        Assert.NotEqual("", Code)
        Saved.Add(Code)
        ' 2 x 10 plus 15% tax is 23. The fund chosen, 9, is stored as CashierID and shown again
        ' after moving away and back.
        Assert.Equal(23.0, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
        Assert.Equal(9, CInt(Scalar("SELECT CashierID FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
        Click(F, "BtnFirst")
        Click(F, "BtnLast")
        Assert.Equal("Second Fund", F.CmbFund.Text)
    End Sub

    <Fact>
    Public Sub QuotationLineOfABatchWithNoStockIsLeftOutOfTheSalesInvoice()
        ' A user without permission 283 transfers a quotation of item 1 in batch B1, which the warehouse has no stock of.
        Dim F = Open(Of PointOfSales.FrmQuotations)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 0
        EnterItem(F, "1", "2")
        Click(F, "BtnAddItem")
        Click(F, "BtnSave")
        Dim Code = LastCode(8)
        Saved.Add(Code)
        Exec("UPDATE AllInvoicesDetails SET BatchNo='B1' WHERE InvoiceCode=@P0", Code)
        ' The permission string is kept whole so the Finally can restore it.
        Dim Perm = CStr(Scalar("SELECT PermssisonString FROM UserDataPermission WHERE UserID=1 AND BranchID=1"))
        ' Remove and Insert at index 282 set the string's 283rd character to "0" and leave its
        ' length unchanged.
        Exec("UPDATE UserDataPermission SET PermssisonString=@P0 WHERE UserID=1 AND BranchID=1", Perm.Remove(282, 1).Insert(282, "0"))
        Try
            ' Setting QuotNo before the sales form opens makes that form take the quotation's
            ' lines.
            PointOfSales.ModPointOfSales.QuotNo = Code
            Dim S = Open(Of PointOfSales.FrmSalesInvoices)()
            Assert.Empty(Rows(S))
            Assert.Contains(Shown, Function(M) M.Contains(New Classes.ClsClasses().GetMsg("ItemNotTransferZero")))
        Finally
            Exec("UPDATE UserDataPermission SET PermssisonString=@P0 WHERE UserID=1 AND BranchID=1", Perm)
        End Try
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub CashierScreensSave(ByVal Display As Boolean)
        AddSecondChoices()
        Dim F As Form
        ' The two cashier screens run the same steps. Only the way a line is added differs, in
        ' AddLine below.
        If Display Then F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)() Else F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
        ' The cashier display names the user signed in, and its balance box starts at 0 as the other sales screens' do.
        If Display Then Assert.Equal("admin", C(F, "CmbUserName").Text)
        If Display Then Assert.Equal("0", CType(F, PointOfSales.FrmSalesInvoicesCashierDisplay).TxtCustomerBalance.Text)
        Dim Before = LastCode(9)
        ' An unknown item number plays POS1.wav from the program's folder, says so and the sale goes on.
        EnterItem(F, "999", "1")
        Assert.Contains(Shown, Function(S) S.Contains(New Classes.ClsClasses().GetMsg("CmbItemNameNotN")))
        EnterItem(F, "2", "1")
        ' A carton from the second warehouse (at the piece's price): clicked, the line comes back with them.
        C(F, "CmbUnitName").SelectedValue = 11
        C(F, "CmbWarehoseName").SelectedValue = 3
        ' The display form adds a line through its BtnAddItems method, found here public or not.
        ' The other screen uses its add button. DoEvents follows either way.
        Dim AddLine = Sub()
                          If Display Then
                              F.GetType().GetMethod("BtnAddItems", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
                          Else
                              Click(F, "BtnAddItem")
                          End If
                          Application.DoEvents()
                      End Sub
        AddLine()
        ClickLine(F)
        Assert.Equal({"Carton", "Second Warehouse"}, Texts(F, "CmbUnitName", "CmbWarehoseName"))
        AddLine()
        ' Adding the clicked line again replaces it, so the grid still has one row.
        Assert.Equal(1, Rows(F).Count)
        Click(F, "BtnSave")
        Dim Code = LastCode(9)
        Assert.NotEqual(Before, Code)
        Saved.Add(Code)
        ' Item 2 at 20 with 15% tax is 23, the same as the piece's price with tax, although the
        ' line was a carton.
        Assert.Equal(23.0, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
        If Not Display Then
            ' Looked up again, a sale from the second fund shows it.
            Exec("UPDATE AllInvoices SET CashierID=9 WHERE InvoiceCode=@P0", Code)
            ' The sale is looked up by its user-visible number after CashierID was set to 9 in the
            ' database.
            C(F, "TxtSeachInNo").Text = Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode=@P0", Code))
            F.GetType().GetMethod("TxtSeachInNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("Second Fund", C(F, "CmbFund").Text)
        End If
    End Sub

    <Fact>
    Public Sub CashierSearchSaysWhyASaleAtTheCustomersPriceDoesNotLoad()
        ' A sales invoice at the customer's price, a price the cashier's list lacks, cannot be shown there.
        Dim Code = NewSalesInvoice(Sub(S) S.CmbPrice.SelectedIndex = 5)
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
        ' Cleared so NotEmpty below counts only the messages the search raised.
        Shown.Clear()
        C(F, "TxtSeachInNo").Text = Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode=@P0", Code))
        F.GetType().GetMethod("TxtSeachInNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        Application.DoEvents()
        Assert.NotEmpty(Shown)
    End Sub

    ''' <summary>Cashier sales to card 99103 earn 15% of their net before tax (item 1 x 3: 30 gives 4.5, item 2 x 1: 20 gives 3); the report of customer points adds them to the opening 10, a point counting 2, and deleting the second sale takes its 3 off; a sale without a card credits no customer without one.</summary>
    <Fact>
    Public Sub CardPointsOfCashierSalesAddUpInTheReportOfCustomerPoints()
        ' 15% of net before tax goes to the card, each point counts 2, and the card type is set to
        ' 1. The Finally sets all three back to 0.
        Exec("UPDATE SettingSystem SET DisPercent=15,TypeCardNo=1,DisPoint=2")
        Exec("INSERT INTO CustomersPoints (PoCustomerNo,PoCustomerName,PoCustomerCardNo,PoOpenBalance) VALUES (99103,'Test card','99103',10)")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
            ' Each pass is one separate cashier sale: item 1 x 3, which is 30 before tax, then
            ' item 2 x 1, which is 20.
            For Each Sale In {({"1", "3"}), ({"2", "1"})}
                EnterItem(F, Sale(0), Sale(1))
                Click(F, "BtnAddItem")
                F.TxtCardNo.Text = "99103"
                F.GetType().GetMethod("TxtCardNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
                Click(F, "BtnSave")
                ' Taken right after each save, so Saved(1) is the second sale.
                Saved.Add(LastCode(9))
            Next
            Dim R = Open(Of PointOfSales.FrmReportOfCustomerPoint)()
            R.TxtCardNo.Text = "99103"
            Click(R, "BtnShow")
            Dim Card = Rows(R)(0)
            ' 4.5 + 3 = 7.5 moved, 10 + 7.5 = 17.5 current, and 17.5 x 2 = 35 points.
            Assert.Equal({7.5, 17.5, 35.0}, {"PoMoveBalance", "PoCurrentBalance", "CurrentPoint"}.Select(Function(N) CDbl(Card.Cells(N).Value)))

            Dim S = Open(Of PointOfSales.FrmSalesInvoices)()
            Click(S, "BtnLast")
            ' Confirms that the newest sales invoice is the second sale before it is deleted.
            Assert.Equal(Saved(1), S.TxtID.Text)
            Click(S, "BtnDelete")
            Click(R, "BtnShow")
            Card = Rows(R)(0)
            ' Deleting the 20 sale takes its 3 off: 4.5 moved, 10 + 4.5 = 14.5 current, and 14.5 x
            ' 2 = 29 points.
            Assert.Equal({4.5, 14.5, 29.0}, {"PoMoveBalance", "PoCurrentBalance", "CurrentPoint"}.Select(Function(N) CDbl(Card.Cells(N).Value)))

            ' A sale without a card credits no customer saved without one.
            Exec("INSERT INTO CustomersPoints (PoCustomerNo,PoCustomerName,PoCustomerCardNo,PoOpenBalance) VALUES (99104,'No card','',5)")
            EnterItem(F, "1", "3")
            Click(F, "BtnAddItem")
            F.TxtCardNo.Text = ""
            Click(F, "BtnSave")
            Saved.Add(LastCode(9))
            ' A sale with an empty card box leaves the customer whose card is empty with no
            ' movement.
            Assert.Equal(0.0, CDbl(Scalar("SELECT PoMoveBalance FROM CustomersPoints WHERE PoCustomerNo=99104")))
        Finally
            ' Resets the settings and removes both test customers even when an assertion failed.
            Exec("UPDATE SettingSystem SET DisPercent=0,TypeCardNo=0,DisPoint=0")
            Exec("DELETE FROM CustomersPoints WHERE PoCustomerCardNo='99103' OR PoCustomerNo=99104")
        End Try
    End Sub

    <Fact>
    Public Sub SalesInvoiceWithoutCustomerTakesADiscount()
        ' 3 x item 1 at 10 is 30; 10% off leaves 27, tax 15% of it 4.05, net 31.05.
        Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 0
        EnterItem(F, "1", "3")
        Click(F, "BtnAddItem")
        C(F, "TxtDiscountPer").Text = "10"
        F.GetType().GetMethod("TxtDiscountPer_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        Dim Before = LastCode(9)
        Click(F, "BtnSave")
        Dim Code = LastCode(9)
        Assert.NotEqual(Before, Code)
        Saved.Add(Code)
        Assert.Equal({3.0, 4.05, 31.05}, {"DiscountInv", "TaxAmount", "NetInv"}.Select(Function(X) CDbl(Scalar("SELECT " & X & " FROM AllInvoices WHERE InvoiceCode=@P0", Code))).ToArray())
    End Sub

    <Fact>
    Public Sub SupervisorPasswordApprovesDeleteAndDiscount()
        ' The supervisor password and the user's discount limit are kept so the Finally can
        ' restore them.
        Dim Old = Convert.ToString(Scalar("SELECT PassWordUser FROM SettingSystem"))
        Dim Limit = Scalar("SELECT DiscountCash FROM UsersData WHERE UserID=1")
        Exec("UPDATE SettingSystem SET PassWordUser=@P0", "4321")
        Exec("UPDATE UsersData SET DiscountCash=10 WHERE UserID=1")
        Try
            Dim D = Open(Of PointOfSales.FrmDeleteItemCashier)()
            D.TxtPassword.Text = "1"
            Click(D, "BtnOk")
            ' A wrong password leaves DeleteDone empty. The right one sets it to "1", and it is
            ' then cleared for later tests.
            Assert.Equal("", PointOfSales.ModPointOfSales.DeleteDone)
            D.TxtPassword.Text = "4321"
            Click(D, "BtnOk")
            Assert.Equal("1", PointOfSales.ModPointOfSales.DeleteDone)
            PointOfSales.ModPointOfSales.DeleteDone = ""

            Dim S = Open(Of PointOfSales.FrmDiscountCashier)()
            S.TxtDiscount.Text = "100"
            Click(S, "BtnOk")
            ' 100% is above the user's 10% limit, so with no password DisPer stays "0". With the
            ' supervisor password the same 100 is taken.
            Assert.Equal("0", S.DisPer)
            S.TxtPassword.Text = "4321"
            Click(S, "BtnOk")
            Assert.Equal("100", S.DisPer)
        Finally
            Exec("UPDATE SettingSystem SET PassWordUser=@P0", Old)
            Exec("UPDATE UsersData SET DiscountCash=@P0 WHERE UserID=1", Limit)
        End Try
    End Sub

    <Fact>
    Public Sub QuantityDialogHandsBackItsNumber()
        Dim F = Open(Of PointOfSales.FrmAddQuantity)()
        F.TxtQty.Text = "7"
        Click(F, "BtnOk")
        Assert.Equal("7", PointOfSales.ModPointOfSales.QtyNo)
        ' QtyNo is shared, so it is set back to "0" for later tests.
        PointOfSales.ModPointOfSales.QtyNo = "0"
    End Sub

    <Fact>
    Public Sub CustomerSearchReturnsThePickedCustomer()
        Dim F As New PointOfSales.FrmSearchCustomerAll
        Opened.Add(F)
        ' The type number is given before Show, so the form loads with it.
        F.GETTypeNO("1")
        F.Show()
        Application.DoEvents()
        F.TxtSearch.Text = "Cash Customer"
        Application.DoEvents()
        Dim Row = F.DGVINVOICE.Rows.Cast(Of DataGridViewRow)().First(Function(R) R.Cells("PCName").Value.ToString = "Cash Customer")
        F.DGVINVOICE.CurrentCell = Row.Cells(0)
        ' GetDataSelected reads the current row, so CurrentCell is set on the Cash Customer row
        ' first.
        F.GetType().GetMethod("GetDataSelected", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
        Assert.Equal("1", F.CustSearchNo)
        Assert.Equal("Cash Customer", F.CustSearchName)
    End Sub

    <Fact>
    Public Sub PriceOfSalesItemsTakesTheLineDiscountOffOnce()
        ' A credit invoice of the customer's 10% off at 15% tax: 5 x 10 less 5 and 1 x 20 less 2.
        Exec("UPDATE ProviderCustomers SET DiscountPriceValue=10 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        Try
            Dim S = Open(Of PointOfSales.FrmSalesInvoices)()
            Click(S, "BtnNew")
            S.CmbTypeInvoice.SelectedIndex = 1
            S.CmbNameCustomers.Text = "Cash Customer"
            EnterItem(S, "1", "5")
            Click(S, "BtnAddItem")
            EnterItem(S, "2", "1")
            Click(S, "BtnAddItem")
            Click(S, "BtnSave")
            Dim Code = LastCode(9)
            Saved.Add(Code)
            ' The number is fetched only for an invoice with PayType 1, which checks that the
            ' credit type chosen at index 1 was saved.
            Dim No = Convert.ToString(Scalar("SELECT InvoiceID FROM AllInvoices WHERE InvoiceCode=@P0 AND PayType=1", Code))

            Dim P = Open(Of PointOfSales.FrmPriceSalesItems)()
            Click(P, "BtnShow")
            ' Finds the report row of this invoice's number and the given item. Single fails when
            ' the report shows it twice.
            Dim Line = Function(Item As String) Rows(P).Single(Function(R) Convert.ToString(R.Cells("InvoiceID").Value) = No AndAlso Convert.ToString(R.Cells("ItemID").Value) = Item)
            Dim Figures = Function(Item As String) {"Price", "NetDetails", "OtherPrice"}.Select(Function(X) Val(Line(Item).Cells(X).Value)).ToArray()
            ' Item 1: 10 less 10% is 9, 5 x 9 = 45, and 45 plus 15% is 51.75. The discount is
            ' taken once, not from both price and total.
            Assert.Equal({9.0, 45.0, 51.75}, Figures("1"))
            ' Item 2: 20 less 10% is 18 for the single unit, and 18 plus 15% is 20.7.
            Assert.Equal({18.0, 18.0, 20.7}, Figures("2"))
        Finally
            Exec("UPDATE ProviderCustomers SET DiscountPriceValue=0 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        End Try
    End Sub

    <Fact>
    Public Sub JoinedAndOfferLinesGoWithTheirItem()
        Dim G As New DataGridView
        For Each N In {"ItemID", "BatchNo", "OfferItem", "ProductItem"}
            G.Columns.Add(N, N)
        Next
        G.AllowUserToAddRows = False
        ' Row values are ItemID, BatchNo, OfferItem and ProductItem. AllowUserToAddRows is off so
        ' the grid has only these four rows.
        G.Rows.Add("5", "", "0", "5")
        G.Rows.Add("5", "", "3", "0")
        G.Rows.Add("5", "B", "3", "0")
        G.Rows.Add("6", "", "0", "0")
        ' For item 5 with an empty batch the call removes the first two rows: the item's own line
        ' and its offer line. The line in batch B stays, and so does item 6.
        PointOfSales.ModPointOfSales.DeleteMulteRows(G, "5", "")
        Assert.Equal({"5|B", "6|"}, G.Rows.Cast(Of DataGridViewRow)().Select(Function(R) R.Cells(0).Value & "|" & R.Cells(1).Value).ToArray())
        ' DATABASEN must name the catalog of the connection string the tests run against.
        Assert.Equal(New SqlConnectionStringBuilder(ConString).InitialCatalog, PointOfSales.ModPointOfSales.DATABASEN)
    End Sub

    <Fact>
    Public Sub LineReadingsSavedWithF7KeepTheChosenEmployee()
        Exec("DELETE FROM EmployeesDetails WHERE EmployeeCode='99101'")
        Exec("INSERT INTO EmployeesDetails (EmployeeCode, EmployeeNameA, EmployeeNameE) VALUES ('99101', 'Test employee', 'Test employee')")
        Try
            ' EmpID starts at "0" so the assertion below proves F7 set it.
            PointOfSales.ModPointOfSales.EmpID = "0"
            ' Opened from an editable sales line, as the sales invoice opens it.
            Dim F As New PointOfSales.FrmInvoiceSerialNo
            ' The save button and employee list are enabled before Open, as they are when the form
            ' is opened from an editable sales line.
            F.BtnSave.Enabled = True
            F.CmbEmpName.Enabled = True
            Open(F)
            F.CmbEmpName.SelectedValue = "99101"
            ' ProcessCmdKey is called directly with an empty Message and F7, as the form's key
            ' handling would receive it.
            GetType(PointOfSales.FrmInvoiceSerialNo).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {New Message(), Keys.F7})
            Application.DoEvents()
            Assert.Equal("99101", PointOfSales.ModPointOfSales.EmpID)
        Finally
            Exec("DELETE FROM EmployeesDetails WHERE EmployeeCode='99101'")
        End Try
    End Sub

    <Fact>
    Public Sub LineReadingsComeInTheOrderTheyWereSetUp()
        ' Readings 1 and 2 and their result, set up in that order, held by the server in another.
        Exec("INSERT INTO MainData(MDCode,MDCodeID,MBranchID,MName,MFrmValue,OprType) VALUES(9903,3,1,'Result',16,2),(9901,1,1,'First reading',16,2),(9902,2,1,'Second reading',16,2)")
        Try
            Dim F = Open(New PointOfSales.FrmInvoiceSerialNo)
            ' The rows come back ordered as MDCode and MDCodeID both rank them (first, second,
            ' result), not in the order they were inserted.
            Assert.Equal({"First reading", "Second reading", "Result"}, Rows(F).Select(Function(R) CStr(R.Cells("MName").Value)).ToArray())
        Finally
            Exec("DELETE FROM MainData WHERE MFrmValue=16 AND MDCode IN (9901,9902,9903)")
        End Try
    End Sub

    <Fact>
    Public Sub DeliveryAfterAPartReturnKeepsTheBonus()
        ' 3 x item 1 sold with 1 free, and 1 (not the free one) returned: 2 and the free 1 are
        ' still to be delivered.
        Dim Code = NewSalesInvoice()
        ' The sale now gives 1 free on top of its 3.
        Exec("UPDATE AllInvoicesDetails SET QuantityBouns=1 WHERE InvoiceCode=@P0", Code)
        Dim Ret = Convert.ToString(CInt(Scalar("SELECT MAX(InvoiceCode) FROM AllInvoices")) + 1)
        Saved.Add(Ret)
        ' Same financial year as the sale, so this return counts against it.
        Exec("INSERT INTO AllInvoices(InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,ReturnInvoiceID,DateGr) SELECT @P1,@P1,10,BranchID,FinancialID,InvoiceID,DateGr FROM AllInvoices WHERE InvoiceCode=@P0", Code, Ret)
        ' The return takes back 1 paid unit with no bonus, at one unit's price.
        Exec("INSERT INTO AllInvoicesDetails(InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails) SELECT @P1,ItemID,UnitID,WarehouseID,BatchNo,1,0,QuantityFull,Price,Price FROM AllInvoicesDetails WHERE InvoiceCode=@P0", Code, Ret)

        Dim F = Open(Of PointOfSales.FrmReceiptSalesInvoices)()
        Click(F, "BtnNew")
        TakeInvoice(F, Code)
        Dim Line = Rows(F).Single()
        ' 3 sold less 1 returned leaves 2 to deliver, and the free 1 is still owed.
        Assert.Equal(2.0, CDbl(Line.Cells("Quantity").Value))
        Assert.Equal(1.0, CDbl(Line.Cells("QuantityBouns").Value))
    End Sub
    <Fact>
    Public Sub CustomersPercentDiscountOfAQuotationLineComesOffBeforeItsTax()
        Exec("UPDATE ProviderCustomers SET DiscountPriceValue=10 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        Try
            Dim F = Open(Of PointOfSales.FrmQuotations)()
            Click(F, "BtnNew")
            F.CmbTypeInvoice.SelectedIndex = 0
            F.CmbNameCustomers.SelectedIndex = -1
            F.CmbNameCustomers.SelectedValue = 1
            EnterItem(F, "1", "5")
            ' The customer's 10% is shown in the line's discount box as soon as the item is
            ' entered.
            Assert.Equal("10%", C(F, "TxtDiscountItems").Text)
            ' 5 x 10 less the Cash Customer's 10% is 45, and its 15% tax 6.75: the line comes to 51.75.
            Assert.Equal({6.75, 51.75}, {Val(C(F, "TxtTaxItem").Text), Val(C(F, "TxtNetItems").Text)})
        Finally
            Exec("UPDATE ProviderCustomers SET DiscountPriceValue=0 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        End Try
    End Sub

    <Fact>
    Public Sub HeaderDoubleClickOfAnEmptySalesInvoiceListOpensNothing()
        ' With no sales invoice yet the form shows an empty grid and Save is off.
        Assert.Equal(0, Count("AllInvoices WHERE FrmValue=9 AND BranchID=1"))
        Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
        Assert.False(F.BtnSave.Enabled)
        Assert.Null(F.DGVINVOICE.CurrentRow)
        ' Row -1 is the header row. Double clicking column 3 of it must not open the item form.
        F.GetType().GetMethod("DGVINVOICE_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.DGVINVOICE, New DataGridViewCellEventArgs(3, -1)})
        ' No item form may be open after the header double click.
        Assert.Empty(Application.OpenForms.OfType(Of BasicData.FrmItems)())
    End Sub

    <Fact>
    Public Sub InvoiceDiscountOverFreeLinesKeepsThemAtZero()
        ' 2 x item 1 given at price 0: the invoice totals are 0, and so must be each line's share.
        Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
        Click(F, "BtnNew")
        F.CmbTypeInvoice.SelectedIndex = 0
        EnterItem(F, "1", "2")
        F.TxtPrice.Text = "0"
        Click(F, "BtnAddItem")
        F.GetType().GetMethod("TxtDiscountAmount_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        ' With every line at price 0, the discount share, tax and net of the only line must all
        ' stay 0.
        Assert.Equal({0.0, 0.0, 0.0}, {"DiscountDetails", "TaxDetails", "NetDetails"}.Select(Function(X) CDbl(Rows(F).Single().Cells(X).Value)).ToArray())
    End Sub

    ''' <summary>Adds a special offer (document 21) selling Qty units of the Items for Price with tax, in force from 2000 to 2999; Dispose takes it away again.</summary>
    Private Sub AddBundleOffer(Qty As Double, Price As Double, ParamArray Items() As String)
        ' IFNULL makes the first code 1 on an empty table. The code is added to Saved before the
        ' inserts, so Dispose removes it.
        Dim Code = CInt(Scalar("SELECT IFNULL(MAX(InvoiceCode),0)+1 FROM AllInvoices"))
        Saved.Add(Convert.ToString(Code))
        ' The dates 2000/01/01 to 2999/12/31 keep the offer in force on any day the tests run.
        Exec("INSERT INTO AllInvoices(InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,PayType,DateGr,DateEnd) VALUES(@P0,@P0,21,1,1,2,'2000/01/01','2999/12/31')", Code)
        For Each Item In Items
            ' One detail line per item, each in unit 2 and warehouse 2 with the same quantity and
            ' offer price.
            Exec("INSERT INTO AllInvoicesDetails(InvoiceCode,ItemID,UnitID,WarehouseID,Quantity,Price) VALUES(@P0,@P1,2,2,@P2,@P3)", Code, Item, Qty, Price)
        Next
    End Sub

    <Fact>
    Public Sub CashierLineOfTwoOnATwoForOneOfferCostsTheOfferPrice()
        ' 2 x item 3 for 46: one line of 2 comes to 46, not to one unit's 23.
        AddBundleOffer(2, 46, "3")
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
        EnterItem(F, "3", "2")
        Click(F, "BtnAddItem")
        ' The one line of 2 is priced as the whole offer.
        Assert.Equal(46.0, CDbl(Rows(F).Single().Cells("NetDetails").Value))
    End Sub

    <Fact>
    Public Sub CashierOfferShortfallOfALineComesOffTheNextLineOnce()
        ' 3 items for 41.4 (12 each before tax): item 1 at 10 is 2 short, which item 2 absorbs;
        ' item 3 then pays its own share, and the three lines come to 41.4.
        AddBundleOffer(3, 41.4, "1", "2", "3")
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
        For Each Item In {"1", "2", "3"}
            EnterItem(F, Item, "1")
            Click(F, "BtnAddItem")
        Next
        Assert.Equal(41.4, Math.Round(Rows(F).Sum(Function(R) CDbl(R.Cells("NetDetails").Value)), 3))
    End Sub
    <Fact>
    Public Sub DownOnTheCashiersFocusedGridMovesOneLine()
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
        For Each Item In {"1", "2", "3"}
            EnterItem(F, Item, "1")
            Click(F, "BtnAddItem")
        Next
        Dim Grid As DataGridView = C(F, "DGVINVOICE")
        Grid.Focus()
        Grid.CurrentCell = Rows(F)(0).Cells("ItemID")
        ' The key goes as the message loop sends it: through the form's shortcuts first, then to the grid.
        Dim Down = Message.Create(Grid.Handle, &H100, New IntPtr(Keys.Down), IntPtr.Zero)
        ' When PreProcessMessage reports the key handled, WndProc is not called, so a shortcut
        ' that eats Down would leave the row at 0.
        If Not Grid.PreProcessMessage(Down) Then GetType(DataGridView).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {Down})
        Application.DoEvents()
        Assert.Equal(1, Grid.CurrentRow.Index)
    End Sub
    <Fact>
    Public Sub CashierReadsAScaleBarcodeAfterItsFlag()
        ' Flag "20", item 1, price 002.30 and a check digit: 0.23 of item 1 at 10.
        WithScaleLayout(Sub()
                            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
                            ScanWeighedItem(F)
                            ' The item box ends at item 1 and the quantity box at 0.23.
                            Assert.Equal({"1", "0.23"}, {C(F, "CmbItemNo").Text, C(F, "TxtQty").Text})
                        End Sub)
    End Sub
    <Fact>
    Public Sub CashierRefusesADiscountAboveAFractionalLimit()
        ' The cash discount allowed is 7.5%: 8% off is refused and nothing is saved.
        Exec("UPDATE SettingSystem SET DisPercent=7.5")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
            EnterItem(F, "1", "3")
            Click(F, "BtnAddItem")
            C(F, "TxtDiscountPer").Text = "8"
            F.GetType().GetMethod("TxtDiscountPer_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
            Dim Before = LastCode(9)
            Click(F, "BtnSave")
            ' If the refused save did store an invoice, it goes to Saved first, so Dispose removes
            ' it before the assertion below fails.
            If LastCode(9) <> Before Then Saved.Add(LastCode(9))
            Assert.Equal(Before, LastCode(9))
            Assert.Contains(Shown, Function(S) S.Contains(New Classes.ClsClasses().GetMsg("DiscountNoN")))
        Finally
            Exec("UPDATE SettingSystem SET DisPercent=0")
        End Try
    End Sub

    ' The cashier display: a credit sale to the Cash Customer, item 2 (20 before tax) on one line.
    Private Shared Sub CreditLineOnCashierDisplay(F As PointOfSales.FrmSalesInvoicesCashierDisplay)
        F.CmbTypeInvoice.SelectedIndex = 1
        F.CmbNameCustomers.SelectedValue = 1
        ' The customer leave handler runs before the item, so the line is priced for customer 1.
        F.GetType().GetMethod("CmbNameCustomers_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        EnterItem(F, "2", "1")
    End Sub

    <Fact>
    Public Sub CashierDisplayTaxesNoLineOfACustomerFreeOfTax()
        Exec("UPDATE ProviderCustomers SET Taxable='False' WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)()
            CreditLineOnCashierDisplay(F)
            ' With the customer free of tax, item 2's 20 has no tax added.
            Assert.Equal({0.0, 20.0}, {Val(F.TxtTaxPerItem.Text), Val(F.TxtNetItems.Text)})
        Finally
            Exec("UPDATE ProviderCustomers SET Taxable='True' WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        End Try
    End Sub

    <Fact>
    Public Sub CashierDisplayRefusesAnItemStoppedFromSale()
        ' StatsItems 1 stops item 2 from sale. The Finally sets it back to 0.
        Exec("UPDATE Items SET StatsItems=1 WHERE ItemID='2'")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)()
            EnterItem(F, "2", "1")
            F.BtnAddItems()
            Assert.Empty(Rows(F))
            ' Nothing is added, and the not-active message is shown.
            Assert.Contains(Shown, Function(S) S.Contains(New Classes.ClsClasses().GetMsg("NotActive")))
        Finally
            Exec("UPDATE Items SET StatsItems=0 WHERE ItemID='2'")
        End Try
    End Sub

    <Fact>
    Public Sub CashierDisplayTakesADiscountWithinTheFractionOfTheCustomersCap()
        Exec("UPDATE ProviderCustomers SET DiscountPriceValue=12.5 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)()
            Dim Before = LastCode(9)
            CreditLineOnCashierDisplay(F)
            F.BtnAddItems()
            F.TxtDiscountPer.Text = "12.3"
            ' GetDiscountPer applies the percent typed. 12.3% is within the customer's 12.5%.
            F.GetDiscountPer()
            Click(F, "BtnSave")
            Dim Code = LastCode(9)
            Assert.NotEqual(Before, Code)
            Saved.Add(Code)
            ' 20 less 12.3% is 17.54, and with its 15% tax of 2.631 the net comes to 20.17.
            Assert.Equal(20.17, CDbl(Scalar("SELECT NetInv FROM AllInvoices WHERE InvoiceCode=@P0", Code)))
        Finally
            Exec("UPDATE ProviderCustomers SET DiscountPriceValue=0 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        End Try
    End Sub

    <Fact>
    Public Sub CashierDisplayUnknownCardTakesTheDiscountOffTheLines()
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)()
        EnterItem(F, "2", "1")
        F.BtnAddItems()
        F.TxtDiscountPer.Text = "10"
        F.GetDiscountPer()
        ' 10% of item 2's 20 is 2.
        Assert.Equal(2.0, Val(F.TxtDiscountAmount.Text))
        F.TxtCardNo.Text = "987654"
        F.GetType().GetMethod("TxtCardNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        ' With the discount gone, 20 and its 15% tax come to 23.
        Assert.Equal({0.0, 0.0, 23.0}, {Val(F.TxtDiscountAmount.Text), Val(Rows(F)(0).Cells("DiscountDetails").Value), Val(F.TxtNet.Text)})
    End Sub

    <Fact>
    Public Sub CashierReturnOffersTheSaleAgainstAnotherYearsReturnOfItsNumber()
        ' A return of an earlier financial year took back 3 x item 1 of that year's sale of the same number.
        Dim Code = SaleWithAnotherYearsReturn()
        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoicesCashier)()
        TakeInvoice(F, Code)
        ' The earlier year's return does not count against this sale, so all 3 are offered.
        Assert.Equal(3.0, CDbl(Rows(F).Single().Cells("Quantity").Value))
    End Sub

    <Fact>
    Public Sub CashierReturnOfFreeItemsKeepsItsFiguresUnderAnInvoiceDiscount()
        Dim Code = NewSalesInvoice()
        ' Every money field of the sale's line is set to 0, leaving only its quantity.
        Exec("UPDATE AllInvoicesDetails SET Price=0,TotalDetails=0,DiscountDetails=0,TaxDetails=0,NetDetails=0 WHERE InvoiceCode=@P0", Code)

        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoicesCashier)()
        TakeInvoice(F, Code)
        C(F, "TxtDiscountPer").Text = "10"
        F.GetType().GetMethod("TxtDiscountPer_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        Dim Line = Rows(F).Single()
        ' An invoice discount of 10% over a line worth 0 leaves its discount, tax and net at 0.
        Assert.Equal({0.0, 0.0, 0.0}, {"DiscountDetails", "TaxDetails", "NetDetails"}.Select(Function(X) CDbl(Line.Cells(X).Value)).ToArray())
    End Sub
    <Fact>
    Public Sub CashierReturnOfAVanSalesmansSaleCountsTheEarlierReturns()
        ' The van salesman sold 3 x item 1 from his own goods, and an earlier return took 2 back.
        AddSecondChoices()
        Dim Code = NewSalesInvoice()
        ' The sale is given to the van salesman, and its lines are set to warehouse 0.
        Exec("UPDATE AllInvoices SET SalesManCode=2 WHERE InvoiceCode=@P0", Code)
        ' Warehouse 0 on the sale's lines, while the earlier return below uses warehouse 2.
        Exec("UPDATE AllInvoicesDetails SET WarehouseID=0 WHERE InvoiceCode=@P0", Code)
        Dim Ret = Convert.ToString(CInt(Scalar("SELECT MAX(InvoiceCode) FROM AllInvoices")) + 1)
        Saved.Add(Ret)
        Exec("INSERT INTO AllInvoices(InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,ReturnInvoiceID,DateGr) SELECT @P1,@P1,10,BranchID,FinancialID,InvoiceID,DateGr FROM AllInvoices WHERE InvoiceCode=@P0", Code, Ret)
        ' The earlier return takes back 2 of item 1 at 2 x the price, in the same financial year.
        Exec("INSERT INTO AllInvoicesDetails(InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityFull,Price,TotalDetails,OfferItem,ProductItem,SpeciaState) SELECT @P1,ItemID,UnitID,2,BatchNo,2,QuantityFull,Price,Price*2,OfferItem,ProductItem,SpeciaState FROM AllInvoicesDetails WHERE InvoiceCode=@P0", Code, Ret)

        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoicesCashier)()
        TakeInvoice(F, Code)
        ' The row count before the extra line is kept, so the assertion below proves nothing was
        ' added.
        Dim Lines = Rows(F).Count
        Shown.Clear()
        ' 2 more cannot go back: 1 is left.
        EnterItem(F, "1", "2")
        C(F, "TxtPrice").Text = "10"
        Click(F, "BtnAddItem")
        Assert.Contains(Shown, Function(M) M.Contains(New Classes.ClsClasses().GetMsg("QrtChekSales")))
        ' 3 sold less 2 returned leaves 1, so a return of 2 is refused with the quantity message.
        Assert.Equal(Lines, Rows(F).Count)
    End Sub

    <Fact>
    Public Sub ReturnWithoutASalesInvoiceTakesARepeatedItemAgain()
        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoices)()
        Click(F, "BtnNew")
        F.CmbTypeReturn.SelectedIndex = 1
        ' With no sales invoice to return from, item 2 typed twice is asked about, and Yes adds it again.
        EnterItem(F, "2", "1")
        Click(F, "BtnAddItem")
        EnterItem(F, "2", "1")
        Click(F, "BtnAddItem")
        ' The repeat question is answered Yes, so item 2 stands on two rows.
        Assert.Equal(2, Rows(F).Count)
    End Sub

    <Fact>
    Public Sub PercentDiscountOfAReturnOfNothingLeavesItsLinesAtZero()
        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoices)()
        Click(F, "BtnNew")
        F.CmbTypeReturn.SelectedIndex = 1
        ' Item 2 given back free: the return comes to 0, and 10% off 0 is 0.
        EnterItem(F, "2", "1")
        C(F, "TxtPrice").Text = "0"
        Click(F, "BtnAddItem")
        C(F, "TxtDiscountPer").Text = "10"
        F.GetDiscountPer()
        ' The only line is worth 0, so 10% off leaves its discount and net at 0.
        Assert.Equal({0.0, 0.0}, {CDbl(Rows(F).Single().Cells("DiscountDetails").Value), CDbl(Rows(F).Single().Cells("NetDetails").Value)})
    End Sub

    <Fact>
    Public Sub ReturnOffersTheSaleAgainstAnotherYearsReturnOfItsNumber()
        ' A return of an earlier financial year took back 3 x item 1 of that year's sale of the same number.
        Dim Code = SaleWithAnotherYearsReturn()
        Dim F = Open(Of PointOfSales.FrmReturnSalesInvoices)()
        Click(F, "BtnNew")
        F.CmbTypeReturn.SelectedIndex = 0
        TakeInvoice(F, Code)
        ' The earlier year's return leaves the full 3 of item 1 to be returned.
        Assert.Equal(3.0, CDbl(Rows(F).Single().Cells("Quantity").Value))
    End Sub

    <Fact>
    Public Sub CashierReturnReadsAScaleBarcodeAfterItsFlag()
        ' Flag "20", item 1, price 002.30 and a check digit: 0.23 of item 1 at 10.
        WithScaleLayout(Sub()
                            Dim F = Open(Of PointOfSales.FrmReturnSalesInvoicesCashier)()
                            ScanWeighedItem(F)
                            ' The cashier return reads the scale code the same way as the cashier
                            ' sale.
                            Assert.Equal({"1", "0.23"}, {C(F, "CmbItemNo").Text, C(F, "TxtQty").Text})
                        End Sub)
    End Sub

    <Fact>
    Public Sub CashierInvoiceDiscountOverFreeLinesKeepsThemAtZero()
        ' 2 x item 1 given at price 0: the invoice totals are 0, and so must be each line's share.
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
        EnterItem(F, "1", "2")
        C(F, "TxtPrice").Text = "0"
        Click(F, "BtnAddItem")
        F.GetType().GetMethod("TxtDiscountAmount_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
        ' Same check as for the sales invoice, run through the cashier screen's own discount
        ' handler.
        Assert.Equal({0.0, 0.0, 0.0}, {"DiscountDetails", "TaxDetails", "NetDetails"}.Select(Function(X) CDbl(Rows(F).Single().Cells(X).Value)).ToArray())
    End Sub

    <Fact>
    Public Sub CashierScaleBarcodeTaxesNoLineOfACustomerFreeOfTax()
        ' A credit sale to the Cash Customer, free of tax, scans flag "20", item 1, price 002.30 and a check digit.
        Exec("UPDATE ProviderCustomers SET Taxable='False' WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        Try
            WithScaleLayout(Sub()
                                Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
                                CType(C(F, "CmbTypeInvoice"), ComboBox).SelectedIndex = 1
                                CType(C(F, "CmbNameCustomers"), ComboBox).SelectedValue = 1
                                F.GetType().GetMethod("CmbNameCustomers_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
                                ScanWeighedItem(F)
                                ' The scanned item is 1, and its tax is 0 for the tax-free
                                ' customer.
                                Assert.Equal({"1", "0"}, {C(F, "CmbItemNo").Text, C(F, "TxtTaxPerItem").Text})
                            End Sub)
        Finally
            Exec("UPDATE ProviderCustomers SET Taxable='True' WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        End Try
    End Sub

    <Fact>
    Public Sub CashierTaxesNoLineOfACustomerFreeOfTaxAtAPriceLevelItLacks()
        ' The Cash Customer, free of tax, buys at the customer price, a level the cashier's list lacks: it says so and still taxes nothing.
        Exec("UPDATE ProviderCustomers SET Taxable='False',DiscountPriceType=5 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
            CType(C(F, "CmbTypeInvoice"), ComboBox).SelectedIndex = 1
            CType(C(F, "CmbNameCustomers"), ComboBox).SelectedValue = 1
            F.GetType().GetMethod("CmbNameCustomers_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, EventArgs.Empty})
            EnterItem(F, "2", "1")
            ' Tax stays 0 although the price level is missing. NotEmpty below checks that the form
            ' said so.
            Assert.Equal("0", C(F, "TxtTaxPerItem").Text)
            Assert.NotEmpty(Shown)
        Finally
            Exec("UPDATE ProviderCustomers SET Taxable='True',DiscountPriceType=0 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        End Try
    End Sub

    <Fact>
    Public Sub CashierBonusOfferGivesOneFreeUnitPerWholeStepOfAFractionalQuantity()
        ' Every 3 x item 1 earn 1 free: 5.5 bought hold one whole step, so 4.5 are paid and 1 is free.
        Dim Code = CInt(Scalar("SELECT IFNULL(MAX(InvoiceCode),0)+1 FROM AllInvoices"))
        Saved.Add(Convert.ToString(Code))
        Exec("INSERT INTO AllInvoices(InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,PayType,DateGr,DateEnd) VALUES(@P0,@P0,21,1,1,1,'2000/01/01','2999/12/31')", Code)
        ' The offer line: 3 of item 1 in unit 2 earn 1 of item 1 free at price 0.
        Exec("INSERT INTO AllInvoicesDetails(InvoiceCode,ItemID,UnitID,ItemSpID,UnitSpID,WarehouseID,Quantity,QuantityBouns,Price) VALUES(@P0,'1',2,'1',2,2,3,1,0)", Code)
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashier)()
        EnterItem(F, "1", "5.5")
        Click(F, "BtnAddItem")
        ' 5.5 holds one whole step of 3, so 1 unit is free and 5.5 - 1 = 4.5 are paid, on two
        ' rows.
        Assert.Equal({4.5, 1.0}, Rows(F).Select(Function(R) Val(R.Cells("Quantity").Value)).ToArray())
    End Sub

    <Fact>
    Public Sub CashierDisplayLineOfTwoOnATwoForOneOfferCostsTheOfferPrice()
        ' 2 x item 3 for 46: one line of 2 on the cashier display comes to 46, not to one unit's 23.
        AddBundleOffer(2, 46, "3")
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)()
        EnterItem(F, "3", "2")
        F.BtnAddItems()
        ' The cashier display prices the line of 2 as the whole offer, 46, as the cashier screen
        ' does.
        Assert.Equal(46.0, CDbl(Rows(F).Single().Cells("NetDetails").Value))
    End Sub

    <Fact>
    Public Sub CashierDisplayDiscountOverAFreeLineKeepsItAtZero()
        ' Item 2 given free on the cashier display: the invoice comes to 0, and 10% off 0 is 0.
        Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)()
        EnterItem(F, "2", "1")
        F.TxtPrice.Text = "0"
        F.BtnAddItems()
        F.TxtDiscountPer.Text = "10"
        F.GetDiscountPer()
        ' The only line is worth 0, so 10% off leaves its discount and net at 0.
        Assert.Equal({0.0, 0.0}, {CDbl(Rows(F).Single().Cells("DiscountDetails").Value), CDbl(Rows(F).Single().Cells("NetDetails").Value)})
    End Sub

    <Fact>
    Public Sub CashierDisplayReadsAScaleBarcodeAfterItsFlag()
        ' Flag "20", item 1, price 002.30 and a check digit: 0.23 of item 1 at 10.
        WithScaleLayout(Sub()
                            Dim F = Open(Of PointOfSales.FrmSalesInvoicesCashierDisplay)()
                            ScanWeighedItem(F)
                            ' The display form reads item 1 and 0.23 from the same scale code.
                            Assert.Equal({"1", "0.23"}, {F.CmbItemNo.Text, F.TxtQty.Text})
                        End Sub)
    End Sub

    <Fact>
    Public Sub SalesInvoiceRefusesADiscountAboveTheCustomersFractionalCap()
        ' The customer may have 7.5% off: 7.8% off is refused and nothing is saved.
        Exec("UPDATE ProviderCustomers SET DiscountPriceValue=7.5 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        Try
            Dim F = Open(Of PointOfSales.FrmSalesInvoices)()
            Click(F, "BtnNew")
            F.CmbTypeInvoice.SelectedIndex = 0
            F.CmbNameCustomers.SelectedIndex = -1
            F.CmbNameCustomers.SelectedValue = 1
            EnterItem(F, "1", "3")
            Click(F, "BtnAddItem")
            F.TxtDiscountPer.Text = "7.8"
            F.GetDiscountPer()
            Dim Before = LastCode(9)
            Click(F, "BtnSave")
            ' A refused save that still stored an invoice is added to Saved before the assertion,
            ' so Dispose removes it.
            If LastCode(9) <> Before Then Saved.Add(LastCode(9))
            Assert.Equal(Before, LastCode(9))
            Assert.Contains(Shown, Function(S) S.Contains(New Classes.ClsClasses().GetMsg("DiscountNoN")))
        Finally
            Exec("UPDATE ProviderCustomers SET DiscountPriceValue=0 WHERE ProviderCustomerID=1 AND FrmValueCust=0")
        End Try
    End Sub
End Class
