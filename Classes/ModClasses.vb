''' <summary>
''' Session values of this part; ClsClasses.Setvalues sets them at the start.
''' </summary>
Public Module ModClasses
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FinancialID As String = ""
    Public FYear As String = ""
    Public currentLanguage As String = ""
    Public BGINDATE As String = ""
    Public ENDDATE As String = ""
    ''' <summary>The addresses of the SMS gateways of SMSSettings.TypeID 0, 1, 2 and 3.</summary>
    Public SmsMobiley As String = ""
    Public SmsResalty As String = ""
    Public Sms4Jawaly As String = ""
    Public SmsMshastra As String = ""
End Module
