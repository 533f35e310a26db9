' Wraps the rptTkTruyCap report as an ICachedReport component so the Crystal Reports engine can
' keep rendered copies in its cache. Whenever the engine needs a report it calls CreateReport for
' a fresh instance. The fixed property values below decide whether that copy is cached and for how
' long.
Imports CrystalDecisions.ReportSource

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptTkTruyCap
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' The setter throws its value away, so assigning False has no effect. Only a subclass that
    ''' overrides this property can turn caching off.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always returns the library's default timeout, whatever value is assigned.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As rptTkTruyCap = New rptTkTruyCap
        ' The new report takes this component's Site, which is Nothing when the component is not
        ' hosted in a container.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' The request argument is never read, so every request gets the same Nothing back.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        'Default key will be used
        Return key
    End Function

End Class
