Option Strict On
Option Explicit On


''' <summary>
''' Hands rptClientes to the Crystal Reports cache through ICachedReport.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedrptClientes
        Inherits System.ComponentModel.Component
        Implements CrystalDecisions.ReportSource.ICachedReport
        ''' <summary>
        ''' A new report on every call; Site is Nothing unless this component sits on a designer.
        ''' </summary>
        Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
            Dim Report As New rptClientes()
            Report.Site = Site
            Return Report
        End Function

        '
        ' Summary:
        '     Get a customized cache key for the Cached Report
        '
        ' Parameters:
        '   request:
        '     The Page Request Context is passed in case user wants to generate a key based
        '     on the report request
        '
        ' Returns:
        '     Unique Cache Key for the given request.  Return null if the default cache key
        '     should be used.
        Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
            Return Nothing
        End Function

        ''' <summary>
        ''' The setter discards assignments, so the report is always cacheable.
        ''' </summary>
        Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' Always False: this report keeps its own database logon info.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' The setter is empty, so the library's default timeout always applies.
        ''' </summary>
        Public Overridable Property CacheTimeOut As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
            Get
                Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
            End Set
        End Property
    End Class
