''' <summary>
''' Wraps the MovementItemsCustomer report for caching by a Crystal Reports report source through
''' ICachedReport. The engine uses the fixed property values to decide whether and how long to
''' cache, and asks CreateReport for a new MovementItemsCustomer whenever it needs one. Because each
''' setter is empty, assignments never override the returned constants.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedMovementItemsCustomer
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As MovementItemsCustomer = New MovementItemsCustomer()
        ' Gives the new report the same Site as this component so it joins the same container; the
        ' Site is Nothing when this wrapper is unsited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' Nothing means no request-specific key, so the request's contents never distinguish
        ' cached copies.
        Return key
    End Function
End Class
