Option Strict Off
Option Explicit On

'''<summary>
'''Represents a cached instance of the report ReportOfBookingInvoiceReturn.rpt.
'''</summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReportOfBookingInvoiceReturn
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    '''<summary>
    '''Returns a value indicating if the report object is cacheable. Always returns True.
    '''</summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Caching is fixed on. The setter throws away any assigned value, so a caller cannot
            ' switch caching off for one instance.
            Return true
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    
    '''<summary>
    '''Implements the ShareDBLogonInfo property exposed by the ICachedReport interface.
    '''Since this report does not share DB logon info, the value assigned does nothing.
    '''</summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This always reports False, and the setter ignores whatever is assigned.
            Return false
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    
    '''<summary>
    '''Implements the CacheTimeOut property exposed by the ICachedReport interface.
    '''</summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The library's default timeout is used. A value assigned through the setter is
            ' dropped and never stored.
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)
        End Set
    End Property
    
    '''<summary>
    '''Creates a new report and assigns the report's Site property. 
    '''</summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As ReportOfBookingInvoiceReturn = New ReportOfBookingInvoiceReturn
        ' The new report gets this component's Site, so it is sited in the same container as the
        ' wrapper. When the wrapper is not sited, the report's Site is Nothing.
        report.Site = Me.Site
        Return report
    End Function
    
    '''<summary>
    '''Implements the GetCustomzedCacheKey method exposed by the ICachedReport interface.
    '''</summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing means no custom cache key is built from the request context.
        Return Nothing
    End Function
End Class
