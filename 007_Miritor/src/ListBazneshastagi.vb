Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class ListBazneshastagi
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' This is the short file name of the layout. It and FullResourceName must match the embedded
    ''' .rpt, or the base class cannot find the layout. The setter ignores its value, so the name
    ''' cannot be changed at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ListBazneshastagi.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The getter always returns True, and assignments are discarded just like the resource names
    ''' above.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' This is the namespace-qualified name under which the .rpt is embedded in the assembly. If
    ''' the root namespace or the file name changes, this string must change with it, or loading the
    ''' layout fails.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Miritor.ListBazneshastagi.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

#Region "Section and Parameter Definitions"

    ''' <summary>
    ''' The five section properties are hidden from the property grid and kept out of designer
    ''' serialization. They are computed from the loaded definition each time, so there is nothing
    ''' to persist. Section1 is position 0 in ReportDefinition.Sections.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    ''' <summary>
    ''' Position 1 in Sections. Adding or removing a section in the .rpt shifts what every later
    ''' SectionN returns.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    ''' <summary>
    ''' Position 2 in Sections; the pattern is SectionN maps to index N minus 1.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    ''' <summary>
    ''' Position 3 in Sections. For example, Section4 gives 4 - 1 = 3.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    ''' <summary>
    ''' Position 4 in Sections is the last one exposed here. A layout with fewer than five sections
    ''' makes this getter fail on an index out of range.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' The parameter properties follow the same positional rule as the sections, but they index
    ''' DataDefinition.ParameterFields from 0 to 50. Parameter_dateroz is position 0. When the
    ''' .rpt's parameter list is reordered, these names silently point at different fields instead
    ''' of failing.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_dateroz() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(0)
        End Get
    End Property
    ''' <summary>
    ''' Position 1 in ParameterFields.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CodeDastgah() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(1)
        End Get
    End Property
    ''' <summary>
    ''' Position 2 in ParameterFields.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NameDastgah() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(2)
        End Get
    End Property
    ''' <summary>
    ''' Position 3 in ParameterFields.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Tadatd() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(3)
        End Get
    End Property
    ''' <summary>
    ''' Position 4 in ParameterFields.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Sal() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(4)
        End Get
    End Property
    ''' <summary>
    ''' Position 5 in ParameterFields. It directly precedes the numbered Mab run.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mah() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(5)
        End Get
    End Property
    ''' <summary>
    ''' Mab1 through Mab14 occupy positions 6 to 19, so MabN is Item(N + 5). For example, Mab1 gives
    ''' 1 + 5 = 6.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(6)
        End Get
    End Property
    ''' <summary>
    ''' Mab2 is 2 + 5 = 7.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(7)
        End Get
    End Property
    ''' <summary>
    ''' Mab3 is 3 + 5 = 8.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(8)
        End Get
    End Property
    ''' <summary>
    ''' Mab4 is 4 + 5 = 9.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(9)
        End Get
    End Property
    ''' <summary>
    ''' Mab5 is 5 + 5 = 10.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(10)
        End Get
    End Property
    ''' <summary>
    ''' Mab6 is 6 + 5 = 11.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab6() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(11)
        End Get
    End Property
    ''' <summary>
    ''' Mab7 is 7 + 5 = 12.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab7() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(12)
        End Get
    End Property
    ''' <summary>
    ''' Mab8 is 8 + 5 = 13.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab8() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(13)
        End Get
    End Property
    ''' <summary>
    ''' Mab9 is 9 + 5 = 14.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab9() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(14)
        End Get
    End Property
    ''' <summary>
    ''' Mab10 is 10 + 5 = 15.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab10() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(15)
        End Get
    End Property
    ''' <summary>
    ''' Mab11 is 11 + 5 = 16.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab11() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(16)
        End Get
    End Property
    ''' <summary>
    ''' Mab12 is 12 + 5 = 17.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab12() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(17)
        End Get
    End Property
    ''' <summary>
    ''' Mab13 is 13 + 5 = 18.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab13() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(18)
        End Get
    End Property
    ''' <summary>
    ''' Mab14 is 14 + 5 = 19, the last of the Mab run. Inserting a parameter inside the run would
    ''' shift it and every getter after it.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mab14() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(19)
        End Get
    End Property
    ''' <summary>
    ''' Position 20 in ParameterFields. It sits between the Mab run and the m run, so those two
    ''' offsets depend on it staying here.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(20)
        End Get
    End Property
    ''' <summary>
    ''' Position 21 in ParameterFields.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Mabh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(21)
        End Get
    End Property
    ''' <summary>
    ''' Position 22 in ParameterFields. It is the last parameter before the m run.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Masol() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(22)
        End Get
    End Property
    ''' <summary>
    ''' The m run covers positions 23 to 36, so mN is Item(N + 22). For example, m1 gives 1 + 22 =
    ''' 23.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(23)
        End Get
    End Property
    ''' <summary>
    ''' m2 is 2 + 22 = 24.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(24)
        End Get
    End Property
    ''' <summary>
    ''' m3 is 3 + 22 = 25.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(25)
        End Get
    End Property
    ''' <summary>
    ''' m4 is 4 + 22 = 26.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(26)
        End Get
    End Property
    ''' <summary>
    ''' m5 is 5 + 22 = 27.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(27)
        End Get
    End Property
    ''' <summary>
    ''' m6 is 6 + 22 = 28.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m6() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(28)
        End Get
    End Property
    ''' <summary>
    ''' m7 is 7 + 22 = 29.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m7() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(29)
        End Get
    End Property
    ''' <summary>
    ''' m8 is 8 + 22 = 30.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m8() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(30)
        End Get
    End Property
    ''' <summary>
    ''' m9 is 9 + 22 = 31.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m9() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(31)
        End Get
    End Property
    ''' <summary>
    ''' m10 is 10 + 22 = 32.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m10() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(32)
        End Get
    End Property
    ''' <summary>
    ''' m11 is 11 + 22 = 33.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m11() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(33)
        End Get
    End Property
    ''' <summary>
    ''' m12 is 12 + 22 = 34.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m12() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(34)
        End Get
    End Property
    ''' <summary>
    ''' m13 is 13 + 22 = 35.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m13() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(35)
        End Get
    End Property
    ''' <summary>
    ''' m14 is 14 + 22 = 36, the end of the m run. The s run starts at the next position with no
    ''' gap.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_m14() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(36)
        End Get
    End Property
    ''' <summary>
    ''' The s run covers positions 37 to 50, so sN is Item(N + 36). For example, s1 gives 1 + 36 =
    ''' 37.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(37)
        End Get
    End Property
    ''' <summary>
    ''' s2 is 2 + 36 = 38.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(38)
        End Get
    End Property
    ''' <summary>
    ''' s3 is 3 + 36 = 39.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(39)
        End Get
    End Property
    ''' <summary>
    ''' s4 is 4 + 36 = 40.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(40)
        End Get
    End Property
    ''' <summary>
    ''' s5 is 5 + 36 = 41.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(41)
        End Get
    End Property
    ''' <summary>
    ''' s6 is 6 + 36 = 42.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s6() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(42)
        End Get
    End Property
    ''' <summary>
    ''' s7 is 7 + 36 = 43.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s7() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(43)
        End Get
    End Property
    ''' <summary>
    ''' s8 is 8 + 36 = 44.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s8() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(44)
        End Get
    End Property
    ''' <summary>
    ''' s9 is 9 + 36 = 45.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s9() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(45)
        End Get
    End Property
    ''' <summary>
    ''' s10 is 10 + 36 = 46.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s10() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(46)
        End Get
    End Property
    ''' <summary>
    ''' s11 is 11 + 36 = 47.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s11() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(47)
        End Get
    End Property
    ''' <summary>
    ''' s12 is 12 + 36 = 48.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s12() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(48)
        End Get
    End Property
    ''' <summary>
    ''' s13 is 13 + 36 = 49.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s13() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(49)
        End Get
    End Property
    ''' <summary>
    ''' s14 is 14 + 36 = 50, the highest index read. The layout therefore needs at least 51
    ''' parameter fields, or this getter fails on an index out of range.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_s14() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields.Item(50)
        End Get
    End Property

#End Region

End Class
