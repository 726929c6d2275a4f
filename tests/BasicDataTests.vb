Imports System.Configuration
Imports System.Data.SqlClient
Imports Xunit

''' <summary>
''' The master data jobs through their own forms, against the database stand-in (db/start.sh):
''' each test opens the form as the main window does, fills its controls, clicks its buttons and
''' reads the database back. Message boxes are answered Yes and their texts kept in Shown.
''' </summary>
Public Class BasicDataTests
    Implements IDisposable

    Private Shared ReadOnly ConString As String = MakeSession()
    Private ReadOnly Shown As New List(Of String)
    Private WithEvents Answer As New Timer With {.Interval = 50}
    Private ReadOnly Opened As New List(Of Form)

    Private Shared Function MakeSession() As String
        Dim Settings = ConfigurationManager.OpenExeConfiguration(GetType(BasicDataTests).Assembly.Location).AppSettings.Settings
        Dim S = Function(Key As String) Settings(Key).Value
        Dim Con As String = "Data Source=" & S("Server") & "," & S("Port") & ";Initial Catalog=" & S("Database") & ";User ID=" & S("User") & ";Password=" & S("Password") & ";"
        Call New Classes.ClsClasses().Setvalues(Con, S("UserID"), S("BranchID"), S("FinancialID"), "False", "en-Us", S("BeginDate"), S("EndDate"))
        BasicData.ModBaiscData.SqlConstring = Con
        BasicData.ModBaiscData.UserLoginID = S("UserID")
        BasicData.ModBaiscData.BranchID = S("BranchID")
        BasicData.ModBaiscData.FinancialID = S("FinancialID")
        BasicData.ModBaiscData.FYear = False
        BasicData.ModBaiscData.currentLanguage = "en-Us"
        Return Con
    End Function

    Public Sub New()
        Answer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answer.Stop()
        For Each F In Opened
            F.Dispose()
        Next
    End Sub

    ''' <summary>Answers every open message box Yes and keeps its text.</summary>
    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles Answer.Tick
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If F.GetType().Name.Contains("MessageBox") Then
                Dim Texts = F.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(X) X.FieldType Is GetType(String)).Select(Function(X) CStr(X.GetValue(F)))
                Shown.Add(String.Join("|", Texts))
                F.DialogResult = DialogResult.Yes
            End If
        Next
    End Sub

    Private Function Open(Of T As {Form, New})() As T
        Dim F As New T
        Opened.Add(F)
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>A control of the form by its name, at any depth.</summary>
    Private Shared Function C(F As Form, Name As String) As Object
        Return F.Controls.Find(Name, True).First()
    End Function

    Private Shared Function Scalar(Sql As String, ParamArray Values() As Object) As Object
        Using Con As New SqlConnection(ConString), Cmd As New SqlCommand(Sql, Con)
            For I = 0 To Values.Length - 1
                Cmd.Parameters.AddWithValue("@P" & I, Values(I))
            Next
            Con.Open()
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Count(Sql As String, ParamArray Values() As Object) As Integer
        Return CInt(Scalar("SELECT COUNT(*) FROM " & Sql, Values))
    End Function

    <Fact>
    Public Sub UnitsAddFindEditDelete()
        Scalar("DELETE FROM MainData WHERE MFrmValue=1 AND MNameEng LIKE 'Test unit%'")
        Dim F = Open(Of BasicData.FrmUnits)()
        F.BtnNew.PerformClick()
        Dim No As String = F.TxtUnitNo.Text
        F.TxtUnitEng.Text = "Test unit A"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal(1, Count("MainData WHERE MFrmValue=1 AND MDCodeID=@P0 AND MNameEng='Test unit A' AND MName='Test unit A'", No))
        F.TxtSearch.Text = "Test unit"
        Assert.Equal(1, F.LisBSearch.Items.Count)
        F.TxtSearch.Text = ""
        F.LisBSearch.SelectedValue = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=1 AND MDCodeID=@P0", No)
        Assert.Equal(No, F.TxtUnitNo.Text)
        F.BtnEdit.PerformClick()
        F.TxtUnitEng.Text = "Test unit B"
        F.BtnSave.PerformClick()
        Assert.Equal(1, Count("MainData WHERE MFrmValue=1 AND MDCodeID=@P0 AND MNameEng='Test unit B'", No))
        F.BtnDelete.PerformClick()
        Assert.Single(Shown)
        Assert.Equal(0, Count("MainData WHERE MFrmValue=1 AND MDCodeID=@P0", No))
    End Sub

    <Fact>
    Public Sub UnitWithoutNameIsRefused()
        Dim F = Open(Of BasicData.FrmUnits)()
        Dim Before = Count("MainData WHERE MFrmValue=1")
        F.BtnNew.PerformClick()
        F.BtnSave.PerformClick()
        Assert.Single(Shown)
        Assert.Equal(Before, Count("MainData WHERE MFrmValue=1"))
        Assert.True(F.BtnSave.Enabled)
    End Sub

    <Fact>
    Public Sub SearchDataListsAndPicks()
        Scalar("DELETE FROM MainData WHERE MFrmValue=6 AND MNameEng LIKE 'Test company%'")
        Scalar("INSERT INTO MainData (MDCode,MDCodeID,MName,MNameEng,MFrmValue) VALUES (9801,9801,'Test company one','Test company one',6),(9802,9802,'Test company two','Test company two',6)")
        Dim F As New BasicData.FrmSearchData With {.Frm = "13"}
        Opened.Add(F)
        F.Show()
        F.TxtSearch.Text = "company two"
        Assert.Equal(1, F.DGV.Rows.Count)
        F.BtnOk.PerformClick()
        Assert.Equal("Test company two", F.NAMER)
        ' The caller puts the code into its own list of the same rows.
        Dim Caller As New Form, Cmb As New ComboBox
        Opened.Add(Caller)
        Caller.Controls.Add(Cmb)
        Caller.Show()
        Call New Classes.ClsClasses().filldataset(Cmb, New DataSet, "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6", "1")
        Cmb.SelectedValue = F.NOR
        Assert.Equal("Test company two", Cmb.Text)
        Scalar("DELETE FROM MainData WHERE MFrmValue=6 AND MNameEng LIKE 'Test company%'")
    End Sub

    <Fact>
    Public Sub SearchDataClosedWithoutChoiceGivesZero()
        Dim F As New BasicData.FrmSearchData With {.Frm = "16"}
        Opened.Add(F)
        F.Show()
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
        Scalar("DELETE FROM Cities WHERE CityNameEng='Test city'")
        Scalar("DELETE FROM Country WHERE CConNameEng='Test country'")
        Dim C = Open(Of BasicData.FrmCountries)()
        C.BtnAdd.PerformClick()
        Assert.Single(Shown)
        C.TxtNameArb.Text = "Test country"
        C.TxtNameEng.Text = "Test country"
        C.BtnAdd.PerformClick()
        C.BtnOk.PerformClick()
        Dim CountryID = Scalar("SELECT CountryID FROM Country WHERE CConNameEng='Test country'").ToString
        Assert.Equal(CountryID, C.COID)
        Dim T = Open(Of BasicData.FrmCitys)()
        T.CmbCountry.SelectedValue = CInt(CountryID)
        T.TxtNameArb.Text = "Test city"
        T.BtnAdd.PerformClick()
        T.BtnOk.PerformClick()
        Assert.Equal(Scalar("SELECT CityID FROM Cities WHERE CityNameEng='Test city' AND CountryID=@P0", CountryID).ToString, T.CIID)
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
        Scalar("DELETE FROM MainData WHERE MFrmValue=@P0 AND MNameEng LIKE 'Test entry%'", FrmValue)
        Dim F As Form = CType(Activator.CreateInstance(FormType), Form)
        Opened.Add(F)
        F.Show()
        Application.DoEvents()
        C(F, "BtnNew").PerformClick()
        Dim No As String = C(F, "TxtUnitNo").Text
        C(F, "TxtUnitEng").Text = "Test entry A"
        C(F, "BtnSave").PerformClick()
        Assert.Empty(Shown)
        Dim Code = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=@P0 AND MDCodeID=@P1 AND MNameEng='Test entry A'", FrmValue, No)
        Assert.NotNull(Code)
        C(F, "LisBSearch").SelectedValue = Code
        Assert.Equal(No, C(F, "TxtUnitNo").Text)
        C(F, "BtnEdit").PerformClick()
        C(F, "TxtUnitEng").Text = "Test entry B"
        C(F, "BtnSave").PerformClick()
        Assert.Equal("Test entry B", Scalar("SELECT MNameEng FROM MainData WHERE MDCode=@P0", Code))
        C(F, "LisBSearch").SelectedValue = Code
        C(F, "BtnDelete").PerformClick()
        Assert.Equal(0, Count("MainData WHERE MDCode=@P0", Code))
    End Sub

    <Fact>
    Public Sub ItemAddFindEditDelete()
        For Each T In {"UnitsItems", "Quantity", "Items"}
            Scalar("DELETE FROM " & T & " WHERE ItemID='99001'")
        Next
        Dim F = Open(Of BasicData.FrmItems)()
        F.BtnNew.PerformClick()
        F.TxtItemNo.Text = "99001"
        F.TxtItemNameEng.Text = "Test item"
        Dim Group = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=2")
        F.CmbGruopName.SelectedValue = Group
        F.CmbUnitName.SelectedValue = Scalar("SELECT MDCode FROM MainData WHERE MFrmValue=1")
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal("Test item", Scalar("SELECT ItemNameEng FROM Items WHERE ItemID='99001'"))
        Assert.True(Count("UnitsItems WHERE ItemID='99001'") >= 1)
        F.LisNo.Text = "99001"
        Assert.Equal("Test item", F.TxtItemNameEng.Text)
        F.BtnEdit.PerformClick()
        F.TxtItemNameEng.Text = "Test item B"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal("Test item B", Scalar("SELECT ItemNameEng FROM Items WHERE ItemID='99001'"))
        Assert.Equal(Group, Scalar("SELECT MDCodeGroup FROM Items WHERE ItemID='99001'"))
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("Items WHERE ItemID='99001'"))
    End Sub

    <Fact>
    Public Sub CurrencyAddEditDelete()
        Scalar("DELETE FROM Currency WHERE CurrencyNameEng LIKE 'Test currency%'")
        Dim F = Open(Of BasicData.FrmCurrency)()
        F.BtnNew.PerformClick()
        Dim No As String = F.TxtCurNo.Text
        F.TxtCurrNameEng.Text = "Test currency"
        F.TxtTransferPrice.Text = "3.75"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal(1, Count("Currency WHERE CurrencyID=@P0 AND CurrencyNameEng='Test currency'", No))
        F.LisBSearch.SelectedValue = CInt(No)
        F.BtnEdit.PerformClick()
        F.TxtCurrNameEng.Text = "Test currency B"
        F.BtnSave.PerformClick()
        Assert.Equal(1, Count("Currency WHERE CurrencyID=@P0 AND CurrencyNameEng='Test currency B'", No))
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("Currency WHERE CurrencyID=@P0", No))
    End Sub

    <Fact>
    Public Sub CarAddEditDeleteAndTypeRequired()
        Scalar("DELETE FROM CarsData WHERE TypeCar LIKE 'Test car%'")
        Dim F = Open(Of BasicData.FrmCarsData)()
        F.BtnNew.PerformClick()
        Dim No As String = F.TxtID.Text
        F.BtnSave.PerformClick()
        Assert.True(F.BtnSave.Enabled)
        Assert.Equal(0, Count("CarsData WHERE NoID=@P0", No))
        F.TxtTypeCar.Text = "Test car"
        F.TxtPlantNo.Text = "ABC 123"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Assert.Equal(1, Count("CarsData WHERE NoID=@P0 AND TypeCar='Test car' AND PlantNo='ABC 123'", No))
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
        Scalar("DELETE FROM TreeAccount WHERE AccNameEng LIKE 'Test supplier%'")
        Scalar("DELETE FROM ProviderCustomers WHERE PCNameEng LIKE 'Test supplier%'")
        Dim F = Open(Of BasicData.FrmProviders)()
        F.BtnNew.PerformClick()
        Dim Acc As String = F.TxtAccountNo.Text
        Assert.NotEqual("", Acc)
        F.TxtCustomerNameEng.Text = "Test supplier"
        F.BtnSave.PerformClick()
        Assert.Empty(Shown)
        Dim ID = Scalar("SELECT ProviderCustomerID FROM ProviderCustomers WHERE FrmValueCust=1 AND PCNameEng='Test supplier' AND AccID=@P0", Acc)
        Assert.NotNull(ID)
        Assert.Equal(1, Count("TreeAccount WHERE AccID=@P0", Acc))
        F.LisBSearch.SelectedValue = ID
        Assert.Equal(Acc, F.TxtAccountNo.Text)
        F.BtnEdit.PerformClick()
        F.TxtCustomerNameEng.Text = "Test supplier B"
        F.BtnSave.PerformClick()
        Assert.Equal("Test supplier B", Scalar("SELECT PCNameEng FROM ProviderCustomers WHERE FrmValueCust=1 AND ProviderCustomerID=@P0", ID))
        F.BtnDelete.PerformClick()
        Assert.Equal(0, Count("ProviderCustomers WHERE FrmValueCust=1 AND ProviderCustomerID=@P0", ID))
        Scalar("DELETE FROM TreeAccount WHERE AccID=@P0", Acc)
    End Sub

    <Theory>
    <InlineData(GetType(BasicData.FrmBranches), 0)>
    <InlineData(GetType(BasicData.FrmWarehouse), 1)>
    Public Sub BranchOrWarehouseAddEditDelete(FormType As Type, BWType As Integer)
        Scalar("DELETE FROM TreeAccount WHERE AccNameEng LIKE 'Test place%'")
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWBrWaNameEng LIKE 'Test place%'")
        Dim F As Form = CType(Activator.CreateInstance(FormType), Form)
        Opened.Add(F)
        F.Show()
        Application.DoEvents()
        C(F, "BtnNew").PerformClick()
        Dim Acc As String = C(F, "TxtAccountNo").Text
        C(F, "TxtBranchNameEng").Text = "Test place"
        C(F, "BtnSave").PerformClick()
        Assert.Empty(Shown)
        Dim Code = Scalar("SELECT BWCode FROM BranchsAndWarehouse WHERE BWType=@P0 AND BWBrWaNameEng='Test place' AND BWAccID=@P1", BWType, Acc)
        Assert.NotNull(Code)
        Assert.Equal(1, Count("TreeAccount WHERE AccID=@P0", Acc))
        C(F, "LisBSearch").SelectedValue = Code
        Assert.Equal("Test place", C(F, "TxtBranchNameEng").Text)
        C(F, "BtnEdit").PerformClick()
        C(F, "TxtBranchNameEng").Text = "Test place B"
        C(F, "BtnSave").PerformClick()
        Assert.Equal("Test place B", Scalar("SELECT BWBrWaNameEng FROM BranchsAndWarehouse WHERE BWCode=@P0", Code))
        C(F, "BtnDelete").PerformClick()
        Assert.Equal(0, Count("BranchsAndWarehouse WHERE BWCode=@P0", Code))
        Scalar("DELETE FROM TreeAccount WHERE AccID=@P0", Acc)
    End Sub

    <Fact>
    Public Sub WarehouseLinkedToBranchAndUnlinked()
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWBrWaNameEng='Test store'")
        Dim Store = CInt(Scalar("SELECT MAX(BWCode) FROM BranchsAndWarehouse")) + 1
        Scalar("INSERT INTO BranchsAndWarehouse (BWCode,BwCodeID,BWBrWaName,BWBrWaNameEng,BWType) VALUES (@P0,@P0,'Test store','Test store',1)", Store)
        Dim F = Open(Of BasicData.FrmReleltedBranch)()
        F.LisBSearch.SelectedValue = CInt(BasicData.ModBaiscData.BranchID)
        Dim I = Enumerable.Range(0, F.CKBWareHouse.Items.Count).First(Function(X) F.CKBWareHouse.GetItemText(F.CKBWareHouse.Items(X)) = "Test store")
        Assert.False(F.CKBWareHouse.GetItemChecked(I))
        ' The user moves the mouse over the list, picks the store and ticks it.
        GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.CKBWareHouse, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
        F.CKBWareHouse.SelectedIndex = I
        F.CKBWareHouse.SetItemChecked(I, True)
        Assert.Equal(1, Count("BaracnhAndWarehouseReleted WHERE BranchID=@P0 AND WarehouseID=@P1", BasicData.ModBaiscData.BranchID, Store))
        F.CKBWareHouse.SetItemChecked(I, False)
        Assert.Equal(0, Count("BaracnhAndWarehouseReleted WHERE WarehouseID=@P0", Store))
        Scalar("DELETE FROM BranchsAndWarehouse WHERE BWCode=@P0", Store)
    End Sub
End Class
