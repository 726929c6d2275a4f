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
        F.LisBSearch.SelectedIndex = 0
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
        Assert.Equal("9802", F.NOR)
        Assert.Equal("Test company two", F.NAMER)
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
End Class
