''' <summary>
''' Session values of the settings forms, set by the main window at the start.
''' </summary>
Module ModSetting
    Public SqlConstring As String
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    Public currentLanguage As String = ""
End Module
