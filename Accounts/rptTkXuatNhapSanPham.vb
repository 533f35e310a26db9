' A typed class for the embedded rptTkXuatNhapSanPham.rpt, with seven section getters and four
' parameter getters, all resolved by position in the loaded definition. Its layout differs from
' the other report classes here. There are seven sections instead of five, and a short parameter
' list that begins with the date range.
Imports System.ComponentModel

Public Class rptTkXuatNhapSanPham
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

#Region " Report Definition " 

    ''' <summary>
    ''' The setter is ignored, so the getter's constant is the only name ever used.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptTkXuatNhapSanPham.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '							Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The namespace-qualified name of the embedded resource. It must be kept in step with the .rpt
    ''' file name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Accounts.rptTkXuatNhapSanPham.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

#End Region

#Region " Section Report Definition " 

    ''' <summary>
    ''' Section names do not follow position. The order is Section1 (0), Section2 (1), Section6 (2),
    ''' Section3 (3), Section7 (4), Section4 (5), Section5 (6). When changing a given section, go by
    ''' the index, not the digit in the name.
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

    ''' <summary>
    ''' Section6 sits at index 2, between Section2 and Section3.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(3)
        End Get
    End Property

    ''' <summary>
    ''' Section7 is at index 4, ahead of Section4 at index 5.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(5)
        End Get
    End Property

    ''' <summary>
    ''' Section5 is last at index 6, so the loaded definition must contain at least seven sections.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections.Item(6)
        End Get
    End Property

#End Region

#Region " Parameter Fields " 

    ''' <summary>
    ''' Tungay is at index 0 and Denngay at index 1, whereas rptTkXuatNhap holds them at 8 and 9.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tungay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Denngay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    ''' <summary>
    ''' Donvi is at index 2 here against 12 in rptTkXuatNhap, and Title is at 3 against 14. Indexes
    ''' cannot be copied from one report to the other.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Donvi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Title() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

#End Region

End Class
