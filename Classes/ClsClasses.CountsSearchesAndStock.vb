' Wraps a set of SQL Server lookups used elsewhere in ClsClasses: flagging account rows in
' TreeAccount, counting rows that match column/value pairs, filling a bound list control from a
' filtered query, and reading stock quantities. Each method opens its own connection from
' SqlConstring, runs one command (two for the account update) and closes it, so calls share no
' state apart from SqlConstring and FinancialID. Table and column names arrive as strings and are
' spliced into the SQL text, while compared values travel as parameters with Nothing replaced by
' an empty string. Exceptions are caught and dropped, so a failure shows only as the default
' result set before the query.
Imports Classes.ModClasses
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class ClsClasses



#Region "معالم القائمه الجانبية"


  ''' <summary>
  ''' Sets MainOrSub on the account AccNo and then on MainAcco, each to 1 when SelectPerent returns
  ''' 0 for it and to 0 otherwise. Both updates share one command object, whose parameters are
  ''' cleared between them. No value is assigned to the function name, so callers receive Nothing.
  ''' </summary>
  Function UpadteMainAccNo(ByVal AccNo As String, ByVal MainAcco As String)
    Dim Cn As New SqlClient.SqlConnection
    Try
      Cn.ConnectionString = SqlConstring
      If Cn.State = ConnectionState.Closed Then Cn.Open()
      Dim CMD As New SqlClient.SqlCommand
      CMD.Connection = Cn
      CMD.CommandType = CommandType.Text
      CMD.Parameters.Clear()

      If SelectPerent(AccNo) = 0 Then
        CMD.CommandText = "Update TreeAccount set MainOrSub=1 where AccID =@AccID "
      Else
        CMD.CommandText = "Update TreeAccount set MainOrSub=0 where AccID =@AccID "
      End If
      CMD.Parameters.AddWithValue("@AccID", If(AccNo, ""))
      CMD.ExecuteNonQuery()
      CMD.Parameters.Clear()
      ' The parameter is bound before the CommandText is chosen. When MainAcco compares equal to
      ' 0, the text left over from the AccNo update stays in place, so the second ExecuteNonQuery
      ' repeats the first update on AccNo. MainAcco is a String compared with the number 0, so a
      ' value that cannot be read as a number throws here, and the catch block ends the method
      ' after the first update.
      CMD.Parameters.AddWithValue("@AccID", If(If(MainAcco <> 0, MainAcco, AccNo), ""))
      If MainAcco <> 0 Then

        If SelectPerent(MainAcco) = 0 Then
          CMD.CommandText = "Update TreeAccount set MainOrSub=1 where AccID =@AccID "
        Else
          CMD.CommandText = "Update TreeAccount set MainOrSub=0 where AccID =@AccID "
        End If
      End If
      CMD.ExecuteNonQuery()
      CMD.Dispose()
      Cn.Close()
    Catch ex As Exception
    Finally
      Cn.Dispose()
    End Try
  End Function
#End Region



#Region "دوال العد"

  Function GetCount5(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      ' The result starts as the integer 0 and is replaced with the count as a string. A caller
      ' therefore sees 0 when the query fails and text such as "3" when it succeeds, and must
      ' convert the value before doing arithmetic.
      GetCount5 = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4 "
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
      dr = cmd.ExecuteReader()
      ' Count(*) without GROUP BY returns exactly one row even when nothing matches, so this read
      ' succeeds whenever the query runs and yields "0" for no matches.
      If dr.Read Then
        GetCount5 = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function


  ''' <summary>
  ''' Same pattern as GetCount5 with a third equality pair, FIELD5 = FIELD6; all three conditions
  ''' must hold.
  ''' </summary>
  Function GetCount7(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      GetCount7 = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD5 & "=@FIELD6"
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
      cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
      dr = cmd.ExecuteReader()
      If dr.Read Then
        GetCount7 = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Like GetCount7 except the last pair is an inequality: rows must match FIELD1/FIELD2 and
  ''' FIELD3/FIELD4 but have FIELD5 different from FIELD6. Rows whose FIELD5 is NULL are not
  ''' counted, because a SQL comparison with NULL is not true.
  ''' </summary>
  Function GetCountNot7(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      GetCountNot7 = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD5 & " <> @FIELD6"
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
      cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
      dr = cmd.ExecuteReader()
      If dr.Read Then
        GetCountNot7 = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function


  ''' <summary>
  ''' Counts rows in ViewMovementsEntry with the given MoveID, BranchID and FinancialID whose DocNo
  ''' differs from FIELD4 or whose GaneralType differs from FIELD5. A row matching both DocNo and
  ''' GaneralType is excluded, while one that differs in either is counted. Unlike the other
  ''' counters, the view and column names are fixed and all five arguments are values.
  ''' </summary>
  Function GetCountGaid(ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      GetCountGaid = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM ViewMovementsEntry WHERE  MoveID=@FIELD1 And  BranchID=@FIELD2  And  FinancialID=@FIELD3 And  (DocNo <> @FIELD4 Or GaneralType<>@FIELD5)"
      cmd.Parameters.AddWithValue("@FIELD1", If(FIELD1, ""))
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD3", If(FIELD3, ""))
      cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
      cmd.Parameters.AddWithValue("@FIELD5", If(FIELD5, ""))
      dr = cmd.ExecuteReader()
      If dr.Read Then
        GetCountGaid = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Three equality pairs (FIELD1/FIELD2, FIELD3/FIELD4, FIELD15/FIELD16) plus one inequality
  ''' FIELD5 &lt;&gt; FIELD6; the argument order places FIELD15 and FIELD16 before FIELD5 and
  ''' FIELD6.
  ''' </summary>
  Function GetCountNot9(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD15 As String, ByVal FIELD16 As String, ByVal FIELD5 As String, ByVal FIELD6 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      GetCountNot9 = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD15 & "=@FIELD16 And  " & FIELD5 & " <> @FIELD6"
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
      cmd.Parameters.AddWithValue("@FIELD16", If(FIELD16, ""))
      cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
      dr = cmd.ExecuteReader()
      If dr.Read Then
        GetCountNot9 = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Extends GetCountNot9 with a fourth equality pair FIELD17/FIELD18; the inequality pair
  ''' FIELD5/FIELD6 is still passed last.
  ''' </summary>
  Function GetCountNot11(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD15 As String, ByVal FIELD16 As String, ByVal FIELD17 As String, ByVal FIELD18 As String, ByVal FIELD5 As String, ByVal FIELD6 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      GetCountNot11 = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD15 & "=@FIELD16 And  " & FIELD17 & "=@FIELD18 And  " & FIELD5 & " <> @FIELD6"
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
      cmd.Parameters.AddWithValue("@FIELD16", If(FIELD16, ""))
      cmd.Parameters.AddWithValue("@FIELD18", If(FIELD18, ""))
      cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
      dr = cmd.ExecuteReader()
      If dr.Read Then
        GetCountNot11 = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Single equality FIELD1 = FIELD2 combined with the inequality FIELD5 &lt;&gt; FIELD6.
  ''' </summary>
  Function GetCountNot5(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD5 As String, ByVal FIELD6 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      GetCountNot5 = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2  And  " & FIELD5 & " <> @FIELD6"
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
      dr = cmd.ExecuteReader()
      If dr.Read Then
        GetCountNot5 = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function


  ''' <summary>
  ''' Four equality pairs, all of which must match for a row to be counted.
  ''' </summary>
  Function GetCount9(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal FIELD8 As String) As Object
    Dim cn As New SqlClient.SqlConnection
    Try
      GetCount9 = 0
      cn.ConnectionString = SqlConstring
      Dim cmd As New SqlClient.SqlCommand
      cmd.Connection = cn
      Dim dr As SqlClient.SqlDataReader
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD5 & "=@FIELD6 And  " & FIELD7 & "=@FIELD8"
      cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
      cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
      cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
      cmd.Parameters.AddWithValue("@FIELD8", If(FIELD8, ""))
      dr = cmd.ExecuteReader()
      If dr.Read Then
        GetCount9 = dr("C").ToString
      End If
      cmd.Dispose()
      dr.Close()
      cn.Close()
    Catch ex As Exception
    Finally
      cn.Dispose()
    End Try
  End Function


#End Region


#Region "دوال البحث"
  ''' <summary>
  ''' Fills the list control COMBO with columns Filed1 (shown text) and Filed2 (value) from
  ''' TableName for rows whose Filed3 starts with Filed4. COMBO is late bound, so any object
  ''' exposing DataSource, DisplayMember and ValueMember works; the function itself assigns no
  ''' result.
  ''' </summary>
  Public Function SearchTabNo6(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal COMBO As Object) As Object
    Try
      Dim DA As SqlDataAdapter
      Dim DS As New DataSet
      Dim SQL As String
      Dim cn As New SqlClient.SqlConnection
      cn.ConnectionString = SqlConstring
      ' Constraints are switched off while filling and switched back on after the table is bound.
      DS.EnforceConstraints = False
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      SQL = ""
      ' The pattern is a prefix match: Filed4 "ab" becomes 'ab%', matching "abc" but not "cab". An
      ' empty Filed4 gives '%', which matches every row whose Filed3 is not NULL. Characters such
      ' as % or _ inside Filed4 act as wildcards.
      SQL = "Select " & Filed1 & "," & Filed2 & " from " & TableName & " where  " & Filed3 & " like @Filed4 + '%'"
      DA = New SqlClient.SqlDataAdapter(SQL, cn)
      DA.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
      DS.Clear()
      DA.Fill(DS, "Tab")
      ' DisplayMember and ValueMember must name columns returned by the select, which are exactly
      ' Filed1 and Filed2.
      COMBO.DataSource = DS.Tables(0)
      COMBO.DisplayMember = Filed1
      COMBO.ValueMember = Filed2
      DS.EnforceConstraints = True
      DA.Dispose()
      cn.Close()
    Catch ex As Exception
    End Try
  End Function

  ''' <summary>
  ''' Same as SearchTabNo6, but Filed3 may contain Filed4 anywhere ('%' + value + '%', so "ab" also
  ''' matches "cab"), and Filed5 must equal Filed6.
  ''' </summary>
  Public Function SearchTabNo8(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal COMBO As Object) As Object
    Try
      Dim DA As SqlDataAdapter
      Dim DS As New DataSet
      Dim SQL As String
      Dim cn As New SqlClient.SqlConnection
      cn.ConnectionString = SqlConstring
      DS.EnforceConstraints = False
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      SQL = ""
      SQL = "Select " & Filed1 & "," & Filed2 & " from " & TableName & " where  " & Filed3 & " like '%' + @Filed4 + '%' and " & Filed5 & "=@Filed6"
      DA = New SqlClient.SqlDataAdapter(SQL, cn)
      DA.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
      DA.SelectCommand.Parameters.AddWithValue("@Filed6", If(Filed6, ""))
      DS.Clear()
      DA.Fill(DS, "Tab")
      COMBO.DataSource = DS.Tables(0)
      COMBO.DisplayMember = Filed1
      COMBO.ValueMember = Filed2
      DS.EnforceConstraints = True
      DA.Dispose()
      cn.Close()
    Catch ex As Exception
    End Try
  End Function

  ''' <summary>
  ''' Adds a second equality filter Filed7 = Filed8 to SearchTabNo8; COMBO sits between Filed6 and
  ''' Filed7 in the parameter list.
  ''' </summary>
  Public Function SearchTabNo10(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal COMBO As Object, ByVal Filed7 As String, ByVal Filed8 As String) As Object
    Try
      Dim DA As SqlDataAdapter
      Dim DS As New DataSet
      Dim SQL As String
      Dim cn As New SqlClient.SqlConnection
      cn.ConnectionString = SqlConstring
      DS.EnforceConstraints = False
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If

      SQL = ""
      SQL = "Select " & Filed1 & "," & Filed2 & " from " & TableName & " where  " & Filed3 & " like '%' + @Filed4 + '%' and " & Filed5 & "=@Filed6  and " & Filed7 & "=@Filed8 "
      DA = New SqlClient.SqlDataAdapter(SQL, cn)
      DA.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
      DA.SelectCommand.Parameters.AddWithValue("@Filed6", If(Filed6, ""))
      DA.SelectCommand.Parameters.AddWithValue("@Filed8", If(Filed8, ""))
      DS.Clear()
      DA.Fill(DS, "Tab")
      COMBO.DataSource = DS.Tables(0)
      COMBO.DisplayMember = Filed1
      COMBO.ValueMember = Filed2
      DS.EnforceConstraints = True
      DA.Dispose()
      cn.Close()
    Catch ex As Exception
    End Try
  End Function

#End Region


#Region "داله العمليات علي الكميات"

  ''' <summary>
  ''' Reads the column or expression Qty for one item in one branch. With a wareID the row comes
  ''' from QuantityStocks1, filtered by warehouse as well; otherwise it comes from QuantityStocks
  ''' without a warehouse filter.
  ''' </summary>
  Function QuantityStocksBranch(ByVal ItemNo As String, ByVal BraNo As String, ByVal Qty As String, ByVal wareID As String) As Object
    Try
      ' Starts as the string "0", so a missing row or a failed query returns "0"; a found row
      ' returns a Double from Val instead.
      QuantityStocksBranch = "0"
      Dim Cn As New SqlClient.SqlConnection
      Cn.ConnectionString = SqlConstring
      Dim Cmd As New SqlClient.SqlCommand
      Cmd.Connection = Cn
      Dim dr As SqlClient.SqlDataReader
      If Cn.State = ConnectionState.Closed Then
        Cn.Open()
      End If
      ' In Visual Basic a Nothing string compares equal to "", so both Nothing and an empty wareID
      ' take the branch without the warehouse filter.
      If wareID = "" Then
        Cmd.CommandText = "SELECT " & Qty & " FROM QuantityStocks WHERE ItemID = @ItemNo And BranchID= @BraNo "
      Else
        Cmd.CommandText = "SELECT " & Qty & " FROM QuantityStocks1 WHERE ItemID = @ItemNo And BranchID= @BraNo and WareHouseID=@wareID "
        Cmd.Parameters.AddWithValue("@wareID", If(wareID, ""))
      End If
      Cmd.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
      Cmd.Parameters.AddWithValue("@BraNo", If(BraNo, ""))
      dr = Cmd.ExecuteReader()
      If dr.Read Then
        ' Only the first row is used. Val reads the leading number of the text, so "12.5" gives
        ' 12.5, and a NULL cell, which becomes "" through ToString, gives 0.
        QuantityStocksBranch = Val(dr(0).ToString)
      End If
      Cmd.Dispose()
      dr.Close()
      Cn.Close()
    Catch ex As Exception
    End Try
  End Function


  ''' <summary>
  ''' Same lookup as the branchless path of QuantityStocksBranch but filtered by ItemID alone, so
  ''' when several QuantityStocks rows share the item, only the first one returned is read.
  ''' </summary>
  Function QuantityStocks(ByVal ItemNo As String, ByVal Qty As String) As Object
    Try
      QuantityStocks = "0"
      Dim Cn As New SqlClient.SqlConnection
      Cn.ConnectionString = SqlConstring
      Dim Cmd As New SqlClient.SqlCommand
      Cmd.Connection = Cn
      Dim dr As SqlClient.SqlDataReader
      If Cn.State = ConnectionState.Closed Then
        Cn.Open()
      End If

      Cmd.CommandText = "SELECT " & Qty & " FROM QuantityStocks WHERE ItemID = @ItemNo  "
      Cmd.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
      dr = Cmd.ExecuteReader()
      If dr.Read Then
        QuantityStocks = Val(dr(0).ToString)
      End If
      dr.Close()
      Cmd.Dispose()
      Cn.Close()
    Catch ex As Exception
    End Try
  End Function


  ''' <summary>
  ''' Computes the net quantity of one item in one warehouse and branch up to DT, counting only
  ''' invoices of the current FinancialID, rounded to two decimals. Returns 0 when no ViewItems row
  ''' matches or the query fails.
  ''' </summary>
  Function SumQuantity(ByVal ItemID As String, ByVal WareHouseID As String, ByVal BranchID As String, ByVal DT As String) As Object
    Try
      ' Evaluated per ViewItems row: QuantityIn from Quantity, plus inbound invoice lines, minus
      ' outbound ones, each weighted as (Quantity+QuantityBouns)*QuantityFull. Inbound counts
      ' FrmValue 1,3,6,10,12,24, plus 25 when ProductItem is 0 and 26 or 28 when it is not.
      ' Outbound counts 2,4,5,9,13, plus 23 and 25 when ProductItem is not 0 and 26 or 28 when it
      ' is 0. FrmValue 7 lines add -Quantity+QuantityBouns in full: Quantity 1 with bonus 4 adds
      ' 3, while Quantity 5 with bonus 2 subtracts 3.
      Dim fields As String = "((isnull((Select sum(QuantityIn) from Quantity where Quantity.ItemID=ViewItems.ItemID and Quantity.BranchID=ViewItems.BranchID and Quantity.WareHouseID=ViewItems.WareHouseID),0))+(isnull((Select SUM((Quantity+QuantityBouns)*QuantityFull) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue in (1,3,6,10,12,24,25,26,28) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0'))),0)+isnull((Select SUM(-Quantity+QuantityBouns) from  AllInvoicesDetails where (-Quantity+QuantityBouns)>=0 and AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID  And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue =7)),0))-(isnull((Select SUM((Quantity+QuantityBouns)*QuantityFull) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID  And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue in (2,4,5,9,13,23,25,26,28) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0'))),0)+isnull((Select -SUM(-Quantity+QuantityBouns) from  AllInvoicesDetails where (-Quantity+QuantityBouns)<0 and AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue =7)),0)))"
      SumQuantity = 0
      Dim cn As New SqlClient.SqlConnection
      cn.ConnectionString = SqlConstring
      If cn.State = ConnectionState.Closed Then
        cn.Open()
      End If
      Dim CMD As New SqlClient.SqlCommand
      CMD.Connection = cn
      Dim DR As SqlClient.SqlDataReader
      CMD.CommandText = "Select Round(" & fields & ",2) as Quantity  from dbo.ViewItems  WHERE  ItemID =@ItemID And WareHouseID=@WareHouseID And BranchID =@BranchID"
      ' @DT is compared with DateGr followed by a space and TimeIN, so it must be written in the
      ' same form as that combined value for the cutoff to fall where expected.
      CMD.Parameters.AddWithValue("@DT", If(DT, ""))
      CMD.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
      CMD.Parameters.AddWithValue("@WareHouseID", If(WareHouseID, ""))
      CMD.Parameters.AddWithValue("@BranchID", If(BranchID, ""))
      DR = CMD.ExecuteReader
      ' The loop keeps the value of the last row read, so with several ViewItems rows for the same
      ' item, warehouse and branch, only the last one counts.
      While (DR.Read)
        SumQuantity = Val(DR(0).ToString)
      End While
      CMD.Dispose()
      DR.Close()
      cn.Close()
    Catch ex As Exception
    End Try
  End Function


#End Region

End Class
