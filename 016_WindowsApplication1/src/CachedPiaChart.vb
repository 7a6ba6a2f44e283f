<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedPiaChart
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report = New PiaChart
        ' Give the new report this component's site, so it resolves designer services the same way
        ' the component does.
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        'The key is used to match the version of the report in the cache.
        'The default implementation, if Nothing is returned, uses the 
        'ReportSourceFactory and ReportClientDocument.ReportSource to retrieve the report.
        'The only downside of using the default is the instantiation of the ReportDocument.
        'For this reason, there is not much savings using the default key.
        'If you customize the cache key, only the return of a CachedReportSource object is 
        'necessary.  You might want to do this if you want to deserialize a ReportDocument.
        'Return key for each different type of report that you
        'Get from the cache
        Return key
    End Function


    ''' <summary>
    ''' Always True; the setter discards any assigned value, so caching cannot be turned off here.
    ''' </summary>
    Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' Always False; assignments are ignored, so cached copies never share database logon details.
    ''' </summary>
    Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at the library's default timeout; any value assigned is dropped.
    ''' </summary>
    Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property

End Class
