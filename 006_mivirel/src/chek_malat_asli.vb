''' <summary>
''' Exposes the embedded report mivirel.chek_malat_asli.rpt as a typed ReportClass, with named
''' accessors for its five sections and three parameters. Every accessor reads the loaded definition
''' by position: sections come from ReportDefinition.Sections and parameters from
''' DataDefinition.ParameterFields. The names are therefore only labels, and the .rpt must keep the
''' same order and count. The resource-name properties and NewGenerator return constants and ignore
''' assignment, so the report this class loads is fixed at compile time.
''' </summary>
Public Class chek_malat_asli
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The setter discards the value, so assigning a different file name has no effect; the getter
    ''' always returns this constant.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "chek_malat_asli.rpt"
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
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Pairs with ResourceName: it names the same file, prefixed with the mivirel namespace.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.chek_malat_asli.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position, not name, decides the section: the report footer is index 3 and the page
            ' footer is index 4. Reordering sections in the .rpt would silently swap what these
            ' two properties return.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameter properties index ParameterFields in stored order: date_h is 0, mab_h is 1 and vagh
    ''' is 2. Adding a parameter ahead of these in the .rpt would shift every index, and each
    ''' property would then return its neighbour.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date_h() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mab_h() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_vagh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
End Class
