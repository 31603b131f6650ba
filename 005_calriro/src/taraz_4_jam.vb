' Binds a report class to the embedded layout taraz_4_jam.rpt and exposes its five sections and
' twenty-three parameter fields as typed properties. Every accessor reads
' ReportDefinition.Sections or DataDefinition.ParameterFields by position. A reordering inside the
' .rpt file would therefore silently attach these names to different fields. Cachedtaraz_4_jam
' creates instances of this class through its CreateReport method.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class taraz_4_jam
  Inherits ReportClass

  ''' <summary>
  ''' Only the .rpt file name is returned. The setter here, as everywhere in this class, ignores
  ''' what is assigned, so the layout cannot be switched at run time.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "taraz_4_jam.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Always True; assignments are dropped.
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
  ''' The calriro prefix follows the usual manifest resource naming of namespace plus file name. The
  ''' string has to stay equal to the embedded resource's name for the layout to be found.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "calriro.taraz_4_jam.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' These attributes keep the accessors out of the Properties window and out of designer-generated
  ''' code, since each value comes from the loaded layout rather than from settings stored with the
  ''' component.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Section1 through Section5 map to zero-based indexes 0 through 4. A layout with fewer
      ' sections leaves the later accessors with no matching entry.
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  ''' <summary>
  ''' Parameters are likewise taken by position, index 0 for tarikh up to index 22 for
  ''' DateDarGozaresh.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_tarikh() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(0)
    End Get
  End Property

  ''' <summary>
  ''' mablag_ta is index 1 and mablag_az is index 2 in this report, the reverse of taraz_2_vabaste.
  ''' Code that serves both reports must not reuse one raw index for the same name.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_mablag_ta() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(1)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_mablag_az() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(2)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_noe_sanad() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(3)
    End Get
  End Property

  ''' <summary>
  ''' az_hesab and ta_hesab take indexes 4 and 5 here. taraz_2_vabaste has ta_hesab at 4 and
  ''' az_hesab at 7.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_az_hesab() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(4)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_ta_hesab() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(5)
    End Get
  End Property

  ''' <summary>
  ''' name_hesab_ta at 6 and name_hesab_az at 7 are each one place later than in taraz_2_vabaste.
  ''' Indexes 8 to 13 hold the same names in both reports.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name_hesab_ta() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(6)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name_hesab_az() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(7)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(8)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_samat1() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(9)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name1() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(10)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_samat2() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(11)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(12)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_samat3() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(13)
    End Get
  End Property

  ''' <summary>
  ''' Indexes 14 to 17 run code_s_min, code_s_max, date_s_min, date_s_max. In taraz_2_vabaste the
  ''' same four names fill indexes 15 to 18 with max before min.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_code_s_min() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(14)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_code_s_max() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(15)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_date_s_min() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(16)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_date_s_max() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(17)
    End Get
  End Property

  ''' <summary>
  ''' shercat is index 18 here against 14 in taraz_2_vabaste. sal at 19 and moshakhasat at 20 match
  ''' in both reports.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_shercat() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(18)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_sal() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(19)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_moshakhasat() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(20)
    End Get
  End Property

  ''' <summary>
  ''' Index 21 belongs to AmzakonandeTaraz here, where taraz_2_vabaste has noe at the same index.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_AmzakonandeTaraz() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(21)
    End Get
  End Property

  ''' <summary>
  ''' DateDarGozaresh is index 22 in both reports and is the last parameter field this class
  ''' exposes.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DateDarGozaresh() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(22)
    End Get
  End Property

End Class
