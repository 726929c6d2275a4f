''' <summary>
''' Wraps the ItemsRequiredQuantitySales report so that a Crystal Reports report source can cache it
''' through ICachedReport. The caching engine reads the fixed properties to decide whether and for
''' how long to cache, and calls CreateReport whenever it needs a fresh document. Every setter
''' throws its value away, so the getters' constants always apply.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedItemsRequiredQuantitySales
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
        Dim rpt As ItemsRequiredQuantitySales = New ItemsRequiredQuantitySales()
        ' Hands the new report this component's Site so both live in one container; it stays
        ' Nothing if this wrapper was never sited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' Returning Nothing supplies no request-specific key, so details of the request do not
        ' split the cache.
        Return key
    End Function
End Class
