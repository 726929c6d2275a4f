''' <summary>
''' Session values of the accounting forms, set by the start.
''' </summary>
Module ModAccounting
    ''' <summary>
    ''' A property, so that it also reads as SqlConstring().
    ''' </summary>
    Public Property SqlConstring As String
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public BGINDATE As String = ""
    Public ENDDATE As String = ""
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    ''' <summary>
    ''' 0 leaves the salesman and cost centre filters free.
    ''' </summary>
    Public SalesmanPosID As Integer = 0
    Public CostCenterPosID As Integer = 0
    Public CurrName As String = ""
    Public PartCurr As String = ""
    ''' <summary>
    ''' The server of the yearly databases: AppTyp 0 signs in with Windows, 1 with UserIdRemote and
    ''' UserPasswordRemote. DBName is the current database.
    ''' </summary>
    Public AppTyp As Integer = 1
    Public DbPath As String = ""
    Public DBName As String = ""
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""

    Public Sub SetKeyboardLanguage(ByVal culName As String)
        Dim _culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(culName)
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.FromCulture(_culture)
    End Sub
End Module

Public Enum Enmpermissions
    UserBranches = 473
End Enum

Public Enum EnmReports
    ReportOfStatmentAccountYears = 258
    ReportOfStatmentAccountYearsPrint = 259
End Enum
