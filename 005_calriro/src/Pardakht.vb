' Wraps the report layout embedded in the assembly as calriro.Pardakht.rpt as a typed ReportClass,
' so callers can reach its sections and parameter fields by property instead of by raw index. The
' resource-name properties tell the base class which embedded layout to load. The section and
' parameter properties then read from the loaded ReportDefinition and DataDefinition. Every
' accessor maps one fixed position to one name, so the class stays correct only while the order of
' sections and parameter fields stored in the .rpt file matches the indexes written here.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine

Public Class Pardakht
    Inherits ReportClass

    ''' <summary>
    ''' Gives this report its own fixed SourceName; of the three report classes here, only this one
    ''' overrides it. There is no setter, so the value cannot be changed at run time.
    ''' </summary>
    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "Pardakht1"
        End Get
    End Property

    ''' <summary>
    ''' The getter returns only the bare file name, without the namespace prefix that
    ''' FullResourceName carries. The setter discards whatever is assigned, so setting ResourceName
    ''' from outside leaves the report bound to the same layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Pardakht.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The getter is fixed at True and the setter ignores its argument, so every instance behaves
    ''' the same whatever a caller assigns.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' The name is the root namespace joined to the file name, here calriro plus Pardakht.rpt. If
    ''' the .rpt file is renamed or moved, or the root namespace changes, this string must change
    ''' with it, or the base class will look for a resource name that no longer exists. The empty
    ''' setter keeps the name constant.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.Pardakht.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' The two attributes hide the property from the property grid and stop the designer from
    ''' writing it out, since its value always comes from the loaded report. Section1 is the entry
    ''' at position 0 in ReportDefinition.Sections, so it depends only on section order in the
    ''' layout, not on any section name.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property


    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 1; each SectionN property returns index N minus 1.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property


    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    ''' <summary>
    ''' Section5 at index 4 is the last section this class exposes. Reading it assumes the layout
    ''' has at least five sections.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameters are fetched by position in DataDefinition.ParameterFields, not by name. Index 0
    ''' is whatever field the .rpt lists first, so reordering parameters in the layout silently
    ''' shifts what every property below returns.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_sh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mablag_horofi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tarikh() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_tarikh sits at index 2 in all three report classes here. Code that sets it
            ' by position therefore works the same for each of them.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
        Get
            ' Here the name2 and samat2 pair comes at indexes 3 and 4, ahead of name3 and samat3
            ' at 5 and 6. The other two report classes put the 3 pair first. For example,
            ' Parameter_name3 is index 5 here but index 3 in nagde_chek and odat_chek, so the same
            ' property name does not mean the same position across classes.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_samat2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_samat3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_AmzakonandeDaryaft() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 7 is the last parameter exposed, giving eight fields at positions 0 through 7.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property


End Class
