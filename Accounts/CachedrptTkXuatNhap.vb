' Exposes rptTkXuatNhap to the Crystal Reports cache through ICachedReport. The engine asks
' CreateReport for a new report whenever it needs one. The constant properties here keep caching
' on, leave database logon info unshared, and use the library's default timeout.
Imports CrystalDecisions.ReportSource

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptTkXuatNhap
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False. Writes are dropped, so only an override can change the value the engine
    ''' sees.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The setter ignores its input, so the timeout can be changed only by overriding this
    ''' property.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As rptTkXuatNhap = New rptTkXuatNhap
        ' Hands the report this wrapper's Site, so both share whatever container hosts the
        ' wrapper, or none at all.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Ignores the request context and always returns Nothing.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        'Default key will be used
        Return key
    End Function

End Class
