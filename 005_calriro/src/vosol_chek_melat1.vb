' Wraps an embedded Crystal Reports layout in a typed report class, giving callers named access to
' five report sections and thirty-seven parameter fields. The base ReportClass finds the layout
' through ResourceName and FullResourceName, and the setters on both discard any assigned value,
' so the resource identity is fixed. Each section or parameter property reads ReportDefinition or
' DataDefinition when it is called and picks its item by a hard-coded zero-based position. The
' mapping from names to items therefore holds only while the .rpt keeps its sections and
' parameters in the same order. Nothing is cached here; every read goes back to the base class's
' definition objects.
Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' Loading, data binding and export come from ReportClass; this subclass only supplies the resource
''' identity, a fixed NewGenerator value, and positional accessors over the loaded definition.
''' </summary>
Public Class vosol_chek_melat1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The three overridden properties below all have setters that ignore the incoming value, so
    ''' reading one after assigning it still returns the constant.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Short file name of the embedded layout; assigning to ResourceName leaves it
            ' unchanged, so this class cannot be pointed at a different .rpt through this
            ' property.
            Return "vosol_chek_melat1.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set

    End Property

    ''' <summary>
    ''' Reported to the base class as a constant True; the setter is a no-op, so no caller can
    ''' switch it off through this property.
    ''' </summary>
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
            ' Root namespace plus file name, matching the manifest name the .rpt is embedded under
            ' only while the project's root namespace stays calriro and the file keeps this name;
            ' if either changes, this string must change with it.
            Return "calriro.vosol_chek_melat1.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides the property from the designer's Properties window, and the Hidden
    ''' serialization setting keeps the designer from writing code that assigns or stores it; every
    ''' accessor below carries the same pair.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections is zero-based, so the one-based name Section1 maps to index 0, and the
            ' order is the order the sections have in the loaded layout.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section2 at index 1; the number in each name is always the index plus one.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 reads index 2; inserting a section ahead of it in the layout would move
            ' this accessor onto a different section without any error.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 reads index 3, one before the last accessor.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
        System.ComponentModel.DesignerSerializationVisibilityAttribute _
       (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 at index 4 is the highest section accessor; nothing here checks how many
            ' sections the layout has, and any section past the fifth is reachable only through
            ' ReportDefinition.Sections directly.
            Return Me.ReportDefinition.Sections(4)
        End Get

    End Property


    ''' <summary>
    ''' Parameter accessors return the IParameterField interface rather than a concrete type, and
    ''' they locate fields by position in DataDefinition.ParameterFields, not by name; renaming a
    ''' parameter in the .rpt keeps this accessor on the same field, but reordering the list
    ''' silently points it at another one.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_sh() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_name_sh is slot 0, the first entry of the report's parameter list.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date_barge() As CrystalDecisions.Shared.IParameterField
        Get
            ' Slot 1; the property name plays no part in the lookup, only the index does.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tadavagh() As CrystalDecisions.Shared.IParameterField
        Get
            ' Slot 2 in the parameter list.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_shomare_hasab() As CrystalDecisions.Shared.IParameterField
        Get
            ' Slot 3 in the parameter list.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_telphon() As CrystalDecisions.Shared.IParameterField
        Get
            ' Slot 4, the last of the five unnumbered parameters that precede the numbered blocks.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property


    ''' <summary>
    ''' Parameter_date1 through Parameter_date6 take six consecutive slots, 5 to 10; the digit in
    ''' each name is the slot minus 4, so date3 reads 3 + 4 = 7.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date1() As CrystalDecisions.Shared.IParameterField
        Get
            ' date1 is slot 1 + 4 = 5, the first slot of the date block.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date3() As CrystalDecisions.Shared.IParameterField
        Get
            ' date3 is slot 7, the middle of the date block.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date5() As CrystalDecisions.Shared.IParameterField
        Get
            ' date5 is slot 5 + 4 = 9.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date6() As CrystalDecisions.Shared.IParameterField
        Get
            ' date6 is slot 10, the last of the date block; the next slot starts the sh_chek
            ' block.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property

    ''' <summary>
    ''' The blocks of six sit back to back, so each later block's offset is 6 more than the one
    ''' before it; Parameter_sh_chekN reads slot N + 10, from sh_chek1 at 11 to sh_chek6 at 16.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_chek1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_chek2() As CrystalDecisions.Shared.IParameterField
        Get
            ' sh_chek2 is 2 + 10 = 12.
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_chek3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_chek4() As CrystalDecisions.Shared.IParameterField
        Get
            ' sh_chek4 is 4 + 10 = 14.
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_chek5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_chek6() As CrystalDecisions.Shared.IParameterField
        Get
            ' sh_chek6 is 16, closing the block that began at 11.
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property

    ''' <summary>
    ''' Parameter_sh_hasabN reads slot N + 16, covering 17 to 22, directly after sh_chek6.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_hasab1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_hasab2() As CrystalDecisions.Shared.IParameterField
        Get
            ' sh_hasab2 is 2 + 16 = 18.
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_hasab3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_hasab4() As CrystalDecisions.Shared.IParameterField
        Get
            ' sh_hasab4 is 4 + 16 = 20.
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_hasab5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sh_hasab6() As CrystalDecisions.Shared.IParameterField
        Get
            ' sh_hasab6 is 22, the last slot of this block.
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property

    ''' <summary>
    ''' Parameter_name_bankN reads slot N + 22, covering 23 to 28; the offset is six higher than in
    ''' the sh_hasab block, as each block holds six parameters.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_bank1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_bank2() As CrystalDecisions.Shared.IParameterField
        Get
            ' name_bank2 is 2 + 22 = 24.
            Return Me.DataDefinition.ParameterFields(24)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_bank3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(25)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_bank4() As CrystalDecisions.Shared.IParameterField
        Get
            ' name_bank4 is 4 + 22 = 26.
            Return Me.DataDefinition.ParameterFields(26)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_bank5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(27)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_bank6() As CrystalDecisions.Shared.IParameterField
        Get
            ' name_bank6 is 28, the end of this block.
            Return Me.DataDefinition.ParameterFields(28)
        End Get
    End Property

    ''' <summary>
    ''' Parameter_mabN reads slot N + 28, covering 29 to 34, the last of the four numbered blocks of
    ''' six.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mab1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(29)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mab2() As CrystalDecisions.Shared.IParameterField
        Get
            ' mab2 is 2 + 28 = 30.
            Return Me.DataDefinition.ParameterFields(30)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mab3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(31)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mab4() As CrystalDecisions.Shared.IParameterField
        Get
            ' mab4 is 4 + 28 = 32.
            Return Me.DataDefinition.ParameterFields(32)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mab5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(33)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mab6() As CrystalDecisions.Shared.IParameterField
        Get
            ' mab6 is slot 34; the next slot belongs to a single unnumbered parameter rather than
            ' a seventh member of the block.
            Return Me.DataDefinition.ParameterFields(34)
        End Get
    End Property

    ''' <summary>
    ''' Parameter_mabh stands outside the mab block despite the similar name; it reads slot 35,
    ''' straight after mab6, not any slot derived from the block formula.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mabh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(35)
        End Get
    End Property


    ''' <summary>
    ''' Parameter_Babat is the highest parameter accessor, so the layout must define at least 37
    ''' parameters (slots 0 to 36) for every property here to reach a field; nothing in this class
    ''' checks that count.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute _
        (System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Babat() As CrystalDecisions.Shared.IParameterField
        Get
            ' Slot 36; a parameter added to the end of the .rpt list has no accessor here and is
            ' reachable only through DataDefinition.ParameterFields directly.
            Return Me.DataDefinition.ParameterFields(36)
        End Get
    End Property

End Class
