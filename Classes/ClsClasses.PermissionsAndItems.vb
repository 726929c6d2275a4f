' Fills a combo box with distinct rows from a SQL Server query filtered on three column-value
' pairs, defines the numeric permission codes, and loads an item's ID, type and status by its ID.
' FILLCOMBOBOX10 and ClsItems.GetItemsData both connect with the module-wide SqlConstring, so that
' string must be set before either is called. Each rethrows any exception unchanged, leaving the
' handling to the caller.
Imports System.Math
Imports System.MidpointRounding
Imports System.IO
Imports System.Security.Cryptography
Partial Public Class ClsClasses
    ''' <summary>
    ''' Lists each distinct FIELD/FIELD1 pair from TABLE where FIELD2 equals FIELD3, FIELD4 equals
    ''' FIELD5 and FIELD6 equals FIELD7, then binds the pairs to COMBO. COMBO is late-bound, so it
    ''' must expose DisplayMember, ValueMember and DataSource.
    ''' </summary>
    Public Sub FILLCOMBOBOX10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal COMBO As Object)
        Dim brCom As System.Data.SqlClient.SqlDataAdapter
        Dim brDt As DataSet
        Dim BrTxt As String
        Try
            brDt = New DataSet
            ' Table and column names are joined into the text, while the three compared values go
            ' in as parameters @p3, @p5 and @p7. With no matching row, the combo gets an empty
            ' table.
            BrTxt = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@p3 and " & FIELD4 & "= @p5  and " & FIELD6 & "= @p7  "
            brCom = New System.Data.SqlClient.SqlDataAdapter(BrTxt, SqlConstring)
            ' A Nothing value is sent as an empty string, so it matches empty text rather than SQL
            ' NULL.
            brCom.SelectCommand.Parameters.AddWithValue("@p3", If(FIELD3, ""))
            brCom.SelectCommand.Parameters.AddWithValue("@p5", If(FIELD5, ""))
            brCom.SelectCommand.Parameters.AddWithValue("@p7", If(FIELD7, ""))
            brCom.Fill(brDt, "TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = brDt.Tables("TBL")
            brCom.Dispose()
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class

    ''' <summary>
    ''' The numbers are set explicitly, so the order of the lines does not matter; the next new
    ''' permission takes 69.
    ''' </summary>
    Public Enum Permissions
        Login = 1
        Property_definition = 2
        Upload = 3
        Set_Server = 4
        Sale_to_Customer = 5
        Purchase_from_Customer = 6
        Pricing = 7
        Pay_Back_Supplier = 8
        Banks = 9
        Purchase_from_Supplier = 10
        Users = 11
        Access_Permission = 12
        Inventory = 13
        Correct_Account = 14
        Customers = 15
        Suppliers = 16
        Product_Definition = 17
        Product_Types = 18
        Account_Types = 19
        Gold_Status = 20
        Customer_Status = 21
        Backup = 22
        Users_Download = 23
        View_Errors = 24
        Delete_Errors = 25
        Auto_Operation = 26
        StartOp = 27
        StopOp = 28
        Time_Cycle = 29
        Vouchers = 30
        No_Purchase = 31
        Accounting = 32
        Ledger = 33
        Reports = 34
        Status = 35
        Sales_Management = 36
        Entities = 37
        Settings = 38
        Tools = 39
        File = 40
        Save_Bank = 41
        Save_Voucher = 42
        Search_Voucher = 43
        Add_Customer_Data = 44
        Edit_Customer_Data = 45
        Search_Customer_Data = 46
        Print_Customer_Data = 47
        Details_Customer_Data = 48


        ''' <summary>
        ''' Add_Users_Data is listed first but holds 52, after Print_Users_Data's 51.
        ''' </summary>
        Add_Users_Data = 52
        Edit_Users_Data = 49
        Search_Users_Data = 50
        Print_Users_Data = 51


        Add_Supplier_Data = 53
        Edit_Supplier_Data = 54
        Search_Supplier_Data = 55
        Print_Supplier_Data = 56
        Delete_Supplier_Data = 57
        Add_Product_Definition_Data = 58
        Edit_Product_Definition_Data = 59
        Print_Product_Definition_Data = 60
        Delete_Product_Definition_Data = 61
        Add_Backup = 62
        Backup_Backup = 63
        Restore_Backup = 64
        EditInvoices = 65
        DeleteInvoices = 66
        EditDeleteWithoutPassword = 67
        ViewItemprice = 68
    End Enum

Public Class ClsItems
    Public ItemCodeID As String = ""

    Public ItemStats As Integer = 0
    Public ItemType As Integer = 0

    Public Sub GetItemsData(ByVal ItemID As String)
        Try
            Using br_sql As New SqlClient.SqlConnection
            br_sql.ConnectionString = SQlConstring
            Dim sql_com As New SqlClient.SqlCommand
            sql_com.Connection = br_sql
            If br_sql.State = ConnectionState.Closed Then
                br_sql.Open()
            End If
            sql_com.CommandText = "SELECT ItemID,TypeItems,StatsItems  FROM Items WHERE  ItemID = @ItemID"
            sql_com.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            Using dt_sql As SqlClient.SqlDataReader = sql_com.ExecuteReader
            ' Only the first row is read. With no match the fields keep their earlier values,
            ' which are "" and 0 on a new instance.
            If dt_sql.Read Then
                ItemCodeID = dt_sql("ItemID").ToString
                ' A NULL column becomes an empty string, which CInt cannot convert, so the
                ' exception reaches the caller through the rethrow.
                ItemStats = CInt(dt_sql("StatsItems").ToString)
                ItemType = CInt(dt_sql("TypeItems").ToString)
            End If

            sql_com.Dispose()
            dt_sql.Close()
            End Using
            br_sql.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
