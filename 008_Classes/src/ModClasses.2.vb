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
End Module
