' Reads single values and small fixed-shape arrays from SQL Server for invoices, branches, company
' details, e-mail settings, salesmen and account balances, and turns amounts into English words
' for printing. Each lookup opens its own SqlConnection from the class-level SqlConstring, runs
' one query, reads only the first row and closes everything before returning. Some queries filter
' on the class-level BranchID, FinancialID or currentLanguage, so those must be set before the
' calls. Most lookups swallow every exception and return their preset default, or Nothing when no
' default was set; two rethrow SqlException. tafketEng builds its wording from the four NoToEng
' helpers.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Security.Cryptography

Partial Public Class ClsClasses
    ''' <summary>
    ''' Sums bonus quantity times full quantity over invoice detail rows already returned against
    ''' InvoiceNo for one item, warehouse, batch, branch, financial year, form and product item.
    ''' InvoiceCode is excluded, so the invoice being edited does not count against itself.
    ''' </summary>
    Public Function GetQuantityReturnOfferBounsR(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Fy As String, ByVal Frm As String, ByVal BachNo As String, ByVal InvoiceCode As String, ByVal ProductItem As String)
        Try
            ' This is set before the connection opens, so any other error caught later still
            ' returns "0".
            GetQuantityReturnOfferBounsR = "0"
            ' A new connection per call means no connection state is shared between these lookups.
            ' The Using block disposes it even when an exception leaves early.
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            ' An empty UnitID drops the unit filter, so bonus quantities in every unit are added
            ' together.
            If UnitID = "" Then
                Cmd.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem"
            Else
                Cmd.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem And UnitID=@UnitID"
                ' @UnitID is added only in this branch because only this command text refers to
                ' it.
                Cmd.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            Cmd.Parameters.AddWithValue("@ItemNo", ItemNo)
            Cmd.Parameters.AddWithValue("@WareNo", WareNo)
            Cmd.Parameters.AddWithValue("@BachNo", BachNo)
            Cmd.Parameters.AddWithValue("@BraNo", BraNo)
            Cmd.Parameters.AddWithValue("@Fy", Fy)
            Cmd.Parameters.AddWithValue("@Frm", Frm)
            Cmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            Cmd.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
            Cmd.Parameters.AddWithValue("@ProductItem", ProductItem)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                ' SUM over no matching rows gives NULL, whose text is empty, and Val of an empty
                ' string is 0. So "no returns yet" and "returned zero" both come back as 0, now as
                ' a Double rather than the preset string.
                GetQuantityReturnOfferBounsR = Val(dr(0).ToString)
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As SqlException
            ' Database errors reach the caller, while any other exception is swallowed and leaves
            ' the preset "0".
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Generic lookup that returns column FIELD of the first row in TABLE whose FIELD1 equals
    ''' FIELD2. It returns "" when nothing matches or anything fails.
    ''' </summary>
    Public Function GetEnter4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String)
        Try
            GetEnter4 = ""
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            ' Table and column names are joined into the SQL text and only the compared value is a
            ' parameter. Callers must pass plain identifiers.
            Cmd.CommandText = "SELECT " + FIELD + " FROM " + TABLE + " WHERE  " + FIELD1 + "=@FIELD2 "
            Cmd.Parameters.AddWithValue("@FIELD2", FIELD2)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                ' The reader is indexed by the text of FIELD, so FIELD must come back under
                ' exactly that name. An expression without a matching alias throws here and the
                ' swallowed error leaves "". The raw value is returned and is not converted to
                ' text.
                GetEnter4 = dr("" + FIELD + "")
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the current branch's name and address as two lines, in Arabic or English depending
    ''' on currentLanguage, or "" when the branch is not found.
    ''' </summary>
    Public Function GetCampanyData()
        Try
            GetCampanyData = ""
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            ' Only "ar-Sa" and "en-Us" set a query. Any other value leaves the command text empty,
            ' ExecuteReader throws, and the caught error leaves "".
            If currentLanguage = "ar-Sa" Then
                Cmd.CommandText = "Select BWBrWaName As B, BWAddress As A from BranchsAndWarehouse Where BWCode=@BranchID"
            ElseIf currentLanguage = "en-Us" Then
                Cmd.CommandText = "Select BWBrWaNameEng As B, BWAddress As A from BranchsAndWarehouse Where BWCode=@BranchID"
            End If
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                ' Example: name "Main Branch" and address "Riyadh" give "Main Branch" & vbCrLf &
                ' "Riyadh".
                GetCampanyData = dr("B") & vbCrLf & dr("A")
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns column FIELD from the first row of TABLE, with no filter.
    ''' </summary>
    Public Function GetEnter2(ByVal TABLE As String, ByVal FIELD As String)
        Try
            GetEnter2 = ""
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            ' Without WHERE or ORDER BY, which row is first is up to the server. This suits
            ' single-row settings tables.
            Cmd.CommandText = "SELECT " + FIELD + " FROM " + TABLE + " "
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                GetEnter2 = dr("" + FIELD + "")
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As Exception
            ' An error returns "2" instead of "", so callers can tell a failure apart from an
            ' empty table.
            GetEnter2 = "2"
        End Try
    End Function
    ''' <summary>
    ''' Returns a one-element array holding the stored QR code of the invoice with code ID, or ""
    ''' when no invoice matches.
    ''' </summary>
    Public Function GetQrCodeIn(ByVal ID As String)
        Try
            Dim arr(0) As Object
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Cmd.CommandText = "Select QrCode from AllInvoices Where InvoiceCode=@ID"
            Cmd.Parameters.AddWithValue("@ID", ID)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                arr(0) = dr("QrCode")
            Else
                arr(0) = ""
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            ' The return value is set only after the query succeeds. An exception before this
            ' point makes the function return Nothing instead of an array.
            GetQrCodeIn = arr
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns five values for e-mail or print headers: index 0 image, 1 Arabic company name, 2
    ''' display name, 3 VAT number, 4 English company name. Every index holds "" when
    ''' CompanyInformation is empty.
    ''' </summary>
    Public Function GetEmailCompany()
        Try
            Dim arr(4) As Object
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            ' Branch values override company values per column. When the branch VAT number is
            ' exactly '', the company Arabic name and company VAT are used; otherwise the branch
            ' name and branch VAT are used. A NULL VAT fails the '' test and picks the branch
            ' side. The image is the branch's when not NULL, else the company's.
            Cmd.CommandText = "SELECT CINameArb,CINameEng,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CINameArb else (Select BWBrWaName from BranchsAndWarehouse where BWCode=@BranchID) End as CompanyName,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage FROM CompanyInformation"
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                ' The array order differs from the SELECT order, so callers depend on these
                ' indexes and not on the column list.
                arr(0) = dr("CIImage").ToString
                arr(1) = dr("CINameArb").ToString
                arr(2) = dr("CompanyName").ToString
                arr(3) = dr("CIVATNo").ToString
                arr(4) = dr("CINameEng").ToString
            Else
                arr(0) = ""
                arr(1) = ""
                arr(2) = ""
                arr(3) = ""
                arr(4) = ""
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            GetEmailCompany = arr
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the invoice e-mail background image and the Arabic and English detail texts from the
    ''' first SettingEmailInvoice row, at indexes 0, 1 and 2.
    ''' </summary>
    Public Function GetEmailTritle()
        Try
            Dim arr(2) As Object
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Cmd.CommandText = "Select * from SettingEmailInvoice"
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                ' The image is stored unconverted, unlike the two texts, so a NULL column comes
                ' back as DBNull rather than "".
                arr(0) = dr("BGImage")
                arr(1) = dr("DetailArb").ToString
                arr(2) = dr("DetailEng").ToString
            Else
                arr(0) = ""
                arr(1) = ""
                arr(2) = ""
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            GetEmailTritle = arr
            End Using
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the sender name, user name and password for outgoing mail, at indexes 0, 1 and 2,
    ''' from the first EmailSettings row.
    ''' </summary>
    Public Function GetEmailData()
        Try
            Dim arr(2) As Object
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Cmd.CommandText = "Select * from EmailSettings"
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                arr(0) = dr("SenderName").ToString
                arr(1) = dr("UserName").ToString
                ' The password column is passed through Encr_Descr_Class.Decrypt before it is
                ' returned.
                arr(2) = Encr_Descr_Class.Decrypt(dr("Password").ToString)
            Else
                arr(0) = ""
                arr(1) = ""
                arr(2) = ""
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            GetEmailData = arr
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Looks up the movement entry posted for a document, matched by branch, financial year,
    ''' document number and type. It returns its MoveCode as text, or the number 0 when none is
    ''' found or the query fails.
    ''' </summary>
    Public Function DocmentPost(ByVal Br As String, ByVal Fin As String, ByVal DoNo As String, ByVal FrmType As String)
        Try
            DocmentPost = 0
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Cmd.CommandText = "SELECT MoveCode FROM ViewMovementsEntry where FinancialID=@Fin and BranchID=@Br and DocNo=@DoNo And GaneralType=@FrmType "
            Cmd.Parameters.AddWithValue("@Fin", Fin)
            Cmd.Parameters.AddWithValue("@Br", Br)
            Cmd.Parameters.AddWithValue("@DoNo", DoNo)
            Cmd.Parameters.AddWithValue("@FrmType", FrmType)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                ' Only the first matching movement is returned if several exist.
                DocmentPost = dr("MoveCode").ToString
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the total quantity held for an item by a salesman in a branch. No rows give 0
    ''' through the same NULL-to-Val path, and database errors are rethrown.
    ''' </summary>
    Public Function TestQuantitySalesman(ByVal ItemNo As String, ByVal BraNo As String, ByVal SaleID As String)
        Try
            TestQuantitySalesman = "0"
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Cmd.CommandText = "SELECT sum(Quantity) as Qty FROM SalesmanQuantity WHERE ItemID =@ItemNo  And BranchID= @BraNo and SalesmanID=@SaleID"
            Cmd.Parameters.AddWithValue("@ItemNo", ItemNo)
            Cmd.Parameters.AddWithValue("@BraNo", BraNo)
            Cmd.Parameters.AddWithValue("@SaleID", SaleID)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                TestQuantitySalesman = Val(dr(0).ToString)
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns an account's running balance for the current branch and financial year as opening
    ''' debit minus opening credit plus movement debit minus movement credit. Missing parts count as
    ''' 0. Example: 500, NULL, 200 and 50 give 650. A positive result means a debit balance.
    ''' </summary>
    Public Function GetBalanceCurrent(ByVal AccID As String)
        Try
            GetBalanceCurrent = "0"
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Cmd.CommandText = "SELECT (isnull(StartDebit,0)-isnull(StartCredit,0)+isnull(BalanceDebit,0)-isnull(BalanceCredit,0)) as Bala FROM AccountBalance WHERE AccID =@AccID  And BranchID= @BranchID and FinancialID=@FinancialID  "
            Cmd.Parameters.AddWithValue("@AccID", AccID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read() Then
                GetBalanceCurrent = Val(dr(0).ToString)
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reports whether a salesman in a branch has his own warehouse. The query matches only rows
    ''' where HisWarhouse is 1, so any returned value is that column's text.
    ''' </summary>
    Public Function GetSalesmanHisGoods(ByVal SaleNo As String, ByVal BraID As String)
        Try
            Using Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cn
            Cmd.CommandText = "Select HisWarhouse from SalesManInfo where SalesManCode= @SaleNo and BranchID=@BraID and HisWarhouse=1"
            Cmd.Parameters.AddWithValue("@SaleNo", SaleNo)
            Cmd.Parameters.AddWithValue("@BraID", BraID)
            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            If dr.Read Then
                ' When no row matches, the function's return value is never assigned and the
                ' caller receives Nothing.
                GetSalesmanHisGoods = dr(0).ToString
            End If
            Cmd.Dispose()
            dr.Close()
            Cn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Writes a positive amount in English words, with Cur after the whole part and PartC after the
    ''' two-digit fraction. The whole part is split into millions, thousands and units groups of
    ''' three digits, each worded as hundreds, then tens, then units or a teen word.
    ''' </summary>
    Public Function tafketEng(ByVal No As Double, ByVal Cur As String, ByVal PartC As String) As String

        Dim No1(9) As Long
        Dim NoC1(2) As Long
        Dim NoInt As Long
        Dim No2 As Long
        Dim NoCe As Long
        Dim No3 As String
        Dim No4 As String
        Dim St As String
        Dim i As Integer
        ' Zero and negative amounts give an empty string.
        If No <= 0 Then Return ""
        '==================================
        NoInt = Int(No)
        ' Assigning the Double fraction times 100 to a Long rounds it to a whole number. For
        ' 1250.75, NoInt is 1250 and NoCe is 75.
        NoCe = (No - NoInt) * 100
        St = ""
        No2 = NoInt
        ' Splits nine decimal digits into No1(9) down to No1(1), with index 1 the ones digit and
        ' index 0 unused. For 1250 the loop leaves No1(4)=1, No1(3)=2, No1(2)=5 and No1(1)=0.
        For i = 9 To 1 Step -1
            No1(i) = No2 \ (10 ^ (i - 1))
            No2 = No2 Mod (10 ^ (i - 1))
        Next
        ' The two fraction digits go to NoC1(2) and NoC1(1) the same way, so 75 gives 7 and 5.
        No2 = NoCe
        For i = 2 To 1 Step -1
            NoC1(i) = No2 \ (10 ^ (i - 1))
            No2 = No2 Mod (10 ^ (i - 1))
        Next
        '------------------------------
        No4 = NoToEng100(No1(9))
        No3 = ""
        If No1(8) <> 0 Or No1(7) <> 0 Then
            No3 = NoToEng10(No1(8))
            If No1(7) <> 0 Then
                ' Tens digit 1 with a non-zero units digit uses the teen word, so 15 gives
                ' "Fifteen" and not "Ten Five".
                If No1(8) = 1 Then
                    No3 = NoToEng11(No1(7))
                Else
                    If No3 <> "" Then No3 = No3 & " "
                    No3 = No3 & NoToEng1(No1(7))
                End If
            End If
        End If
        If No3 <> "" Then
            If No4 <> "" Then No4 = No4 & " "
            No4 = No4 & No3
        End If
        If No4 <> "" Then
            No2 = No1(8) * 10 + No1(7)
            ' Group values 3 through 10 take the plural form, so 5,000,000 gives "Five Millions"
            ' while 25,000,000 gives "Twenty Five Million".
            If No2 < 11 And No2 > 2 Then
                No4 = No4 & " Millions"
            Else
                No4 = No4 & " Million"
            End If
            ' A millions group of exactly 1 or 2 is replaced by the fixed wording. Zero never gets
            ' here because No4 would be empty.
            If No1(9) = 0 And No1(8) = 0 And No1(7) < 3 Then
                If No1(7) = 1 Then
                    No4 = "One Million"
                Else
                    No4 = "Two Million"
                End If
            End If
        End If
        St = No4
        '---------------------------------------
        No4 = NoToEng100(No1(6))   ' Thousand
        No3 = ""
        ' The thousands group follows the same pattern as the millions group, using digits 6, 5
        ' and 4.
        If No1(5) <> 0 Or No1(4) <> 0 Then
            No3 = NoToEng10(No1(5))
            If No1(4) <> 0 Then
                If No1(5) = 1 Then
                    No3 = NoToEng11(No1(4))
                Else
                    If No3 <> "" Then No3 = No3 & " "
                    No3 = No3 & NoToEng1(No1(4))
                End If
            End If
        End If
        If No3 <> "" Then
            If No4 <> "" Then No4 = No4 & " "
            No4 = No4 & No3
        End If
        If No4 <> "" Then
            No2 = No1(5) * 10 + No1(4)
            If No2 < 11 And No2 > 2 Then
                No4 = No4 & " Thousands"
            Else
                No4 = No4 & " Thousand"
            End If
            If No1(6) = 0 And No1(5) = 0 And No1(4) < 3 Then
                If No1(4) = 1 Then
                    ' These fixed phrases start with a space, so 1250 yields text beginning " One
                    ' Thousand".
                    No4 = " One Thousand"
                Else
                    No4 = " Two Thousand"
                End If
            End If
            ' The joining space is doubled when the millions tens-and-units value is above 10.
            If St <> "" Then
                No2 = No1(8) * 10 + No1(7)
                If No2 > 10 Then St = St & " "
                St = St & " "
            End If
            St = St & No4
        End If
        '-------------------------------------
        No4 = NoToEng100(No1(3))   ' Unit
        No3 = ""
        If No1(2) <> 0 Or No1(1) <> 0 Then
            No3 = NoToEng10(No1(2))
            If No1(1) <> 0 Then
                If No1(2) = 1 Then
                    No3 = NoToEng11(No1(1))
                Else
                    If No3 <> "" Then No3 = No3 & " "
                    No3 = No3 & NoToEng1(No1(1))
                End If
            End If
        End If
        If No3 <> "" Then
            If No4 <> "" Then No4 = No4 & " "
            No4 = No4 & No3
        End If
        ' The units group ends with Cur. Example: 1250 gives " One Thousand Two Hundred Fifty " &
        ' Cur.
        If No4 <> "" Then
            No2 = No1(2) * 10 + No1(1)
            If No2 < 11 And No2 > 1 Then
                No4 = No4 & " " & Cur
            Else
                No4 = No4 & " " & Cur
            End If
            ' A units group of exactly 1 with no higher groups is written as the currency name
            ' alone, without "One". So tafketEng(1, Cur, PartC) returns " " & Cur.
            If No1(3) = 0 And No1(2) = 0 And No1(1) < 2 And St = "" Then
                If No1(1) = 1 Then
                    No4 = " " & Cur
                Else
                    No4 = " " & Cur
                End If
            End If
            If St <> "" Then
                ' The extra-space check looks at the thousands group when it has digits, otherwise
                ' at the millions group.
                If No1(6) = 0 And No1(5) = 0 And No1(4) = 0 Then
                    No2 = No1(8) * 10 + No1(7)
                Else
                    No2 = No1(5) * 10 + No1(4)
                End If
                If No2 > 10 Then St = St & " "
                St = St & " "
            End If
            St = St & No4
        Else
            ' A zero units group still appends Cur after higher groups, so 2000 gives " Two
            ' Thousand " & Cur. A zero whole part adds no Cur at all.
            If St <> "" Then St = St & " " & Cur
        End If
        '----------------------------------------

        '----------------------------------------
        No3 = ""
        ' The fraction is worded like a tens-and-units pair. For 75 this gives "Seventy Five"
        ' followed by PartC.
        If NoC1(2) <> 0 Or NoC1(1) <> 0 Then
            No3 = NoToEng10(NoC1(2))
            If NoC1(1) <> 0 Then
                If NoC1(2) = 1 Then
                    No3 = NoToEng11(NoC1(1))
                Else
                    If No3 <> "" Then No3 = No3 & " "
                    No3 = No3 & NoToEng1(NoC1(1))
                End If
            End If
        End If
        If No3 <> "" Then
            No2 = NoC1(2) * 10 + NoC1(1)
            If No2 < 11 And No2 > 1 Then
                No3 = No3 & " " & PartC
            Else
                No3 = No3 & " " & PartC
            End If
            ' A fraction of exactly one is written as PartC alone, mirroring the units rule above.
            If No2 < 2 Then
                No3 = " " & PartC
            End If
            If St <> "" Then
                No2 = No1(2) * 10 + No1(1)
                If No2 > 10 Then St = St & ""
                St = St & " "
            End If
            St = St & No3
        End If
        ' Example: 1250.75 returns " One Thousand Two Hundred Fifty " & Cur & " Seventy Five " &
        ' PartC, with no "and" between the parts.
        Return St
    End Function
    ''' <summary>
    ''' Maps a units digit from 1 to 9 to its word. Zero and any other value give "", which lets
    ''' callers skip empty digits.
    ''' </summary>
    Public Function NoToEng1(ByVal No As Integer) As String
        Dim St As String = ""
        Select Case No
            Case 1 : St = "One"
            Case 2 : St = "Two"
            Case 3 : St = "Three"
            Case 4 : St = "Four"
            Case 5 : St = "Five"
            Case 6 : St = "Six"
            Case 7 : St = "Seven"
            Case 8 : St = "Eight"
            Case 9 : St = "Nine"
        End Select
        Return St
    End Function
    ''' <summary>
    ''' Maps a tens digit to its multiple-of-ten word, so 1 gives "Ten". Values outside 1 to 9 give
    ''' "".
    ''' </summary>
    Public Function NoToEng10(ByVal No As Integer) As String
        Dim St As String = ""
        Select Case No
            Case 1 : St = "Ten"
            Case 2 : St = "Twenty"
            Case 3 : St = "Thirty"
            Case 4 : St = "Forty"
            Case 5 : St = "Fifty"
            Case 6 : St = "Sixty"
            Case 7 : St = "Seventy"
            Case 8 : St = "Eighty"
            Case 9 : St = "Ninety"
        End Select
        Return St
    End Function
    ''' <summary>
    ''' Takes the units digit of a number from 11 to 19 and returns the teen word. Callers use it
    ''' only when the tens digit is 1.
    ''' </summary>
    Public Function NoToEng11(ByVal No As Integer) As String
        Dim St As String = ""
        Select Case No
            Case 1 : St = "Eleven"
            Case 2 : St = "Twelve"
            Case 3 : St = "Thirteen"
            Case 4 : St = "Fourteen"
            Case 5 : St = "Fifteen"
            Case 6 : St = "Sixteen"
            Case 7 : St = "Seventeen"
            Case 8 : St = "Eighteen"
            Case 9 : St = "Nineteen"
        End Select
        Return St
    End Function
    ''' <summary>
    ''' Maps a hundreds digit to its "N Hundred" phrase. Zero and values outside 1 to 9 give "", so
    ''' a group without hundreds starts directly with its tens.
    ''' </summary>
    Public Function NoToEng100(ByVal No As Integer) As String
        Dim St As String = ""
        Select Case No
            Case 1 : St = "One Hundred"
            Case 2 : St = "Two Hundred"
            Case 3 : St = "Three Hundred"
            Case 4 : St = "Four Hundred"
            Case 5 : St = "Five Hundred"
            Case 6 : St = "Six Hundred"
            Case 7 : St = "Seven Hundred"
            Case 8 : St = "Eight Hundred"
            Case 9 : St = "Nine Hundred"
        End Select
        Return St

    End Function
End Class
