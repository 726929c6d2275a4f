' Shared helpers on ClsClasses: a row's position in a table, calendar-aware date text, amount and
' discount text, and opening balances. GetCount and UpdateBalance each open their own connection
' from SqlConstring and close it when done, and filter rows by the current FinancialID (GetCount
' also by BranchID). GetDate converts between Gregorian and Umm al-Qura dates according to a
' setting read through GetEnter2. The two slash-date helpers swap between day-first and year-first
' order, and leave text that is already in the target order unchanged.
Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports Classes.ModClasses
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class ClsClasses

    ''' <summary>
    ''' Returns the zero-based position of the row whose Filed1 equals IdNo, or the number of rows
    ''' read if none matches. Value "0" reads the whole table ordered by Filed1, "1" the current
    ''' BranchID and FinancialID rows, "2" those rows where Filed2 = Filed3, ordered by Filed1.
    ''' Example: ids 4, 7, 9 with IdNo 7 give 1.
    ''' </summary>
    Function GetCount(ByVal IdNo As Integer, ByVal Tabl As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Value As String) As Integer
        Dim drr As SqlDataReader = Nothing
        Dim CNN As New SqlClient.SqlConnection

        CNN.ConnectionString = SqlConstring
        If CNN.State = ConnectionState.Closed Then CNN.Open()

        Dim CMd As New SqlCommand
        CMd.Connection = CNN
        Dim LvID As Short = 0
        'ADD TO COMBO WITH ORDER
        If Value = "0" Then
            CMd.CommandText = " select * from " & Tabl & " order By " & Filed1 & ""

        ElseIf Value = "1" Then
            CMd.CommandText = " select * from " & Tabl & " where BranchID=" & BranchID & " and FinancialID=" & FinancialID & ""

          ElseIf Value = "2" Then

            CMd.CommandText = " select * from " & Tabl & " where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  " & Filed2 & "=@Filed3 order By " & Filed1 & ""
            CMd.Parameters.AddWithValue("@Filed3", Filed3)

        End If
        ' Any other Value leaves CommandText empty, so ExecuteReader throws; the Finally still
        ' disposes and closes everything.
        Try
        drr = CMd.ExecuteReader

        While drr.Read
            If drr("" & Filed1 & "").ToString = IdNo.ToString Then Exit While
            LvID = LvID + 1
        End While

        Finally
        CMd.Dispose()
        If drr IsNot Nothing Then drr.Close()

        CNN.Close()
        End Try
        Return LvID
    End Function

    Public Function GetDate(ByVal MyDate As Date) As String
        Dim TheDate As Integer = 0
        Dim TheMonth As Integer = 0
        Dim TheYear As Integer = 0
        Dim TheDateT As String = ""
        Dim TheMonthT As String = ""
        Dim TheYearT As String = ""
        Dim TargetCalendar As String = ""

        ' A setting of 0 selects Gregorian output ("G"); anything else selects Umm al-Qura ("H").
        If GetEnter2("SettingSystem", "TypeCalendarNo") = 0 Then
            TargetCalendar = "G"
        Else
            TargetCalendar = "H"
        End If

        ' Year 1700 separates the calendars: a Gregorian target with a year above it, or a Hijri
        ' target with a year below it, means MyDate already holds the wanted numbers and is only
        ' formatted.
        If TargetCalendar = "G" Then
            If MyDate.Year > 1700 Then
                Return Format(MyDate, "yyyy/MM/dd")
            End If
        ElseIf TargetCalendar = "H" Then
            If MyDate.Year < 1700 Then
                Return Format(MyDate, "yyyy/MM/dd")
            End If
        Else
            Return Format(MyDate, "yyyy/MM/dd")
        End If

        TheDate = 0
        TheMonth = 0
        TheYear = 0


        TheDateT = ""
        TheMonthT = ""
        TheYearT = ""

        If TargetCalendar = "G" Then
            Dim GrC As New System.Globalization.GregorianCalendar()
            ' MyDate's parts are read as an Umm al-Qura date and re-read as Gregorian.
            ' UmAlQuraCalendar supports only a limited range of years, so parts outside that range
            ' make this constructor throw.
            Dim DGC As New Date(MyDate.Year, MyDate.Month, MyDate.Day, New System.Globalization.UmAlQuraCalendar)

            TheDate = GrC.GetDayOfMonth(DGC)
            TheMonth = GrC.GetMonth(DGC)
            TheYear = GrC.GetYear(DGC)

        Else
            Dim UqC As New System.Globalization.UmAlQuraCalendar()
            ' This is the reverse case: the parts are taken as Gregorian and the same day is
            ' re-read in Umm al-Qura terms.
            Dim DGC As New Date(MyDate.Year, MyDate.Month, MyDate.Day, New System.Globalization.GregorianCalendar)

            TheDate = UqC.GetDayOfMonth(DGC)
            TheMonth = UqC.GetMonth(DGC)
            TheYear = UqC.GetYear(DGC)

        End If

        TheDateT = TheDate.ToString
        TheMonthT = TheMonth.ToString
        TheYearT = TheYear.ToString

        ' Padding keeps a fixed yyyy/MM/dd shape; day 5 becomes "05".
        While Len(TheDateT) < 2
            TheDateT = "0" & TheDateT
        End While

        While Len(TheMonthT) < 2
            TheMonthT = "0" & TheMonthT
        End While

        While Len(TheYearT) < 4
            TheYearT = "0" & TheYearT
        End While

        Return "" & TheYearT & "/" & TheMonthT & "/" & TheDateT & ""
    End Function

    ''' <summary>
    ''' Once the integer part has three digits, the amount gets thousands separators and two
    ''' decimals; otherwise the text is returned unchanged. The minus sign counts toward the length:
    ''' "1234.5" gives "1,234.50", "-123" gives "-123.00", and "-12.5" and "0" come back as they
    ''' were. Text that cannot convert to Double returns Nothing through the empty Catch.
    ''' </summary>
    Function GetDis(ByVal Amount As String) As Object
        Try
            Dim MAmount As Double = 0
            Dim FAmount As String = Math.Truncate(Val(Amount))
            Dim FDAmount As Double = Math.Abs(Val(Amount))
            MAmount = Amount
            If MAmount > 0 Then
                If Len(FAmount) > 2 Then
                    Return Format(MAmount, "#,000.00")
                Else
                    Return Amount
                End If
            ElseIf Len(FAmount) > 3 Then
                Return Format(MAmount, "#,000.00")
            Else
                Return Amount
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' The amount a line discount takes off Amount: "10%" (or "%10") is that percent of Amount, any
    ''' other text a plain amount.
    ''' </summary>
    Function ItemDiscountValue(ByVal Discount As String, ByVal Amount As Double) As Double
        Dim strValue As String() = Discount.Split("%")
        If strValue.Length - 1 > 0 Then
            ' This is a text comparison. "10%" splits into "10" and "", and "10" sorts at or after
            ' "0"; "%10" leaves an empty first part, so the second part is used. Amount 200 with
            ' "10%" gives 20.
            If strValue(0) >= "0" Then Return Amount * Val(strValue(0)) * 0.01
            Return Amount * Val(strValue(1)) * 0.01
        End If
        Return Val(Discount)
    End Function

    ''' <summary>
    ''' A grid cell's quantity as a number; an empty or DBNull cell counts as 0.
    ''' </summary>
    Function CellQty(ByVal V As Object) As Double
        If V Is Nothing OrElse IsDBNull(V) Then Return 0
        ' Val reads the leading number, so "3 pcs" gives 3; if the object itself is rejected, its
        ' text is parsed instead.
        Try
            Return Val(V)
        Catch ex As Exception
            Return Val(V.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Text longer than two characters becomes a Double, formatted with an empty style, so "12.50"
    ''' gives "12.5". Shorter text is returned unchanged, and empty text returns Nothing.
    ''' </summary>
    Function GetDisNo(ByVal Amount As String) As Object
        Dim MAmount As Double = 0
        If Not Amount.ToString = "" Then
            MAmount = Amount
            If Len(Amount) > 2 Then
                Return Format(MAmount, "")
            Else
                Return Amount
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Uses fixed positions to turn "dd/MM/yyyy" into "yyyy/MM/dd": "05/03/2021" becomes
    ''' "2021/03/05".
    ''' </summary>
    Function GetRtoLDate(ByVal MyDate As String) As String
        Dim MyDay As String = Mid(MyDate, 1, 2)
        Dim MyMonth As String = Mid(MyDate, 4, 2)
        Dim MyYear As String = Mid(MyDate, 7, 4)

        ' Year-first text passes through unchanged: for "2021/03/05" the year slice is "3/05",
        ' which Val reads as 3.
        If Val(MyYear) < 1000 Then
            Return MyDate
        Else
            While Len(MyDay) < 2
                MyDay = "0" & MyDay
            End While

            While Len(MyMonth) < 2
                MyMonth = "0" & MyMonth
            End While

            While Len(MyYear) < 4
                MyYear = "0" & MyYear
            End While

            Return "" & MyYear & "/" & MyMonth & "/" & MyDay & ""
        End If

    End Function

    ''' <summary>
    ''' The inverse of GetRtoLDate: "2021/03/05" becomes "05/03/2021". Day-first input gives a year
    ''' slice of "05/0", which reads as 5, and is returned unchanged.
    ''' </summary>
    Function GetLtoRDate(ByVal MyDate As String) As String
        Dim MyDay As String = Mid(MyDate, 9, 2)
        Dim MyMonth As String = Mid(MyDate, 6, 2)
        Dim MyYear As String = Mid(MyDate, 1, 4)

        If Val(MyYear) < 1000 Then
            Return MyDate
        Else

            While Len(MyDay) < 2
                MyDay = "0" & MyDay
            End While

            While Len(MyMonth) < 2
                MyMonth = "0" & MyMonth
            End While

            While Len(MyYear) < 4
                MyYear = "0" & MyYear
            End While

            Return "" & MyDay & "/" & MyMonth & "/" & MyYear & ""
        End If

    End Function

    ''' <summary>
    ''' Sets AccID's opening debit and credit for branch BranID, then adds the same change to each
    ''' parent account from GetMainNo. Each pass writes one account on a new connection. The loop
    ''' stops at parent 0, when a write affects no row, or on any exception.
    ''' </summary>
    Public Function UpdateBalance(ByVal SDebit As String, ByVal SCredit As String, ByVal AccID As String, ByVal BranID As String)
        Dim Ybreak As Integer = 0
        Dim LvMainNo As String = 0
        Dim LvSDebit As String = 0
        Dim LvSCredit As String = 0
        Dim LvAid As String = AccID
        Dim Ycount As Integer = 0
        Do While Ybreak = 0
            Dim CNN2 As New SqlClient.SqlConnection
            CNN2.ConnectionString = SqlConstring
            If CNN2.State = ConnectionState.Closed Then CNN2.Open()
            Dim CMd2 As New Data.SqlClient.SqlCommand
            CMd2.Connection = CNN2
            CMd2.CommandType = CommandType.Text
            Try
                CMd2.Parameters.Clear()

                If LvAid = AccID Then
                    ' The deltas must be read before the UPDATE overwrites the stored values.
                    ' Example: an old start debit of 100 and a new one of 150 give 50, so a parent
                    ' holding 400 is written as 450.
                    LvSDebit = Val(SDebit) - Val(GetBalance(LvAid, "StartDebit", BranID))
                    LvSCredit = Val(SCredit) - Val(GetBalance(LvAid, "StartCredit", BranID))
                Else
                    ' For a parent account, SDebit and SCredit hold that account's stored values
                    ' plus the child's deltas.
                    SDebit = Val(LvSDebit) + Val(GetBalance(LvAid, "StartDebit", BranID))
                    SCredit = Val(LvSCredit) + Val(GetBalance(LvAid, "StartCredit", BranID))
                End If

                CMd2.CommandText = "Update  AccountBalance  Set [StartDebit]=@StartDebit " & _
                    ",[StartCredit]=@StartCredit  where AccID= @AccID  and BranchID= @BranchID and FinancialID=" & FinancialID & ""
                CMd2.Parameters.AddWithValue("@StartDebit", Val(SDebit))
                CMd2.Parameters.AddWithValue("@StartCredit", Val(SCredit))
                CMd2.Parameters.AddWithValue("@AccID", LvAid)
                CMd2.Parameters.AddWithValue("@BranchID", BranID)
                Ycount = CMd2.ExecuteNonQuery()

                LvMainNo = GetMainNo(LvAid)
                ' If no row exists, one is inserted with zero balances and the parent number. An
                ' insert failure is swallowed and leaves Ycount at 0, which ends the loop.
                If Ycount = 0 Then
                    Try
                        CMd2.Parameters.Clear()
                        CMd2.CommandText = "INSERT INTO AccountBalance " & _
                     "([AccID] " & _
                     ",[FinancialID] " & _
                     ",[BranchID] " & _
                     ",[StartDebit] " & _
                     ",[StartCredit]" & _
                     ",[BalanceDebit] " & _
                     ",[BalanceCredit]" & _
                     ",[MainAccountNo]" & _
                     ",[VirualBalance]) " & _
                     "  VALUES(@AccID," & FinancialID & ",@BranchID,@StartDebit,@StartCredit,0,0,@MainAccountNo,0)"
                        CMd2.Parameters.AddWithValue("@AccID", LvAid)
                        CMd2.Parameters.AddWithValue("@BranchID", BranID)
                        CMd2.Parameters.AddWithValue("@StartDebit", Val(SDebit))
                        CMd2.Parameters.AddWithValue("@StartCredit", Val(SCredit))
                        CMd2.Parameters.AddWithValue("@MainAccountNo", LvMainNo)

                        Ycount = CMd2.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try
                End If

                If Ycount > 0 Then
                    LvAid = LvMainNo
                    ' This comparison converts LvAid to a number, so a non-numeric parent number
                    ' throws and the Catch ends the loop.
                    If LvAid = 0 Then Ybreak = 1 Else Ybreak = 0
                End If

                If Ycount = 0 Then Ybreak = 1

            Catch ex As Exception
                Ybreak = 1
            End Try
            CMd2.Dispose()
            CNN2.Close()

        Loop
    End Function

End Class
