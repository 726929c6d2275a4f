Imports Xunit

''' <summary>
''' The master data jobs through their own forms, against the database stand-in (db/start.sh):
''' each test opens the form as the main window does, fills its controls, clicks its buttons and
''' reads the database back. Message boxes are answered Yes (or OK) and their texts kept in Shown.
''' </summary>
Public Class BasicDataTests
    Inherits JobTest

    <Fact>
    Public Sub UnitsAddFindEditDelete()
        ' Earlier "Test unit" rows are removed first. A run that stopped halfway would otherwise
        ' leave a second match, and the search count below would be 2 instead of 1.
        Scalar("DELETE FROM MainData WHERE MFrmValue=1 AND MNameEng LIKE 'Test unit%'")
        Dim F = Open(Of BasicData.FrmUnits)()
        F.BtnNew.PerformClick()
        ' The proposed number is kept as text because it is compared with TxtUnitNo and passed as
        ' a query parameter. It is the MDCodeID, not the MDCode key.
        Dim No As String = F.TxtUnitNo.Text
        F.TxtUnitEng.Text = "Test unit A"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        ' Only the English name was typed, yet MName must equal it too. The test therefore expects
        ' Save to fill the other name from the English one when it is left empty.
        Assert.Equal(1, Count("MainData WHERE MFrmValue=1 AND MDCodeID=@P0 AND MNameEng='Test unit A' AND MName='Test unit A'", No))
        F.TxtSearch.Text = "Test unit"
        ' Typing into TxtSearch filters LisBSearch at once, with no button. Exactly one match is
        ' expected because the earlier test rows were deleted above.
        Assert.Equal(1, F.LisBSearch.Items.Count)
        ' The search box is cleared before picking, so the list holds all rows again and the new
        ' row's MDCode is among its values.
        F.TxtSearch.Text = ""
        ' The row is picked by MDCode, the list's value, not by the number shown. The selection
        ' change loads the row into the text boxes, which is why TxtUnitNo matches next.
        F.LisBSearch.SelectedValue = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=1 AND MDCodeID=@P0", No)
        Assert.Equal(No, F.TxtUnitNo.Text)
        ' Edit comes after the row is loaded and before Save. The count of one row with the new
        ' name and the same MDCodeID shows that the second Save updates the row rather than adding
        ' one.
        F.BtnEdit.PerformClick()
        F.TxtUnitEng.Text = "Test unit B"
        F.BtnSave.PerformClick()
        Assert.Equal(1, Count("MainData WHERE MFrmValue=1 AND MDCodeID=@P0 AND MNameEng='Test unit B'", No))
        ' Shown was still empty after both saves, so the single message counted after Delete is
        ' Delete's own confirmation. Delete shows nothing else, and the row is gone afterwards.
        F.BtnDelete.PerformClick()
        Assert.Single(Shown)
        Assert.Equal(0, Count("MainData WHERE MFrmValue=1 AND MDCodeID=@P0", No))
    End Sub

    ''' <summary>
    ''' Saving a new unit with no name must add nothing and show exactly one message. Save stays
    ''' enabled so the user can type the name and try again.
    ''' </summary>
    <Fact>
    Public Sub UnitWithoutNameIsRefused()
        Dim F = Open(Of BasicData.FrmUnits)()
        ' The count is taken after the form opened, so only rows written by the refused Save could
        ' change it.
        Dim Before = Count("MainData WHERE MFrmValue=1")
        F.BtnNew.PerformClick()
        F.BtnSave.PerformClick()
        Assert.Single(Shown)
        Assert.Equal(Before, Count("MainData WHERE MFrmValue=1"))
        Assert.True(F.BtnSave.Enabled)
    End Sub

    ''' <summary>
    ''' The dialog is opened with Frm "13", and the test expects it to list the MainData rows of
    ''' MFrmValue 6. NAMER and NOR carry the choice back to a caller, which is checked by binding a
    ''' second list of the same rows.
    ''' </summary>
    <Fact>
    Public Sub SearchDataListsAndPicks()
        Scalar("DELETE FROM MainData WHERE MFrmValue=6 AND MNameEng LIKE 'Test company%'")
        ' Two companies with fixed codes 9801 and 9802, set in both MDCode and MDCodeID, so the
        ' filter has a row to exclude and the picked code can be matched later.
        Scalar("INSERT INTO MainData (MDCode,MDCodeID,MName,MNameEng,MFrmValue) VALUES (9801,9801,'Test company one','Test company one',6),(9802,9802,'Test company two','Test company two',6)")
        ' The form is built directly rather than through Open because Frm has to be set before
        ' Show loads the grid. It is added to Opened by hand, like the other forms this class
        ' creates itself.
        Dim F As New BasicData.FrmSearchData With {.Frm = "13"}
        Opened.Add(F)
        F.Show()
        ' The filter text "company two" lies inside the name, not at its start. One row left shows
        ' that the filter matches anywhere in the name and drops "Test company one".
        F.TxtSearch.Text = "company two"
        Assert.Equal(1, F.DGV.Rows.Count)
        ' OK hands back the chosen row: NAMER holds its name and NOR its code, and NOR is used by
        ' the caller below.
        F.BtnOk.PerformClick()
        Assert.Equal("Test company two", F.NAMER)
        ' The caller puts the code into its own list of the same rows.
        Dim Caller As New Form, Cmb As New ComboBox
        ' A bare form with a ComboBox plays the calling form. It is shown before binding so the
        ' combo is on a live form, as it would be in the application.
        Opened.Add(Caller)
        Caller.Controls.Add(Cmb)
        Caller.Show()
        ' filldataset binds the combo to the given query. The test relies on MDCode becoming the
        ' combo's value and a name its text.
        Call New Classes.ClsClasses().filldataset(Cmb, New DataSet, "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6", "1")
        ' Setting the caller's combo to NOR selects "Test company two". This proves that NOR is an
        ' MDCode the caller can use directly, not a row index.
        Cmb.SelectedValue = F.NOR
        Assert.Equal("Test company two", Cmb.Text)
        Scalar("DELETE FROM MainData WHERE MFrmValue=6 AND MNameEng LIKE 'Test company%'")
    End Sub

    ''' <summary>
    ''' Closing the dialog with Exit and no choice leaves NOR at "0" for the Frm "16" list. For the
    ''' Frm "4" list it leaves NOR empty, so a caller has to treat both values as "nothing chosen".
    ''' </summary>
    <Fact>
    Public Sub SearchDataClosedWithoutChoiceGivesZero()
        Dim F As New BasicData.FrmSearchData With {.Frm = "16"}
        Opened.Add(F)
        F.Show()
        ' The start data gives this list at least one row, so Exit is refused the pick even though
        ' a row is there to take.
        Assert.True(F.DGV.Rows.Count >= 1)
        F.BtnExit.PerformClick()
        Assert.Equal("0", F.NOR)
        Dim Items As New BasicData.FrmSearchData With {.Frm = "4"}
        Opened.Add(Items)
        Items.Show()
        Items.BtnExit.PerformClick()
        Assert.Equal("", Items.NOR)
    End Sub

    <Fact>
    Public Sub CountryAndCityAreAddedAndPicked()
        ' The city is deleted before the country, because Cities rows refer to a country by
        ' CountryID.
        Scalar("DELETE FROM Cities WHERE CityNameEng='Test city'")
        Scalar("DELETE FROM Country WHERE CConNameEng='Test country'")
        Dim C = Open(Of BasicData.FrmCountries)()
        ' The first Add with both name boxes empty must show exactly one message. The second Add,
        ' after the names are typed, adds the row.
        C.BtnAdd.PerformClick()
        Assert.Single(Shown)
        C.TxtNameArb.Text = "Test country"
        C.TxtNameEng.Text = "Test country"
        C.BtnAdd.PerformClick()
        ' Ok closes with the new country's CountryID in COID as text, which is why the database
        ' value is compared through ToString.
        C.BtnOk.PerformClick()
        Dim CountryID = Scalar("SELECT CountryID FROM Country WHERE CConNameEng='Test country'").ToString
        Assert.Equal(CountryID, C.COID)
        Dim T = Open(Of BasicData.FrmCitys)()
        ' The city form's country combo holds integer values, so the text ID from the query is
        ' converted with CInt before it is selected.
        T.CmbCountry.SelectedValue = CInt(CountryID)
        ' Only the Arabic name is typed, yet the check below filters on CityNameEng. The add is
        ' therefore expected to copy the Arabic name into the English one when that is empty.
        T.TxtNameArb.Text = "Test city"
        T.BtnAdd.PerformClick()
        T.BtnOk.PerformClick()
        Assert.Equal(Scalar("SELECT CityID FROM Cities WHERE CityNameEng='Test city' AND CountryID=@P0", CountryID).ToString, T.CIID)
        ' Cleanup runs in the same order as at the start: cities first, then the country they
        ' point to.
        Scalar("DELETE FROM Cities WHERE CityNameEng='Test city'")
        Scalar("DELETE FROM Country WHERE CConNameEng='Test country'")
    End Sub

    ''' <summary>The forms of the MainData lists (groups, classes, companies, cost centres, ...).</summary>
    <Theory>
    <InlineData(GetType(BasicData.FrmGroups), 2)>
    <InlineData(GetType(BasicData.FrmGroupsSub), 17)>
    <InlineData(GetType(BasicData.FrmGroupsAsset), 11)>
    <InlineData(GetType(BasicData.FrmGroupsCustomer), 7)>
    <InlineData(GetType(BasicData.FrmGroupsProvider), 20)>
    <InlineData(GetType(BasicData.FrmCompanys), 6)>
    <InlineData(GetType(BasicData.FrmCostCenters), 5)>
    Public Sub MainDataListAddEditDelete(FormType As Type, FrmValue As Integer)
        ' Each data row pairs a form with the MFrmValue its rows are saved under, for example
        ' FrmGroups with 2 and FrmCostCenters with 5. The forms are driven by control name, so
        ' every one of them must have controls named TxtUnitNo, TxtUnitEng, LisBSearch and the
        ' buttons used here.
        Scalar("DELETE FROM MainData WHERE MFrmValue=@P0 AND MNameEng LIKE 'Test entry%'", FrmValue)
        ' Activator.CreateInstance builds the form from its type through the parameterless
        ' constructor. The cast to Form lets it pass to Open.
        Dim F = Open(CType(Activator.CreateInstance(FormType), Form))
        C(F, "BtnNew").PerformClick()
        Dim No As String = C(F, "TxtUnitNo").Text
        C(F, "TxtUnitEng").Text = "Test entry A"
        C(F, "BtnSave").PerformClick()
        Assert.Empty(Shown)
        ' The MDCode key of the new row is read with both the list's FrmValue and the proposed
        ' number. The later steps then select, read and delete by that key alone.
        Dim Code = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=@P0 AND MDCodeID=@P1 AND MNameEng='Test entry A'", FrmValue, No)
        Assert.NotNull(Code)
        ' Unlike the units test, nothing is typed into the search. Picking the key directly loads
        ' the row, as the matching number box shows.
        C(F, "LisBSearch").SelectedValue = Code
        Assert.Equal(No, C(F, "TxtUnitNo").Text)
        C(F, "BtnEdit").PerformClick()
        C(F, "TxtUnitEng").Text = "Test entry B"
        C(F, "BtnSave").PerformClick()
        ' The new name is read by MDCode alone, so the edit must have kept the row's key.
        Assert.Equal("Test entry B", Scalar("SELECT MNameEng FROM MainData WHERE MDCode=@P0", Code))
        C(F, "LisBSearch").SelectedValue = Code
        C(F, "BtnDelete").PerformClick()
        ' The deletion is checked by key only, whatever message Delete showed on the way.
        Assert.Equal(0, Count("MainData WHERE MDCode=@P0", Code))
    End Sub

    ''' <summary>A user without the delete right of a MainData list form: Delete stays off after New and Undo.</summary>
    <Theory>
    <InlineData(GetType(BasicData.FrmGroups), 123)>
    <InlineData(GetType(BasicData.FrmGroupsSub), 822)>
    <InlineData(GetType(BasicData.FrmGroupsAsset), 817)>
    <InlineData(GetType(BasicData.FrmGroupsCustomer), 364)>
    <InlineData(GetType(BasicData.FrmGroupsProvider), 664)>
    Public Sub MainDataListKeepsDeleteOffWithoutTheRight(FormType As Type, DeleteRight As Integer)
        ' UserID 99102 is a user made only for this theory. Its earlier row is removed so the
        ' insert cannot leave two permission rows for it.
        Exec("DELETE FROM UserDataPermission WHERE UserID=99102")
        ' The string is 1000 characters of "1" with one "0" at the 1-based position DeleteRight.
        ' For 123 that is 122 ones, "0", then 877 ones. Only the delete right of the form under
        ' test is withheld.
        Exec("INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString) VALUES (99102,@P0,@P1)", BasicData.ModBaiscData.BranchID, New String("1"c, DeleteRight - 1) & "0" & New String("1"c, 1000 - DeleteRight))
        ' The login ID is switched before the form is opened. The form then works with this user's
        ' rights, as the disabled Delete shows.
        BasicData.ModBaiscData.UserLoginID = "99102"
        ' Try/Finally puts the shared login back even when an assertion fails. Otherwise every
        ' later test would run as the limited user.
        Try
            Dim F = Open(CType(Activator.CreateInstance(FormType), Form))
            ' Delete is checked at opening and again after New then Undo, because Undo resets the
            ' buttons and must not switch Delete back on.
            Assert.False(C(F, "BtnDelete").Enabled)
            C(F, "BtnNew").PerformClick()
            C(F, "BtnUndo").PerformClick()
            Assert.False(C(F, "BtnDelete").Enabled)
        Finally
            BasicData.ModBaiscData.UserLoginID = "1"
            ' PermissionString is module-wide state, so it is reloaded from user 1's row for the
            ' current branch before the limited user's row is deleted.
            BasicData.ModBaiscData.PermissionString = CStr(Scalar("SELECT PermssisonString FROM UserDataPermission WHERE UserID=1 AND BranchID=@P0", BasicData.ModBaiscData.BranchID))
            Exec("DELETE FROM UserDataPermission WHERE UserID=99102")
        End Try
    End Sub

    <Fact>
    Public Sub CostCentreNameSearchKeepsToTheBranch()
        Scalar("DELETE FROM MainData WHERE MFrmValue=5 AND MNameEng LIKE 'Test centre%'")
        ' Two cost centres share the "Test centre" prefix: 98501 in the current branch and 98502
        ' in BranchID+1. The branch IDs are converted with CInt so the +1 is added as a number.
        Scalar("INSERT INTO MainData (MDCode,MDCodeID,MName,MNameEng,MFrmValue,MBranchID) VALUES (98501,98501,'Test centre here','Test centre here',5,@P0),(98502,98502,'Test centre there','Test centre there',5,@P1)", CInt(BasicData.ModBaiscData.BranchID), CInt(BasicData.ModBaiscData.BranchID) + 1)
        Dim F = Open(Of BasicData.FrmCostCenters)()
        ' Search kind 1 is the name search named by the test. Only the centre of the user's own
        ' branch may come back, and it is also the one selected.
        F.CmbSearch.SelectedIndex = 1
        F.TxtSearch.Text = "Test centre"
        Assert.Equal(1, F.LisBSearch.Items.Count)
        Assert.Equal(98501, CInt(F.LisBSearch.SelectedValue))
        Scalar("DELETE FROM MainData WHERE MFrmValue=5 AND MNameEng LIKE 'Test centre%'")
    End Sub

    <Fact>
    Public Sub ItemAddFindEditDelete()
        ' An item has rows in UnitsItems, Quantity and Items. The dependent rows are deleted
        ' before the Items row, both here and after the test.
        For Each T In {"UnitsItems", "Quantity", "Items"}
            Scalar("DELETE FROM " & T & " WHERE ItemID='99001'")
        Next
        Dim F = Open(Of BasicData.FrmItems)()
        F.BtnNew.PerformClick()
        ' The item number is typed rather than taken from the proposed one, so every query can use
        ' the fixed "99001".
        F.TxtItemNo.Text = "99001"
        F.TxtItemNameEng.Text = "Test item"
        ' Scalar returns the first row's MDCode, so any existing group and unit will do. The group
        ' is kept to check later that editing does not change it.
        Dim Group = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=2")
        F.CmbGruopName.SelectedValue = Group
        F.CmbUnitName.SelectedValue = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=1")
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal("Test item", Scalar("SELECT ItemNameEng FROM Items WHERE ItemID='99001'"))
        ' At least one UnitsItems row must exist even though no unit row was added by hand. Saving
        ' builds it from the unit combo. The ">= 1" leaves room for more than one.
        Assert.True(Count("UnitsItems WHERE ItemID='99001'") >= 1)
        ' Writing the number into LisNo loads that item into the form, which the name box then
        ' shows.
        F.LisNo.Text = "99001"
        Assert.Equal("Test item", F.TxtItemNameEng.Text)
        F.BtnEdit.PerformClick()
        F.TxtItemNameEng.Text = "Test item B"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal("Test item B", Scalar("SELECT ItemNameEng FROM Items WHERE ItemID='99001'"))
        ' The group is read back after the edit, so an edit and Save must keep the group chosen at
        ' creation.
        Assert.Equal(Group, Scalar("SELECT MDCodeGroup FROM Items WHERE ItemID='99001'"))
        ' Only the Items row is checked after Delete. The loop that follows removes any UnitsItems
        ' or Quantity rows of the item either way.
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("Items WHERE ItemID='99001'"))
        For Each T In {"UnitsItems", "Quantity"}
            Scalar("DELETE FROM " & T & " WHERE ItemID='99001'")
        Next
    End Sub

    <Fact>
    Public Sub ItemWithoutAnImageShownLeavesNoConnectionOpen()
        ' The items of the start data have no image; each display of one reads it.
        Dim F = Open(Of BasicData.FrmItems)()
        ' The first item is shown once before counting, so a connection the form keeps for its own
        ' use is already in the baseline.
        Click(F, "BtnFirst")
        ' The server's process list is counted before the moves. Each move displays an item and
        ' reads its image.
        Dim Before = Count("information_schema.PROCESSLIST")
        For I = 1 To 3
            Click(F, "BtnLast") : Click(F, "BtnFirst")
        Next
        ' Six displays may raise the connection count by at most two. A connection left open on
        ' every display would add about one per move and fail this.
        Assert.True(Count("information_schema.PROCESSLIST") < Before + 3)
    End Sub

    ''' <summary>An item with no quantity rows in the branch has no stock, and its look-up hands its connection back.</summary>
    <Fact>
    Public Sub ItemWithoutQuantityRowsHasNoStockAndLeavesNoConnectionOpen()
        ' Item 99059 is given no quantity rows anywhere in this class, so the warehouse quantity
        ' look-up finds nothing for it.
        Dim F = Open(Of BasicData.FrmItems)()
        F.TxtItemNo.Text = "99059"
        ' SqlConstring is module-wide state read by every connection the forms open, so it is
        ' saved here and put back in Finally.
        Dim Saved = BasicData.ModBaiscData.SqlConstring
        ' A pool of one connection: a second opening fails while the first is left open.
        BasicData.ModBaiscData.SqlConstring = New System.Data.SqlClient.SqlConnectionStringBuilder(Saved) With {.MaxPoolSize = 1, .ConnectTimeout = 1}.ConnectionString
        Try
            ' With no rows the look-up must give 0. Opening a second connection in a pool of one
            ' then succeeds only if GetWarehouseQty gave its connection back, and ConnectTimeout
            ' of 1 makes a leak fail quickly instead of waiting.
            Assert.Equal(0, CInt(F.GetWarehouseQty()))
            Using C As New System.Data.SqlClient.SqlConnection(BasicData.ModBaiscData.SqlConstring)
                C.Open()
            End Using
        Finally
            BasicData.ModBaiscData.SqlConstring = Saved
        End Try
    End Sub

    <Fact>
    Public Sub ItemOpenedAndSavedKeepsItsTax()
        ' Item 1 of the start data, taxable at 15%, opened, edited and saved as it stands.
        Dim F As New BasicData.FrmItems
        ' GetItemNo is called before Open so the form loads item 1 when it is first shown.
        F.GetItemNo("1")
        Open(F)
        F.BtnEdit.PerformClick()
        F.BtnSave.PerformClick()
        Try
            ' StatsTax must still be 1 and AmountVan 15 after an Edit and Save with nothing
            ' changed. Both columns are read through the same query built from the column name.
            Assert.Equal({1.0, 15.0}, {"StatsTax", "AmountVan"}.Select(Function(X) CDbl(Scalar("SELECT " & X & " FROM Items WHERE ItemID='1'"))).ToArray())
        Finally
            ' Whatever the Save wrote, item 1 gets its start values back, including the barcode
            ' fields, so later tests see the start data.
            Exec("UPDATE Items SET StatsTax=1,AmountVan=15,Barcode='',BarcodeValue=0,NotIm=0,ShowItemNameBar=0,ShowItemNoBar=0 WHERE ItemID='1'")
        End Try
    End Sub

    <Fact>
    Public Sub ItemWarehouseRowAddedWithTheRequestQuantityCleared()
        ' With request quantities on, a reorder point alone is enough.
        Dim Setting = Scalar("SELECT ChRequsetQty FROM SettingSystem")
        ' ChRequsetQty is stored as the text 'True'. The earlier value is read first and written
        ' back in Finally.
        Exec("UPDATE SettingSystem SET ChRequsetQty='True'")
        Try
            Dim F = Open(Of BasicData.FrmItems)()
            F.BtnNew.PerformClick()
            ' The warehouse tab is selected before its controls are used, as a user would reach
            ' them.
            F.TabControl1.SelectedTab = F.TabPage6
            Dim Rows = F.DataGridView1.Rows.Count
            F.CmbWarehouseNAme.SelectedIndex = 0
            ' Only a reorder point of 3 is given and the request quantity is left empty. The row
            ' must be added with no message.
            F.Txtpoint.Text = "3"
            F.Txtrequset.Text = ""
            F.BtnAddWare.PerformClick()
            Assert.Empty(Shown)
            Assert.Equal(Rows + 1, F.DataGridView1.Rows.Count)
        Finally
            Exec("UPDATE SettingSystem SET ChRequsetQty=@P0", Setting)
        End Try
    End Sub

    <Fact>
    Public Sub CurrencyAddEditDelete()
        Scalar("DELETE FROM Currency WHERE CurrencyNameEng LIKE 'Test currency%'")
        Dim F = Open(Of BasicData.FrmCurrency)()
        F.BtnNew.PerformClick()
        ' The currency number is proposed by New and kept to find the row.
        Dim No As String = F.TxtCurNo.Text
        F.TxtCurrNameEng.Text = "Test currency"
        F.TxtTransferPrice.Text = "3.75"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal(1, Count("Currency WHERE CurrencyID=@P0 AND CurrencyNameEng='Test currency'", No))
        ' The currency list's values are integers, so the text number is converted before it is
        ' selected. This load is what Edit then works on.
        F.LisBSearch.SelectedValue = CInt(No)
        F.BtnEdit.PerformClick()
        F.TxtCurrNameEng.Text = "Test currency B"
        F.BtnSave.PerformClick()
        Assert.Equal(1, Count("Currency WHERE CurrencyID=@P0 AND CurrencyNameEng='Test currency B'", No))
        ' Delete is checked by the row count only.
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("Currency WHERE CurrencyID=@P0", No))
    End Sub

    <Fact>
    Public Sub CarAddEditDeleteAndTypeRequired()
        Scalar("DELETE FROM CarsData WHERE TypeCar LIKE 'Test car%'")
        Dim F = Open(Of BasicData.FrmCarsData)()
        F.BtnNew.PerformClick()
        Dim No As String = F.TxtID.Text
        ' Save with no car type must add no row and leave Save enabled so the user can fill the
        ' type.
        F.BtnSave.PerformClick()
        Assert.True(F.BtnSave.Enabled)
        Assert.Equal(0, Count("CarsData WHERE NoID=@P0", No))
        F.TxtTypeCar.Text = "Test car"
        F.TxtPlantNo.Text = "ABC 123"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal(1, Count("CarsData WHERE NoID=@P0 AND TypeCar='Test car' AND PlantNo='ABC 123'", No))
        ' The car list's values are integer NoID values, hence the CInt.
        F.LisBSearch.SelectedValue = CInt(No)
        F.BtnEdit.PerformClick()
        F.TxtTypeCar.Text = "Test car B"
        F.BtnSave.PerformClick()
        Assert.Equal(1, Count("CarsData WHERE NoID=@P0 AND TypeCar='Test car B'", No))
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("CarsData WHERE NoID=@P0", No))
    End Sub

    <Fact>
    Public Sub SupplierAddEditDelete()
        ' Accounts are dropped through DropAccounts rather than a plain delete, so orphaned
        ' balance rows go with them.
        DropAccounts("AccNameEng LIKE 'Test supplier%'")
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng LIKE 'Test supplier%'")
        Dim F = Open(Of BasicData.FrmProviders)()
        F.BtnNew.PerformClick()
        ' New proposes an account number along with the supplier. It must not be empty, because
        ' Save creates the TreeAccount row under it.
        Dim Acc As String = F.TxtAccountNo.Text
        Assert.NotEqual("", Acc)
        F.TxtCustomerNameEng.Text = "Test supplier"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        ' FrmValueCust 1 marks the rows of FrmProviders, as in the theory further down where
        ' FrmCustomers has 0. The saved row must carry the proposed account.
        Dim ID = Scalar("SELECT ProviderCustomerID FROM ProviderCustomers WHERE FrmValueCust=1 AND PCNameEng='Test supplier' AND AccID=@P0", Acc)
        Assert.NotNull(ID)
        ' Exactly one account is created for the new supplier.
        Assert.Equal(1, Count("TreeAccount WHERE AccID=@P0", Acc))
        ' Picking by ProviderCustomerID loads the supplier, including its account number.
        F.LisBSearch.SelectedValue = ID
        Assert.Equal(Acc, F.TxtAccountNo.Text)
        F.BtnEdit.PerformClick()
        F.TxtCustomerNameEng.Text = "Test supplier B"
        F.BtnSave.PerformClick()
        Assert.Equal("Test supplier B", Scalar("SELECT PCNameEng FROM ProviderCustomers WHERE FrmValueCust=1 AND ProviderCustomerID=@P0", ID))
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("ProviderCustomers WHERE FrmValueCust=1 AND ProviderCustomerID=@P0", ID))
        ' The account is removed after the supplier. The test checks only that Delete removed the
        ' ProviderCustomers row.
        DropAccounts("AccID=@P0", Acc)
    End Sub

    <Fact>
    Public Sub SuppliersPrintedByTaxNumber()
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test taxed supplier'")
        ' The tax number '399111' is given only to this row, so a tax-number search can match
        ' nothing else.
        Scalar("INSERT INTO ProviderCustomers (ProviderCustomerID,ProviderCustomerCode,PCName,PCNameEng,FrmValueCust,BranchID,TaxNo) VALUES (99111,99111,'Test taxed supplier','Test taxed supplier',1,@P0,'399111')", BasicData.ModBaiscData.BranchID)
        Dim F = Open(Of BasicData.FrmProviders)()
        ' Search kind 2 is the tax-number search named by the test.
        F.CmbSearch.SelectedIndex = 2
        F.TxtSearch.Text = "399111"
        F.BtnPrint.PerformClick()
        ' Print opens a FrmMainReport. Last takes the newest one in case an earlier report is
        ' still open.
        Dim R = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Last()
        Opened.Add(R)
        ' The report's table holds only the supplier found, so Print follows the current search
        ' rather than the whole list.
        Assert.Equal({"Test taxed supplier"}, R.ReportTable().Rows.Cast(Of DataRow)().Select(Function(X) X("PCNameEng").ToString).ToArray())
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test taxed supplier'")
    End Sub

    <Fact>
    Public Sub SupplierSavedByAUserWhoMayNotDelete()
        DropAccounts("AccNameEng='Test limited supplier'")
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test limited supplier'")
        Dim F = Open(Of BasicData.FrmProviders)()
        ' The user may add (113) and edit (114) suppliers, not delete (115) or print (116) them.
        BasicData.ModBaiscData.PermissionString = New String("1"c, 114)
        F.BtnNew.PerformClick()
        Dim Acc As String = F.TxtAccountNo.Text
        F.TxtCustomerNameEng.Text = "Test limited supplier"
        F.BtnSave.PerformClick()
        Assert.Equal(1, Count("ProviderCustomers WHERE FrmValueCust=1 AND PCNameEng='Test limited supplier'"))
        ' After Save, Delete and Print must stay off under the shortened permission string, even
        ' though the form opened with full rights.
        Assert.False(F.BtnDelete.Enabled)
        Assert.False(F.BtnPrint.Enabled)
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test limited supplier'")
        DropAccounts("AccID=@P0", Acc)
    End Sub

    <Fact>
    Public Sub CustomerAddedSavedAndFound()
        DropAccounts("AccNameEng='Test customer'")
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test customer'")
        Dim F = Open(Of BasicData.FrmCustomers)()
        F.BtnNew.PerformClick()
        Dim Acc As String = F.TxtAccountNo.Text
        F.TxtCustomerNameEng.Text = "Test customer"
        ' The mobile number is part of the query below, so it must be saved as typed.
        F.TxtMobile.Text = "0500000001"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Dim ID = Scalar("SELECT ProviderCustomerID FROM ProviderCustomers WHERE FrmValueCust=0 AND PCNameEng='Test customer' AND Mobile='0500000001' AND AccID=@P0", Acc)
        Assert.NotNull(ID)
        Assert.Equal(1, Count("TreeAccount WHERE AccID=@P0", Acc))
        F.TxtSearch.Text = "Test customer"
        ' Typing the name filters the customer list to the one new row.
        Assert.Equal(1, F.LisBSearch.Items.Count)
        Scalar("DELETE FROM ProviderCustomers WHERE FrmValueCust=0 AND ProviderCustomerID=@P0", ID)
        DropAccounts("AccID=@P0", Acc)
    End Sub

    <Theory>
    <InlineData(GetType(BasicData.FrmCustomers), 0)>
    <InlineData(GetType(BasicData.FrmProviders), 1)>
    Public Sub CustomerOrSupplierWithACodeInUseIsRefused(FormType As Type, FrmValueCust As Integer)
        DropAccounts("AccNameEng='Test twice coded'")
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng LIKE 'Test%coded'")
        ' A customer or supplier with code 99131 already exists in the current branch under the
        ' form's own FrmValueCust.
        Scalar("INSERT INTO ProviderCustomers (ProviderCustomerID,ProviderCustomerCode,BranchID,PCName,PCNameEng,FrmValueCust) VALUES (99131,99131,@P0,'Test coded','Test coded',@P1)", CInt(BasicData.ModBaiscData.BranchID), FrmValueCust)
        Dim F = Open(CType(Activator.CreateInstance(FormType), Form))
        Click(F, "BtnNew")
        ' The used code is typed over the proposed one before Save.
        C(F, "TxtCustomerNo").Text = "99131"
        C(F, "TxtCustomerNameEng").Text = "Test twice coded"
        Click(F, "BtnSave")
        ' The single message must contain the text GetMsg gives for "NoFoundN", compared with the
        ' class's text rather than a literal.
        Assert.Contains(New Classes.ClsClasses().GetMsg("NoFoundN"), Shown.Single())
        ' Still one row with that code, so the refused Save wrote nothing.
        Assert.Equal(1, Count("ProviderCustomers WHERE FrmValueCust=@P0 AND ProviderCustomerCode=99131", FrmValueCust))
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng LIKE 'Test%coded'")
        DropAccounts("AccNameEng='Test twice coded'")
    End Sub

    <Fact>
    Public Sub CustomersPrintedByTaxNumber()
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test taxed customer'")
        ' The tax number '399071' is given only to this row, so the tax-number search finds it
        ' alone.
        Scalar("INSERT INTO ProviderCustomers (ProviderCustomerID,ProviderCustomerCode,BranchID,PCName,PCNameEng,AccID,FrmValueCust,TaxNo) VALUES (99071,99071,@P0,'Test taxed customer','Test taxed customer','',0,'399071')", CInt(BasicData.ModBaiscData.BranchID))
        Dim F = Open(Of BasicData.FrmCustomers)()
        F.CmbSearch.SelectedIndex = 2
        F.TxtSearch.Text = "399071"
        F.BtnPrint.PerformClick()
        Dim R = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Last()
        Opened.Add(R)
        ' Only the found customer is in the report's table. Assert.Equal compares the names
        ' element by element.
        Assert.Equal({"Test taxed customer"}, R.ReportTable().Rows.Cast(Of DataRow)().Select(Function(X) X("PCNameEng").ToString))
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test taxed customer'")
    End Sub

    <Theory>
    <InlineData(GetType(BasicData.FrmBranches), 0)>
    <InlineData(GetType(BasicData.FrmWarehouse), 1)>
    Public Sub BranchOrWarehouseAddEditDelete(FormType As Type, BWType As Integer)
        ' BWType 0 is the branch rows of FrmBranches and 1 the warehouse rows of FrmWarehouse, as
        ' the data rows pair them. Both forms share the control names used here.
        DropAccounts("AccNameEng LIKE 'Test place%'")
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWBrWaNameEng LIKE 'Test place%'")
        Dim F = Open(CType(Activator.CreateInstance(FormType), Form))
        C(F, "BtnNew").PerformClick()
        Dim Acc As String = C(F, "TxtAccountNo").Text
        C(F, "TxtBranchNameEng").Text = "Test place"
        C(F, "BtnSave").PerformClick()
        Assert.Empty(Shown)
        ' The new row must carry the proposed account in BWAccID, and exactly one TreeAccount row
        ' must exist for it.
        Dim Code = Scalar("SELECT BWCode FROM BranchsAndWarehouse WHERE BWType=@P0 AND BWBrWaNameEng='Test place' AND BWAccID=@P1", BWType, Acc)
        Assert.NotNull(Code)
        Assert.Equal(1, Count("TreeAccount WHERE AccID=@P0", Acc))
        ' Picking by BWCode loads the row, shown by the name box.
        C(F, "LisBSearch").SelectedValue = Code
        Assert.Equal("Test place", C(F, "TxtBranchNameEng").Text)
        C(F, "BtnEdit").PerformClick()
        C(F, "TxtBranchNameEng").Text = "Test place B"
        C(F, "BtnSave").PerformClick()
        Assert.Equal("Test place B", Scalar("SELECT BWBrWaNameEng FROM BranchsAndWarehouse WHERE BWCode=@P0", Code))
        C(F, "BtnDelete").PerformClick()
        Assert.Equal(0, Count("BranchsAndWarehouse WHERE BWCode=@P0", Code))
        DropAccounts("AccID=@P0", Acc)
    End Sub

    <Fact>
    Public Sub BranchEditedAfterAnAddKeepsItsStamp()
        DropAccounts("AccNameEng LIKE 'Test place%'")
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWBrWaNameEng LIKE 'Test place%'")
        Dim F = Open(Of BasicData.FrmBranches)()
        F.BtnNew.PerformClick()
        Dim Acc As String = F.TxtAccountNo.Text
        F.TxtBranchNameEng.Text = "Test place"
        F.BtnSave.PerformClick()
        Dim Code = Scalar("SELECT BWCode FROM BranchsAndWarehouse WHERE BWType=0 AND BWBrWaNameEng='Test place'")
        ' A three-byte stamp is written straight into the new row, as if one had been chosen. The
        ' following edit must not clear it.
        Scalar("UPDATE BranchsAndWarehouse SET BWImageStamp=@P1 WHERE BWCode=@P0", Code, New Byte() {1, 2, 3})
        F.LisBSearch.SelectedValue = Code
        F.BtnEdit.PerformClick()
        F.TxtBranchNameEng.Text = "Test place B"
        F.BtnSave.PerformClick()
        ' After the edit the row has the new name and its stamp is still not null.
        Assert.Equal(1, Count("BranchsAndWarehouse WHERE BWCode=@P0 AND BWBrWaNameEng='Test place B' AND BWImageStamp IS NOT NULL", Code))
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWCode=@P0", Code)
        DropAccounts("AccID=@P0", Acc)
    End Sub

    <Fact>
    Public Sub WarehouseLinkedToBranchAndUnlinked()
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWBrWaNameEng='Test store'")
        ' MAX(BWCode)+1 gives the store a code no existing row uses.
        Dim Store = CInt(Scalar("SELECT MAX(BWCode) FROM BranchsAndWarehouse")) + 1
        Scalar("INSERT INTO BranchsAndWarehouse (BWCode,BwCodeID,BWBrWaName,BWBrWaNameEng,BWType) VALUES (@P0,@P0,'Test store','Test store',1)", Store)
        Dim F = Open(Of BasicData.FrmReleltedBranch)()
        ' Selecting the current branch fills CKBWareHouse with the warehouses, ticked where a link
        ' exists.
        F.LisBSearch.SelectedValue = CInt(BasicData.ModBaiscData.BranchID)
        ' The store's index is found by its displayed text, since its place in the list depends on
        ' the other warehouses.
        Dim I = Enumerable.Range(0, F.CKBWareHouse.Items.Count).First(Function(X) F.CKBWareHouse.GetItemText(F.CKBWareHouse.Items(X)) = "Test store")
        Assert.False(F.CKBWareHouse.GetItemChecked(I))
        ' The user moves the mouse over the list, picks the store and ticks it.
        GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.CKBWareHouse, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
        F.CKBWareHouse.SelectedIndex = I
        F.CKBWareHouse.SetItemChecked(I, True)
        ' Ticking writes the link at once, with no Save.
        Assert.Equal(1, Count("BaracnhAndWarehouseReleted WHERE BranchID=@P0 AND WarehouseID=@P1", BasicData.ModBaiscData.BranchID, Store))
        F.CKBWareHouse.SetItemChecked(I, False)
        ' Unticking removes it. The count filters on WarehouseID alone, so no branch keeps a link
        ' to the store.
        Assert.Equal(0, Count("BaracnhAndWarehouseReleted WHERE WarehouseID=@P0", Store))
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWCode=@P0", Store)
    End Sub

    ''' <summary>
    ''' Each number is deleted and then inserted again with "Test item " and the number as both
    ''' names, in group 3 with unit 2. A rerun after a failure therefore starts clean.
    ''' </summary>
    Private Shared Sub AddTestItems(ParamArray Nos() As String)
        For Each No In Nos
            Scalar("DELETE FROM Items WHERE ItemID=@P0", No)
            Scalar("INSERT INTO Items (ItemID,ItemName,ItemNameEng,MDCodeGroup,MDCodeUnit,StatsItems,TypeItems) VALUES (@P0,@P1,@P1,3,2,0,0)", No, "Test item " & No)
        Next
    End Sub

    <Fact>
    Public Sub AlternativeItemAddedAndSaved()
        AddTestItems("99011", "99012")
        Scalar("DELETE FROM ItemsAlternative WHERE AlterItem='99011'")
        Dim F As New BasicData.FrmItemAlternative
        ' GetItemNo before Open makes 99011 the main item the form shows.
        F.GetItemNo("99011")
        Open(F)
        F.BtnEdit.PerformClick()
        ' Both the number and the name of the alternative are typed, and the add reads both.
        F.CmbItemNo.Text = "99012"
        F.CmbItemName.Text = "Test item 99012"
        F.BtnAddItem.PerformClick()
        Assert.Equal(1, F.DGVINVOICE.Rows.Count)
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        ' The saved row has the main item in AlterItem and the alternative in ItemID.
        Assert.Equal(1, Count("ItemsAlternative WHERE AlterItem='99011' AND ItemID='99012'"))
        Scalar("DELETE FROM ItemsAlternative WHERE AlterItem='99011'")
        Scalar("DELETE FROM Items WHERE ItemID IN ('99011','99012')")
    End Sub

    <Fact>
    Public Sub UnitsPrintShowsTheUnitsReport()
        Dim F = Open(Of BasicData.FrmUnits)()
        F.BtnPrint.PerformClick()
        Dim R = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Last()
        Opened.Add(R)
        ' The unit names are read from the report table's MNameEng column.
        Dim Names = R.ReportTable().Rows.Cast(Of DataRow)().Select(Function(X) X("MNameEng").ToString).ToList()
        ' The report must hold every unit, not a page or a search result. Its row count equals all
        ' MainData rows of MFrmValue 1.
        Assert.Equal(Count("MainData WHERE MFrmValue=1"), Names.Count)
        Assert.Contains(CStr(Scalar("SELECT MNameEng FROM MainData WHERE MFrmValue=1")), Names)
    End Sub

    <Fact>
    Public Sub ItemUnitsCopiedToAnotherBranch()
        AddTestItems("99021")
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99021'")
        Scalar("DELETE FROM Quantity WHERE ItemID='99021'")
        Scalar("DELETE FROM BaracnhAndWarehouseReleted WHERE BranchID IN (SELECT BWCode FROM BranchsAndWarehouse WHERE BWBrWaNameEng LIKE 'Test copy%')")
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWBrWaNameEng LIKE 'Test copy%'")
        ' The new branch gets MAX(BWCode)+1 and its store the code after that. For a highest code
        ' of 7 that is 8 and 9.
        Dim Branch = CInt(Scalar("SELECT MAX(BWCode) FROM BranchsAndWarehouse")) + 1, Store = Branch + 1
        Scalar("INSERT INTO BranchsAndWarehouse (BWCode,BwCodeID,BWBrWaName,BWBrWaNameEng,BWType) VALUES (@P0,@P0,'Test copy branch','Test copy branch',0),(@P1,@P1,'Test copy store','Test copy store',1)", Branch, Store)
        ' The store is linked to the new branch, so it can be offered as a copy target.
        Scalar("INSERT INTO BaracnhAndWarehouseReleted (BranchID,WarehouseID) VALUES (@P0,@P1)", Branch, Store)
        Dim Home = CInt(BasicData.ModBaiscData.BranchID)
        ' One unit row in the home branch with a sales price of 12.5. The copy must reproduce that
        ' price in the new branch.
        Scalar("INSERT INTO UnitsItems (ItemID,UnitID,Qty,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitPriceCost,UnitPriceAverage,UnitPriceCostOpen,BranchID,UnitDefaut) VALUES ('99021',2,1,12.5,10,11,'',8,8,8,@P0,'True')", Home)
        ' One quantity row is made for each warehouse linked to the home branch, by copying the
        ' links.
        Scalar("INSERT INTO Quantity (WareHouseID,ItemID,BranchID,QuantityAv,QuantityIn,Note,ExpireDate,RequestQuantity,RequestPoint,ExpireDayNo,BatchNo,ColorID,SizeID) SELECT WarehouseID,'99021',BranchID,0,0,'','',0,0,0,'',0,0 FROM BaracnhAndWarehouseReleted WHERE BranchID=@P0", Home)
        Dim F = Open(Of BasicData.FrmCopyItems)()
        F.CmbBranchFrom.SelectedValue = Home
        F.CmbItemFromNo.Text = "99021"
        ' Show loads the item's units from the source branch, one grid row here.
        F.BtnShow.PerformClick()
        Assert.Equal(1, F.DataGridViewU.Rows.Count)
        F.CmbBranchTo.SelectedValue = Branch
        ' SelectionChangeCommitted is raised only by a user's choice, not by setting SelectedValue
        ' in code. Its handler is therefore invoked by reflection so the target warehouses are
        ' filled.
        GetType(BasicData.FrmCopyItems).GetMethod("CmbBranchTo_SelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.CmbBranchTo, EventArgs.Empty})
        F.CmbWarehouseTo.SelectedValue = Store
        F.BtnRun.PerformClick()
        Assert.Equal(12.5, CDbl(Scalar("SELECT UnitSalesPrice FROM UnitsItems WHERE ItemID='99021' AND BranchID=@P0", Branch)))
        ' Run must write the unit row with its price into the target branch and a quantity row
        ' into the chosen store.
        Assert.Equal(1, Count("Quantity WHERE ItemID='99021' AND BranchID=@P0 AND WareHouseID=@P1", Branch, Store))
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99021'")
        Scalar("DELETE FROM Quantity WHERE ItemID='99021'")
        Scalar("DELETE FROM Items WHERE ItemID='99021'")
        ' The link is deleted before the branch and store it joins.
        Scalar("DELETE FROM BaracnhAndWarehouseReleted WHERE BranchID=@P0", Branch)
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWCode IN (@P0,@P1)", Branch, Store)
    End Sub

    <Fact>
    Public Sub ChosenItemsDeletedTogether()
        AddTestItems("99031", "99032", "99033")
        Dim F = Open(Of BasicData.FrmDeleteMulteItems)()
        ' Delete before Show, with nothing listed, must show exactly one message.
        F.BtnDelete.PerformClick()
        Assert.Single(Shown)
        F.CmbItemFromNo.Text = "99031"
        F.CmbItemToNo.Text = "99033"
        F.BtnShow.PerformClick()
        ' The range 99031 to 99033 lists the three items just added.
        Assert.Equal(3, F.DGVINVOICE.Rows.Count)
        F.BtnSelectAll.PerformClick()
        ' The second row, expected to be 99032, is unticked after Select all, so only the first
        ' and third are deleted.
        F.DGVINVOICE.Rows(1).Cells("DeleteItems").Value = False
        F.BtnDelete.PerformClick()
        ' The deletion finishes later, so the loop pumps messages with DoEvents every 20 ms until
        ' both chosen items are gone or 20 seconds pass. After the deadline the assertions fail
        ' rather than hang.
        Dim Until = Now.AddSeconds(20)
        Do While Count("Items WHERE ItemID IN ('99031','99033')") > 0 AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' One of the three remains, and the next line shows it is the unticked 99032.
        Assert.Equal(1, Count("Items WHERE ItemID IN ('99031','99032','99033')"))
        Assert.Equal(1, Count("Items WHERE ItemID='99032'"))
        Scalar("DELETE FROM Items WHERE ItemID IN ('99031','99032','99033')")
    End Sub

    <Fact>
    Public Sub ItemsWithoutStockListedUnderZeroBalances()
        AddTestItems("99034")
        ' All quantity rows of the item are removed, so it has no stock at all.
        Scalar("DELETE FROM Quantity WHERE ItemID='99034'")
        Dim F = Open(Of BasicData.FrmDeleteMulteItems)()
        F.CmbItemFromNo.Text = "99034"
        ' Entry 3 of both balance filters is the zero-balance choice named by the test. An item
        ' with no quantity rows must still be listed under it.
        F.CmbQtyActuelBalance.SelectedIndex = 3
        F.CmbQtyOpenBalance.SelectedIndex = 3
        F.BtnShow.PerformClick()
        Assert.Equal(1, F.DGVINVOICE.Rows.Count)
        Scalar("DELETE FROM Items WHERE ItemID='99034'")
    End Sub

    <Fact>
    Public Sub ItemSearchFindsAndHandsBackTheItem()
        AddTestItems("99041")
        Scalar("DELETE FROM Quantity WHERE ItemID='99041'")
        ' Quantity 7 is added in every warehouse linked to the current branch.
        Scalar("INSERT INTO Quantity (WareHouseID,ItemID,BranchID,QuantityAv,QuantityIn,Note,ExpireDate,RequestQuantity,RequestPoint,ExpireDayNo,BatchNo,ColorID,SizeID) SELECT WarehouseID,'99041',BranchID,7,7,'','',0,0,0,'',0,0 FROM BaracnhAndWarehouseReleted WHERE BranchID=@P0", BasicData.ModBaiscData.BranchID)
        Dim F As New BasicData.FrmSearchItemsAll
        ' GETITEMSNO is given an empty first argument and the item number before Open, so the
        ' search starts filtered to 99041.
        F.GETITEMSNO("", "99041")
        Open(F)
        ' One row is expected however many warehouses hold the item.
        Assert.Equal(1, F.DGVINVOICE.Rows.Count)
        F.DGVINVOICE.Rows(0).Selected = True
        F.BtnOk.PerformClick()
        ' OK hands the selected row back through ItemSearchNo and ItemSearchName.
        Assert.Equal("99041", F.ItemSearchNo)
        Assert.Equal("Test item 99041", F.ItemSearchName)
        Scalar("DELETE FROM Quantity WHERE ItemID='99041'")
        Scalar("DELETE FROM Items WHERE ItemID='99041'")
    End Sub

    <Fact>
    Public Sub AlternativeSearchListsAnItemStandingInForTwo()
        AddTestItems("99101", "99102", "99103")
        Scalar("DELETE FROM ItemsAlternative WHERE ItemID='99101'")
        Scalar("DELETE FROM Quantity WHERE ItemID='99101'")
        ' 99101 gets quantity 4 in every warehouse linked to the current branch.
        Scalar("INSERT INTO Quantity (WareHouseID,ItemID,BranchID,QuantityAv,QuantityIn,Note,ExpireDate,RequestQuantity,RequestPoint,ExpireDayNo,BatchNo,ColorID,SizeID) SELECT WarehouseID,'99101',BranchID,4,4,'','',0,0,0,'',0,0 FROM BaracnhAndWarehouseReleted WHERE BranchID=@P0", BasicData.ModBaiscData.BranchID)
        ' Item 99101 is an alternative of both 99102 and 99103.
        Scalar("INSERT INTO ItemsAlternative (AlterItem,AlterNotes,ItemID) VALUES ('99102','','99101'),('99103','','99101')")
        Dim F As New BasicData.FrmSearchItemsAlternative
        ' The search runs for the main item 99102, one of the two that 99101 stands in for.
        F.GETITEMSNO("99102")
        Open(F)
        ' The rows equal the number of warehouses linked to the branch, one per quantity row of
        ' 99101. Its second link, to 99103, must not double them.
        Assert.Equal(Count("BaracnhAndWarehouseReleted WHERE BranchID=@P0", BasicData.ModBaiscData.BranchID), F.DGVINVOICE.Rows.Count)
        Assert.Equal("99101", F.DGVINVOICE.Rows(0).Cells("ItemID").Value.ToString)
        Scalar("DELETE FROM ItemsAlternative WHERE ItemID='99101'")
        Scalar("DELETE FROM Quantity WHERE ItemID='99101'")
        Scalar("DELETE FROM Items WHERE ItemID IN ('99101','99102','99103')")
    End Sub

    <Fact>
    Public Sub DocumentLogAndArchiveOfARecord()
        Dim Cls As New Classes.ClsClasses
        ' "T" is joined to Ticks Mod 100000, since & binds after Mod. That gives a number from
        ' "T0" to "T99999", so the rows of earlier runs are unlikely to share it.
        Dim No As String = "T" & Now.Ticks Mod 100000
        Cls.SaveAllTransfer("Test document", 16, 0, No, BasicData.ModBaiscData.BranchID)
        ' A second record of the same document with before and after amounts 10 and 12.
        Cls.SaveAllTransferDoc("Test document", 16, 1, No, BasicData.ModBaiscData.BranchID, 10, 12, 1, 2, "2026/01/01", "2026/01/02")
        ' The log form is set to form type 16 and the number before Show, and lists both records.
        Dim L As New BasicData.FrmReportOfAllTransUser With {.FrmTypeID = 16, .FrmInINo = No}
        Opened.Add(L)
        L.Show()
        Assert.Equal(2, L.DGV.Rows.Count)
        ' The record with the amounts comes second and shows 12 after the change.
        Assert.Equal("12", L.DGV.Rows(1).Cells("AfterAmountDoc").Value.ToString)
        Scalar("DELETE FROM AllTransUser WHERE No=@P0", No)

        Scalar("DELETE FROM DocumentArchive WHERE FrmValue=9 AND DocNo=99051")
        Dim F As New BasicData.FrmScanerDoc With {.DocNoR = "99051", .FrmR = 9}
        Opened.Add(F)
        F.Show()
        ' Add with no file chosen must show one message and archive nothing.
        F.BtnAdd.PerformClick()
        Assert.Single(Shown)
        Assert.Equal(0, F.DGV.Rows.Count)
        ' A small temporary file with text is passed as the scanned document's path.
        Dim Path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Path, "scan")
        ' The document is archived directly through the class. FillGrid then reloads the form's
        ' grid from the database.
        Cls.SaveDocmentArchvie("99051", "Contract", "signed", "9", Path, "")
        F.FillGrid()
        Assert.Equal(1, F.DGV.Rows.Count)
        Assert.Equal("Contract", F.DGV.Rows(0).Cells("TitelDoc").Value.ToString)
        ' Delete removes the listed document. The count is filtered on FrmValue 9 and DocNo 99051.
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("DocumentArchive WHERE FrmValue=9 AND DocNo=99051"))
    End Sub

    <Fact>
    Public Sub CustomerBranchAddedForTheChosenCustomer()
        Scalar("DELETE FROM CustomersBranch WHERE PCName LIKE 'Test branch%'")
        ' Any customer of the current branch will do, so Scalar takes the first one.
        Dim Customer = Scalar("SELECT ProviderCustomerID FROM ProviderCustomers WHERE FrmValueCust=0 AND BranchID=@P0", BasicData.ModBaiscData.BranchID)
        ' CustomerID is read when the form opens and preselects that customer. It is cleared right
        ' after so later forms open without it.
        BasicData.ModBaiscData.CustomerID = Customer.ToString
        Dim F = Open(Of BasicData.FrmCustomersBranches)()
        BasicData.ModBaiscData.CustomerID = ""
        Assert.Equal(Customer, F.CmbNameCustomers.SelectedValue)
        F.BtnNew.PerformClick()
        F.BtnSave.PerformClick()
        ' Save with no branch name must show exactly one message.
        Assert.Single(Shown)
        F.TxtCustomerNameArb.Text = "Test branch"
        F.BtnSave.PerformClick()
        ' Still one message in Shown, so the save with a name added no second one.
        Assert.Single(Shown)
        Assert.Equal(1, Count("CustomersBranch WHERE PCName='Test branch' AND CustomerID=@P0", Customer))
        Scalar("DELETE FROM CustomersBranch WHERE PCName LIKE 'Test branch%'")
    End Sub

    <Fact>
    Public Sub JoinedItemMadeOfAnotherItem()
        AddTestItems("99061", "99062")
        Scalar("DELETE FROM ItemsJoin WHERE JoinItem='99061'")
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99062'")
        ' The component gets a default unit row in the current branch before the form looks it up.
        Scalar("INSERT INTO UnitsItems (ItemID,UnitID,Qty,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitPriceCost,UnitPriceAverage,UnitPriceCostOpen,BranchID,UnitDefaut) VALUES ('99062',2,1,5,5,5,'',3,3,3,@P0,'True')", BasicData.ModBaiscData.BranchID)
        Dim F As New BasicData.FrmItemJoins
        F.GetItemNo("99061")
        Open(F)
        F.BtnEdit.PerformClick()
        F.CmbItemNo.Text = "99062"
        ' Setting Text in code does not raise Leave, so its handler is invoked by reflection. It
        ' fills the name from the typed number.
        GetType(BasicData.FrmItemJoins).GetMethod("CmbItemNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.CmbItemNo, EventArgs.Empty})
        Assert.Equal("Test item 99062", F.CmbItemName.Text)
        F.TxtQty.Text = "2"
        F.BtnAddItem.PerformClick()
        Assert.Equal(1, F.DGVINVOICE.Rows.Count)
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        ' The join row stores the component quantity 2 typed in TxtQty.
        Assert.Equal(2.0, CDbl(Scalar("SELECT Quantity FROM ItemsJoin WHERE JoinItem='99061' AND ItemID='99062'")))
        Scalar("DELETE FROM ItemsJoin WHERE JoinItem='99061'")
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99062'")
        Scalar("DELETE FROM Items WHERE ItemID IN ('99061','99062')")
    End Sub

    <Fact>
    Public Sub CustomersImportedFromAFile()
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test imported'")
        DropAccounts("AccID='110299'")
        Dim Path = IO.Path.GetTempFileName()
        ' A semicolon-separated file: a header row naming the columns, then one customer.
        IO.File.WriteAllLines(Path, {"AccID;PCName;PCNameEng;PCPerson;Phone;Fax;Mobile;PCAddress;Email;TaxNo;OpenBalance",
                                     "110299;Test imported;Test imported;Ali;011;012;055;Riyadh;a@b.c;300;0"})
        Dim F = Open(Of BasicData.FrmImportCustomer)()
        Choose(F, "FillDataCustomer", Path)
        ' The grid's new-row placeholder is left out of the count, leaving the one customer.
        Assert.Equal(1, F.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(R) Not R.IsNewRow))
        F.BtnOkDevice.PerformClick()
        ' The import shows exactly one message.
        Assert.Single(Shown)
        Assert.Equal(1, Count("ProviderCustomers WHERE FrmValueCust=0 AND PCNameEng='Test imported' AND AccID='110299' AND Mobile='055'"))
        ' The import creates the customer's account under the AccID given in the file.
        Assert.Equal(1, Count("TreeAccount WHERE AccID='110299'"))
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng='Test imported'")
        DropAccounts("AccID='110299'")
    End Sub
    ''' <summary>
    ''' Removes the test's accounts and the balance rows left without an account: a balance row whose
    ''' account is gone has no main account, and the walk up the tree of the next account saved never ends.
    ''' </summary>
    Private Shared Sub DropAccounts(Where As String, ParamArray Values() As Object)
        ' Where is pasted into the SQL text, and Values fill its @P parameters in order.
        Scalar("DELETE FROM TreeAccount WHERE " & Where, Values)
        Scalar("DELETE FROM AccountBalance WHERE AccID NOT IN (SELECT AccID FROM TreeAccount)")
    End Sub

    ''' <summary>
    ''' What an import form's Browse does once the file Path is chosen: the path box, the preview table
    ''' (the form's Fill method) and the file read into it. Mono's file dialog itself is not opened: its
    ''' folder thread ends the test run when the dialog closes before the thread is done.
    ''' </summary>
    Private Shared Sub Choose(F As Form, Fill As String, Path As String)
        ' The path is set before Fill runs, because Fill and the read that follows work from
        ' TxtPath.
        C(F, "TxtPath").Text = Path
        ' Fill is named by text and is not public, so it is found by reflection on the form's own
        ' type.
        F.GetType().GetMethod(Fill, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
        ' CObj makes the call late-bound, so ReadFileSql is looked up on whichever import form was
        ' given when this runs.
        CObj(F).ReadFileSql()
    End Sub

    <Fact>
    Public Sub ItemUnitsSavedAsEnteredAndBarcodeOfAnotherItemRefused()
        For Each T In {"UnitsItems", "Quantity", "Items"}
            Scalar("DELETE FROM " & T & " WHERE ItemID IN ('99071','99072')")
        Next
        ' The first unit in MainData serves as the unit of every row this test adds.
        Dim Piece = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=1")
        Dim F = Open(Of BasicData.FrmItems)()
        ' Each call starts a fresh item: New, then number, name, first group and the unit.
        Dim NewItem = Sub(No As String)
                          F.BtnNew.PerformClick()
                          F.TxtItemNo.Text = No
                          F.TxtItemNameEng.Text = "Test item " & No
                          F.CmbGruopName.SelectedValue = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=2")
                          F.CmbUnitName.SelectedValue = Piece
                      End Sub
        ' Each call adds one unit row with quantity 1, the given price and barcode, and cost 18.
        Dim AddUnit = Sub(Price As String, Barcode As String)
                          F.CmbUnitItems.SelectedValue = Piece
                          F.TxtFillQty.Text = "1"
                          F.TxtUPrice.Text = Price
                          F.TxtUCostSales.Text = "18"
                          F.TxtUBarcode.Text = Barcode
                          F.BtnAddUnit.PerformClick()
                      End Sub
        NewItem("99071")
        AddUnit("25", "6281000071")
        ' The same unit added a second time is refused with the "UnitReapet" message, the only
        ' message so far.
        AddUnit("30", "6281000079")
        Assert.Contains(New Classes.ClsClasses().GetMsg("UnitReapet"), Shown.Single())
        F.BtnSave.PerformClick()
        NewItem("99072")
        ' 99071's barcode offered for 99072 is refused with "UnitBarcodeFound".
        AddUnit("40", "6281000071")
        Assert.Contains(New Classes.ClsClasses().GetMsg("UnitBarcodeFound"), Shown.Last())
        AddUnit("40", "6281000072")
        F.BtnSave.PerformClick()
        ' Only the two refusals were shown, so neither Save showed a message.
        Assert.Equal(2, Shown.Count)
        ' One unit row each, as entered, and no zero-price default row beside it.
        Assert.Equal(1, Count("UnitsItems WHERE ItemID='99071'"))
        Assert.Equal(1, Count("UnitsItems WHERE ItemID='99071' AND UnitSalesPrice=25 AND UnitPriceCost=18 AND UnitBarcode='6281000071'"))
        Assert.Equal(1, Count("UnitsItems WHERE ItemID='99072'"))
        Assert.Equal(1, Count("UnitsItems WHERE ItemID='99072' AND UnitSalesPrice=40 AND UnitBarcode='6281000072'"))
        For Each T In {"UnitsItems", "Quantity", "Items"}
            Scalar("DELETE FROM " & T & " WHERE ItemID IN ('99071','99072')")
        Next
    End Sub

    <Fact>
    Public Sub ItemBarcodeDrawnForTheBarcodePrinter()
        AddTestItems("99081")
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99081'")
        Scalar("DELETE FROM Quantity WHERE ItemID='99081'")
        Scalar("INSERT INTO UnitsItems (ItemID,UnitID,Qty,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitPriceCost,UnitPriceAverage,UnitPriceCostOpen,BranchID,UnitDefaut) VALUES ('99081',2,1,25,25,25,'6281000081',18,18,18,@P0,'True')", BasicData.ModBaiscData.BranchID)
        Scalar("INSERT INTO Quantity (WareHouseID,ItemID,BranchID,QuantityAv,QuantityIn,Note,ExpireDate,RequestQuantity,RequestPoint,ExpireDayNo,BatchNo,ColorID,SizeID) SELECT WarehouseID,'99081',BranchID,3,3,'','',0,0,0,'',0,0 FROM BaracnhAndWarehouseReleted WHERE BranchID=@P0", BasicData.ModBaiscData.BranchID)
        ' The settings live under the application's name in the current user's registry. A barcode
        ' type of False and no "printbarcode" value come first.
        Dim Reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & New Classes.ClsClasses().GetApplicationName())
        Reg.SetValue("TypeBarcode", "False")
        Reg.DeleteValue("printbarcode", False)
        ' As Items opens it for the item shown.
        Dim F As New BasicData.FrmBarCode
        ' Set up before Open, with the same arguments the Items form passes for the item shown.
        F.GetAllNo("  And ItemID=N'99081'", "In", "2")
        Open(F)
        Assert.Equal(1, F.DGVINVOICE.Rows.Count)
        Dim Picture = CType(C(F, "barcodeNew"), PictureBox)
        F.BtnPrintMul.PerformClick()
        ' With no barcode printer set, printing shows one message and the picture is only 1 pixel
        ' wide.
        Assert.Single(Shown)
        Assert.Equal(1, Picture.Image.Width)
        Reg.SetValue("printbarcode", "Barcode printer")
        ' With a printer name set, the same print draws a 200 by 50 image and fills txtEncoded.
        F.BtnPrintMul.PerformClick()
        Assert.Equal(New Size(200, 50), Picture.Image.Size)
        Assert.NotEqual("", C(F, "txtEncoded").Text)
        ' The registry values are removed again so later runs start without them.
        Reg.DeleteValue("printbarcode", False)
        Reg.DeleteValue("TypeBarcode", False)
        Reg.Dispose()
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99081'")
        Scalar("DELETE FROM Quantity WHERE ItemID='99081'")
        Scalar("DELETE FROM Items WHERE ItemID='99081'")
    End Sub

    <Fact>
    Public Sub SeededBarcodeLabelShowsItsFieldsApart()
        Dim F = Open(Of BasicData.FrmBarcodeSetting)()
        Dim Label As Control = C(F, "PMain")
        ' Only the visible fields of the label panel count. The seeded label must show exactly
        ' five.
        Dim Fields = Label.Controls.Cast(Of Control)().Where(Function(M) M.Visible).ToList()
        Assert.Equal(5, Fields.Count)
        For Each M In Fields
            ' Each field's top-left corner must lie inside the label, and no two fields may
            ' overlap. A failure names the field or the clashing pair.
            Assert.True(Label.ClientRectangle.Contains(M.Location), M.Name)
            Assert.Empty(Fields.Where(Function(N) N IsNot M AndAlso N.Bounds.IntersectsWith(M.Bounds)).Select(Function(N) M.Name & "/" & N.Name))
        Next
        ' The currency field's tick box is off in the seeded label.
        Assert.False(CType(C(F, "ChCurr"), CheckBox).Checked)
    End Sub

    <Theory>
    <InlineData(GetType(BasicData.FrmImportItems))>
    <InlineData(GetType(BasicData.FrmImportCustomer))>
    <InlineData(GetType(BasicData.FrmImportSupplier))>
    <InlineData(GetType(BasicData.FrmImportEmployees))>
    Public Sub ImportWithNoFileChosenIsRefused(FormType As Type)
        ' Each import form must open with an empty path.
        Dim F = Open(CType(Activator.CreateInstance(FormType), Form))
        Assert.Equal("", C(F, "TxtPath").Text)
        ' Browse with the dialog cancelled and no path yet.
        Assert.False(CObj(F).Validations1())
        ' Pending messages are handled before Shown is read, so a message raised by the validation
        ' is counted.
        Application.DoEvents()
        ' Exactly one message, with the "AddFileN" text.
        Assert.Contains(New Classes.ClsClasses().GetMsg("AddFileN"), Shown.Single())
    End Sub

    <Fact>
    Public Sub ItemsImportedWithPriceAndQuantityFractionsUnderACommaCulture()
        For Each T In {"Quantity", "UnitsItems", "Items"}
            Scalar("DELETE FROM " & T & " WHERE ItemID='99111'")
        Next
        Dim Path = IO.Path.GetTempFileName()
        ' The file writes decimals with a point: price 2.75 and quantity 3.5.
        IO.File.WriteAllLines(Path, {"ItemID;ItemName;ItemNameEng;PriceSales;PriceCost;MinPrice;WholePrice;QuantityAv;UnitBarcode",
                                     "99111;Test imported item;Test imported item;2.75;1.5;2.5;2.25;3.5;"})
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Under de-DE the comma is the decimal separator and the point groups digits, so a
        ' culture-bound read of "2.75" would give 275. The import must read the file's points as
        ' decimals.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim F = Open(Of BasicData.FrmImportItems)()
            Choose(F, "FillDataIems", Path)
            F.CmbWarehouse.SelectedValue = 2
            F.CmbUnitName.SelectedValue = 2
            F.CmbGruopName.SelectedValue = 3
            F.BtnOkDevice.PerformClick()
        Finally
            ' The culture is restored before the assertions, whatever the import did.
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
        Assert.Equal(2.75, CDbl(Scalar("SELECT UnitSalesPrice FROM UnitsItems WHERE ItemID='99111'")))
        Assert.Equal(3.5, CDbl(Scalar("SELECT QuantityAv FROM Quantity WHERE ItemID='99111'")))
        For Each T In {"Quantity", "UnitsItems", "Items"}
            Scalar("DELETE FROM " & T & " WHERE ItemID='99111'")
        Next
    End Sub

    <Fact>
    Public Sub SuppliersImportedWithTheNextSupplierCodes()
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng LIKE 'Test imported supplier%'")
        DropAccounts("AccID IN ('220991','220992')")
        ' Last is the highest supplier code in the current branch, or 0 when there is none.
        Dim Last = CInt(Scalar("SELECT ISNULL(MAX(ProviderCustomerCode),0) FROM ProviderCustomers WHERE FrmValueCust=1 AND BranchID=@P0", BasicData.ModBaiscData.BranchID))
        Dim Path = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(Path, {"AccID;PCName;PCNameEng;PCPerson;Phone;Fax;Mobile;PCAddress;Email;TaxNo;OpenBalance",
                                     "220991;Test imported supplier A;Test imported supplier A;Sami;011;012;0551;Riyadh;a@b.c;301;0",
                                     "220992;Test imported supplier B;Test imported supplier B;Omar;013;014;0552;Jeddah;b@b.c;302;0"})
        Dim F = Open(Of BasicData.FrmImportSupplier)()
        Choose(F, "FillDataSupplier", Path)
        Assert.Equal(2, F.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(R) Not R.IsNewRow))
        F.BtnOkDevice.PerformClick()
        ' The imported suppliers take the next codes in file order. With Last at 40, A gets 41 and
        ' B gets 42.
        Assert.Equal(Last + 1, CInt(Scalar("SELECT ProviderCustomerCode FROM ProviderCustomers WHERE FrmValueCust=1 AND PCNameEng='Test imported supplier A'")))
        Assert.Equal(Last + 2, CInt(Scalar("SELECT ProviderCustomerCode FROM ProviderCustomers WHERE FrmValueCust=1 AND PCNameEng='Test imported supplier B'")))
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng LIKE 'Test imported supplier%'")
        DropAccounts("AccID IN ('220991','220992')")
    End Sub

    <Fact>
    Public Sub EmployeesImportedWithSalaryFractionAndHijriBirthDate()
        ' The cleanup covers contracts, employee details, the accounts and the log rows under the
        ' employee codes. It runs before and after the import.
        Dim Clean = Sub()
                        Scalar("DELETE FROM Contracts WHERE EmployeeCode IN ('TE991','TE992')")
                        Scalar("DELETE FROM EmployeesDetails WHERE EmployeeCode IN ('TE991','TE992')")
                        DropAccounts("AccID IN ('330991','330992')")
                        Scalar("DELETE FROM AllTransUser WHERE No IN ('TE991','TE992')")
                    End Sub
        Clean()
        Dim Path = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(Path, {"EmployeeCode;AccID;EmployeeNameA;EmployeeNameE;DOBGR;AddressA;Phone;Mobile;Email;PassportNo;ResidenceNo;Salary",
                                     "TE991;330991;Test employee A;Test employee A;1990/05/17;Riyadh;011;0561;a@b.c;P1;R1;6200.5",
                                     "TE992;330992;Test employee B;Test employee B;2024/03/11;Jeddah;012;0562;b@b.c;P2;R2;4800.25"})
        Dim F = Open(Of BasicData.FrmImportEmployees)()
        Choose(F, "FillDatamployees", Path)
        F.BtnOkDevice.PerformClick()
        ' Each Gregorian birth date in the file must be stored as the Hijri date given here.
        Assert.Equal({"1410/10/22", "1445/09/02"}, {CStr(Scalar("SELECT DOBHI FROM EmployeesDetails WHERE EmployeeCode='TE991'")), CStr(Scalar("SELECT DOBHI FROM EmployeesDetails WHERE EmployeeCode='TE992'"))})
        ' Salaries with fractions are kept exactly.
        Assert.Equal({6200.5, 4800.25}, {CDbl(Scalar("SELECT BasicSalary FROM Contracts WHERE EmployeeCode='TE991'")), CDbl(Scalar("SELECT BasicSalary FROM Contracts WHERE EmployeeCode='TE992'"))})
        ' The AccID from the file becomes the employee's account.
        Assert.Equal({"330991", "330992"}, {CStr(Scalar("SELECT AccID FROM EmployeesDetails WHERE EmployeeCode='TE991'")), CStr(Scalar("SELECT AccID FROM EmployeesDetails WHERE EmployeeCode='TE992'"))})
        Clean()
    End Sub

    <Fact>
    Public Sub MainItemRefusedAsItsOwnAlternativeOrComponent()
        AddTestItems("99091")
        Scalar("DELETE FROM ItemsAlternative WHERE AlterItem='99091'")
        Scalar("DELETE FROM ItemsJoin WHERE JoinItem='99091'")
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99091'")
        ' The main item has a unit row in the current branch, like a component would.
        Scalar("INSERT INTO UnitsItems (ItemID,UnitID,Qty,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitPriceCost,UnitPriceAverage,UnitPriceCostOpen,BranchID,UnitDefaut) VALUES ('99091',2,1,5,5,5,'',3,3,3,@P0,'True')", BasicData.ModBaiscData.BranchID)
        Dim A As New BasicData.FrmItemAlternative
        A.GetItemNo("99091")
        Open(A)
        A.BtnEdit.PerformClick()
        A.CmbItemNo.Text = "99091"
        A.CmbItemName.Text = "Test item 99091"
        ' Offering the main item as its own alternative shows "NoteAddItemAlter" and adds no row.
        A.BtnAddItem.PerformClick()
        Assert.Contains(New Classes.ClsClasses().GetMsg("NoteAddItemAlter"), Shown.Single())
        Assert.Equal(0, A.DGVINVOICE.Rows.Count)
        Dim J As New BasicData.FrmItemJoins
        J.GetItemNo("99091")
        Open(J)
        J.BtnEdit.PerformClick()
        J.CmbItemNo.Text = "99091"
        ' The Leave handler is invoked as in the join test, since setting Text does not raise it.
        GetType(BasicData.FrmItemJoins).GetMethod("CmbItemNo_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(J, {J.CmbItemNo, EventArgs.Empty})
        J.TxtQty.Text = "2"
        J.BtnAddItem.PerformClick()
        ' Shown holds two messages by now, so the latest one is checked: "NoteAddItemJoin", with
        ' no component row added.
        Assert.Contains(New Classes.ClsClasses().GetMsg("NoteAddItemJoin"), Shown.Last())
        Assert.Equal(0, J.DGVINVOICE.Rows.Count)
        Scalar("DELETE FROM UnitsItems WHERE ItemID='99091'")
        Scalar("DELETE FROM Items WHERE ItemID='99091'")
    End Sub

    <Fact>
    Public Sub EmployeesImportedTwiceAreEachSavedOnce()
        Dim Clean = Sub()
                        ' The underscore in LIKE matches one character, so 'TE9_' matches TE91 and
                        ' TE92 but not five-character codes such as TE991.
                        Scalar("DELETE FROM EmployeesDetails WHERE EmployeeCode LIKE 'TE9_'")
                        Scalar("DELETE FROM Contracts WHERE EmployeeCode LIKE 'TE9_'")
                        DropAccounts("AccID LIKE '2199_'")
                    End Sub
        Clean()
        ' Two rounds, each with its own file, form and one employee.
        For Each No In {"1", "2"}
            Dim Path = IO.Path.GetTempFileName()
            IO.File.WriteAllLines(Path, {"EmployeeCode;AccID;EmployeeNameA;EmployeeNameE;DOBGR;AddressA;Phone;Mobile;Email;PassportNo;ResidenceNo;Salary",
                                         "TE9" & No & ";2199" & No & ";Test " & No & ";Test " & No & ";1990/01/01;Riyadh;011;055;a@b.c;P" & No & ";R" & No & ";3000"})
            Dim F = Open(Of BasicData.FrmImportEmployees)()
            Choose(F, "FillDatamployees", Path)
            ' The preview holds the file's employee alone, none imported before.
            Assert.Equal({"TE9" & No}, F.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(R) Not R.IsNewRow).Select(Function(R) CStr(R.Cells("EmployeeCode").Value)).ToArray())
            F.BtnOkDevice.PerformClick()
            IO.File.Delete(Path)
        Next
        ' Each employee is saved exactly once across the two imports.
        Assert.Equal(2, Count("EmployeesDetails WHERE EmployeeCode LIKE 'TE9_'"))
        Clean()
    End Sub

    <Fact>
    Public Sub DeviceFileLineWithoutTheSeparatorIsReported()
        Dim Path = IO.Path.GetTempFileName()
        ' The middle line "2" has no comma, unlike "1,5" and "3,4".
        IO.File.WriteAllLines(Path, {"1,5", "2", "3,4"})
        Dim F = Open(Of BasicData.FrmDeviceInventory)()
        C(F, "TxtPath").Text = Path
        ' The separator is set to a comma before the file is read.
        C(F, "TxtIntreval").Text = ","
        F.ReadFileSql()
        ' The line without the separator is reported in one message.
        Assert.Single(Shown)
        IO.File.Delete(Path)
    End Sub
End Class
