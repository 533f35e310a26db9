' Supplies Crystal Reports' caching layer with rptDichVuTaiCty documents through ICachedReport.
' CreateReport builds a new document on every call. The remaining members return fixed caching
' settings that their setters cannot change.
Imports System
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptDichVuTaiCty
  Inherits System.ComponentModel.Component
  Implements ICachedReport

#Region " Component Designer generated code "

  Public Sub New()
    MyBase.New()
  End Sub

#End Region

  ''' <summary>
  ''' Creates a fresh report on each call and passes it this component's Site, so the report shares
  ''' the container context of its cache wrapper.
  ''' </summary>
  Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

    Dim _rptDoc As New rptDichVuTaiCty
              _rptDoc.Site = Me.Site
    Return _rptDoc

  End Function

  ''' <summary>
  ''' Always True, because the setter discards whatever value is assigned.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  ''' <summary>
  ''' No per-request key is built, and Nothing is returned for every request.
  ''' </summary>
  Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As System.String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    Dim key As String
    key = Nothing
    Return key
  End Function

  ''' <summary>
  ''' Always True, and assignments are ignored.
  ''' </summary>
  Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  ''' <summary>
  ''' Always the shared DEFAULT_TIMEOUT constant, and assigned spans are dropped.
  ''' </summary>
  Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As System.TimeSpan)
    End Set
  End Property

End Class
