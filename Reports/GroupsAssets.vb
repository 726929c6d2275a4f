' Defines the typed report GroupsAssetsEng and two cache-aware sources, CachedGroupsAssets and
' CachedGroupsAssetsEng, which implement the Crystal Reports ICachedReport contract. A host reads
' a source's cache settings and calls CreateReport to get a fresh report, and that report carries
' the source's Site. The typed report exposes its sections and parameters by position. Every cache
' setting is fixed in its getter, and each setter discards what is assigned.
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

''' <summary>
''' The toolbox icon is the report.bmp resource stored beside ExportOptions.
''' </summary>
<ToolboxBitmap(GetType([Shared].ExportOptions), "report.bmp")>
Public Class CachedGroupsAssets
    Inherits System.ComponentModel.Component
    Implements ReportSource.ICachedReport

    ''' <summary>
    ''' Fixed at True; the empty setter means callers cannot turn caching off for this report.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, so database logon info is not shared; assignments are ignored.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Always the shared default from CachedReportConstants; the setter discards any other timeout.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new GroupsAssets rather than reusing one. Copying Site gives the report
    ''' this component's container context.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ReportSource.ICachedReport.CreateReport
        Dim rpt As New GroupsAssets

        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returning Nothing adds no request-specific key; the request argument is not read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String Implements ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class

Public Class GroupsAssetsEng : Inherits ReportClass
    Public Overrides Property ResourceName() As String
        Get
            Return "GroupsAssetsEng.rpt"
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
    ''' Must match the manifest name of the embedded .rpt, which is the folder prefix plus the file
    ''' name, or the layout cannot be loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Reports.GroupsAssetsEng.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer serialization. Sections are read by
    ''' zero-based position, so Section1 is Sections(0) and Section5 is Sections(4). If the layout
    ''' has fewer sections, the higher accessors throw.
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
    ''' Parameters are also positional: Parameter_Per is field 0 and Parameter_User is field 1.
    ''' Reordering them in the .rpt swaps what these return.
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

''' <summary>
''' Uses the same fixed cache settings as CachedGroupsAssets; only the report that CreateReport
''' builds is different.
''' </summary>
<ToolboxBitmap(GetType([Shared].ExportOptions), "report.bmp")>
Public Class CachedGroupsAssetsEng
    Inherits System.ComponentModel.Component
    Implements ReportSource.ICachedReport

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

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Builds a GroupsAssetsEng on every call and passes on this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ReportSource.ICachedReport.CreateReport
        Dim rpt As New GroupsAssetsEng

        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String Implements ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
