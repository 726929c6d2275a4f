Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Session values of the purchase forms, set by the start, and the values the purchase forms hand
''' to each other.
''' </summary>
Module ModPurchasesvb
    ''' <summary>
    ''' Filled by FrmPrintes.StartSession with the connection string it builds from the settings
    ''' file, as are the branch, user, financial, year and language values below.
    ''' </summary>
    Public SqlConstring As String
    Public UserLoginID As String
    Public BranchID As String
    Public BranchCodeNo As String
    Public FinancialID As String
    ''' <summary>
    ''' StartSession sets this with CBool of the settings text "FYear", while ClsClasses.Setvalues
    ''' receives that same setting as raw text.
    ''' </summary>
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    ''' <summary>
    ''' BGINDATE and ENDDATE keep the settings' BeginDate and EndDate exactly as read; no date
    ''' parsing happens here.
    ''' </summary>
    Public BGINDATE As String = ""
    Public ENDDATE As String = ""
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    Public UserNameEnter As String = ""
    ''' <summary>
    ''' 0 leaves the cost centre, warehouse and cashier free.
    ''' </summary>
    Public CostCenterPosID As Integer = 0
    ''' <summary>
    ''' StartSession reads the three position IDs through Val and CInt, so settings text that is not
    ''' a number becomes 0, which leaves that choice free.
    ''' </summary>
    Public WarehousePosID As Integer = 0
    Public CashierPosID As Integer = 0
    Public CalnderID As Integer = 0
    Public PostDayNo As String = ""
    Public ChangeUserNo As String = ""
    Public UserOldNo As String = ""
    Public DocNoR As String = ""
    Public ItemsNo As String = ""
    Public ProID As String = ""
    Public OrderNo As String = ""
    Public SqlOrderQty As String = ""
    Public IsUpdate As Boolean = False
    Public CurrName As String = ""
    Public CurrCode As String = ""
    Public PartCurr As String = ""
    ''' <summary>
    ''' Kept as the text "False", not as a Boolean, so any reader of it compares or converts text.
    ''' </summary>
    Public BounsTax As String = "False"
    Public NewCardNo As String = "", NewMobiePr As String = "", NewAddrePr As String = "", TaxNoPr As String = ""
    ''' <summary>
    ''' The starting text "0.00" has two places after the point, matching the 2 that Price3D starts
    ''' at.
    ''' </summary>
    Public Price3 As String = "0.00"
    Public Price3D As Integer = 2
    Public DateBefer As String = ""
    Public AmountBefer As String = ""
    Public RecordBefer As Integer = 0
    ''' <summary>
    ''' Shared holder of a report's parameter definitions, the kind SetParameter takes as paramDef.
    ''' </summary>
    Public paramFields As ParameterFieldDefinitions

    ''' <summary>
    ''' The serial numbers and note of an invoice line: the ones the line dialog
    ''' (PointOfSales.FrmInvoiceSerialNo) reads and fills.
    ''' </summary>
    Public Property SerialNoR As String
        Get
            ' Holds no value of its own: each read and write goes straight to
            ' PointOfSales.ModPointOfSales.SerialNoR, so the purchase and sales forms share one
            ' value.
            Return PointOfSales.ModPointOfSales.SerialNoR
        End Get
        Set(ByVal value As String)
            PointOfSales.ModPointOfSales.SerialNoR = value
        End Set
    End Property
    ''' <summary>
    ''' Forwards to PointOfSales.ModPointOfSales.NotesItemR the same way SerialNoR does, so the line
    ''' note is shared across both parts.
    ''' </summary>
    Public Property NotesItemR As String
        Get
            Return PointOfSales.ModPointOfSales.NotesItemR
        End Get
        Set(ByVal value As String)
            PointOfSales.ModPointOfSales.NotesItemR = value
        End Set
    End Property

    ''' <summary>
    ''' Switches the keyboard layout to the one for culName; a culture name that .NET does not know
    ''' throws CultureNotFoundException at the CultureInfo constructor.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal culName As String)
        Dim _culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(culName)
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.FromCulture(_culture)
    End Sub

    ''' <summary>
    ''' Adds one discrete value to the named field's current values and then applies them, so
    ''' earlier values stay unless they are cleared first; paramName must name a field of paramDef
    ''' for the lookup to succeed.
    ''' </summary>
    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)
        Dim paramField As ParameterFieldDefinition = paramDef(paramName)
        Dim paramVals As CrystalDecisions.Shared.ParameterValues = paramField.CurrentValues
        Dim discreteVal As New CrystalDecisions.Shared.ParameterDiscreteValue()
        discreteVal.Value = paramValue
        paramVals.Add(discreteVal)
        paramField.ApplyCurrentValues(paramVals)
    End Sub
End Module

''' <summary>
''' There is no Flags attribute, and 257 contains the bit of 256, so 256 Or 257 gives 257 again;
''' compare these as whole values.
''' </summary>
Public Enum FormPermissionType
    Show = 256
    Print = 257
End Enum
