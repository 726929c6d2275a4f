Imports System.Data.SqlClient
Imports Xunit

''' <summary>
''' The database through the program's own classes and SqlClient, against the SQL Server stand-in
''' (stubs/SqlServer, started by db/start.sh). Rows of MainData with MFrmValue 97, and document 97001, belong to these tests.
''' </summary>
Public Class DatabaseTests
    Inherits JobTest

    ''' <summary>
    ''' Each test gets a new instance, so this constructor and Dispose run around every test.
    ''' </summary>
    Private ReadOnly Cls As New Classes.ClsClasses

    ''' <summary>
    ''' Every test starts from two known rows: 9704 with an Arabic name and NULL notes, and 9705
    ''' with notes 'n'. Old rows of MFrmValue 97 are removed first, so leftovers from a failed run
    ''' cannot double the results.
    ''' </summary>
    Public Sub New()
        Exec("DELETE FROM MainData WHERE MFrmValue = 97")
        Exec("INSERT INTO MainData (MDCode, MDCodeID, MName, MNameEng, MNotes, MFrmValue) VALUES (9704, 9704, N'صندوق', 'Box', NULL, 97)")
        Exec("INSERT INTO MainData (MDCode, MDCodeID, MName, MNameEng, MNotes, MFrmValue) VALUES (9705, 9705, 'Crate', 'crate', 'n', 97)")
    End Sub

    ''' <summary>
    ''' The delete also removes rows that tests add themselves, such as 9701 and 9703.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Exec("DELETE FROM MainData WHERE MFrmValue = 97")
    End Sub

    <Fact>
    Public Sub ParameterisedInsertAndSelect()
        ' Exec binds its arguments to @P0..@P3 in order and returns the rows affected. The quote
        ' and backslash in the English name must come back unchanged when it is read again below.
        Assert.Equal(1, Exec("INSERT INTO MainData (MDCode, MName, MNameEng, MFrmValue) VALUES (@P0, @P1, @P2, @P3)", 9701, "وحدة", "Unit 'A'\", 97))
        Dim Combo As New ComboBox
        ' The expected order 9701, 9704, 9705 follows the "Order By MDCode" passed in. The first
        ' row's MDCode must be 9701.
        Cls.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "97", "Order By MDCode", Combo)
        Dim T = CType(Combo.DataSource, DataTable)
        Assert.Equal({"وحدة", "صندوق", "Crate"}, T.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("MName"))).ToArray())
        Assert.Equal(9701, CInt(T.Rows(0)("MDCode")))
        Assert.Equal("Unit 'A'\", CStr(Cls.GetEnter4("MainData", "MNameEng", "MDCode", "9701")))
    End Sub

    ''' <summary>
    ''' Inserts one unit through the Insert_MainDataBasic stored procedure inside the caller's
    ''' transaction. Both names become "Unit " plus the code, for example "Unit 9703". It returns
    ''' ExecuteNonQuery's affected-row count, which the test expects to be 1.
    ''' </summary>
    Private Shared Function SaveUnit(Con As SqlConnection, Tr As SqlTransaction, Code As Integer) As Integer
        Using Cmd As New SqlCommand("Insert_MainDataBasic", Con, Tr) With {.CommandType = CommandType.StoredProcedure}
            Cmd.Parameters.Add("@MDCode", SqlDbType.Int).Value = Code
            Cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Value = Code
            Cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Value = 1
            Cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Value = "Unit " & Code
            Cmd.Parameters.Add("@MNotes", SqlDbType.NText).Value = ""
            Cmd.Parameters.Add("@MFrmValue", SqlDbType.Int).Value = 97
            Cmd.Parameters.Add("@MAccID", SqlDbType.Int).Value = 0
            Cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Value = "Unit " & Code
            Return Cmd.ExecuteNonQuery()
        End Using
    End Function

    <Fact>
    Public Sub StoredProcedureInRolledBackAndCommittedTransactions()
        Using Con As New SqlConnection(ConString)
            Con.Open()
            ' One connection holds one transaction at a time. The first must be rolled back before
            ' the second begins. Only 9703, the committed row, should remain after the connection
            ' closes.
            Dim Tr = Con.BeginTransaction()
            Assert.Equal(1, SaveUnit(Con, Tr, 9702))
            Tr.Rollback()
            Tr = Con.BeginTransaction()
            Assert.Equal(1, SaveUnit(Con, Tr, 9703))
            Tr.Commit()
        End Using
        ' A code with no row is expected to read back as an empty string.
        Assert.Equal("", CStr(Cls.GetEnter4("MainData", "MName", "MDCode", "9702")))
        Assert.Equal("Unit 9703", CStr(Cls.GetEnter4("MainData", "MName", "MDCode", "9703")))
    End Sub

    <Theory>
    <InlineData("SELECT ISNULL(MNotes, 'none') FROM MainData WHERE MDCode = 9704", "none")>
    <InlineData("SELECT '[' + MNameEng + '] ' + MName FROM MainData WHERE MDCode = 9705", "[crate] Crate")>
    <InlineData("SELECT MName FROM MainData WHERE MFrmValue = 97 AND MNameEng LIKE '%' + @P0 + '%'", "Crate")>
    <InlineData("SELECT [MNameEng] FROM [dbo].[MainData] WHERE [MDCode] = 9704", "Box")>
    <InlineData("SELECT erp_1.dbo.MainData.MNameEng FROM erp_1.dbo.MainData WHERE MDCode = 9704", "Box")>
    <InlineData("SELECT TOP 1 MNameEng FROM MainData WHERE MFrmValue = 97 ORDER BY MDCode DESC", "crate")>
    <InlineData("SELECT MNameEng FROM MainData WHERE MDCode = (SELECT TOP (1) MDCode FROM MainData WHERE MFrmValue = 97 ORDER BY MDCode)", "Box")>
    <InlineData("SELECT CAST(MDCode AS nvarchar(10)) + 'x' FROM MainData WHERE MDCode = 9704", "9704x")>
    <InlineData("SELECT MAX(CAST(MDCodeID AS int)) + 1 FROM MainData WHERE MFrmValue = 97", "9706")>
    <InlineData("SELECT CONVERT(bigint, '42') + MDCode FROM MainData WHERE MDCode = 9704", "9746")>
    <InlineData("SELECT COUNT(*) FROM sys.databases d WHERE d.database_id > 4 AND d.name = 'erp_1'", "1")>
    <InlineData("SELECT MNameEng FROM MainData WHERE MName = N'صندوق'", "Box")>
    <InlineData("SELECT DATEPART(dw, '2026/12/15') + LEN(MName) FROM MainData WHERE MDCode = 9705", "8")>
    <InlineData("SELECT DATEDIFF(day, GETDATE(), DATEADD(day, 2, GETDATE()))", "2")>
    <InlineData("SELECT MNameEng, * FROM MainData WHERE MDCode = 9705", "crate")>
    Public Sub TSqlConstruct(Sql As String, Expected As String)
        ' @P0 is always added with "rat". The LIKE case then matches 'crate' and returns MName
        ' "Crate", and the other queries do not use it. Only the first column of the first row is
        ' compared. The DATEPART case gives 8 because 2026/12/15 is a Tuesday (3 under the default
        ' DATEFIRST of 7) plus LEN('Crate') = 5.
        Dim T As New DataTable
        Using Ad As New SqlDataAdapter(Sql, ConString)
            Ad.SelectCommand.Parameters.AddWithValue("@P0", "rat")
            Ad.Fill(T)
        End Using
        Assert.Equal(Expected, Convert.ToString(T.Rows(0)(0)))
    End Sub

    ''' <summary>Stock follows a document whether its lines or its header come first, a changed line, and a header deleted alone.</summary>
    <Fact>
    Public Sub StockFollowsADocumentInEitherOrder()
        ' Detail lines alone must not move stock; the header (FrmValue 12) is what makes them
        ' count. The expected rises, 6 with Quantity 2 and 10 with Quantity 4, differ by 2 per
        ' unit of Quantity.
        Dim Before = QuantityAv("3")
        Try
            Exec("INSERT INTO AllInvoicesDetails (InvoiceCode, ItemID, UnitID, WarehouseID, Quantity, QuantityBouns, QuantityFull) VALUES (97001, '3', 2, 2, 2, 1, 2)")
            Assert.Equal(Before, QuantityAv("3"))
            Exec("INSERT INTO AllInvoices (InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID) VALUES (97001, 97001, 12, 1, 1)")
            Assert.Equal(Before + 6, QuantityAv("3"))
            Exec("UPDATE AllInvoicesDetails SET Quantity = 4 WHERE InvoiceCode = 97001")
            Assert.Equal(Before + 10, QuantityAv("3"))
            ' The detail rows still exist here, yet stock must fall back to its starting value
            ' once the header is gone.
            Exec("DELETE FROM AllInvoices WHERE InvoiceCode = 97001")
            Assert.Equal(Before, QuantityAv("3"))
        Finally
            Exec("DELETE FROM AllInvoicesDetails WHERE InvoiceCode = 97001")
            Exec("DELETE FROM AllInvoices WHERE InvoiceCode = 97001")
        End Try
    End Sub

    <Fact>
    Public Sub UpdateFromAndDeleteWithoutFrom()
        ' The join on a derived table matches only MDCode 9704, so exactly one row is updated.
        Assert.Equal(1, Exec("UPDATE MainData SET MNotes = X.N FROM MainData INNER JOIN (SELECT 'joined' AS N, 9704 AS C) X ON X.C = MainData.MDCode WHERE MainData.MFrmValue = 97"))
        Assert.Equal("joined", CStr(Cls.GetEnter4("MainData", "MNotes", "MDCode", "9704")))
        ' DELETE written without FROM and with a bound parameter must still remove the single row
        ' 9705.
        Assert.Equal(1, Exec("Delete MainData where MDCode = @P0", 9705))
        Assert.Equal("", CStr(Cls.GetEnter4("MainData", "MName", "MDCode", "9705")))
    End Sub
End Class
