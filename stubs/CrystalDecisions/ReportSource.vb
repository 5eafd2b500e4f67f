' Stand-in for the Crystal Reports types that the cached-report factory in repcLamp9Cols.vb names
' (CrystalDecisions.ReportSource.ICachedReport and CachedReportConstants,
' CrystalDecisions.Shared.RequestContext and ExportOptions). The stand-in keeps no report cache.

Namespace ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        ' Nothing is cached here, so a cached report lives for no time.
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.Zero
    End Class

End Namespace

Namespace [Shared]

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace
