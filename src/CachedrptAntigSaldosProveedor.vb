' Exposes rptAntigSaldosProveedor to the Crystal Reports report cache. CreateReport returns a new
' report each time the cache asks for one. The properties report fixed answers: the report is
' cacheable, it does not share database logon info, it uses the default cache key, and it uses the
' default timeout.
Option Strict On
Option Explicit On


<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedrptAntigSaldosProveedor
        Inherits System.ComponentModel.Component
        Implements CrystalDecisions.ReportSource.ICachedReport
        Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
            Dim Report As New rptAntigSaldosProveedor()
            ' Passing the Site along links the report to the container that hosts this component.
            ' Site is Nothing when the component is not hosted.
            Report.Site = Site
            Return Report
        End Function


        Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
            ' Nothing tells the cache to use its default key for every request.
            Return Nothing
        End Function

        ''' <summary>
        ''' The empty setter means this stays True no matter what is assigned.
        ''' </summary>
        Public Overridable Property IsCacheable As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' The empty setter discards assignments, so this always answers False.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set
            End Set
        End Property

        ''' <summary>
        ''' Any other timeout assigned is dropped, and the library default always applies.
        ''' </summary>
        Public Overridable Property CacheTimeOut As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
            Get
                Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
            End Set
        End Property
    End Class
