' Fills list controls from SQL Server queries and looks up single values, row counts and next
' numbers. Each method opens its own connection from ModClasses.SqlConstring. It builds the SQL
' text from caller-supplied table and column names and passes filter values as @P parameters, with
' a Nothing filter sent as an empty string. Every method discards all exceptions, so on failure
' the caller gets the method's starting value ('', 0 or 1), or a control whose binding stopped at
' the failing step. The combo methods bind a DataTable named TBL, and the MaxRecord methods return
' the column maximum plus one.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Math
Imports System.Net.Mail

Partial Public Class ClsClasses

    ''' <summary>
    ''' Binds COMBO to distinct (FIELD, FIELD1) pairs from TABLE where FIELD2 equals FIELD3 and
    ''' FIELD4 equals FIELD5, sorted by FIELD1, showing FIELD and using FIELD1 as the value. COMBO
    ''' is late-bound, so any object with DataSource, DisplayMember and ValueMember works, and a
    ''' missing member raises an error that is discarded.
    ''' </summary>
    Public Sub FILLCOMBOBOX8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal COMBO As Object)
        Try
            Dim DA As SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            ' DISTINCT applies to the pair, so one display text mapped to two different FIELD1
            ' values appears twice in the list.
            Dim CMD As String = "SELECT DISTINCT " + FIELD + "," + FIELD1 + " FROM " + TABLE + " WHERE  " + FIELD2 + "=@P1 and " + FIELD4 + "= @P2  Order By  " + FIELD1 + " "
            DA = New SqlClient.SqlDataAdapter(CMD, ModClasses.SqlConstring)
            ' A Nothing filter becomes an empty string, so it matches rows holding '' and never
            ' rows holding NULL.
            DA.SelectCommand.Parameters.AddWithValue("@P1", If(FIELD3, ""))
            DA.SelectCommand.Parameters.AddWithValue("@P2", If(FIELD5, ""))
            DA.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            ' Fill opens and closes the adapter's connection itself, so only the adapter is
            ' released here while DS stays alive as the bound source.
            DA.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub GetBatchNo(ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        Try
            Dim DA As SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            Dim CMD As String = "SELECT DISTINCT BatchNo FROM Quantity WHERE  ItemID=@P1 and BranchID= @P3 and WareHouseID=@P2"
            DA = New SqlClient.SqlDataAdapter(CMD, ModClasses.SqlConstring)
            DA.SelectCommand.Parameters.AddWithValue("@P1", If(FIELD1, ""))
            DA.SelectCommand.Parameters.AddWithValue("@P2", If(FIELD3, ""))
            ' SqlClient matches parameters by name, so adding @P3 after @P2 does not change which
            ' value meets which condition.
            DA.SelectCommand.Parameters.AddWithValue("@P3", If(FIELD2, ""))
            DA.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = "BatchNo"
            COMBO.ValueMember = "BatchNo"
            DA.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the three-filter overload but without the warehouse condition, so a batch held in
    ''' several warehouses of the branch still appears once because of DISTINCT.
    ''' </summary>
    Public Sub GetBatchNo(ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal COMBO As Object)
        Try
            Dim DA As SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            ' There is no ORDER BY, so the batches come in whatever order the server returns.
            Dim CMD As String = "SELECT DISTINCT BatchNo FROM Quantity WHERE  ItemID=@P1 and BranchID= @P2"
            DA = New SqlClient.SqlDataAdapter(CMD, ModClasses.SqlConstring)
            DA.SelectCommand.Parameters.AddWithValue("@P1", If(FIELD1, ""))
            DA.SelectCommand.Parameters.AddWithValue("@P2", If(FIELD2, ""))
            DA.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = "BatchNo"
            COMBO.ValueMember = "BatchNo"
            DA.Dispose()
        Catch ex As Exception
        End Try
    End Sub
#Region " Fill COMBOBOX By Ord______________________ "
    ''' <summary>
    ''' Ord is appended verbatim after the WHERE conditions, so the caller passes a complete clause
    ''' such as 'Order By Name', or '' for no sort. Unlike the overload without Ord, no default sort
    ''' on FIELD1 is added.
    ''' </summary>
    Public Sub FILLCOMBOBOX8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal Ord As String, ByVal COMBO As Object)
        Try
            Dim DA As SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            Dim CMD As String = "SELECT DISTINCT " + FIELD + "," + FIELD1 + " FROM " + TABLE + " WHERE  " + FIELD2 + "=@P1 and " + FIELD4 + "= @P2 " + Ord + " "
            DA = New SqlClient.SqlDataAdapter(CMD, ModClasses.SqlConstring)
            DA.SelectCommand.Parameters.AddWithValue("@P1", If(FIELD3, ""))
            DA.SelectCommand.Parameters.AddWithValue("@P2", If(FIELD5, ""))
            DA.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DA.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only whether Ord is empty matters; its text never enters the SQL. Empty sorts by Qty. Any
    ''' other value also selects UnitDefaut and puts higher UnitDefaut first, then Qty, so a unit
    ''' with UnitDefaut 1 and Qty 12 comes before one with UnitDefaut 0 and Qty 1.
    ''' </summary>
    Public Sub FILLCOMBOBOXUNIT8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal Ord As String, ByVal COMBO As Object)
        Try
            Dim DA As SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            Dim CMD As String = ""
            If Ord = "" Then
                ' Qty joins the DISTINCT key, so one unit name with two different quantities gives
                ' two entries.
                CMD = "SELECT DISTINCT " + FIELD + "," + FIELD1 + ",Qty FROM " + TABLE + " WHERE  " + FIELD2 + "=@P1 and " + FIELD4 + "= @P2 Order By Qty"
            Else
                CMD = "SELECT DISTINCT " + FIELD + "," + FIELD1 + ",Qty,UnitDefaut FROM " + TABLE + " WHERE  " + FIELD2 + "=@P1 and " + FIELD4 + "= @P2 Order By UnitDefaut DESC,Qty"
            End If
            DA = New SqlClient.SqlDataAdapter(CMD, ModClasses.SqlConstring)
            DA.SelectCommand.Parameters.AddWithValue("@P1", If(FIELD3, ""))
            DA.SelectCommand.Parameters.AddWithValue("@P2", If(FIELD5, ""))
            DA.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DA.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the rows matching FIELD3 plus the rows whose FIELD2 is 0, both limited by FIELD4 =
    ''' FIELD5, with no sort. The parentheses keep the OR inside the FIELD4 condition, so zero rows
    ''' from other FIELD5 groups are not included.
    ''' </summary>
    Public Sub FILLCOMBOBOXCostCenter(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal COMBO As Object)
        Try
            Dim DA As SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            Dim CMD As String = "SELECT DISTINCT " + FIELD + "," + FIELD1 + " FROM " + TABLE + " WHERE  (" + FIELD2 + "=@P1 or " + FIELD2 + "= 0) and " + FIELD4 + "= @P2"
            DA = New SqlClient.SqlDataAdapter(CMD, ModClasses.SqlConstring)
            DA.SelectCommand.Parameters.AddWithValue("@P1", If(FIELD3, ""))
            DA.SelectCommand.Parameters.AddWithValue("@P2", If(FIELD5, ""))
            DA.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DA.Dispose()
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns FIELD from a row of TABLE where FIELD1 = FIELD2 and FIELD3 = FIELD4. It returns ''
    ''' when no row matches or anything fails, and DBNull.Value when the matched column is NULL.
    ''' </summary>
    Public Function GetEnter6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String) As Object
        Dim CN As SqlClient.SqlConnection = Nothing
        Dim DR As SqlClient.SqlDataReader = Nothing
        Try
            GetEnter6 = ""
            Dim DA As SqlClient.SqlCommand
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "SELECT " + FIELD + " FROM " + TABLE + " WHERE  " + FIELD1 + "=@P1 and " + FIELD3 + "=@P2"
            DA.Parameters.AddWithValue("@P1", If(FIELD2, ""))
            DA.Parameters.AddWithValue("@P2", If(FIELD4, ""))
            DR = DA.ExecuteReader
            ' Only the first row is read; with several matches and no ORDER BY, the server decides
            ' which row comes back.
            If DR.Read Then
                ' The column is read by the text in FIELD, so FIELD must equal the result column's
                ' name. An expression or an aliased selection has a different result name, so the
                ' lookup throws and the method returns ''.
                GetEnter6 = DR("" + FIELD + "")
            End If
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        Finally
            ' This runs after the normal path too; closing an already closed reader or connection
            ' has no effect.
            If DR IsNot Nothing Then DR.Close()
            If CN IsNot Nothing Then CN.Close()
        End Try
    End Function
    ''' <summary>
    ''' Three-condition form of GetEnter6 (FIELD1 = FIELD2, FIELD3 = FIELD4, FIELD5 = FIELD6). It
    ''' has the same first-row, by-name read and the same '' result when nothing is found.
    ''' </summary>
    Public Function GetEnter8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String) As Object
        Dim CN As SqlClient.SqlConnection = Nothing
        Dim DR As SqlClient.SqlDataReader = Nothing
        Try
            GetEnter8 = ""
            Dim DA As SqlClient.SqlCommand
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "SELECT " + FIELD + " FROM " + TABLE + " WHERE  " + FIELD1 + "=@P1 and " + FIELD3 + "=@P2 and " + FIELD5 + "=@P3 "
            DA.Parameters.AddWithValue("@P1", If(FIELD2, ""))
            DA.Parameters.AddWithValue("@P2", If(FIELD4, ""))
            DA.Parameters.AddWithValue("@P3", If(FIELD6, ""))
            DR = DA.ExecuteReader
            If DR.Read Then
                GetEnter8 = DR("" + FIELD + "")
            End If
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        Finally
            If DR IsNot Nothing Then DR.Close()
            If CN IsNot Nothing Then CN.Close()
        End Try
    End Function
    ''' <summary>
    ''' Four-condition lookup. Unlike GetEnter6 and GetEnter8, it reads column 0 by position, so
    ''' FIELD may be an expression whose result column has no usable name.
    ''' </summary>
    Public Function GetEnter10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal FIELD8 As String) As Object
        Dim CN As SqlClient.SqlConnection = Nothing
        Dim DR As SqlClient.SqlDataReader = Nothing
        Try
            GetEnter10 = ""
            Dim DA As SqlClient.SqlCommand
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "SELECT " + FIELD + " FROM " + TABLE + " WHERE  " + FIELD1 + "=@P1 and " + FIELD3 + "=@P2 and " + FIELD5 + "=@P3 and " + FIELD7 + "=@P4 "
            DA.Parameters.AddWithValue("@P1", If(FIELD2, ""))
            DA.Parameters.AddWithValue("@P2", If(FIELD4, ""))
            DA.Parameters.AddWithValue("@P3", If(FIELD6, ""))
            DA.Parameters.AddWithValue("@P4", If(FIELD8, ""))
            DR = DA.ExecuteReader
            If DR.Read Then
                GetEnter10 = DR(0)
            End If
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        Finally
            If DR IsNot Nothing Then DR.Close()
            If CN IsNot Nothing Then CN.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the next number for Filed1 in Tab: the maximum after casting to int, plus one. For
    ''' an empty table MAX gives NULL, ToString turns it into '' and Val into 0, so the result is 1.
    ''' Because of the cast, text values '9' and '10' give 11, while MaxRecord2 would compare them
    ''' as text and give 10. A value that cannot be cast makes the query fail, and the method
    ''' returns 1.
    ''' </summary>
    Public Function MaxRecordC2(ByVal Tab As String, ByVal Filed1 As String) As Object
        Dim CN As SqlClient.SqlConnection = Nothing
        Dim DR As SqlClient.SqlDataReader = Nothing
        Try
            MaxRecordC2 = 1
            Dim DA As SqlClient.SqlCommand
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "select max(Cast(" + Filed1 + " as Int)) As Max from " + Tab + " "
            DR = DA.ExecuteReader
            ' Val returns a Double, so a maximum of 41 comes back as the Double 42 boxed in Object
            ' rather than as an Integer.
            If DR.Read Then MaxRecordC2 = Val(DR(0).ToString) + 1
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        Finally
            If DR IsNot Nothing Then DR.Close()
            If CN IsNot Nothing Then CN.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same next-number rule without the cast: MAX follows the column's own type, so a text column
    ''' is compared as text. Val reads only a leading number, so a maximum of '12A' gives 13.
    ''' </summary>
    Public Function MaxRecord2(ByVal Tab As String, ByVal Filed1 As String) As Object
        Try
            MaxRecord2 = 1
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "select max(" + Filed1 + ") As Max from " + Tab + " "
            DR = DA.ExecuteReader
            If DR.Read Then MaxRecord2 = Val(DR(0).ToString) + 1
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Next number within one group: the maximum of Filed1 over rows where Filed2 = Filed3, plus
    ''' one. A group with no rows starts at 1, even if other groups already have numbers.
    ''' </summary>
    Public Function MaxRecord4(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String) As Object
        Try
            MaxRecord4 = 1
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "select max(" + Filed1 + ") As Max from " + Tab + " where " + Filed2 + "=@P1"
            DA.Parameters.AddWithValue("@P1", If(Filed3, ""))
            DR = DA.ExecuteReader
            If DR.Read Then MaxRecord4 = Val(DR(0).ToString) + 1
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Two-condition group form; for example, Filed1 values 3 and 7 among the rows matching both
    ''' filters give 8.
    ''' </summary>
    Public Function MaxRecord6(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String) As Object
        Try
            MaxRecord6 = 1
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "select max(" + Filed1 + ") As Max from " + Tab + " where " + Filed2 + "=@P1 and " + Filed4 + "=@P2"
            DA.Parameters.AddWithValue("@P1", If(Filed3, ""))
            DA.Parameters.AddWithValue("@P2", If(Filed5, ""))
            DR = DA.ExecuteReader
            If DR.Read Then MaxRecord6 = Val(DR(0).ToString) + 1
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Three-condition group form of the same next-number rule, each filter value sent as '' when
    ''' Nothing.
    ''' </summary>
    Public Function MaxRecord8(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal Filed7 As String) As Object
        Try
            MaxRecord8 = 1
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "select max(" + Filed1 + ") As Max from " + Tab + " where " + Filed2 + "=@P1 and " + Filed4 + "=@P2 and " + Filed6 + "=@P3 "
            DA.Parameters.AddWithValue("@P1", If(Filed3, ""))
            DA.Parameters.AddWithValue("@P2", If(Filed5, ""))
            DA.Parameters.AddWithValue("@P3", If(Filed7, ""))
            DR = DA.ExecuteReader
            If DR.Read Then MaxRecord8 = Val(DR(0).ToString) + 1
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Four-condition group form; the result is 1 when no row matches all four filters or the query
    ''' fails.
    ''' </summary>
    Public Function MaxRecord10(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal Filed7 As String, ByVal Filed8 As String, ByVal Filed9 As String) As Object
        Try
            MaxRecord10 = 1
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "select max(" + Filed1 + ") As Max from " + Tab + " where " + Filed2 + "=@P1 and " + Filed4 + "=@P2 and " + Filed6 + "=@P3 and " + Filed8 + "=@P4"
            DA.Parameters.AddWithValue("@P1", If(Filed3, ""))
            DA.Parameters.AddWithValue("@P2", If(Filed5, ""))
            DA.Parameters.AddWithValue("@P3", If(Filed7, ""))
            DA.Parameters.AddWithValue("@P4", If(Filed9, ""))
            DR = DA.ExecuteReader
            If DR.Read Then MaxRecord10 = Val(DR(0).ToString) + 1
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Counts ItemsJoin rows whose JoinItem equals ItemID, provided that item exists in items with
    ''' a TypeItems other than 5. The count is returned as a string such as '3', while a failure
    ''' leaves the Integer 0.
    ''' </summary>
    Public Function GetItemJoin(ByVal ItemID As String) As Object
        Try
            GetItemJoin = 0
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            ' COUNT(*) always yields one row, so Read succeeds even with no matches and the result
            ' is '0'.
            DA.CommandText = "SELECT Count(*) as C FROM  ItemsJoin WHERE  JoinItem=@P1 And JoinItem in (Select ItemID from items where TypeItems<>5)"
            DA.Parameters.AddWithValue("@P1", If(ItemID, ""))
            DR = DA.ExecuteReader
            If DR.Read Then GetItemJoin = DR("C").ToString
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Counts TABLE rows where FIELD1 = FIELD2 and returns the count as a string. It returns '0'
    ''' when nothing matches and the Integer 0 when the query fails.
    ''' </summary>
    Public Function GetCount3(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String) As Object
        Try
            GetCount3 = 0
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "SELECT Count(*) as C FROM " + TABLE + " WHERE  " + FIELD1 + "=@P1"
            DA.Parameters.AddWithValue("@P1", If(FIELD2, ""))
            DR = DA.ExecuteReader
            If DR.Read Then GetCount3 = DR("C").ToString
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when AccNo is an AccID in TreeAccount that also appears as some row's
    ''' MainAccountNo, meaning the account has child accounts. It returns 0 otherwise or on failure.
    ''' </summary>
    Public Function SelectPerent(ByVal AccNo As String) As Object
        Try
            SelectPerent = 0
            Dim DA As SqlClient.SqlCommand
            Dim CN As SqlClient.SqlConnection
            Dim DR As SqlClient.SqlDataReader
            CN = New SqlClient.SqlConnection()
            CN.ConnectionString = ModClasses.SqlConstring
            DA = New SqlClient.SqlCommand
            DA.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            DA.CommandText = "Select AccID from TreeAccount where AccID =@P1 AND AccID  in (select MainAccountNo from TreeAccount)"
            DA.Parameters.AddWithValue("@P1", If(AccNo, ""))
            DR = DA.ExecuteReader
            ' The row's content is never read; only whether any row exists decides the result.
            If DR.Read() Then SelectPerent = 1
            DA.Dispose()
            DR.Close()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function

End Class
