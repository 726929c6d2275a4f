''' <summary>
''' Forwards SendMobile calls to a new ClsClasses object each time and returns its result.
''' </summary>
Public Class ClsMain
    Public Shared Function SendMobile(ByVal MobileNo As String, ByVal Notes As String, ByVal T As String)
        Return New ClsClasses().SendMobile(MobileNo, Notes, T)
    End Function
End Class
