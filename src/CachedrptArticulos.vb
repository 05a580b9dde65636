' Makes rptArticulos available through the Crystal Reports cached-report interface. Each
' CreateReport call builds a fresh report and hands it this component's Site. The remaining
' members return constants: the report is cacheable, it does not share logon info, it has the
' default key, and it has the default timeout.
Option Strict On
Option Explicit On


<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedrptArticulos
        Inherits System.ComponentModel.Component
        Implements CrystalDecisions.ReportSource.ICachedReport
        Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
            Dim Report As New rptArticulos()
            ' The shared Site places the report in the same hosting container as this wrapper, and
            ' it may be Nothing.
            Report.Site = Site
            Return Report
        End Function


        Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
            ' A null key means the cache falls back to its default keying.
            Return Nothing
        End Function

        ''' <summary>
        ''' Writes are discarded, so the report always reports itself as cacheable.
        ''' </summary>
        Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' This is fixed at False, because the setter stores nothing.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' This always returns the library default timeout, because the setter ignores values.
        ''' </summary>
        Public Overridable Property CacheTimeOut As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
            Get
                Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
            End Set
        End Property
    End Class
