' Stand-in for the Crystal Reports runtime, which can't be had here: the members of
' CrystalDecisions.Shared and CrystalDecisions.ReportSource that the program in src/ calls.

Namespace CrystalDecisions.[Shared]

    ''' <summary>
    ''' Data type of a report field. The report filter screen reads the name (ToString) of each value.
    ''' </summary>
    Public Enum FieldValueType
        Int32sField
        NumberField
        CurrencyField
        BooleanField
        DateField
        TimeField
        StringField
        DateTimeField
        UnknownField
    End Enum

    ''' <summary>
    ''' Only used as the type that carries the toolbox bitmap of the cached report components.
    ''' </summary>
    Public Class ExportOptions
    End Class

    ''' <summary>
    ''' The page request passed to ICachedReport.GetCustomizedCacheKey.
    ''' </summary>
    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(30)

        Private Sub New()
        End Sub
    End Class

End Namespace
