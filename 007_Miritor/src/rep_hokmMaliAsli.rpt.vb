' Wraps the embedded Crystal Reports file rep_hokmMaliAsli.rpt in a typed class so that calling
' code can load it and reach its parts by name instead of by index. The resource-name overrides
' tell the inherited ReportClass which embedded resource to load. The remaining read-only
' properties each return one section or one parameter field by its fixed zero-based position in
' the loaded definition. Every index is hard-coded, so the positions in the .rpt file and in this
' class must stay in step; otherwise a property returns the wrong item or fails once the report is
' loaded.
#Region "Report class for rep_hokmMaliAsli.rpt"
''' <summary>
''' Adds no fields and no state of its own: all behaviour comes from ReportClass, and each accessor
''' reads ReportDefinition or DataDefinition from the base class again on every call.
''' </summary>
Public Class rep_hokmMaliAsli
Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

''' <summary>
''' Always returns the same literal, with no setter, so reading it never depends on whether the
''' report has been loaded.
''' </summary>
Public Overrides ReadOnly Property SourceName() As String
    Get
        Return "p_Ev_Ahkam_Moshakhasat_show"
    End Get
End Property

  ''' <summary>
  ''' Only runs the base constructor. Loading the .rpt resource is left to the base class, which
  ''' uses the resource-name properties below.
  ''' </summary>
  Public Sub New()
    MyBase.New()
  End Sub

  ''' <summary>
  ''' Returns the bare file name with no namespace. The setter ignores assignments, so a caller
  ''' cannot point this instance at a different file.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "rep_hokmMaliAsli.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Fixed at True with a setter that ignores assignments, so the value the base class sees cannot
  ''' be changed from outside.
  ''' </summary>
  Public Overrides Property NewGenerator() As Boolean
    Get
      Return true
    End Get
    Set(ByVal value As Boolean)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' This is the namespace plus the file name. It has to match the embedded resource name, so
  ''' renaming the Miritor namespace or the .rpt file means updating this string too. The setter
  ''' ignores assignments.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "Miritor.rep_hokmMaliAsli.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Browsable(False) hides the accessor from the property grid, and
  ''' DesignerSerializationVisibility.Hidden stops the designer from writing its value into
  ''' generated code. Every section and parameter accessor below repeats this pair for the same
  ''' reason.
  ''' </summary>
  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Section1 to Section5 map to Sections(0) to Sections(4), so the report is expected to have
      ' at least five sections. If the .rpt has fewer, the higher-numbered accessors fail when
      ' read.
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Numbering is offset by one, so Section2 reads index 1. Each accessor reads the collection
      ' again on every call and holds no cached value.
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Inserting or removing a section in the .rpt designer shifts this index and every later
      ' one, so these getters must be updated with it.
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Section4 is at index 3, following the same offset-by-one rule as the other section
      ' accessors.
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Index 4 is the highest section position referenced. Any section the report has beyond it
      ' has no typed accessor here.
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  ''' <summary>
  ''' The parameter accessors follow the order of DataDefinition.ParameterFields, not the order of
  ''' their names. Parameter_samat1 is position 0, and the last accessor reads position 34, so the
  ''' report must define at least 35 parameter fields.
  ''' </summary>
  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_samat1() As CrystalDecisions.[Shared].IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(0)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name1() As CrystalDecisions.[Shared].IParameterField
    Get
      ' The first six fields alternate between samat and name pairs. Parameter_name1 at index 1
      ' belongs with Parameter_samat1 at index 0.
      Return Me.DataDefinition.ParameterFields(1)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_samat2() As CrystalDecisions.[Shared].IParameterField
    Get
      ' The second samat and name pair starts at index 2.
      Return Me.DataDefinition.ParameterFields(2)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name2() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_name2 is position 3. If a parameter is added before it in the .rpt, this getter
      ' returns that new field instead.
      Return Me.DataDefinition.ParameterFields(3)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_samat3() As CrystalDecisions.[Shared].IParameterField
    Get
      ' The third pair begins here: samat3 is at index 4 and name3 is at index 5.
      Return Me.DataDefinition.ParameterFields(4)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name3() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Index 5 is the last of the three alternating pairs. The suffixed name fields follow from
      ' index 6.
      Return Me.DataDefinition.ParameterFields(5)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_namea() As CrystalDecisions.[Shared].IParameterField
    Get
      ' The names namea, namesh, nameb and namedy occupy indexes 6 to 9 in that order.
      Return Me.DataDefinition.ParameterFields(6)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_namesh() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_namesh is at index 7, between namea and nameb.
      Return Me.DataDefinition.ParameterFields(7)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_nameb() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Index 8 is Parameter_nameb.
      Return Me.DataDefinition.ParameterFields(8)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_namedy() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_namedy at index 9 is the last of the suffixed name fields before the
      ' underscore-named fields.
      Return Me.DataDefinition.ParameterFields(9)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name_madrak() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Indexes 10 to 12 hold the three underscore-named fields, starting with
      ' Parameter_name_madrak.
      Return Me.DataDefinition.ParameterFields(10)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_name_reshte() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_name_reshte is index 11.
      Return Me.DataDefinition.ParameterFields(11)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_vazhiet_nazam() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_vazhiet_nazam at index 12 ends the named block. The numbered p fields begin at
      ' index 13.
      Return Me.DataDefinition.ParameterFields(12)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p1() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Each p accessor reads index (number + 12) for p1 to p5. For example, Parameter_p1 reads 13
      ' and Parameter_p5 reads 17.
      Return Me.DataDefinition.ParameterFields(13)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p2() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, p2 reads 14.
      Return Me.DataDefinition.ParameterFields(14)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p3() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, p3 reads 15.
      Return Me.DataDefinition.ParameterFields(15)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p4() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, p4 reads 16.
      Return Me.DataDefinition.ParameterFields(16)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p5() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, p5 reads 17, which is the last p accessor that fits the number
      ' plus 12 pattern.
      Return Me.DataDefinition.ParameterFields(17)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p7() As CrystalDecisions.[Shared].IParameterField
    Get
      ' The pattern breaks here. Parameter_p7 reads index 18 and Parameter_p6 reads 19, matching
      ' the order in the report definition, so renumbering these getters by their names would swap
      ' the two fields.
      Return Me.DataDefinition.ParameterFields(18)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p6() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_p6 is at index 19, after p7 at 18.
      Return Me.DataDefinition.ParameterFields(19)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p8() As CrystalDecisions.[Shared].IParameterField
    Get
      ' The pattern resumes for the last two p fields: p8 reads 20 and p9 reads 21.
      Return Me.DataDefinition.ParameterFields(20)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_p9() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_p9 at index 21 is the last numbered p field.
      Return Me.DataDefinition.ParameterFields(21)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_TedadFarzand() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_TedadFarzand sits alone at index 22, between the p block and the s block.
      Return Me.DataDefinition.ParameterFields(22)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s1() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Each s accessor reads index (number + 22). For example, Parameter_s1 reads 23 and
      ' Parameter_s9 reads 31.
      Return Me.DataDefinition.ParameterFields(23)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s2() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, s2 reads 24.
      Return Me.DataDefinition.ParameterFields(24)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s3() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, s3 reads 25.
      Return Me.DataDefinition.ParameterFields(25)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s4() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, s4 reads 26.
      Return Me.DataDefinition.ParameterFields(26)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s5() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, s5 reads 27.
      Return Me.DataDefinition.ParameterFields(27)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s6() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, s6 reads 28.
      Return Me.DataDefinition.ParameterFields(28)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s7() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, s7 reads 29.
      Return Me.DataDefinition.ParameterFields(29)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s8() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Following the rule above, s8 reads 30.
      Return Me.DataDefinition.ParameterFields(30)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_s9() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Index 31 closes the s block. Two fields, maha and mahb, follow it.
      Return Me.DataDefinition.ParameterFields(31)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_maha() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_maha is at index 32 and Parameter_mahb at 33.
      Return Me.DataDefinition.ParameterFields(32)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_mahb() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Parameter_mahb is at index 33, directly after maha.
      Return Me.DataDefinition.ParameterFields(33)
    End Get
  End Property

  <Global.System.ComponentModel.Browsable(False), _
   Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DateEjra() As CrystalDecisions.[Shared].IParameterField
    Get
      ' Index 34 is the highest parameter position this class reads. A report with fewer than 35
      ' parameter fields makes this getter fail, while any extra fields after it can still be
      ' reached through DataDefinition.ParameterFields directly.
      Return Me.DataDefinition.ParameterFields(34)
    End Get
  End Property
 
End Class
#End Region
