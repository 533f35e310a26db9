Option Explicit On
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Summary description for rptTkThuChi_DonVi.
''' </summary>
Public Class rptTkThuChi_DonVi
    Inherits ReportClass

    ''' <summary>
    ''' Only the file name of the embedded layout. The setter discards any value, so the name cannot
    ''' be changed at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptTkThuChi_DonVi.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True. The setter ignores assignments.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must equal the manifest name of the embedded .rpt, including the namespace prefix. If the
    ''' file or the namespace changes, this string must change with it or the layout will not load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Accounts.rptTkThuChi_DonVi.rpt"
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
            ' Sections are reached by their position in the layout, not by name. If sections are
            ' added, removed or reordered in the .rpt, each of these properties returns a
            ' different section and no error is raised. The highest index used is 4, so a layout
            ' with fewer than five sections fails at the call.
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
            ' Parameters are also read by position, 0 through 15 in this report. The order must
            ' match the parameter list in the .rpt, because swapping two there silently swaps what
            ' these properties return.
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
    '''Returns a reference to the Parameter Field Object: 'Parameter_tel'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tel() As CrystalDecisions.Shared.IParameterField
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
    '''Returns a reference to the Parameter Field Object: 'Parameter_ThuUSD'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ThuUSD() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_ThuVND'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ThuVND() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_ChiUSD'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ChiUSD() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_ChiVND'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ChiVND() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_TongSP'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TongSP() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Phong'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Phong() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Tungay'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tungay() As CrystalDecisions.Shared.IParameterField
        Get
            ' In this report the date range is at indexes 10 and 11, not at the start as in the
            ' stock reports. Code shared between reports must use the named properties rather than
            ' a fixed index.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Denngay'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Denngay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Nhanvien'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Nhanvien() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Donvi'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Donvi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Khachhang'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Khachhang() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Title'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Title() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the last parameter, so the .rpt needs at least sixteen for it to resolve.
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

End Class
''' <summary>
''' Summary description for CachedrptTkThuChi_DonVi.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptTkThuChi_DonVi
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always True, and the setter ignores assignments, so caching cannot be switched off through
    ''' this property.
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
    ''' Fixed to the library default. Any value assigned is dropped.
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
        Dim rptHeader As New rptTkThuChi_DonVi()

        ' The report gets the same site as this component, so it sees the same container. The site
        ' is Nothing when the component is unsited.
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
