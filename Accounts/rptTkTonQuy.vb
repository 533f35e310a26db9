Option Explicit On
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Summary description for rptTkTonQuy.
''' </summary>
Public Class rptTkTonQuy
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptTkTonQuy.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Must equal the manifest name of the embedded .rpt, including the namespace prefix.
            ' The setter discards any value.
            Return "Accounts.rptTkTonQuy.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    '''<summary>
    '''Returns a reference to the 'Section1' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are reached by position, 0 through 4. Reordering sections in the .rpt
            ' changes what each property returns without raising an error, and a layout with fewer
            ' than five sections fails at the call.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'Section2' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'Section3' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'Section4' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'Section5' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Tenct'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tenct() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are read by position and must follow the .rpt parameter list. Indexes 0
            ' to 3 hold the same four fields as in the receipts and payments report.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_diachi'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_diachi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Tel'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tel() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Fax'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Fax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_TonVND'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TonVND() As CrystalDecisions.Shared.IParameterField
        Get
            ' Here VND comes before USD (index 4, then 5). The receipts report has the reverse,
            ' with USD at 4, so passing currency values by index across the two reports would swap
            ' them.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_TonUSD'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TonUSD() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Tngay'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tngay() As CrystalDecisions.Shared.IParameterField
        Get
            ' The date range is at indexes 6 and 7, after the balances.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Dngay'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Dngay() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the last parameter, so the .rpt needs at least eight for it to resolve.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

End Class
''' <summary>
''' Summary description for CachedrptTkTonQuy.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptTkTonQuy
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always True. Assignments are ignored, so caching cannot be turned off here.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False, so cached copies of this report do not share database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            ' Do Nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed to the library default. Assigned values are dropped.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' Do Nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh report on every call. This component keeps no reference to it.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptHeader As New rptTkTonQuy()

        ' The report shares this component's site, so it sees the same container. The site is
        ' Nothing when the component is unsited.
        rptHeader.Site = Me.Site
        Return rptHeader
    End Function

    ''' <summary>
    ''' The key is never assigned, so every request gets Nothing and no request-specific key is
    ''' built here.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
End Class
