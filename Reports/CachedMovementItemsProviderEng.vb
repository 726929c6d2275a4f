' Supplies the MovementItemsProviderEng report to a report cache through ICachedReport. The cache
' settings are fixed: cacheable, no shared database logon, and the timeout from
' CachedReportConstants. CreateReport is the only member that produces a new object.
Option Explicit On
Option Strict On
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Drawing
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedMovementItemsProviderEng
     Inherits Component
     Implements ICachedReport
        Public Sub New()
             MyBase.New
        End Sub
        Public Overridable Property IsCacheable() As Boolean  Implements ICachedReport.IsCacheable
            Get
                Return true
            End Get
            Set
            End Set
        End Property
        Public Overridable Property ShareDBLogonInfo() As Boolean  Implements ICachedReport.ShareDBLogonInfo
            Get
                ' As with the other properties here, the empty setter ignores assignments, so this
                ' stays false.
                Return false
            End Get
            Set
            End Set
        End Property
        Public Overridable Property CacheTimeOut() As TimeSpan  Implements ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
            End Set
        End Property
        Public Overridable Function CreateReport() As ReportDocument  Implements ICachedReport.CreateReport
            ' Under Option Strict this return only compiles because MovementItemsProviderEng
            ' widens to ReportDocument; each call yields a separate instance carrying this
            ' component's Site.
            Dim oRpt As MovementItemsProviderEng = new MovementItemsProviderEng
            oRpt.Site = Me.Site
            Return oRpt
        End Function
        Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String  Implements ICachedReport.GetCustomizedCacheKey
            ' The request is ignored and Nothing comes back whatever it holds.
            Dim key As String = Nothing
            Return key
        End Function
End Class
