' Wraps the embedded layout Sanade_DarKhastKHaridShora.rpt as a typed ReportClass, created through
' CachedSanade_DarKhastKHaridShora.CreateReport. Unlike the other report classes here, it also
' overrides SourceName. ReportClass loads the layout using FullResourceName, and the accessors
' below then read five sections and five parameter fields by position. Setters on the name and
' generator properties discard their input.
Option Compare Text

Public Class Sanade_DarKhastKHaridShora
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Returns the fixed string "sanad_kol" and has no setter. None of the other three report
    ''' classes in this document override SourceName.
    ''' </summary>
    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "sanad_kol"
        End Get
    End Property

    ''' <summary>
    ''' File name of the layout. It has to match the tail of FullResourceName if either one changes.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_DarKhastKHaridShora.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Resource name passed to the assembly lookup. Its calriro. prefix has to match how the .rpt
    ''' is embedded, or the layout cannot be loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_DarKhastKHaridShora.rpt"
        End Get
        Set(ByVal value As String)
            '  Do nothing
        End Set
    End Property

#Region "Shared Variables"

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Delegates entirely to ReportClass. The layout comes from the resource names above.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Sections Collection"

    ''' <summary>
    ''' Section1 through Section5 read Sections(0) to Sections(4) in layout order. The layout
    ''' therefore needs at least five sections for Section5 to resolve. Both attributes hide these
    ''' accessors from the property grid and from designer serialization.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

#End Region

#Region "Sub Reports"

#End Region

#Region "Exposed Variables from Sub Reports"

#End Region

#Region "Parameter Fields"

    ''' <summary>
    ''' The first five parameter accessors keep the same indexes 0 to 4 as in the sibling report
    ''' classes. Code that reads only these can treat all four reports alike.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nameb() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_namesh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_namedy() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4 is the highest parameter read here. There are no p or NomayeshShomareSanadDarChap
    ''' accessors, so code written for the other report classes cannot reach those fields on this
    ''' one through a property.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

#End Region

End Class
