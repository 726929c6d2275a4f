' Gathers shared helpers for the rest of the application: splitting invoice numbers, appending to
' an error log, form widths chosen by short tags, a fixed delay, six-digit product codes, month
' lengths and month names for the Gregorian or Hijri calendar in Arabic or English, and SQL Server
' lookups of HR attendance periods. The period readers open their own connection from
' SqlConstring, store what they read in instance fields (PO1, PO2, PC1, PC2 and the Obj array),
' and close the reader and connection in Finally. Callers should read those fields only after the
' matching call has run. Language-dependent methods branch on currentLanguage, and GetAnyDays
' picks its calendar from a stored setting on every call.
Imports Classes.ModClasses
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.IO
Imports System.Globalization
Imports MessagingToolkit.QRCode.Codec
Imports System.Security.Cryptography
Imports System.Media
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Partial Public Class ClsClasses
#Region "Declarations"
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim Tb2 As New DataTable
    Dim Ad2 As SqlDataAdapter
    Dim cmd2 As SqlCommandBuilder
    Dim TbAtt As New DataTable
    Dim AdAtt As SqlDataAdapter
    Dim cmdAtt As SqlCommandBuilder
    Dim TbW As New DataTable
    Dim AdW As SqlDataAdapter
    Dim cmdW As SqlCommandBuilder
    Dim myCals As Calendar
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 40 slots and objSettAccHR below holds 31.
    ''' </summary>
    Dim objSettAcc(39) As Object
    Dim objSettAccHR(30) As Object
    Dim DataBasePath = "SOFTWARE\Braterix\Common"
    Dim CoDetialDon As String = ""
    Dim CalnderID As String = ""
    Dim ClsPer As New ClsPermissions
    Private WithEvents SmtpServer As New SmtpClient
    ''' <summary>
    ''' GetSizeWForm compares this with the text "False". The starting value "0" does not match, so
    ''' widths are returned until a caller sets "False".
    ''' </summary>
    Public SizeWeith As String = "0"
    'Open and close period
    Dim PO As String = "0" ' attendance
    ''' <summary>
    ''' GetPeriodSetting fills these from SettingSystemHR. Val produces a number that is stored back
    ''' as text, so a stored 1 becomes "1". If no row is found, the previous values stay.
    ''' </summary>
    Dim PO1 As String = "0" ' attendance
    Dim PO2 As String = "0" ' attendance
    Dim PC As String = "0" ' close attendance
    Dim PC1 As String = "0"
    Dim PC2 As String = "0"
    ''' <summary>
    ''' Six slots, of which GetAttandancePriod fills 0 to 4. The slots keep their last values when a
    ''' later lookup finds no row.
    ''' </summary>
    Dim Obj(5) As Object
#End Region

#Region "Function"
    ''' <summary>
    ''' Wraps the Windows wininet call that reports whether a connection exists. VBByRefStr lets the
    ''' native side write the connection name into a VB string, and dwNameLen must give that
    ''' string's length.
    ''' </summary>
    <Runtime.InteropServices.DllImport("wininet.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function InternetGetConnectedStateEx( _
                   ByRef lpdwFlags As Integer, _
                   <MarshalAs(UnmanagedType.VBByRefStr)> _
                   ByRef lpszConnectionName As String, _
                   ByVal dwNameLen As Integer, _
                   ByVal dwReserved As Integer) _
               As Boolean
    End Function

    'Function for customer invoice number
    Public Function GetInvoiceRef(ByVal InvoiceNO As String)

        ' Splitting "INV-123-4" on "-" gives three pieces, and the second one, "123", is returned.
        ' Text with no dash is returned whole.
        Dim MyInvoice() As String = Split(InvoiceNO, "-")

        If MyInvoice.Length > 1 Then
            Return MyInvoice(1)
        Else
            Return MyInvoice(0)
        End If

    End Function

    'Function for add a new line to error file
    Public Function writeDebug(ByVal x As String)
        Dim write_file As StreamWriter
        Dim path As String = Application.StartupPath
        Dim path_output As String = path & "\NoteError_LogFile.txt"

        If File.Exists(path_output) = False Then
            ' Dispose releases the handle from File.Create, so the StreamWriter below can open the
            ' same file.
            File.Create(path_output).Dispose()
        End If

        ' Append mode (True) adds the line after any earlier entries instead of overwriting them.
        write_file = New StreamWriter(path_output, True)
        write_file.WriteLine(x)
        write_file.Close()
    End Function

    Public Function GetSMDT(ByVal MailN As String)

        ' Contains matches anywhere in the text. An address that matches none of the branches gets
        ' no Return, so the function yields Nothing.
        If MailN.Contains("yahoo.com") Then
            Return "pop.mail.yahoo.com"
        ElseIf MailN.Contains("hotmail.com") Or MailN.Contains("live.com") Then
            Return "pop3.live.com"
        ElseIf MailN.Contains("gmail.com") Then
            Return "smtp.gmail.com"
        End If


    End Function
    'Function for return form width by insert form Tage
    Public Function GetSizeWForm(ByVal T As String)

        ' A tag that is not listed also reaches End Function and yields Nothing. The "False"
        ' branch returns the text "0", while the other branches return integers, for example 1240
        ' for "Purch".
        If SizeWeith = "False" Then
            Return ("0")
        Else
            If T = "Vou" Then
                Return (975)
            ElseIf T = "Ass" Then
                Return (768)
            ElseIf T = "Pro" Then
                Return (985)
            ElseIf T = "RPro" Then
                Return (946)
            ElseIf T = "SoEd" Then
                Return (1072)
            ElseIf T = "TrRe" Then
                Return (1103)
            ElseIf T = "Dif" Then
                Return (1160)
            ElseIf T = "Book" Then
                Return (1142)
            ElseIf T = "RBook" Then
                Return (1117)
            ElseIf T = "Purch" Then
                Return (1240)
            ElseIf T = "RPurch" Then
                Return (1228)
            ElseIf T = "Sales" Then
                Return (1221)
            End If
        End If

    End Function

    'Delay Function 
    Public Sub DBOperation()
        Dim cont As Integer

        cont = 0
        ' The loop runs for 0 and 1, so it sleeps twice for a total of about 500 ms, blocking the
        ' calling thread.
        For cont = 0 To 1
            Threading.Thread.Sleep(250)
        Next
    End Sub
    'Create random to Product code
    Public Function RandProduct() As String
        Dim num3 As String
        Dim num2 As Double
        Dim num1 As Double
        Dim num0 As Double
        Randomize()
        Dim IntRan As New Random()
        ' Random.Next excludes its upper bound, so each value has exactly nine digits and never
        ' starts with 0.
        num0 = IntRan.Next(100000000, 999999999)
        num1 = IntRan.Next(100000000, 999999999)
        num2 = IntRan.Next(100000000, 999999999)
        num3 = num0 & num1 & num2
        ' The first six characters all come from num0, because num0 alone already has nine digits.
        Return (num3.Substring(0, 6))
    End Function
    Public Function GetLang() As String
        Return currentLanguage
    End Function
    Public Function GetAnyDays(ByVal Dt As Date)
        Try


            ' A setting of "0" selects the Gregorian calendar, and any other value selects Hijri.
            ' The chosen calendar is kept in the myCals field and replaced on every call.
            If GetEnter2("SettingSystem", "TypeCalendarNo") = "0" Then
                myCals = New GregorianCalendar
            Else
                myCals = New HijriCalendar
            End If

            GetAnyDays = 0
            Dim month As Integer, year As Integer
            With Dt
                ' GetDaysInMonth takes year then
                ' month. A date outside the range the chosen calendar supports throws, and the
                ' empty Catch then leaves the result at 0.
                year = myCals.GetYear(Dt)
                month = myCals.GetMonth(Dt)

                ' For example, 10 February 2024 under the Gregorian calendar gives year 2024 and
                ' month 2, so the result is 29. Hijri months have 29 or 30 days.
                GetAnyDays = myCals.GetDaysInMonth(year, month)
            End With
        Catch ex As Exception

        End Try
    End Function
    'Function for insert the Month By name from number
    Public Function GetMonthGogre1(ByVal M As String) As String
        GetMonthGogre1 = "" 'use GetMonth instead
        ' The comparison is exact and case-sensitive, so any other language value falls through to
        ' English. An input other than 1 to 12, with or without a leading zero, returns "".
        If currentLanguage = "ar-Sa" Then 'arabic
            Select Case M
                Case "01", "1"
                    GetMonthGogre1 = "يناير"
                Case "02", "2"
                    GetMonthGogre1 = "فبراير"
                Case "03", "3"
                    GetMonthGogre1 = "مارس"
                Case "04", "4"
                    GetMonthGogre1 = "أبريل"
                Case "05", "5"
                    GetMonthGogre1 = "مايو"
                Case "06", "6"
                    GetMonthGogre1 = "يونيو"
                Case "07", "7"
                    GetMonthGogre1 = "يوليو"
                Case "08", "8"
                    GetMonthGogre1 = "أغسطس"
                Case "09", "9"
                    GetMonthGogre1 = "سبتمبر"
                Case "10"
                    GetMonthGogre1 = "أكتوبر"
                Case "11"
                    GetMonthGogre1 = "نوفمبر"
                Case "12"
                    GetMonthGogre1 = "ديسمبر"
            End Select
        Else 'english
            Select Case M
                Case "01", "1"
                    GetMonthGogre1 = "January"
                Case "02", "2"
                    GetMonthGogre1 = "February"
                Case "03", "3"
                    GetMonthGogre1 = "March"
                Case "04", "4"
                    GetMonthGogre1 = "April"
                Case "05", "5"
                    GetMonthGogre1 = "May"
                Case "06", "6"
                    GetMonthGogre1 = "June"
                Case "07", "7"
                    GetMonthGogre1 = "July"
                Case "08", "8"
                    GetMonthGogre1 = "August"
                Case "09", "9"
                    GetMonthGogre1 = "September"
                Case "10"
                    GetMonthGogre1 = "October"
                Case "11"
                    GetMonthGogre1 = "November"
                Case "12"
                    GetMonthGogre1 = "December"
            End Select
        End If
    End Function
    ' Get Month name chose from Hijri Calender in number
    Public Function GetMonthHig1(ByVal M As String) As String
        GetMonthHig1 = "" 'use GetMonth instead
        ' The language check matches GetMonthGogre1. Month numbers follow the Hijri year, so "9"
        ' gives Ramadan.
        If currentLanguage = "ar-Sa" Then 'arabic
            Select Case M
                Case "01", "1"
                    GetMonthHig1 = "محرم"
                Case "02", "2"
                    GetMonthHig1 = "صفر"
                Case "03", "3"
                    GetMonthHig1 = "ربيع الاول"
                Case "04", "4"
                    GetMonthHig1 = "ربيع الثاني"
                Case "05", "5"
                    GetMonthHig1 = "جماد الاول"
                Case "06", "6"
                    GetMonthHig1 = "جماد الثاني"
                Case "07", "7"
                    GetMonthHig1 = "رجب"
                Case "08", "8"
                    GetMonthHig1 = "شعبان"
                Case "09", "9"
                    GetMonthHig1 = "رمضان"
                Case "10"
                    GetMonthHig1 = "شوال"
                Case "11"
                    GetMonthHig1 = "ذو القعدة"
                Case "12"
                    GetMonthHig1 = "ذو الحجة"
            End Select
        Else 'english
            Select Case M
                Case "01", "1"
                    GetMonthHig1 = "Muharram"
                Case "02", "2"
                    GetMonthHig1 = "Safar"
                Case "03", "3"
                    GetMonthHig1 = "Rabi' I"
                Case "04", "4"
                    GetMonthHig1 = "Rabi' II"
                Case "05", "5"
                    GetMonthHig1 = "Jumada I"
                Case "06", "6"
                    GetMonthHig1 = "Jumada II"
                Case "07", "7"
                    GetMonthHig1 = "Rajab"
                Case "08", "8"
                    GetMonthHig1 = "Sha'aban"
                Case "09", "9"
                    GetMonthHig1 = "Ramadan"
                Case "10"
                    GetMonthHig1 = "Shawwal"
                Case "11"
                    GetMonthHig1 = "Dhu al-Qi'dah"
                Case "12"
                    GetMonthHig1 = "Dhu al-Hijjah"
            End Select
        End If
    End Function
    Public Sub GetPeriodSetting()
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        Dim reader As SqlDataReader = Nothing
        cmd.Connection = con
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' The query has no WHERE clause, so only the first row returned is read.
            cmd.CommandText = "SELECT OpenPeriodOne,OpenPeriodTwo,ClosePeriodOne,ClosePeriodTwo FROM SettingSystemHR "
            reader = cmd.ExecuteReader()
            If reader.Read Then
                PO1 = Val(reader.Item("OpenPeriodOne").ToString)
                PO2 = Val(reader.Item("OpenPeriodTwo").ToString)
                PC1 = Val(reader.Item("ClosePeriodOne").ToString)
                PC2 = Val(reader.Item("ClosePeriodTwo").ToString)
            End If
        Finally
            ' An exception from Open or ExecuteReader is not caught here. It propagates to the
            ' caller after these cleanup lines run.
            cmd.Dispose()
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
    End Sub
    Public Function GetAttandancePriod(ByVal EmpID As String _
                                       , ByVal PeriodNo As String _
                                       , ByVal DateDayIn As String)
        Dim con As New SqlConnection
        Dim cmd As New SqlCommand
        Dim reader As SqlDataReader = Nothing
        Try
            GetAttandancePriod = ""
            con.ConnectionString = SqlConstring
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' DATEPART(dw, ...) on SQL Server gives a weekday number that depends on the session's
            ' DATEFIRST setting, so DayID values must use the same numbering. DateDayIn is sent as
            ' text and converted by the server.
            cmd.CommandText = "Select FromTime,ToTime," _
                              + "MuLeat,FromTime24,ToTime24 " _
                              + "from EmployessPeriod " _
                              + "where EmployeeCode=@EmpID and PeriodNo=@PeriodNo " _
                              + "and DayID=(Select datepart (dw, (" _
                              + "@DateDayIn" _
                              + ")))"
            cmd.Parameters.AddWithValue("@EmpID", EmpID)
            cmd.Parameters.AddWithValue("@PeriodNo", PeriodNo)
            cmd.Parameters.AddWithValue("@DateDayIn", DateDayIn)
            reader = cmd.ExecuteReader()
            If reader.Read Then
                ' The two time strings are kept as text, while the MuLeat value and the 24-hour
                ' values pass through Val and become numbers, with 0 for text that is not numeric.
                Obj(0) = reader.Item("FromTime").ToString
                Obj(1) = reader.Item("ToTime").ToString
                Obj(2) = Val(reader.Item("MuLeat").ToString)
                Obj(3) = Val(reader.Item("FromTime24").ToString)
                Obj(4) = Val(reader.Item("ToTime24").ToString)
                ' The result is the FromTime text. It stays "" when no row matches or when any
                ' error is swallowed by the empty Catch below.
                GetAttandancePriod = Obj(0)
            End If
        Catch ex As Exception
        Finally
            cmd.Dispose()
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
    End Function
#End Region

End Class
