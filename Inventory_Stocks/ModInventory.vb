' Holds session-wide values shared by the inventory forms, such as connection string, branch,
' user, financial year and permission strings. It also holds hand-off fields like ItemsNo, which
' pass a result from one form back to another, plus helpers that switch the keyboard layout and
' set Crystal Reports parameters.
Imports CrystalDecisions.CrystalReports.Engine
Module ModInventory
    Public BranchCodeNo As String
    Public UserLoginID As String
    Public BranchID As String
    Public SqlConstring As String
    Public AccNoR As String
    Public FinancialID As String
    Public UserNameEnter As String = ""
    Public CalnderID As Integer = 0
    Public PostDayNo As String = ""
    Public ChangeUserNo As String = ""
    Public UserOldNo As String = ""
    Public DocNoR As String = ""
    Public CmdR As String = ""
    Public ItemNo As String = ""
    Public ItemsNo As String = ""
    Public PurchNo As String = ""
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    Public currentLanguage As String = ""
    Public FYear As Boolean = False
    Public SerialNoR As String = ""
    Public NotesItemR As String = ""
    Public CurrName As String = ""
    Public PartCurr As String = ""
    Public SalesmanPosID As Integer = 0
    Public CostCenterPosID As Integer = 0
    Public WarehousePosID As Integer = 0
    Public BranchFromPosID As Integer = 0
    Public WarehouseFromPosID As Integer = 0
    Public Price3 As String = "0.00"
    Public Price3D As Integer = "2"
    Public DateBefer As String = ""
    Public AmountBefer As String = ""
    Public RecordBefer As Integer = 0
    Public paramFields As ParameterFieldDefinitions
    ''' <summary>
    ''' Throws for an unknown culture name; otherwise it selects the installed input language
    ''' matching that culture.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal culName As String)
        ' make a new CultureInfo set with your culture name
        Dim _culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(culName)
        'get the new keyboard layout ID that Microsoft provides
        Dim _myKeyboardLayoutID As System.Windows.Forms.InputLanguage = System.Windows.Forms.InputLanguage.FromCulture(_culture)
        'set it
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = _myKeyboardLayoutID
    End Sub
    ''' <summary>
    ''' Adds paramValue as one discrete value to the named parameter's current values and applies
    ''' them. Because it appends, calling it twice for the same name leaves both values in place. A
    ''' name missing from paramDef fails at the lookup.
    ''' </summary>
    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)
        Dim paramField As ParameterFieldDefinition = paramDef(paramName)
        Dim paramVal As CrystalDecisions.Shared.ParameterValues = paramField.CurrentValues
        Dim discreteVal As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        discreteVal.Value = paramValue
        paramVal.Add(discreteVal)
        paramField.ApplyCurrentValues(paramVal)
    End Sub

End Module
