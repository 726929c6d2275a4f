' Defines GroupsCustomerEng, a typed report over an embedded .rpt, and CachedGroupsCustomerEng,
' which hands that report to a Crystal Reports cache. The cache source answers with constant
' settings and creates a new report on each CreateReport call, passing on its Site. The report
' reaches its five sections and two parameter fields by index.
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

''' <summary>
''' Overrides the resource names that the base ReportClass uses to find the layout; each setter does
''' nothing.
''' </summary>
Public Class GroupsCustomerEng : Inherits ReportClass
    Public Overrides Property ResourceName() As String
        Get
            Return "GroupsCustomerEng.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must match the embedded resource's manifest name; if the .rpt is renamed or moved and the
    ''' names no longer match, the layout does not load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Reports.GroupsCustomerEng.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' These accessors are kept out of the property grid and out of designer serialization. Lookup
    ''' is by zero-based index, so Section4 returns Sections(3). If the layout has only three
    ''' sections, Section4 and Section5 throw.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameter_Per is field 0 and Parameter_User below is field 1. The mapping follows the order
    ''' of parameters in the .rpt, not their names.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_Per() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_User() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(1)
        End Get
    End Property

End Class

<ToolboxBitmap(GetType([Shared].ExportOptions), "report.bmp")>
Public Class CachedGroupsCustomerEng
    Inherits System.ComponentModel.Component
    Implements ReportSource.ICachedReport

    ''' <summary>
    ''' Always True; the setter discards its value, so caching stays on.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Always False, so logon details are not shared; assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' The timeout comes from the shared CachedReportConstants default and cannot be overridden
    ''' here.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh GroupsCustomerEng on each call and copies this component's Site onto it.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ReportSource.ICachedReport.CreateReport
        Dim rpt As New GroupsCustomerEng

        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returns Nothing, which adds no request-based key; the request is not inspected.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String Implements ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
