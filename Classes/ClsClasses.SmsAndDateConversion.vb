' Helpers of ClsClasses for sending SMS, showing reply codes as messages, converting dates between
' the Gregorian and Umm al-Qura calendars, and small printer, report-parameter and registry tasks.
' SendMobile reads the SMSSettings values through GetEnter2, picks a sender method by TypeID and
' sends only when a sender name is set. For TypeID 0 the text is first turned into four-digit hex
' code units by convertToUnicode and fourDigits. SendMessageMshastra returns the raw reply when T
' is "C" and otherwise shows it through ShowResultMshastra. GetDate and ConvertDateCalendar both
' return year/month/day text. Many methods swallow exceptions and return an empty or default
' result.
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Windows.Forms

Partial Public Class ClsClasses

    ''' <summary>
    ''' Maps a reply code, compared as exact text, to an Arabic message box with a fixed title. Any
    ''' unlisted code falls to Case Else, which shows the same incomplete-data text as code 101.
    ''' Nothing is assigned as the return value.
    ''' </summary>
    Public Function ShowResult4jawaly(ByVal res As String)
        Try
            Select Case res
                Case "100"
                    MessageBox.Show("لقد تم إرسال الرسالة بنجاح", "إرسال الرسائل القصيره")
                Case "101"
                    MessageBox.Show("البيانات المدخلة غير مكتملة", "إرسال الرسائل القصيره")
                Case "102"
                    MessageBox.Show("اسم المستخدم غير صحيح", "إرسال الرسائل القصيره")
                Case "103"
                    MessageBox.Show("كلمة المرور غير صحيحة", "إرسال الرسائل القصيره")
                Case "104"
                    MessageBox.Show("خطاء في قاعدة البيانات", "إرسال الرسائل القصيره")
                Case "105"
                    MessageBox.Show("الرصيد لايكفي", "إرسال الرسائل القصيره")
                Case "106"
                    MessageBox.Show("اسم المرسل غير متاح", "إرسال الرسائل القصيره")
                Case "107"
                    MessageBox.Show("اسم المرسل محجوب", "إرسال الرسائل القصيره")
                Case "108"
                    MessageBox.Show("لا يوجد أرقام صالحة للأرسال", "إرسال الرسائل القصيره")
                Case "109"
                    MessageBox.Show("لايمكن الارسال لأكثر من  8 مقاطع", "إرسال الرسائل القصيره")
                Case "110"
                    MessageBox.Show("خطاء في حفظ نتيجة الارسال", "إرسال الرسائل القصيره")
                Case "111"
                    MessageBox.Show("الارسال مغلق", "إرسال الرسائل القصيره")
                Case "112"
                    MessageBox.Show("الرسالة تحتوي على كلمة محظورة", "إرسال الرسائل القصيره")
                Case "113"
                    MessageBox.Show("الحساب غير مفعل", "إرسال الرسائل القصيره")
                Case "114"
                    MessageBox.Show("الحساب موقوف", "إرسال الرسائل القصيره")
                Case "115"
                    MessageBox.Show("غير مفعل رقم الجوال", "إرسال الرسائل القصيره")
                Case "116"
                    MessageBox.Show("غير مفعل البريد الالكتروني", "إرسال الرسائل القصيره")
                Case "117"
                    MessageBox.Show("الرسالة فارغة ولايمكن إرسالها", "إرسال الرسائل القصيره")
                Case "1013"
                    MessageBox.Show("لم يتم إدخال نص الرسالة", "إرسال الرسائل القصيره")
                Case "1014"
                    MessageBox.Show("رقم المستلم غير مدخل", "إرسال الرسائل القصيره")
                Case "1015"
                    MessageBox.Show("اسم المرسل غير مدخل", "إرسال الرسائل القصيره")
                Case Else
                    MessageBox.Show("البيانات المدخلة غير مكتملة", "إرسال الرسائل القصيره")
            End Select
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Encodes one char as UTF-16 little-endian, so byte 1 is the high byte and byte 0 the low one.
    ''' The high byte is written with "X", which drops its leading zero, and fourDigits pads the
    ''' result back to four digits. Example: 'A' gives bytes 41 00, joined as "0" &amp; "41" = "041"
    ''' and padded to "0041"; U+0627 gives "6" &amp; "27" = "627", which becomes "0627".
    ''' </summary>
    Private Function convertToUnicode(ByVal ch As Char) As String
        Dim unicode As New System.Text.UnicodeEncoding()
        Dim ConvertedBytes As Byte() = unicode.GetBytes(Convert.ToString(ch))
        Return fourDigits(ConvertedBytes(1).ToString("X") & ConvertedBytes(0).ToString("X2"))
    End Function
    ''' <summary>
    ''' Left-pads a hex string of one to four characters with zeros to length four, e.g. "41"
    ''' becomes "0041". Any other length matches no case and yields String.Empty.
    ''' </summary>
    Private Function fourDigits(ByVal val As String) As String
        Dim formatedvalue As String = String.Empty

        Select Case val.Length - 1
            Case 0
                formatedvalue = "000" & val
                Exit Select
            Case 1
                formatedvalue = "00" & val
                Exit Select
            Case 2
                formatedvalue = "0" & val
                Exit Select
            Case 3
                formatedvalue = val
        End Select
        Return formatedvalue
    End Function
    ''' <summary>
    ''' Concatenates the four-digit code of each char, so "Hi" becomes "00480069" and the output is
    ''' four times the input length. A surrogate pair comes out as two separate codes. An empty
    ''' input gives an empty result, and a swallowed exception makes the function return Nothing.
    ''' </summary>
    Public Function convertToUnicode(ByVal val As String) As String
        Try
            Dim result As String = String.Empty

            For temp As Integer = 0 To val.Length - 1

                result += convertToUnicode(Convert.ToChar(val.Substring(temp, 1)))

            Next


            Return result
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Normalizes a mobile number to a 12-character form starting with 966, judged by length alone.
    ''' Twelve characters pass through unchanged and nine get 966 in front. Ten lose their first
    ''' character first, so "0501234567" becomes "966501234567". Any other length, Nothing included,
    ''' leaves the result unset and returns Nothing.
    ''' </summary>
    Public Function CheckMobileCustomer(ByVal M As String) As String
        If Len(M) = 12 Then
            CheckMobileCustomer = M
        ElseIf Len(M) = 9 Then
            CheckMobileCustomer = "966" & M
        ElseIf Len(M) = 10 Then
            CheckMobileCustomer = "966" & M.Substring(1, 9)
        End If
    End Function
    ''' <summary>
    ''' Dispatches on the TypeID setting: 0, 1, 2 and 3 each pick one sender method, but only when
    ''' SenderName is not empty. Any other TypeID, or an empty sender name, returns "". Only TypeID
    ''' 0 gets the text as hex code units, and the TypeID 1 sender is not given T.
    ''' </summary>
    Public Function SendMobile(ByVal MobileNo As String, ByVal Notes As String, ByVal T As String)
        Try
            Dim x As String
            Dim Msg As String
            Msg = Notes
            x = ""
            ' Each setting is fetched again through GetEnter2 at every use; nothing is cached
            ' between the tests.
            If GetEnter2("SMSSettings", "TypeID") = 0 Then
                If GetEnter2("SMSSettings", "SenderName") <> "" Then
                    x = SendMessageMobiley(GetEnter2("SMSSettings", "UserName"), GetEnter2("SMSSettings", "Password"), convertToUnicode(Msg), GetEnter2("SMSSettings", "SenderName"), MobileNo, T)
                End If

            ElseIf GetEnter2("SMSSettings", "TypeID") = 1 Then
                If GetEnter2("SMSSettings", "SenderName") <> "" Then
                    x = SendMessageResalty(GetEnter2("SMSSettings", "UserName"), GetEnter2("SMSSettings", "Password"), Msg, GetEnter2("SMSSettings", "SenderName"), MobileNo)
                End If
            ElseIf GetEnter2("SMSSettings", "TypeID") = 2 Then
                If GetEnter2("SMSSettings", "SenderName") <> "" Then
                    x = SendMessage4Jawaly(GetEnter2("SMSSettings", "UserName"), GetEnter2("SMSSettings", "Password"), Msg, GetEnter2("SMSSettings", "SenderName"), MobileNo, T)
                End If
            ElseIf GetEnter2("SMSSettings", "TypeID") = 3 Then
                If GetEnter2("SMSSettings", "SenderName") <> "" Then
                    x = SendMessageMshastra(GetEnter2("SMSSettings", "UserName"), GetEnter2("SMSSettings", "Password"), Msg, GetEnter2("SMSSettings", "SenderName"), MobileNo, T)
                End If
            End If
            Return x
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Sends one HTTP GET to the base address held in SmsMshastra. The credentials, sender, numbers
    ''' and text are joined into the query string exactly as given.
    ''' </summary>
    Public Function SendMessageMshastra(ByVal username As String, ByVal password As String, ByVal msg As String, ByVal sender As String, ByVal numbers As String, ByVal T As String) As String
        Try
            Dim sURL As String
            sURL = SmsMshastra + "?user=" + username + "&pwd=" + password + "&sender=" + sender + "&mobileno=" + numbers + "&msgtext=" + msg + "&priority=High&CountryCode=ALL&ShowError=c"
            Dim wrGETURL As System.Net.WebRequest
            wrGETURL = System.Net.WebRequest.Create(sURL)
            Dim sLine As String
            sLine = ""
            ' Using closes both the response and its reader once the body has been read.
            Using objStream As System.Net.WebResponse = wrGETURL.GetResponse, objReader As New System.IO.StreamReader(objStream.GetResponseStream)
                sLine = objReader.ReadToEnd
            End Using
            ' With T = "C" the trimmed reply goes back to the caller. Otherwise it is shown
            ' through ShowResultMshastra and the function returns Nothing, as it also does when a
            ' network or HTTP error is swallowed.
            If T = "C" Then
                SendMessageMshastra = sLine.Trim
            Else
                ShowResultMshastra(sLine.Trim)

            End If

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Maps three-digit reply codes, matched as exact text with their leading zeros, to Arabic
    ''' message boxes. Any unlisted code shows the generic incomplete-data text.
    ''' </summary>
    Public Function ShowResultMshastra(ByVal res As String)
        Try
            Select Case res
                Case "000"
                    MessageBox.Show("لقد تم إرسال الرسالة بنجاح", "إرسال الرسائل القصيره")
                Case "001"
                    MessageBox.Show("رقم جوال المستلم غير صحيح", "إرسال الرسائل القصيره")
                Case "003"
                    MessageBox.Show("الرسالة غير صالحة", "إرسال الرسائل القصيره")
                Case "005"
                    MessageBox.Show("خطاء بالتفويض", "إرسال الرسائل القصيره")
                Case "006"
                    MessageBox.Show("خطاء في DND", "إرسال الرسائل القصيره")
                Case "007"
                    MessageBox.Show("رمز تعريف البلد غير صحيح", "إرسال الرسائل القصيره")
                Case "008"
                    MessageBox.Show("لا يوجد أرقام جوال", "إرسال الرسائل القصيره")
                Case "009"
                    MessageBox.Show("الحساب محظور", "إرسال الرسائل القصيره")
                Case "010"
                    MessageBox.Show("", "إرسال الرسائل القصيره")
                Case "011"
                    MessageBox.Show("صلاحية الحساب منتهية", "إرسال الرسائل القصيره")
                Case "012"
                    MessageBox.Show("اسم المرسل أكبر من 13 حرف", "إرسال الرسائل القصيره")

                Case Else
                    MessageBox.Show("البيانات المدخلة غير مكتملة", "إرسال الرسائل القصيره")
            End Select
        Catch ex As Exception

        End Try

    End Function
    Public Function ConnectToInternet() As Boolean
        Dim Stat As Integer
        Dim strConName As String = Space(256)
        Try
            ' The 256-character buffer receives the connection name. The result is only the API's
            ' connected flag; an exception other than a missing wininet.dll leaves the default False.
            If InternetGetConnectedStateEx(Stat, strConName, strConName.Length, 0) Then
                ConnectToInternet = True
            Else
                ConnectToInternet = False
            End If
        Catch ex As DllNotFoundException
            ' No wininet.dll off Windows: a network interface that is up counts as connected.
            ConnectToInternet = System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Formats a date as year/month/day for the given culture. Culture names are lowercased first,
    ''' and a Hijri request with an English culture switches to ar-sa. An unknown culture name, a
    ''' calendar other than "Hijri" or "Gregorian", or any other exception gives "".
    ''' </summary>
    Public Function ConvertDateCalendar(dt As Date, ByVal Calendar As String, ByVal DateLangCulture As String) As String
        Try


            DateLangCulture = DateLangCulture.ToLower
            ' Calendar is compared case-sensitively, so "hijri" reaches Case Else and returns "".
            If Calendar = "Hijri" AndAlso DateLangCulture.StartsWith("en-") Then
                DateLangCulture = "ar-sa"
            End If

            ' useUserOverride False keeps the machine's regional settings out of the format. An
            ' unknown name throws here, before the Select, so a bad culture yields "" even for
            ' Hijri.
            Dim DT_Info As System.Globalization.DateTimeFormatInfo = New System.Globalization.CultureInfo(DateLangCulture, False).DateTimeFormat

            Select Case Calendar
                Case "Hijri"
                    ' Mono lets a culture's date format take only the calendars it lists, and ar-SA
                    ' lists Um Al Qura alone, so the Hijri date is read from HijriCalendar itself.
                    Return ConvertDateCalendarH(dt)
                Case "Gregorian"
                    DT_Info.Calendar = New System.Globalization.GregorianCalendar()
                Case Else
                    Return ""
            End Select

            DT_Info.ShortDatePattern = "yyyy/MM/dd"
            ' The slash in the pattern is the culture's date separator, not a literal, so a
            ' culture that separates with '.' gives 2024.03.11; the digits stay Western.
            Return dt.Date.ToString("yyyy/MM/dd", DT_Info)

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns year/month/day text and converts only when the year looks like it belongs to the
    ''' other calendar. "G" with a year of 1700 or less is read as Umm al-Qura and turned Gregorian.
    ''' "H" with a year of 1700 or more is read as Gregorian and turned Umm al-Qura. Every other
    ''' input is formatted unchanged, and a year of exactly 1700 converts under both codes.
    ''' </summary>
    Public Function GetDate(ByVal MyDate As Date, ByVal MyCalendar As String) As String
        'Check the date which is entered by the user
        'the idea is if the user enter Gregorian date in Arabic (case Culture = Gregorian 
        'Check the date for Hijri(Arabic) if the year result is less than 1700 then
        'convert it to Gregorian 
        'if the result is not less than 1700 then it is invalid date 
        'In that case return the Gregorian Date (no conversion is done
        If MyCalendar = "G" Then
            If MyDate.Year > 1700 Then
                ' Format uses the current culture's date separator for "/", unlike the padded
                ' result built below, which always joins with a literal slash.
                Return (Format(MyDate, "yyyy/MM/dd"))
            End If
            'the idea is if the user enter Hijri date in English (case Culture = Hijri 
            'Check the date for Hijri (English) if the year result is greater than 1700 then
            'convert it to Hijri 
        ElseIf MyCalendar = "H" Then
            If MyDate.Year < 1700 Then
                Return (Format(MyDate, "yyyy/MM/dd"))
            End If
        Else
            Return (Format(MyDate, "yyyy/MM/dd"))
        End If
        Dim DayNo As Integer
        Dim MonthNo As Integer
        Dim YearNo As Integer
        DayNo = 0
        MonthNo = 0
        YearNo = 0
        Dim DayString, MonthString, YearString As String
        DayString = ""
        MonthString = ""
        YearString = ""

        'The mycalendar = G means convert Gregorian to Hijri
        'The mycalendar = H means convert Hijri to Gregorian 
        If MyCalendar = "G" Then
            Dim GregorianCalender As New System.Globalization.GregorianCalendar
            ' The entered year, month and day are read as an Umm
            ' al-Qura date and the Gregorian parts are taken out, so "G" gives a Gregorian result,
            ' e.g. 1445/09/01 becomes 2024/03/11. Hijri years outside 1318 to 1500 throw here, and
            ' nothing in this method catches it.
            Dim HijriDate As New DateTime(MyDate.Year, MyDate.Month, MyDate.Day, New System.Globalization.UmAlQuraCalendar)
            DayNo = GregorianCalender.GetDayOfMonth(HijriDate)
            MonthNo = GregorianCalender.GetMonth(HijriDate)
            YearNo = GregorianCalender.GetYear(HijriDate)
        Else
            Dim HijriCalender As New System.Globalization.UmAlQuraCalendar
            ' Example: 2024/03/11 gives 1445/09/01. Gregorian dates outside the range
            ' UmAlQuraCalendar supports (roughly 1900 to 2077) throw, and nothing here catches it.
            Dim GregorianDate As New DateTime(MyDate.Year, MyDate.Month, MyDate.Day, New System.Globalization.GregorianCalendar)
            DayNo = HijriCalender.GetDayOfMonth(GregorianDate)
            MonthNo = HijriCalender.GetMonth(GregorianDate)
            YearNo = HijriCalender.GetYear(GregorianDate)

        End If
        'usually the date should display Day , Month , and Year 
        'if the date or the month less than 10 put 0 before the number
        DayString = DayNo.ToString
        MonthString = MonthNo.ToString
        YearString = YearNo.ToString
        ' The padding loops fix the widths, so day 1 of month 9 in year 1445 prints as 1445/09/01
        ' rather than 1445/9/1.
        While Len(DayString) < 2
            DayString = "0" & DayString
        End While
        While Len(MonthString) < 2
            MonthString = "0" & MonthString
        End While
        While Len(YearString) < 4
            YearString = "0" & YearString
        End While

        'change the string formate to be YYY,MM,DD
        Return (YearString & "/" & MonthString & "/" & DayString)
    End Function
    ''' <summary>
    ''' Copies the connection string, user, branch, financial period and year, language and the
    ''' period's begin and end values into fields of this class. They are stored as given, with no
    ''' checks.
    ''' </summary>
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FinancialIDR As String, ByVal FYearR As String, ByVal currentLanguageR As String, ByVal BGR As String, ByVal ENR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        BGINDATE = BGR
        ENDDATE = ENR

    End Sub
    ''' <summary>
    ''' Returns the numeric paper-size ID of the first size on the named printer whose PaperName
    ''' equals PaperSizeName exactly, case included, or 0 when none matches. The ID is read from
    ''' PaperSize's private kind field by reflection because the public Kind property reports
    ''' driver-specific sizes as Custom. On an exception the message goes to writeDebug and the
    ''' function returns 0.
    ''' </summary>
    Public Function GetPapersizeID(ByVal PrinterName As String, ByVal PaperSizeName As String) As Integer
        Try

            Dim pkInstalledPrinters As New PrintDocument
            Dim papersizeID As Integer
            Dim PrinterBinID As String
            Dim paperSize As String
            With pkInstalledPrinters
                papersizeID = 0
                PrinterBinID = ""

                paperSize = ""
                ' Setting PrinterName before the loop makes PaperSizes list that printer's sizes
                ' rather than the default printer's.
                .PrinterSettings.PrinterName = PrinterName


                For i As Integer = 0 To .PrinterSettings.PaperSizes.Count - 1
                    paperSize = PaperSizeName
                    If .PrinterSettings.PaperSizes.Item(i).PaperName = paperSize Then

                        papersizeID = CInt(.PrinterSettings.PaperSizes.Item(i).GetType().GetField("kind", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).GetValue(.PrinterSettings.PaperSizes.Item(i)))
                        Exit For

                    End If
                Next
            End With
            Return papersizeID
        Catch ex As Exception
            writeDebug(ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Gives one Crystal Reports parameter, looked up by name in paramDef, a single discrete value.
    ''' </summary>
    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)
        Dim paramField As ParameterFieldDefinition
        Dim paramVal As ParameterValues
        Dim discreteVal As ParameterDiscreteValue

        ' -- Get the ParameterFieldDefinition.
        paramField = paramDef.Item(paramName)

        ' -- Get its (empty) ParameterValues.
        paramVal = paramField.CurrentValues

        ' -- Add a ParameterDiscreteValue.
        '    You would change this for each value that a multiple value
        '    parameter will accept. A single value parameter only
        '    allows one ParameterValue to exist.
        discreteVal = New ParameterDiscreteValue
        discreteVal.Value = paramValue
        paramVal.Add(discreteVal)

        ' -- Set the ParameterValues back into the FieldDefinition.
        paramField.ApplyCurrentValues(paramVal)

    End Sub

    ''' <summary>
    ''' Writes Value under SubKeyName in the chosen root hive, creating the subkey and any missing
    ''' parent keys when it does not exist. Returns True on success and False on any exception, such
    ''' as missing rights to the hive.
    ''' </summary>
    Public Function WriteToRegistry(ByVal ParentKeyHive As RegistryHive, ByVal SubKeyName As String, ByVal ValueName As String, ByVal Value As Object) As Boolean
        Try
            Dim CurrentKeyHive As RegistryKey
            Select Case ParentKeyHive
                Case RegistryHive.ClassesRoot
                    CurrentKeyHive = Registry.ClassesRoot
                Case RegistryHive.CurrentConfig
                    CurrentKeyHive = Registry.CurrentConfig
                Case RegistryHive.CurrentUser
                    CurrentKeyHive = Registry.CurrentUser
                Case RegistryHive.DynData
                    CurrentKeyHive = Registry.DynData
                Case RegistryHive.LocalMachine
                    CurrentKeyHive = Registry.LocalMachine
                Case RegistryHive.PerformanceData
                    CurrentKeyHive = Registry.PerformanceData
                Case RegistryHive.Users
                    CurrentKeyHive = Registry.Users
            End Select
            ' The subkey is opened writable, since a read-only handle would make SetValue throw.
            Dim RegSubKey As RegistryKey = CurrentKeyHive.OpenSubKey(SubKeyName, True)
            If RegSubKey Is Nothing Then
                RegSubKey = CurrentKeyHive.CreateSubKey(SubKeyName)
            End If
            ' SetValue picks the registry type from the value's .NET type, e.g. a String as REG_SZ
            ' and an Integer as REG_DWORD.
            RegSubKey.SetValue(ValueName, Value)
            WriteToRegistry = True
        Catch ex As Exception
            WriteToRegistry = False
        End Try
    End Function

End Class
