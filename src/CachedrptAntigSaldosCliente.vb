' Wraps the rptAntigSaldosCliente report as a component that the Crystal Reports cached-report
' machinery can use. CreateReport builds a new report instance whenever the cache asks for one.
' The properties tell the cache that the report may be cached, does not share database logon info,
' and keeps the library's default timeout.
Option Strict On
Option Explicit On


<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedrptAntigSaldosCliente
        Inherits System.ComponentModel.Component
        Implements CrystalDecisions.ReportSource.ICachedReport
        Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
            Dim Report As New rptAntigSaldosCliente()
            ' The new report takes this component's Site, so it sits in the same container as its
            ' wrapper. When the component is not hosted, Site is Nothing.
            Report.Site = Site
            Return Report
        End Function


        Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
            ' Returning Nothing makes the cache use its default key, so requests are not keyed by
            ' anything in the request context.
            Return Nothing
        End Function

        ''' <summary>
        ''' The setter is empty, so assigning False has no effect and the getter keeps returning
        ''' True.
        ''' </summary>
        Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' Assignments are ignored here too, so logon info is never shared whatever a caller sets.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' The timeout is fixed at the library default, and the empty setter discards any other
        ''' value.
        ''' </summary>
        Public Overridable Property CacheTimeOut As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
            Get
                Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
            End Set
        End Property
    End Class
