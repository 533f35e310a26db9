Option Explicit On
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Summary description for rptTkTonKhoQuanLy.
''' </summary>
Public Class rptTkTonKhoQuanLy
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptTkTonKhoQuanLy.rpt"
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
            ' The setter discards any value, so renaming the file or namespace means changing this
            ' string too.
            Return "Accounts.rptTkTonKhoQuanLy.rpt"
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
            ' Sections are reached by position, 0 through 6. Adding or reordering sections in the
            ' .rpt changes what each property returns without raising an error.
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
    '''Returns a reference to the 'GroupHeaderSection1' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The group header at index 2 and the group footer at index 4 enclose Section3.
            ' Inserting a section before either one shifts every later index.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'Section3' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'GroupFooterSection1' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'Section4' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the 'Section5' report object.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_tungay'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tungay() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are read by position and must stay in the order of the .rpt parameter
            ' list.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_denngay'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_denngay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Kho'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Kho() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_Kho and Parameter_Nhom at indexes 2 and 3 push Parameter_SoThapPhan to
            ' index 4. The sales stock report has it at index 2, so the same name does not mean
            ' the same index across reports.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_Nhom'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Nhom() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    '''<summary>
    '''Returns a reference to the Parameter Field Object: 'Parameter_SoThapPhan'.
    '''</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_SoThapPhan() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the last parameter, so the .rpt needs at least five for it to resolve.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

End Class
''' <summary>
''' Summary description for CachedrptTkTonKhoQuanLy.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptTkTonKhoQuanLy
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always True. Assignments are ignored.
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
    ''' Always False, so cached copies do not share database logon details.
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

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptHeader As New rptTkTonKhoQuanLy()

        ' Each call returns a new report with this component's site, so it sees the same
        ' container. The site is Nothing when the component is unsited.
        rptHeader.Site = Me.Site
        Return rptHeader
    End Function

    ''' <summary>
    ''' The key is never assigned, so every request gets Nothing.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
End Class
