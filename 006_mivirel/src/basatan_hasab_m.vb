''' <summary>
''' Wraps the report stored as the embedded resource mivirel.basatan_hasab_m.rpt as a typed
''' ReportClass, so callers get named section accessors instead of indexing sections themselves.
''' Cachedbasatan_hasab_m.CreateReport builds a new instance of this class and passes along its own
''' Site, which is how the cached-report wrapper reaches it. The name properties all return
''' constants and discard anything assigned, so the resource lookup cannot be redirected at run
''' time. The five Section properties read ReportDefinition.Sections by position, so they depend on
''' the .rpt keeping at least five sections in the same order.
''' </summary>
Public Class basatan_hasab_m
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Read-only and fixed to yaft_sanad_kol, which differs from both the class name and the
    ''' resource name, so it cannot be derived from either.
    ''' </summary>
    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "yaft_sanad_kol"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "basatan_hasab_m.rpt"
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

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.basatan_hasab_m.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) and the Hidden serialization setting keep these accessors out of the
    ''' property grid and out of designer-generated code. Section1 maps to index 0 and Section5 to
    ''' index 4.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
        Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class
