Imports System.Data.SqlClient
Partial Public Class ClsClasses


    ''' <summary>
    ''' Spells a positive amount in Arabic words: the whole part followed by Cur, then the
    ''' hundredths followed by PartC, with the parts joined by the Arabic word for "and". Zero or a
    ''' negative amount gives "". For example, 1234.5 gives the word for thousand, then two hundred,
    ''' four and thirty with Cur, then fifty with PartC.
    ''' </summary>
    Public Function tafketArb(ByVal No As Double, ByVal Cur As String, ByVal PartC As String) As String
        If No <= 0 Then Return ""
        Dim ReadNoMain As Long = Int(No)
        ' The fraction is scaled to hundredths and converted to Long, which rounds to the nearest
        ' whole number; 12.25 gives 25.
        Dim ReadNoSub As Long = (No - ReadNoMain) * 100
        Dim tmpstr As String
        Dim MainDim(9) As Long
        Dim SubDim(2) As Long
        Dim tmp As Long
        Dim Div As Long
        tmpstr = ""
        tmp = ReadNoMain
        ' Splits the whole part into digits, from MainDim(1) for the units up to MainDim(9) for
        ' the hundred millions. For 1234 this sets MainDim(4)=1, MainDim(3)=2, MainDim(2)=3 and
        ' MainDim(1)=4, and leaves the rest at 0.
        For i As Integer = 9 To 1 Step -1
            Div = tmp \ CLng(10 ^ (i - 1))
            MainDim(i) = Div
            tmp = tmp Mod (10 ^ (i - 1))
        Next

        tmp = ReadNoSub
        ' The same split for the two fraction digits: SubDim(2) holds the tens and SubDim(1) the
        ' units.
        For i As Integer = 2 To 1 Step -1
            Div = tmp \ CLng(10 ^ (i - 1))
            SubDim(i) = Div
            tmp = tmp Mod (10 ^ (i - 1))
        Next
        ' Millions block: the hundreds word comes first, then the tens and units. The helpers
        ' return "" for a zero digit, which is what the emptiness checks below test.
        Dim TmpM As String = NoToArb100(MainDim(9))
        Dim TmpD As String = ""
        If MainDim(8) <> 0 Or MainDim(7) <> 0 Then
            TmpD = NoToArb10(MainDim(8))
            If MainDim(7) <> 0 Then
                ' A tens digit of 1 with a nonzero units digit uses the words for 11 to 19.
                ' Otherwise the units word comes before the tens word, as in Arabic "three and
                ' twenty".
                If MainDim(8) = 1 Then
                    TmpD = NoToArb11(MainDim(7))
                Else
                    If TmpD <> "" Then TmpD = " و" & TmpD
                    TmpD = NoToArb1(MainDim(7)) & TmpD
                End If

            End If
        End If
        If TmpD <> "" Then
            If TmpM <> "" Then TmpM = TmpM & " و"
            TmpM = TmpM & TmpD
        End If
        If TmpM <> "" Then
            tmp = MainDim(8) * 10 + MainDim(7)
            ' A count of 3 to 10 takes the plural word for millions and any other count the
            ' singular; the thousands block below follows the same rule.
            If tmp < 11 And tmp > 2 Then
                TmpM = TmpM & " ملايين"
            Else
                TmpM = TmpM & " مليون"
            End If
            ' With no hundreds or tens, a count of 1 or 2 is replaced by the single word for one
            ' million or by the dual form. A count of 0 never reaches this point, because TmpM
            ' would be empty.
            If MainDim(9) = 0 And MainDim(8) = 0 And MainDim(7) < 3 Then
                If MainDim(7) = 1 Then
                    TmpM = "مليون"

                Else

                    TmpM = "مليونان"
                End If
            End If
        End If
        tmpstr = TmpM
        TmpM = NoToArb100(MainDim(6))
        TmpD = ""
        If MainDim(5) <> 0 Or MainDim(4) <> 0 Then
            TmpD = NoToArb10(MainDim(5))
            If MainDim(4) <> 0 Then
                If MainDim(5) = 1 Then
                    TmpD = NoToArb11(MainDim(4))
                Else
                    If TmpD <> "" Then TmpD = " و" & TmpD
                    TmpD = NoToArb1(MainDim(4)) & TmpD
                End If

            End If
        End If
        If TmpD <> "" Then
            If TmpM <> "" Then TmpM = TmpM & " و"
            TmpM = TmpM & TmpD
        End If
        If TmpM <> "" Then
            tmp = MainDim(5) * 10 + MainDim(4)
            If tmp < 11 And tmp > 2 Then
                TmpM = TmpM & " آلاف"
            Else
                TmpM = TmpM & " ألف"
            End If
            If MainDim(6) = 0 And MainDim(5) = 0 And MainDim(4) < 3 Then
                If MainDim(4) = 1 Then
                    TmpM = "ألف"
                Else
                    TmpM = "ألفان"
                End If
            End If
            ' The thousands join the millions with "and" only when a millions part exists.
            If tmpstr <> "" Then
                tmp = MainDim(8) * 10 + MainDim(7)
                If tmp > 10 Then
                    tmpstr = tmpstr & ""
                End If
                tmpstr = tmpstr & " و"
            End If
            tmpstr = tmpstr & TmpM
        End If
        TmpM = NoToArb100(MainDim(3))
        TmpD = ""
        If MainDim(2) <> 0 Or MainDim(1) <> 0 Then
            TmpD = NoToArb10(MainDim(2))
            If MainDim(1) <> 0 Then
                If MainDim(2) = 1 Then
                    TmpD = NoToArb11(MainDim(1))
                Else
                    If TmpD <> "" Then TmpD = " و" & TmpD
                    TmpD = NoToArb1(MainDim(1)) & TmpD
                End If

            End If
        End If
        If TmpD <> "" Then
            If TmpM <> "" Then TmpM = TmpM & " و"
            TmpM = TmpM & TmpD
        End If
        ' Units block: Cur follows the number whatever its size.
        If TmpM <> "" Then
            tmp = MainDim(2) * 10 + MainDim(1)
            If tmp < 11 And tmp > 1 Then
                TmpM = TmpM & " " & Cur
            Else
                TmpM = TmpM & " " & Cur
            End If
            ' When the hundreds and tens are zero and the units digit is 1, the number word is
            ' dropped and only Cur is kept, so 1001 reads as thousand and Cur.
            If MainDim(3) = 0 And MainDim(2) = 0 And MainDim(1) < 2 Then
                If MainDim(1) = 1 Then
                    TmpM = " " & Cur
                Else
                    TmpM = " " & Cur
                End If
            End If
            If tmpstr <> "" Then
                If MainDim(6) = 0 And MainDim(5) = 0 And MainDim(4) = 0 Then
                    tmp = MainDim(8) * 10 + MainDim(7)
                Else
                    tmp = MainDim(5) * 10 + MainDim(4)
                End If
                If tmp > 10 Then
                    tmpstr = tmpstr & ""
                End If
                tmpstr = tmpstr & " و"
            End If
            tmpstr = tmpstr & TmpM
        Else
            ' When the last three digits are all zero, Cur goes straight after the higher blocks,
            ' so 2000 reads as the dual of thousand followed by Cur.
            If tmpstr <> "" Then tmpstr = tmpstr & " " & Cur
        End If
        TmpD = ""
        ' The fraction words are built the same way as the tens and units above.
        If SubDim(2) <> 0 Or SubDim(1) <> 0 Then
            TmpD = NoToArb10(SubDim(2))
            If SubDim(1) <> 0 Then
                If SubDim(2) = 1 Then
                    TmpD = NoToArb11(SubDim(1))
                Else
                    If TmpD <> "" Then TmpD = " و" & TmpD
                    TmpD = NoToArb1(SubDim(1)) & TmpD
                End If

            End If
        End If
        If TmpD <> "" Then
            tmp = SubDim(2) * 10 + SubDim(1)
            If tmp < 11 And tmp > 1 Then
                TmpD = TmpD & " " & PartC
            Else
                TmpD = TmpD & " " & PartC
            End If
            ' A fraction of exactly 01 keeps only PartC, with no number word.
            If tmp < 2 Then
                TmpD = " " & PartC
            End If

            If tmpstr <> "" Then
                tmp = MainDim(2) * 10 + MainDim(1)
                If tmp > 10 Then
                    tmpstr = tmpstr
                End If
                ' A fraction joins a non-empty whole part with "and".
                tmpstr = tmpstr & " و"
            End If
            tmpstr = tmpstr & TmpD

        End If
        Return tmpstr

    End Function
    ''' <summary>
    ''' Returns the Arabic word for a units digit from 1 to 9; any other value, 0 included, gives
    ''' "".
    ''' </summary>
    Public Function NoToArb1(ByVal No As Integer) As String
        Dim Result As String = ""
        Select Case No
            Case 1
                Result = "واحد"
            Case 2
                Result = "اثنان"
            Case 3
                Result = "ثلاثة"
            Case 4
                Result = "أربعة"
            Case 5
                Result = "خمسة"
            Case 6
                Result = "ستة"
            Case 7
                Result = "سبعة"
            Case 8
                Result = "ثمانية"
            Case 9
                Result = "تسعة"

        End Select
        Return Result
    End Function
    ''' <summary>
    ''' Returns the Arabic word for a tens digit, from 1 for ten up to 9 for ninety; other values
    ''' give "".
    ''' </summary>
    Public Function NoToArb10(ByVal No As Integer) As String
        Dim Result As String = ""
        Select Case No
            Case 1
                Result = "عشرة"
            Case 2
                Result = "عشرون"
            Case 3
                Result = "ثلاثون"
            Case 4
                Result = "أربعون"
            Case 5
                Result = "خمسون"
            Case 6
                Result = "ستون"
            Case 7
                Result = "سبعون"
            Case 8
                Result = "ثمانون"
            Case 9
                Result = "تسعون"

        End Select
        Return Result
    End Function
    ''' <summary>
    ''' Returns the Arabic words for 11 to 19, chosen by the units digit when the tens digit is 1;
    ''' other values give "".
    ''' </summary>
    Public Function NoToArb11(ByVal No As Integer) As String
        Dim Result As String = ""
        Select Case No
            Case 1
                Result = "أحد عشر"
            Case 2
                Result = "اثنا عشر"
            Case 3
                Result = "ثلاثة عشر"
            Case 4
                Result = "أربعة عشر"
            Case 5
                Result = "خمسة عشر"
            Case 6
                Result = "ستة عشر"
            Case 7
                Result = "سبعة عشر"
            Case 8
                Result = "ثمانية عشر"
            Case 9
                Result = "تسعة عشر"

        End Select
        Return Result
    End Function
    ''' <summary>
    ''' Returns the Arabic word for a hundreds digit, from 1 for one hundred up to 9 for nine
    ''' hundred; other values give "".
    ''' </summary>
    Public Function NoToArb100(ByVal No As Integer) As String
        Dim Result As String = ""
        Select Case No
            Case 1
                Result = "مائة"
            Case 2
                Result = "مائتان"
            Case 3
                Result = "ثلاثمائة"
            Case 4
                Result = "أربعمائة"
            Case 5
                Result = "خمسمائة"
            Case 6
                Result = "ستمائة"
            Case 7
                Result = "سبعمائة"
            Case 8
                Result = "ثمانمائة"
            Case 9
                Result = "تسعمائة"

        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Returns the English word for a digit from 1 to 9 after Val; anything else, including 0 and
    ''' non-numeric text, gives "".
    ''' </summary>
    Private Function ConvertDigit(ByVal MyDigit) As Object
        Select Case Val(MyDigit)
            Case 1
                Return "One"
            Case 2
                Return "Two"
            Case 3
                Return "Three"
            Case 4
                Return "Four"
            Case 5
                Return "Five"
            Case 6
                Return "Six"
            Case 7
                Return "Seven"
            Case 8
                Return "Eight"
            Case 9
                Return "Nine"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the value of column Filed1 from the AccountBalance row for the account, the branch
    ''' and the session financial year, read through Val. No row, or any error, gives 0. The return
    ''' type is Object because no As clause is given.
    ''' </summary>
    Public Function GetBalance(ByVal AccID As String, ByVal Filed1 As String, ByVal BraID As String)
        Dim Conn As New SqlConnection
        Try
            GetBalance = 0
            Dim Comm As SqlCommand
            Dim Redear As SqlDataReader
            Conn.ConnectionString = SqlConstring
            Comm = New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            ' Filed1 is joined into the SQL text rather than passed as a parameter, so it must be
            ' a column name of AccountBalance.
            Comm.CommandText = "SELECT " + Filed1 + " FROM AccountBalance Where AccID	=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID"
            Comm.Parameters.AddWithValue("@AccID", AccID)
            Comm.Parameters.AddWithValue("@BranchID", BraID)
            Comm.Parameters.AddWithValue("@FinancialID", FinancialID)
            Redear = Comm.ExecuteReader
            If Redear.Read Then
                GetBalance = Val(Redear.Item(0).ToString)
            End If
            Comm.Dispose()
            Redear.Close()
            Conn.Close()
        Catch ex As Exception
        Finally
            ' The Finally closes the connection on every path, including the errors swallowed
            ' above.
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Counts the AccountBalance rows for one account, branch and financial year. Unlike
    ''' GetBalance, it rethrows errors after the connection is closed. UpdateBalance uses a count of
    ''' 0 to decide whether a row must be created.
    ''' </summary>
    Public Function GetCountNo(ByVal AccID As String, ByVal BrID As String, ByVal FinID As String)
        Dim Conn As New SqlConnection
        Try
            GetCountNo = 0
            Dim Comm As SqlCommand
            Dim Redear As SqlDataReader
            Conn.ConnectionString = SqlConstring
            Comm = New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            Comm.CommandText = "SELECT  Count(*) As C  from AccountBalance where AccID = @AccID and BranchID=@BranchID and FinancialID=@FinancialID"
            Comm.Parameters.AddWithValue("@AccID", AccID)
            Comm.Parameters.AddWithValue("@BranchID", BrID)
            Comm.Parameters.AddWithValue("@FinancialID", FinID)
            Redear = Comm.ExecuteReader
            If Redear.Read Then
                GetCountNo = Val(Redear.Item("C").ToString)
            End If
            Comm.Dispose()
            Redear.Close()
            Conn.Close()
        Catch ex As Exception
            Throw
        Finally
            Conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the parent account number stored in the account's TreeAccount row, as text; no row
    ''' or an error gives 0.
    ''' </summary>
    Public Function GetMainNo(ByVal AccID As String)
        Try
            GetMainNo = 0
            Dim Conn As New SqlConnection
            Dim Comm As SqlCommand
            Dim Redear As SqlDataReader
            Conn.ConnectionString = SqlConstring
            Comm = New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            Comm.CommandText = "SELECT  MainAccountNo  from TreeAccount where AccID = @AccID"
            Comm.Parameters.AddWithValue("@AccID", AccID)
            Redear = Comm.ExecuteReader
            If Redear.Read Then
                GetMainNo = Redear.Item("MainAccountNo").ToString
            End If
            Comm.Dispose()
            Redear.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the parent account number recorded in AccountBalance for this branch and year,
    ''' taking the first of the distinct values when there are several. No row, or an error, gives
    ''' 0, which ends UpdateBalance's walk.
    ''' </summary>
    Public Function GetMainNoBalance(ByVal AccID As String, ByVal BraID As String, FinID As String)
        Try
            GetMainNoBalance = 0
            Dim Conn As New SqlConnection
            Dim Comm As SqlCommand
            Dim Redear As SqlDataReader
            Conn.ConnectionString = SqlConstring
            Comm = New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            Comm.CommandText = "Select Distinct(MainAccountNo) from AccountBalance where AccID = @AccID and BranchID=@BranchID and FinancialID=@FinancialID "
            Comm.Parameters.AddWithValue("@AccID", AccID)
            Comm.Parameters.AddWithValue("@BranchID", BraID)
            Comm.Parameters.AddWithValue("@FinancialID", FinID)
            Redear = Comm.ExecuteReader
            If Redear.Read Then
                GetMainNoBalance = Redear.Item("MainAccountNo").ToString
            End If
            Comm.Dispose()
            Redear.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function

    Public Function UpdateBalance(ByVal Debit As String, ByVal Credit As String, ByVal I As String, ByVal AccID As String, ByVal BraID As String, ByVal FiniID As String)
        Dim Ac As String = ""
        Dim MainNo As String = ""

        While I = 0
            Ac = GetCountNo(AccID, BraID, FiniID)
            If Ac = 0 Then
                MainNo = GetMainNo(AccID)
                ' The new row takes its parent number from TreeAccount. It must be written before
                ' the next step, which reads the parent from AccountBalance; if the insert fails,
                ' no parent is found and the walk stops.
                SAVERECORDBALANCE(AccID, FiniID, BraID, MainNo)
            Else
            End If
            AccID = GetMainNoBalance(AccID, BraID, FiniID)
            ' GetMainNoBalance returns the number 0 when nothing is found; stored in the String
            ' AccID it becomes "0", which ends the loop.
            If AccID = "0" Then
                I = 1
            Else
                I = 0
            End If
        End While

    End Function

    ''' <summary>
    ''' Inserts an AccountBalance row through Insert_AccountBalance with every amount at 0, setting
    ''' only the account, year, branch and parent number. A failure to open the connection reaches
    ''' the caller, but errors from the insert itself are swallowed.
    ''' </summary>
    Public Sub SAVERECORDBALANCE(ByVal AccID As String, ByVal FinID As String, ByVal BrID As String, ByVal MainAccNo As String)
        Dim Conn As New SqlConnection
        Dim Comm As SqlCommand
        Dim T As Integer
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
        End If
        Comm = New SqlCommand
        Comm.Connection = Conn

        Comm.CommandType = CommandType.StoredProcedure
        Try
            Comm.Parameters.Clear()
            Comm.CommandText = "Insert_AccountBalance"
            Comm.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@StartDebit", SqlDbType.Money).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@StartCredit", SqlDbType.Money).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@BalanceDebit", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@BalanceCredit", SqlDbType.Money).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@VirualBalance", SqlDbType.Money).Direction = ParameterDirection.Input


            ' Values are set by index, so their order must match the order of the Add calls above.
            Comm.Parameters(0).Value = AccID
            Comm.Parameters(1).Value = FinID
            Comm.Parameters(2).Value = BrID
            Comm.Parameters(3).Value = 0
            Comm.Parameters(4).Value = 0
            Comm.Parameters(5).Value = 0
            Comm.Parameters(6).Value = 0
            Comm.Parameters(7).Value = MainAccNo
            Comm.Parameters(8).Value = 0


            T = Comm.ExecuteNonQuery()
            If T > 0 Then

            End If
        Catch ex As Exception
        End Try
        Comm.Dispose()
        Conn.Close()
    End Sub


    ''' <summary>
    ''' Adds an account under MainAcc through Insert_TreeAccount, logs the addition, and on success
    ''' prepares the balance rows of the new account and its parents. All errors are swallowed, and
    ''' the function returns Nothing.
    ''' </summary>
    Public Function SaveAcc(ByVal AccNo As String, ByVal AccName As String, ByVal MainAcc As String, ByVal DeOrCr As String, ByVal TaxNo As String, AccNameEng As String, StDe As String, StCr As String)
        Try

            Dim Conn As New SqlConnection
            Dim Comm As SqlCommand
            Conn.ConnectionString = SqlConstring
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            Comm = New SqlCommand
            Comm.Connection = Conn

            Comm.CommandType = CommandType.StoredProcedure
            Dim T As Integer
            Try
                Comm.Parameters.Clear()
                Comm.CommandText = "Insert_TreeAccount"
                Comm.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input

                Comm.Parameters(0).Value = AccNo
                Comm.Parameters(1).Value = AccName

                ' GetEnter4 is asked for the parent's MainFinalAccount and LevelAccount in
                ' TreeAccount. The new level is the parent's level plus one, so a child of a level
                ' 2 account gets level 3.
                Comm.Parameters(2).Value = GetEnter4("TreeAccount", "MainFinalAccount", "AccID", MainAcc)
                Comm.Parameters(3).Value = 0
                Comm.Parameters(4).Value = MainAcc
                Comm.Parameters(5).Value = 0
                ' MainOrSub is always 1 for accounts added here, while MaxBalance, AccPeriod and
                ' TypeCash start at 0.
                Comm.Parameters(6).Value = 1
                Comm.Parameters(7).Value = GetEnter4("TreeAccount", "LevelAccount", "AccID", MainAcc) + 1
                ' DeOrCr is the value that fills the JoinCostCenter bit.
                Comm.Parameters(8).Value = DeOrCr
                Comm.Parameters(9).Value = AccNameEng
                Comm.Parameters(10).Value = TaxNo
                Comm.Parameters(11).Value = 0

                T = Comm.ExecuteNonQuery()
                ' The log call runs whether or not the insert reported a row; 9 is the form type
                ' and 0 the action, where UpdateAcc passes 1.
                SaveAllTransfer("إضافة حساب", 9, 0, AccNo, 0)
                If T > 0 Then

                    UpdateBalance(StDe, StCr, AccNo, BranchID)
                End If

            Catch ex As Exception
                ' If the insert succeeded before a later error, the balance rows for the account
                ' and its parents are still created, with the walk started at "0".
                If T > 0 Then UpdateBalance("0", "0", "0", AccNo, BranchID, FinancialID)
            Finally
                Comm.Dispose()
                Conn.Close()
            End Try

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs the caller's SQL text as given and returns the first column of the first row as text.
    ''' No row, a NULL value (which gives ""), or any error gives 0, so a MAX over an empty table
    ''' yields 0.
    ''' </summary>
    Public Function MaxAccount(ByVal Sql As String)
        Try
            MaxAccount = 0
            Dim Conn As New SqlConnection
            Dim Comm As SqlCommand
            Dim Redear As SqlDataReader
            Conn.ConnectionString = SqlConstring
            Comm = New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            Comm.CommandText = Sql
            Redear = Comm.ExecuteReader
            If Redear.Read Then
                MaxAccount = Redear.Item(0).ToString
            Else
                MaxAccount = 0
            End If
            If MaxAccount.ToString = "" Then
                MaxAccount = 0
            End If
            Redear.Close()
            Comm.Dispose()
            Conn.Close()
        Catch ex As Exception
            MaxAccount = 0
        End Try
    End Function
    ''' <summary>
    ''' Changes only the name, the English name and the tax number of an account; its parent and
    ''' level stay as they are. The change is logged with action 1 even when no row matched. Errors
    ''' are swallowed, but a failure to open the connection reaches the caller.
    ''' </summary>
    Public Function UpdateAcc(ByVal AccNo As String, ByVal AccName As String, ByVal TaxNo As String, AccNameEng As String)
        Dim Conn As New SqlConnection
        Dim Comm As SqlCommand
        Dim T As Integer
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
        End If
        Comm = New SqlCommand
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Try
            Comm.Parameters.Clear()
            Comm.CommandText = "Update TreeAccount Set  AccName =@AccName,AccNameEng =@AccNameEng,TaxNo =@TaxNo where AccID=@AccID"
            Comm.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            Comm.Parameters(0).Value = AccNo
            Comm.Parameters(1).Value = AccName
            Comm.Parameters(2).Value = AccNameEng
            Comm.Parameters(3).Value = TaxNo


            T = Comm.ExecuteNonQuery()
            SaveAllTransfer("تعديل حساب", 9, 1, AccNo, 0)

            If T > 0 Then


            End If

        Catch ex As Exception
        End Try
        Comm.Dispose()
        Conn.Close()
    End Function

    ''' <summary>
    ''' Sets the available quantity of one item in one warehouse, branch and batch to CurrQty,
    ''' leaving the other columns of the Quantity row untouched. Errors are rethrown after the
    ''' connection is closed.
    ''' </summary>
    Public Function UpdateBalanceQty(ByVal CurrQty As String, ByVal WareID As String, ByVal ItemsNo As String, ByVal BatchNo As String, ByVal BraID As String)
        Dim Conn As New SqlConnection
        Dim Comm As SqlCommand
        Dim T As Integer
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
        End If
        Comm = New SqlCommand
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Try
            Comm.Parameters.Clear()
            ' CurrQty goes through Val and is written into the SQL text as a number, so
            ' non-numeric text stores 0.
            Comm.CommandText = "Update  Quantity  Set [QuantityAv]=" & Val(CurrQty) & "   where ItemID= @ItemID and WareHouseID=@WareHouseID  and BranchID=@BranchID and BatchNo=@BatchNo"
            Comm.Parameters.AddWithValue("@ItemID", ItemsNo)
            Comm.Parameters.AddWithValue("@WareHouseID", WareID)
            Comm.Parameters.AddWithValue("@BranchID", BraID)
            Comm.Parameters.AddWithValue("@BatchNo", BatchNo)
            T = Comm.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            Comm.Dispose()
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fills any control that has DataSource, DisplayMember and ValueMember with the distinct FIELD
    ''' and FIELD1 pairs of TABLE, showing FIELD and keeping FIELD1 as the value. Errors are
    ''' swallowed.
    ''' </summary>
    Public Sub FILLCOMBOBOXIN10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal COMBO As Object)
        Try
            Dim Adp As SqlDataAdapter
            Dim DS As DataSet
            Dim SqlStr As String
            DS = New DataSet
            ' Only FIELD3 is passed as a parameter; FIELD5 and FIELD7 are joined into the text as
            ' they are, so a text value must carry its own quotes, as in "'0'".
            SqlStr = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value and " & FIELD4 & "= " & FIELD5 & "  and " & FIELD6 & "<>" & FIELD7 & "  "
            Adp = New SqlDataAdapter(SqlStr, SqlConstring)
            Adp.SelectCommand.Parameters.AddWithValue("@Value", FIELD3)
            Adp.Fill(DS, "TBL")
            ' COMBO is an Object, so these property sets are late bound; on a control that lacks
            ' them they fail at run time and fall into the swallowed Catch.
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            Adp.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
