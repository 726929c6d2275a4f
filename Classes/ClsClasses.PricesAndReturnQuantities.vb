' Looks up item prices and sums invoice quantities in the SQL Server database. Each public
' function opens its own connection from the shared SqlConstring string, runs one parameterized
' query and reads only the first row. No state passes between calls, so they can be made in any
' order, and the Using block releases the connection even when the query throws. A SqlException is
' rethrown to the caller, while any other exception is swallowed and the function returns whatever
' it had assigned so far. Results are untyped Objects: a column's text, a Double from Val, or the
' initial 0 or "0" when no row is read.
Imports System.Data.SqlClient
Partial Public Class ClsClasses
    ''' <summary>
    ''' Val chooses the figure to return. Codes 0 to 4 and 6 read one column of the UnitsItems row
    ''' for the item, unit and branch. Code 5 reads ProfitSales and code 10 reads StatsTax from
    ''' Items by item alone, ignoring UnID and BraID. Val is a string compared with numbers, so "5"
    ''' matches 5, while a non-numeric Val fails the comparison and the swallowed exception leaves
    ''' 0. Any other number, such as 7, still runs the UnitsItems query but assigns nothing, so the
    ''' result is 0.
    ''' </summary>
    Public Function PricsItems(ByVal ItemID As String, ByVal UnID As String, ByVal BraID As String, ByVal Val As String)
        Try
            ' This 0 is returned when no row matches, for example an item with no UnitsItems row
            ' for that unit and branch.
            PricsItems = 0
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            ' The query chosen here must agree with the column read after Read. ProfitSales and
            ' StatsTax exist only in the Items queries, so a new code needs a matching branch in
            ' both places.
            If Val = 5 Then
                DbComm_Sales.CommandText = "SELECT ProfitSales  FROM Items WHERE  ItemID = @ItemID"
                DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemID)
            ElseIf Val = 10 Then
                DbComm_Sales.CommandText = "SELECT StatsTax  FROM Items WHERE  ItemID = @ItemID"
                DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemID)
            Else
                ' Every code other than 5 and 10 selects all six unit price columns at once. A
                ' code for another UnitsItems column must be added to this select list as well as
                ' to the read below.
                DbComm_Sales.CommandText = "SELECT UnitSalesPrice,UnitPriceCost,UnitPriceAverage,UnitMinSalesPrice,UnitWholePrice,UnitPriceCostOpen  FROM UnitsItems WHERE  ItemID = @ItemID and UnitID =@UnitID and BranchID =@BranchID "
                DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemID)
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnID)
                DbComm_Sales.Parameters.AddWithValue("@BranchID", BraID)
            End If
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            ' Only the first matching row is used. The value is the column's text, so a NULL price
            ' comes back as an empty string rather than 0.
            If DbRead_Sales.Read = True Then
                ' Codes outside 0 to 6 and 10 fall through every test here and keep the default 0,
                ' even though a row was read.
                If Val = 0 Then
                    PricsItems = DbRead_Sales("UnitSalesPrice").ToString
                ElseIf Val = 1 Then
                    PricsItems = DbRead_Sales("UnitPriceCost").ToString
                ElseIf Val = 2 Then
                    PricsItems = DbRead_Sales("UnitPriceAverage").ToString
                ElseIf Val = 3 Then
                    PricsItems = DbRead_Sales("UnitMinSalesPrice").ToString
                ElseIf Val = 4 Then
                    PricsItems = DbRead_Sales("UnitWholePrice").ToString
                ElseIf Val = 5 Then
                    PricsItems = DbRead_Sales("ProfitSales").ToString
                ElseIf Val = 6 Then
                    PricsItems = DbRead_Sales("UnitPriceCostOpen").ToString
                ElseIf Val = 10 Then
                    PricsItems = DbRead_Sales("StatsTax").ToString
                End If
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' A database error is passed on to the caller; any other failure is caught and returns the
    ''' value assigned so far, which is 0.
    ''' </summary>
    Public Function PricsCustomerItems(ByVal ItemID As String, ByVal UnID As String, ByVal BraID As String, ByVal CustID As String)
        ' A database error is rethrown, and any other failure leaves the 0 assigned first.
        Try
            PricsCustomerItems = 0
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            ' The subquery takes the highest InvoiceID among FrmValue 9 invoices for this branch
            ' and customer, whatever items they hold. The price therefore comes only from that
            ' single latest invoice. If the customer has invoices 40 and 41 and the item appears
            ' only on 40, no row is read and the result is 0. If the latest invoice has several
            ' lines for the item and unit, the first row returned is used, and no ORDER BY fixes
            ' which one.
            DbComm_Sales.CommandText = "SELECT Price FROM ViewAllInvoice_InvoiceDetails WHERE  FrmValue =9 and ItemID = @ItemID and UnitID =@UnitID and BranchID =@BranchID and  PrCuID=@CustID and InvoiceID in (Select Max(InvoiceID) from AllInvoices Where FrmValue=9 and BranchID=@BranchID and PrCuID=@CustID)"
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemID)
            DbComm_Sales.Parameters.AddWithValue("@UnitID", UnID)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraID)
            DbComm_Sales.Parameters.AddWithValue("@CustID", CustID)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            If DbRead_Sales.Read = True Then
                ' The price comes back as the column's text, so a NULL price yields an empty
                ' string, not 0.
                PricsCustomerItems = DbRead_Sales("Price").ToString
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reports whether a barcode is already used by any unit row. It returns "1" when at least one
    ''' UnitsItems row has this UnitBarcode and "0" when none does, both as strings. The matching
    ''' ItemID is selected but not returned.
    ''' </summary>
    Public Function GetUnitBarcode(ByVal ItemNo As String)
        Try
            GetUnitBarcode = "0"
            ' An empty barcode returns "0" straight away, without opening a connection or
            ' querying.
            If ItemNo = "" Then
                GetUnitBarcode = "0"
                Exit Function
            End If
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            DbComm_Sales.CommandText = "SELECT ItemID FROM UnitsItems WHERE  UnitBarcode=@UnitBarcode"
            DbComm_Sales.Parameters.AddWithValue("@UnitBarcode", ItemNo)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            ' One matching row is enough, so duplicates of the barcode across items or units still
            ' give just "1".
            If DbRead_Sales.Read = True Then
                GetUnitBarcode = "1"
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Totals the quantity of one item, warehouse and batch on the invoice whose InvoiceCode equals
    ''' InvoiceNo, with no branch filter. Each line counts Quantity times QuantityFull, so lines of
    ''' 2 × 12 and 1 × 1 give 25.
    ''' </summary>
    Public Function GetQuantityCurrentInvoice(ByVal ItemNo As String, ByVal WareNo As String, ByVal InvoiceNo As String, ByVal BatchNo As String)
        Try
            GetQuantityCurrentInvoice = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            DbComm_Sales.CommandText = "SELECT Sum(Quantity*QuantityFull) FROM  AllInvoicesDetails WHERE ItemID = @ItemID and  WareHouseID = @WareHouseID and BatchNo=@BatchNo  and InvoiceCode=@InvoiceCode"
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BatchNo)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceCode", InvoiceNo)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            ' SUM always yields one row, so Read succeeds even with no matching lines. The value
            ' is then NULL, its text is empty and Val turns it into 0, returned as a Double rather
            ' than the string "0".
            If DbRead_Sales.Read = True Then
                GetQuantityCurrentInvoice = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reads the stored QuantityAv for one item in one warehouse, branch and batch, without
    ''' summing. Unlike the totals in this file, this query can return no row, and then the string
    ''' "0" is returned. Otherwise Val converts the column's text, so a NULL QuantityAv becomes 0.
    ''' </summary>
    Public Function GetQuantity(ByVal ItemNo As String, ByVal WareNo As String, ByVal BraNo As String, ByVal BachNo As String)
        Try
            GetQuantity = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Using DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            DbComm_Sales.CommandText = "SELECT QuantityAv FROM  Quantity WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID  And BranchID= @BranchID And BatchNo=@BatchNo"
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            ' If several rows match the four keys, only the first one read is used.
            If DbRead_Sales.Read = True Then
                GetQuantity = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Totals Quantity times QuantityFull for one item, warehouse, batch and branch on the invoice
    ''' whose InvoiceID is InvoiceNo, within financial period Fy and with FrmValue Frm. Lines of 3 ×
    ''' 6 and 4 × 1 give 22. Passing an empty UnitID drops the unit filter, so lines in every unit
    ''' of the item are added together.
    ''' </summary>
    Public Function GetQuantityReturn(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String)
        Try
            GetQuantityReturn = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            ' @UnitID is added only in the branch whose SQL names it. The parameters both SQL
            ' texts share are added after the If, so a new shared filter belongs there and not in
            ' one branch.
            If UnitID = "" Then
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID "
            Else
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID And UnitID=@UnitID"
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@FinancialID", Fy)
            DbComm_Sales.Parameters.AddWithValue("@FrmValue", Frm)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceID", InvoiceNo)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            ' The aggregate row is always present. With no matching lines, its NULL is turned into
            ' 0 by Val.
            If DbRead_Sales.Read = True Then
                GetQuantityReturn = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Selects the same lines as GetQuantityReturn but sums QuantityBouns times QuantityFull.
    ''' Calling both with the same arguments gives the Quantity total and the QuantityBouns total
    ''' over identical lines.
    ''' </summary>
    Public Function GetQuantityReturnBouns(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String)
        Try
            GetQuantityReturnBouns = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            ' An empty UnitID sums across every unit of the item. Any other value restricts the
            ' sum to that unit and adds the @UnitID parameter.
            If UnitID = "" Then
                DbComm_Sales.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID "
            Else
                DbComm_Sales.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID And UnitID=@UnitID"
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@FinancialID", Fy)
            DbComm_Sales.Parameters.AddWithValue("@FrmValue", Frm)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceID", InvoiceNo)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            If DbRead_Sales.Read = True Then
                ' No matching lines still produce one NULL row, returned here as 0.
                GetQuantityReturnBouns = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sums Quantity times QuantityFull over lines whose ReturnInvoiceID equals InvoiceNo, rather
    ''' than the lines of that invoice itself. Every line whose InvoiceCode equals the passed
    ''' InvoiceCode is left out. The item, warehouse, batch, branch, period and FrmValue filters and
    ''' the empty-UnitID rule match GetQuantityReturn.
    ''' </summary>
    Public Function GetQuantityReturnR(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String, ByVal InvoiceCode As String)
        Try
            GetQuantityReturnR = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            If UnitID = "" Then
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and ReturnInvoiceID=@ReturnInvoiceID And InvoiceCode<>@InvoiceCode "
            Else
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and ReturnInvoiceID=@ReturnInvoiceID And InvoiceCode<>@InvoiceCode And UnitID=@UnitID"
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@FinancialID", Fy)
            DbComm_Sales.Parameters.AddWithValue("@FrmValue", Frm)
            ' InvoiceNo is bound to ReturnInvoiceID here, not InvoiceID. InvoiceCode is compared
            ' with <>, so a call passing code 77 counts lines under any other code that point to
            ' InvoiceNo.
            DbComm_Sales.Parameters.AddWithValue("@ReturnInvoiceID", InvoiceNo)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)

            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            If DbRead_Sales.Read = True Then
                ' As with the other sums, no matching lines yield NULL, which becomes 0.
                GetQuantityReturnR = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The QuantityBouns counterpart of GetQuantityReturnR. It has the same ReturnInvoiceID match,
    ''' InvoiceCode exclusion and optional unit filter, and sums QuantityBouns times QuantityFull
    ''' instead.
    ''' </summary>
    Public Function GetQuantityReturnBounsR(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String, ByVal InvoiceCode As String)
        Try
            GetQuantityReturnBounsR = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            ' The two SQL texts differ only by the trailing UnitID condition, so an edit to one
            ' filter has to be made in both.
            If UnitID = "" Then
                DbComm_Sales.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and ReturnInvoiceID=@ReturnInvoiceID And InvoiceCode<>@InvoiceCode "
            Else
                DbComm_Sales.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and ReturnInvoiceID=@ReturnInvoiceID And InvoiceCode<>@InvoiceCode And UnitID=@UnitID"
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@FinancialID", Fy)
            DbComm_Sales.Parameters.AddWithValue("@FrmValue", Frm)
            DbComm_Sales.Parameters.AddWithValue("@ReturnInvoiceID", InvoiceNo)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            If DbRead_Sales.Read = True Then
                ' The single aggregate row is read even when nothing matches, and its NULL becomes
                ' 0.
                GetQuantityReturnBounsR = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Like GetQuantityReturn, it sums Quantity times QuantityFull on the invoice InvoiceNo. It is
    ''' further limited to lines whose ProductItem and SpeciaState equal the passed values, so lines
    ''' of the same item with a different ProductItem or SpeciaState are not counted.
    ''' </summary>
    Public Function GetQuantityReturnOffer(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String, ByVal ProductItem As String, ByVal SpeciaState As String)
        Try
            GetQuantityReturnOffer = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            If UnitID = "" Then
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID  and ProductItem=@ProductItem and SpeciaState=@SpeciaState"
            Else
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID  and ProductItem=@ProductItem and SpeciaState=@SpeciaState and UnitID=@UnitID"
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@FinancialID", Fy)
            DbComm_Sales.Parameters.AddWithValue("@FrmValue", Frm)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceID", InvoiceNo)
            ' ProductItem and SpeciaState appear in both SQL texts, so they are added outside the
            ' If along with the other shared parameters.
            DbComm_Sales.Parameters.AddWithValue("@ProductItem", ProductItem)
            DbComm_Sales.Parameters.AddWithValue("@SpeciaState", SpeciaState)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            If DbRead_Sales.Read = True Then
                ' NULL from an empty match is converted to 0 by Val.
                GetQuantityReturnOffer = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Combines the ReturnInvoiceID match and InvoiceCode exclusion of GetQuantityReturnR with the
    ''' ProductItem and SpeciaState filters of GetQuantityReturnOffer. InvoiceCode sits before
    ''' ProductItem and SpeciaState in the parameter list, so positional arguments must follow that
    ''' order.
    ''' </summary>
    Public Function GetQuantityReturnOfferR(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String, ByVal InvoiceCode As String, ByVal ProductItem As String, ByVal SpeciaState As String)
        Try
            GetQuantityReturnOfferR = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            ' Both texts carry the same ProductItem and SpeciaState conditions; only the UnitID
            ' condition differs between them.
            If UnitID = "" Then
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and ReturnInvoiceID=@ReturnInvoiceID And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem and SpeciaState=@SpeciaState"
            Else
                DbComm_Sales.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and ReturnInvoiceID=@ReturnInvoiceID And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem and SpeciaState=@SpeciaState And UnitID=@UnitID"
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@FinancialID", Fy)
            DbComm_Sales.Parameters.AddWithValue("@FrmValue", Frm)
            DbComm_Sales.Parameters.AddWithValue("@ReturnInvoiceID", InvoiceNo)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
            DbComm_Sales.Parameters.AddWithValue("@ProductItem", ProductItem)
            DbComm_Sales.Parameters.AddWithValue("@SpeciaState", SpeciaState)

            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            If DbRead_Sales.Read = True Then
                ' The sum's NULL for no matching lines is returned as 0.
                GetQuantityReturnOfferR = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sums QuantityBouns times QuantityFull on the invoice InvoiceNo, filtered by ProductItem.
    ''' Unlike GetQuantityReturnOffer it takes no SpeciaState and applies no condition on it, so
    ''' matching lines with any SpeciaState are included.
    ''' </summary>
    Public Function GetQuantityReturnOfferBouns(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String, ByVal ProductItem As String)
        Try
            GetQuantityReturnOfferBouns = "0"
            Using ConstrSales As New SqlClient.SqlConnection
            ConstrSales.ConnectionString = SqlConstring
            Dim DbComm_Sales As New SqlClient.SqlCommand
            DbComm_Sales.Connection = ConstrSales
            If ConstrSales.State = ConnectionState.Closed Then ConstrSales.Open()
            ' An empty UnitID again sums all units, and any other value restricts the sum to that
            ' unit.
            If UnitID = "" Then
                DbComm_Sales.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID  and ProductItem=@ProductItem"
            Else
                DbComm_Sales.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID and BatchNo=@BatchNo  And BranchID= @BranchID And FinancialID=@FinancialID And FrmValue=@FrmValue and InvoiceID=@InvoiceID  and ProductItem=@ProductItem and UnitID=@UnitID"
                DbComm_Sales.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            DbComm_Sales.Parameters.AddWithValue("@ItemID", ItemNo)
            DbComm_Sales.Parameters.AddWithValue("@WareHouseID", WareNo)
            DbComm_Sales.Parameters.AddWithValue("@BatchNo", BachNo)
            DbComm_Sales.Parameters.AddWithValue("@BranchID", BraNo)
            DbComm_Sales.Parameters.AddWithValue("@FinancialID", Fy)
            DbComm_Sales.Parameters.AddWithValue("@FrmValue", Frm)
            DbComm_Sales.Parameters.AddWithValue("@InvoiceID", InvoiceNo)
            DbComm_Sales.Parameters.AddWithValue("@ProductItem", ProductItem)
            Dim DbRead_Sales As SqlDataReader = DbComm_Sales.ExecuteReader
            If DbRead_Sales.Read = True Then
                ' The aggregate always returns a row, and a NULL sum comes back as 0.
                GetQuantityReturnOfferBouns = Val(DbRead_Sales(0).ToString)
            End If
            DbComm_Sales.Dispose()
            DbRead_Sales.Close()
            ConstrSales.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
End Class
