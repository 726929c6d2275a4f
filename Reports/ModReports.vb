''' <summary>Session values of the reports part, set by the start.</summary>
Module ModReports
    Public SqlConstring As String = ""
End Module
