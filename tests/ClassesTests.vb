Imports Xunit

''' <summary>
''' The rules of namespace Classes that the jobs rest on. Rows of MainData with MFrmValue 96
''' belong to these tests.
''' </summary>
Public Class ClassesTests
    Inherits JobTest

    Private ReadOnly Cls As New Classes.ClsClasses

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Exec("DELETE FROM MainData WHERE MFrmValue = 96")
    End Sub

    <Fact>
    Public Sub PermissionIsTheCharacterAtItsNumber()
        Dim P As New Classes.ClsPermissions
        Assert.True(P.HasPermission("1011", 1))
        Assert.False(P.HasPermission("1011", 2))
        Assert.True(P.HasPermission("1011", 4))
        Assert.False(P.HasPermission("1011", 5))
        Assert.False(P.HasPermission("", 1))
        Assert.True(P.HasPermission(New String("1"c, 1000), Classes.Permissions.ViewItemprice))
    End Sub

    <Fact>
    Public Sub QrTextIsTagLengthValueInBase64()
        Dim B = Convert.FromBase64String(Classes.TLV.ToText("Shop", "300000000000003", "2024-03-05 14:07:09", "115.00", "15.00"))
        Assert.Equal({1, 4, AscW("S"c), AscW("h"c), AscW("o"c), AscW("p"c), 2, 15}, B.Take(8).Select(Function(X) CInt(X)).ToArray())
        Assert.Equal(5 * 2 + 4 + 15 + 19 + 6 + 5, B.Length)
        Dim Png = New Classes.TLV().toQrCode("Shop", "300000000000003", "2024-03-05 14:07:09", "115.00", "15.00")
        Assert.Equal({&H89, &H50, &H4E, &H47}, Png.Take(4).Select(Function(X) CInt(X)).ToArray())
    End Sub

    <Fact>
    Public Sub CalendarConversion()
        Assert.Equal("1445/09/02", Cls.ConvertDateCalendarH("2024/03/11"))
        Assert.Equal("2024/03/11", Cls.ConvertDateCalendarG(New Date(2024, 3, 11)))
    End Sub

    <Fact>
    Public Sub ComboFillerAddsTheAllRow()
        Exec("INSERT INTO MainData (MDCode, MDCodeID, MName, MNameEng, MFrmValue) VALUES (9601, 9601, N'أ', 'First', 96), (9602, 9602, N'ب', 'Second', 96)")
        Dim Combo As New ComboBox
        Cls.filldataset(Combo, Nothing, "SELECT MDCode,MName,MNameEng FROM MainData WHERE MFrmValue=96 ORDER BY MDCode", "1")
        Dim T = CType(Combo.DataSource, DataTable)
        Assert.Equal("MNameEng", Combo.DisplayMember)
        Assert.Equal({"All", "First", "Second"}, T.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("MNameEng"))).ToArray())
        Assert.Equal(0, CInt(T.Rows(0)("MDCode")))
    End Sub

    ''' <summary>TypeID 3 sends through the gateway of the settings file and shows its reply as a sent text, each of three texts in turn; without a sender nothing goes.</summary>
    <Fact>
    Public Sub MshastraTextIsSentAndShownAsSent()
        Exec("UPDATE SMSSettings SET TypeID=3,UserName='shop',Password='pw',SenderName='MyShop'")
        Dim Before = GatewayTexts().Length
        Try
            For Each No In {"966500000003", "966500000004", "966500000005"}
                Cls.SendMobile(No, "شكرا لكم", "")
                Assert.Contains("mshastra from MyShop to " & No & vbLf & "شكرا لكم" & vbLf, GatewayTexts().Substring(Before))
            Next
            Assert.Contains(Shown, Function(S) S.Contains("لقد تم إرسال الرسالة بنجاح"))
            Exec("UPDATE SMSSettings SET SenderName=''")
            Before = GatewayTexts().Length : Shown.Clear()
            Cls.SendMobile("966500000003", "شكرا لكم", "")
            Assert.Equal("", GatewayTexts().Substring(Before))
            Assert.Empty(Shown)
        Finally
            Exec("UPDATE SMSSettings SET TypeID=0,UserName='',Password='',SenderName=''")
        End Try
    End Sub

    ''' <summary>An amount of one thousand and one is spelled with its one, not as one thousand.</summary>
    <Fact>
    Public Sub AmountInWordsKeepsTheUnitsAfterThousands()
        Assert.Contains("Thousand One", Cls.tafketEng(1001, "Riyal", "Halala"))
    End Sub

    ''' <summary>An amount just below a hundred comes back as given, without a leading zero.</summary>
    <Fact>
    Public Sub AmountJustBelowHundredShownWithoutLeadingZero()
        Assert.Equal("99.7", Cls.GetDis("99.7"))
    End Sub

    ''' <summary>Replacing an archived document keeps the old one when the new one cannot be saved, and says why.</summary>
    <Fact>
    Public Sub ArchivedDocumentKeptWhenItsReplacementFails()
        Exec("DELETE FROM DocumentArchive WHERE FrmValue=9 AND DocNo=99052")
        Dim Path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Path, "scan")
        Cls.SaveDocmentArchvie("99052", "Contract", "signed", "9", Path, "")
        Dim ID = Scalar("SELECT ID FROM DocumentArchive WHERE FrmValue=9 AND DocNo=99052")
        Cls.SaveDocmentArchvie("99052A", "Contract", "signed again", "9", Path, ID.ToString)
        Assert.Single(Shown)
        Assert.Equal(1, Count("DocumentArchive WHERE FrmValue=9 AND DocNo=99052"))
        Exec("DELETE FROM DocumentArchive WHERE FrmValue=9 AND DocNo=99052")
        IO.File.Delete(Path)
    End Sub

    ''' <summary>An account that could not be saved gets no balance rows.</summary>
    <Fact>
    Public Sub AccountNotSavedGetsNoBalanceRows()
        Exec("DELETE FROM AccountBalance WHERE AccID='99881'")
        Exec("DELETE FROM TreeAccount WHERE AccID='99881'")
        Cls.SaveAcc("99881", "Test account", "0", "True", "", "Test account", 0, 0)
        Assert.Equal(0, Count("TreeAccount WHERE AccID='99881'"))
        Assert.Equal(0, Count("AccountBalance WHERE AccID='99881'"))
    End Sub

    ''' <summary>With the database out of reach, the price and stock look-ups fail instead of giving 0.</summary>
    <Fact>
    Public Sub PriceAndStockLookUpsFailWhenTheDatabaseIsOutOfReach()
        Dim Saved = Classes.ModClasses.SqlConstring
        Classes.ModClasses.SqlConstring = New System.Data.SqlClient.SqlConnectionStringBuilder(Saved) With {.DataSource = "127.0.0.1,1", .ConnectTimeout = 1}.ConnectionString
        Try
            Assert.Throws(Of System.Data.SqlClient.SqlException)(Function() Cls.PricsItems("1", "1", "1", "0"))
            Assert.Throws(Of System.Data.SqlClient.SqlException)(Function() Cls.GetQuantity("1", "1", "1", ""))
        Finally
            Classes.ModClasses.SqlConstring = Saved
        End Try
    End Sub
End Class
