' Defines the typed report GroupsCustomer, bound to an embedded .rpt, and CachedGroupsCustomer,
' its ICachedReport source. The source reports fixed cache settings and ignores assignments to
' them. Each CreateReport call builds a new GroupsCustomer that carries the source's Site. The
' report exposes five sections and one parameter field by position.
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

''' <summary>
''' Its resource names are fixed in getters, and the empty setters drop any assignment, so the
''' layout it loads cannot be redirected at run time.
''' </summary>
Public Class GroupsCustomer : Inherits ReportClass
    Public Overrides Property ResourceName() As String
        Get
            Return "GroupsCustomer.rpt"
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
    ''' Must equal the embedded resource's manifest name, which is the folder prefix plus the file
    ''' name; renaming or moving the .rpt breaks loading.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Reports.GroupsCustomer.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Lookup is positional and zero-based: Section1 through Section5 map to Sections(0) through
    ''' Sections(4), and an index past the layout's section count throws. The attributes hide these
    ''' accessors from the property grid and from designer code.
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
    ''' Only one parameter is exposed here, taken as field 0. Adding a parameter ahead of it in the
    ''' .rpt changes which field this returns.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_Per() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class

<ToolboxBitmap(GetType([Shared].ExportOptions), "report.bmp")>
Public Class CachedGroupsCustomer
    Inherits System.ComponentModel.Component
    Implements ReportSource.ICachedReport

    ''' <summary>
    ''' Caching on, no shared logon info and the default timeout are all fixed; none of the setters
    ''' store anything.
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

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' A new GroupsCustomer is built on each call, and the copied Site ties it to the same
    ''' container as this component.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ReportSource.ICachedReport.CreateReport
        Dim rpt As New GroupsCustomer

        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Nothing means no custom cache key; the request is not read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String Implements ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
