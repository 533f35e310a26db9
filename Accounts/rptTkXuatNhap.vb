' A typed wrapper over the embedded rptTkXuatNhap.rpt, the report that CachedrptTkXuatNhap
' creates. The resource-name properties drive loading. After that, five section getters and
' fifteen parameter getters index straight into the loaded definition. Every one of these
' properties depends on the .rpt keeping its section and parameter order. rptTkXuatNhap_DonVi
' declares the same fifteen parameters at the same positions.
Imports System.ComponentModel

Public Class rptTkXuatNhap
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

#Region " Report Definition " 

    ''' <summary>
    ''' The setter does nothing, so assigning a different name will not load a different report;
    ''' only the returned constant counts.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptTkXuatNhap.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns True whatever is assigned.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '							Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Qualified with the Accounts namespace. If the .rpt file or the namespace is renamed, this
    ''' string has to change with it.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Accounts.rptTkXuatNhap.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

#End Region

#Region " Section Report Definition " 
    ''' <summary>
    ''' Section1 through Section5 read indexes 0 to 4 in declaration order. They are hidden from the
    ''' property grid and from designer serialization, so they can be reached only from code.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(0)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(1)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(2)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(3)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(4)
        End Get
    End Property

#End Region

#Region " Parameter Fields " 
    ''' <summary>
    ''' The first four parameter getters cover indexes 0 to 3: VAT, TongSo, TongSP and Tienhang.
    ''' This class only returns the field objects and never assigns their values.
    ''' </summary>
    <Browsable(False)> _
  <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_VAT() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TongSo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TongSP() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tienhang() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    ''' <summary>
    ''' tenct, diachi, Tel and Fax occupy indexes 4 to 7. These are the same slots they hold in
    ''' rptTkXuatNhap_DonVi, but four places later than in rptTkTruyCap, where they start at 0.
    ''' </summary>
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tenct() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_diachi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_Tel() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Fax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    ''' <summary>
    ''' Tungay is at 8 and Denngay at 9. A getter's name only labels a position: if the .rpt lists
    ''' these two the other way round, Parameter_Tungay returns the Denngay field.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_Tungay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Denngay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    ''' <summary>
    ''' Phong, Nhanvien, Donvi and Khachhang take indexes 10 to 13, in that order.
    ''' </summary>
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Phong() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Nhanvien() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Donvi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    <Browsable(False)> _
 <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Khachhang() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
    ''' <summary>
    ''' Title is last at index 14. Inserting a parameter anywhere before it in the .rpt moves Title
    ''' to 15, while this getter keeps reading 14.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Title() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
#End Region

End Class
