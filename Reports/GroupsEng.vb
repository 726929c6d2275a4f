' Defines GroupsEng, a typed report loaded from an embedded .rpt, and CachedGroupsEng, its source
' for Crystal Reports caching. The source's cache settings are constants whose setters ignore
' input. Each CreateReport call yields a new GroupsEng that shares the source's Site. The report's
' five sections and two parameters are reached by position, not by name.
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

''' <summary>
''' Resource names and NewGenerator are hard-wired in getters. Their setters do nothing, so
''' assignments from designers or callers are lost.
''' </summary>
Public Class GroupsEng : Inherits ReportClass
    Public Overrides Property ResourceName() As String
        Get
            Return "GroupsEng.rpt"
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
    ''' Has to match the manifest name of the embedded .rpt, which is the folder prefix plus the
    ''' file name, for the layout to load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Reports.GroupsEng.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and designer code. Each SectionN returns Sections(N-1), so
    ''' Section5 is Sections(4) and needs at least five sections in the layout.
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
    ''' Parameter fields are indexed by order: Parameter_Per is 0 and Parameter_User is 1, so
    ''' reordering parameters in the .rpt swaps them.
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
Public Class CachedGroupsEng
    Inherits System.ComponentModel.Component
    Implements ReportSource.ICachedReport

    ''' <summary>
    ''' Constant True; the empty setter keeps this report cacheable whatever is assigned.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' The shared default from CachedReportConstants; a different timeout cannot be set.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Creates a new GroupsEng on every call and copies Site so the report shares this component's
    ''' container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ReportSource.ICachedReport.CreateReport
        Dim rpt As New GroupsEng

        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' No custom key: Nothing is returned and the request is unused.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String Implements ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
