' Typed wrapper over the embedded RPTmoin_jamesanadB.rpt report, created by
' CachedRPTmoin_jamesanadB.CreateReport. It differs from RPTmoin_jamesanad in its section layout:
' eleven sections including three group headers and three group footers, against five there. Its
' nineteen parameter accessors use the same names and indexes as that class, so code filling
' parameters through these properties works on either report. Every accessor reads the loaded
' report by fixed position on each call and is hidden from the Properties window and designer
' serialization.
Option Compare Text

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class RPTmoin_jamesanadB
    Inherits ReportClass

    ''' <summary>
    ''' File name of the embedded report; FullResourceName ends with this same string, so a rename
    ''' must touch both.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RPTmoin_jamesanadB.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; the assignment is ignored, as in the other overrides of this class.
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
            ' Root namespace, a dot and the file name: "calriro" + "." + "RPTmoin_jamesanadB.rpt".
            Return "calriro.RPTmoin_jamesanadB.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Report Sections "

    ''' <summary>
    ''' Section accessors follow the index order of ReportDefinition.Sections, 0 through 10, so the
    ''' report must hold at least eleven sections.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Section1() As Section
        Get
            ' Section1 and Section2 at 0 and 1 match the first two section accessors of
            ' RPTmoin_jamesanad.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Group headers 1, 2 and 3 take indexes 2, 3 and 4, just ahead of Section3 at 5.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property GroupHeaderSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Section3 here is index 5, whereas the same-named property in RPTmoin_jamesanad returns index
    ''' 2, so a section number does not carry over between the two report classes.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Footers come in reverse: GroupFooterSection3 at 6, 2 at 7, 1 at 8, so header 1 at index 2
    ''' and footer 1 at index 8 enclose the other two pairs.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property GroupFooterSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' Section4 and Section5 follow the last group footer at 9 and 10; in the other report class
    ''' they are 3 and 4.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Section5() As Section
        Get
            ' Index 10 is the highest section index used, the eleventh entry.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

#End Region

#Region " Parameter Definitions "

    ''' <summary>
    ''' Parameters are fetched by position in DataDefinition.ParameterFields, not by name;
    ''' reordering them in the .rpt changes what each accessor returns without any error here.
    ''' </summary>
    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_bad_m() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_bas_m() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_code_hesab() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_name_hesab() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_tarikh() As IParameterField
        Get
            ' Index 4: Parameter_tarikh is fifth, after bad_m, bas_m, code_hesab and name_hesab.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_name_sh() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_name3() As IParameterField
        Get
            ' name3 and samat3 at 6 and 7 come before name2 and samat2 at 8 and 9, and before
            ' name1 and samat1 at 10 and 11. The digits in the names count down as the index
            ' rises.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_samat3() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_name2() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_samat2() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_name1() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_samat1() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_moshakhasat() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_AmzakonandeDafater() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_CodeHK() As IParameterField
        Get
            ' CodeHK and NameHk at 14 and 15 sit right after AmzakonandeDafater at 13, the same
            ' positions the other report class uses.
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_NameHk() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_date_s_max() As IParameterField
        Get
            ' date_s_max takes 16 and date_s_min 17, the max-named field first.
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_date_s_min() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property

    <Browsable(False)> _
   <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_DateDarGozaresh() As IParameterField
        Get
            ' Index 18 is the last, so all nineteen accessors need the report to define at least
            ' nineteen parameter fields.
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property

#End Region

End Class
