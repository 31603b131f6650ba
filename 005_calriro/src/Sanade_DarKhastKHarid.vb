' Wraps the embedded layout Sanade_DarKhastKHarid.rpt as a strongly typed ReportClass, which
' CachedSanade_DarKhastKHarid.CreateReport instantiates for the cache. The base class loads the
' layout from the assembly resource named by FullResourceName. The Section and Parameter
' properties then give positional access into that loaded definition. Every property here is
' fixed: setters discard their values, and the index-based accessors depend on the .rpt keeping
' its current order of sections and parameters.
Option Compare Text

Public Class Sanade_DarKhastKHarid
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' This is the short file name of the layout. FullResourceName adds the calriro. prefix to it,
    ''' so the two must be changed together if the .rpt is renamed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_DarKhastKHarid.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always reports True. Assigning a different value has no effect because the setter is empty.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The base class loads the layout from this manifest resource name. The calriro. prefix must
    ''' match how the .rpt is embedded in the assembly, or loading the report fails.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Sanade_DarKhastKHarid.rpt"
        End Get
        Set(ByVal value As String)
            '  Do nothing
        End Set
    End Property

#Region "Shared Variables"

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Only forwards to ReportClass. The layout is loaded by the base class from the resource names
    ''' above, not in this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Sections Collection"

    ''' <summary>
    ''' Section1 to Section5 map to Sections indexes 0 to 4 in layout order. If the .rpt loses a
    ''' section, the later indexes shift and Section5 raises an out-of-range error. Browsable(False)
    ''' and Hidden keep these properties out of the property grid and out of designer serialization.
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
    ''' Parameters are fetched by position, not by name: Parameter_nameb is index 0 and
    ''' Parameter_name3 is index 4. Reordering parameters in the .rpt therefore rebinds these
    ''' properties to different fields without any error.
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

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    ''' <summary>
    ''' This is the sixth parameter, at index 5. In Sanade_DarKhastKHarid2 the property with the
    ''' same name sits at index 9, because four p parameters come before it. Index-based code cannot
    ''' be shared between the two reports.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NomayeshShomareSanadDarChap() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

#End Region

End Class
