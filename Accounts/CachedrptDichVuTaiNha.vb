' Feeds rptDichVuTaiNha documents to Crystal Reports' caching layer through ICachedReport.
' CreateReport makes a new document each time it is called. The remaining members report fixed
' caching settings that their setters leave unchanged.
Imports System
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptDichVuTaiNha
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

    Dim _rptDoc As New rptDichVuTaiNha
              _rptDoc.Site = Me.Site
    Return _rptDoc

  End Function

  ''' <summary>
  ''' Always True, because assigning a value does nothing.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  ''' <summary>
  ''' No key is derived from the request, and Nothing is returned on every call.
  ''' </summary>
  Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As System.String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    Dim key As String
    key = Nothing
    Return key
  End Function

  ''' <summary>
  ''' Always True, and the setter drops its input.
  ''' </summary>
  Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  ''' <summary>
  ''' Always the shared DEFAULT_TIMEOUT constant, and assigned values are discarded.
  ''' </summary>
  Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As System.TimeSpan)
    End Set
  End Property

End Class
