' Binds the embedded rptTkTruyCap.rpt definition to a typed ReportClass and exposes its sections
' and parameter fields as properties looked up by position. The resource-name properties tell the
' engine which embedded report to load. The section and parameter getters then read from the
' loaded ReportDefinition and DataDefinition. They work only once that load has happened, and only
' while the .rpt keeps the same order.
Imports System.ComponentModel

Public Class rptTkTruyCap
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

#Region " Report Definition " 

    ''' <summary>
    ''' The short file name of the report. The setter does nothing, so the name cannot be redirected
    ''' at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptTkTruyCap.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True and cannot be changed through the setter.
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
    ''' The embedded resource name, qualified with the Accounts namespace. If the .rpt file or the
    ''' namespace is renamed, this string has to be updated to match.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Accounts.rptTkTruyCap.rpt"
        End Get
        Set(ByVal value As String)
            '							Do nothing
        End Set
    End Property

#End Region

#Region " Section Report Definition " 

    ''' <summary>
    ''' Section1 through Section5 map to positions 0 through 4 of the section list, so the
    ''' definition must hold at least five sections. Both attributes keep these properties out of
    ''' the property grid and out of designer-generated code.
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
    ''' Parameters are read by position: Tenct is 0, diachi 1, Tel 2, Fax 3, Tungay 4 and Denngay 5.
    ''' Adding, removing or reordering parameters in the .rpt shifts every later index, and a getter
    ''' would then return a different parameter without any error.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tenct() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' diachi sits at index 1 here but at index 5 in rptTkXuatNhap, so the same name does not share
    ''' a slot across reports.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_diachi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_Tel() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Fax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    ''' <summary>
    ''' Tungay and Denngay are at 4 and 5 here but at 8 and 9 in rptTkXuatNhap. Code that fills
    ''' parameters must not reuse indexes between these reports.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Parameter_Tungay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    ''' <summary>
    ''' Denngay is the last of the six parameters, so the definition must declare at least six.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Denngay() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
End Class
