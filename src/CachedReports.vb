' Seven designer components each pair one report type with the settings a report cache reads
' through ICachedReport. A caller gets a new ReportDocument from CreateReport, which copies the
' wrapper's Site, and reads IsCacheable, ShareDBLogonInfo and CacheTimeOut to decide whether to
' keep that document and for how long. Every class returns the same answers: cacheable, logon info
' not shared, timeout from CachedReportConstants.DEFAULT_TIMEOUT, and no custom cache key. The
' property setters discard what they are given, so these answers change only through an override
' of the Overridable members. No class holds state between calls.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

''' <summary>
''' Wraps rptOrdenServicioCli as a component; the ToolboxBitmap attribute names the icon resource
''' report.bmp, looked up with ExportOptions as the type it is resolved against.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptOrdenServicioCli
Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Each call builds a new report object instead of reusing one, so every caller gets its own
    ''' instance; the report receives this component's Site, which is Nothing when the component is
    ''' not sited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        CreateReport = New rptOrdenServicioCli
        CreateReport.Site = Me.Site
    End Function

    ''' <summary>
    ''' Returning Nothing supplies no custom key, so any cache key for this report comes from the
    ''' caller's own rules.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

    ''' <summary>
    ''' The getter always yields True and the empty setter drops any assignment, so turning caching
    ''' off for this report takes an override.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            IsCacheable = True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Stays False whatever is assigned, because the setter body does nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Read from the shared constant, so changing CachedReportConstants.DEFAULT_TIMEOUT changes the
    ''' timeout for all seven wrappers at once.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class


''' <summary>
''' Same pattern for rptOrdenServicioEntrega; only the type created in CreateReport differs from the
''' class above.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptOrdenServicioEntrega
Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' The Site is assigned after construction, so the report has no site while its constructor
        ' runs.
        CreateReport = New rptOrdenServicioEntrega
        CreateReport.Site = Me.Site
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

    ''' <summary>
    ''' An assignment such as IsCacheable = False has no effect; the next read still returns True.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            IsCacheable = True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class

''' <summary>
''' Wrapper for rptRentabilidadPorArticulo with the same fixed cache settings as the other wrappers.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptRentabilidadPorArticulo
Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Overridable, so a derived class can return a differently prepared report while keeping the
    ''' other members.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        CreateReport = New rptRentabilidadPorArticulo
        CreateReport.Site = Me.Site
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            IsCacheable = True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Overriding this getter is the only way to make the caller see True, since the setter
    ''' discards the value.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class

''' <summary>
''' Wrapper for rptRentabilidadPorCliente; it differs from the per-article wrapper only in the
''' report it creates.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptRentabilidadPorCliente
Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        CreateReport = New rptRentabilidadPorCliente
        CreateReport.Site = Me.Site
    End Function

    ''' <summary>
    ''' Every request gets the same Nothing result, because the request argument is never read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            IsCacheable = True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts a TimeSpan but stores nothing, so the timeout is always the constant's
    ''' value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class

''' <summary>
''' Wrapper for rptSalidas, following the same create-then-site pattern as the wrappers above.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptSalidas
Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A new instance per call means no state from an earlier call carries over into the
        ' returned document.
        CreateReport = New rptSalidas
        CreateReport.Site = Me.Site
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            IsCacheable = True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False like every other wrapper here; no field holds a per-instance choice.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class

''' <summary>
''' Wrapper for rptTransferenciasInv with the same constant answers for all cache settings.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptTransferenciasInv
Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        CreateReport = New rptTransferenciasInv
        ' Copying Me.Site ties the report to the container that hosts this component, if there is
        ' one.
        CreateReport.Site = Me.Site
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

    ''' <summary>
    ''' Fixed at True, the same as for the other wrappers.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            IsCacheable = True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class

''' <summary>
''' Wrapper for rptUtilidadXPeriodo, the last of the seven; it creates this report and keeps the
''' shared settings.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptUtilidadXPeriodo
Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        CreateReport = New rptUtilidadXPeriodo
        CreateReport.Site = Me.Site
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No per-request key is built even though the request is available, so the caller's
        ' default keying applies.
        GetCustomizedCacheKey = Nothing
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            IsCacheable = True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ShareDBLogonInfo = False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout again comes from DEFAULT_TIMEOUT, so all seven wrappers share one
            ' timeout.
            CacheTimeOut = CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property
End Class
