' A typed wrapper over the embedded rptTkXuatNhap_DonVi.rpt, the report that
' CachedrptTkXuatNhap_DonVi creates. Its parameter list matches rptTkXuatNhap name for name and
' index for index, from VAT at 0 to Title at 14. The two classes differ in the resource they load.
' Each section and parameter getter resolves its result by position once the engine has loaded the
' definition.
Imports System.ComponentModel

Public Class rptTkXuatNhap_DonVi
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

#Region " Report Definition " 

    ''' <summary>
    ''' The setter is empty, so this constant file name is the only one the class reports.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptTkXuatNhap_DonVi.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; any assigned value is discarded.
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
    ''' Qualified with the Accounts namespace. This must match where the .rpt is embedded, or the
    ''' report cannot be resolved.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Accounts.rptTkXuatNhap_DonVi.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

#End Region

#Region " Section Report Definition " 
    ''' <summary>
    ''' Five sections, read in order from index 0 (Section1) to index 4 (Section5). Hiding them from
    ''' the designer keeps them out of serialized component code.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(0)
        End Get
    End Property
    ''' <summary>
    ''' Section2 reads index 1. Removing a section from the .rpt would shift this getter and every
    ''' one after it.
    ''' </summary>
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
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(3)
        End Get
    End Property
    ''' <summary>
    ''' Section5 is the last section at index 4, so at least five are expected.
    ''' </summary>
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
    ''' VAT, TongSo, TongSP and Tienhang are at indexes 0 to 3, exactly as in rptTkXuatNhap. The
    ''' getters only return field objects; setting their values is left to the caller.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_VAT() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_TongSo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_TongSP() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  <Browsable(False)> _
    Public ReadOnly Property Parameter_Tienhang() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    ''' <summary>
    ''' tenct, diachi, Tel and Fax fill indexes 4 to 7. In rptTkTruyCap the same four names sit at 0
    ''' to 3.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_tenct() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  <Browsable(False)> _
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
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_Fax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    ''' <summary>
    ''' Tungay at 8 and Denngay at 9 sit immediately after Fax. Reordering these in the .rpt without
    ''' updating the getters would swap the returned fields silently.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_Tungay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_Denngay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    ''' <summary>
    ''' Phong, Nhanvien, Donvi and Khachhang follow at 10 to 13.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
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
    ''' <summary>
    ''' Donvi is at 12 here but at 2 in rptTkXuatNhapSanPham, so a shared index cannot be used for
    ''' it.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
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
    ''' Title closes the list at index 14, so the definition must declare at least fifteen
    ''' parameters.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
   <Browsable(False)> _
    Public ReadOnly Property Parameter_Title() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
#End Region

End Class
