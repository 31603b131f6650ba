' Wraps the embedded Havale_masraf_tafz.rpt Crystal report as a typed ReportClass. The resource
' properties tell the base class which embedded report to load. The read-only accessors give named
' access to five sections and eleven parameter fields. Every accessor looks up its target by
' position each time it is read, so the indexes must stay in step with the section and parameter
' order inside the .rpt. Overridden setters ignore assignments, which keeps the report's resource
' identity fixed.
Option Strict Off
Option Explicit On

Public Class Havale_masraf_tafz
	Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

	''' <summary>
	''' Fixed source name handed to the base class. It is a different string from the resource file
	''' name and cannot be set.
	''' </summary>
	Public Overrides ReadOnly Property SourceName() As String
	    Get
	        Return "havala_masraf_dakhali1"
	    End Get
	End Property
	
	''' <summary>
	''' Short file name of the embedded report. The setter is empty, so the class cannot be pointed
	''' at another .rpt.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
			Return "Havale_masraf_tafz.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' Always true, and writes are discarded, so the base class always sees the same generator
	''' setting.
	''' </summary>
	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' Formed as the root namespace prefix followed by ResourceName, giving mivirel plus
	''' Havale_masraf_tafz.rpt. If the .rpt is moved or the root namespace is renamed, this string
	''' must be updated to match.
	''' </summary>
	Public Overrides Property FullResourceName() As String
		Get
			Return "mivirel.Havale_masraf_tafz.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' Sections are exposed by zero-based position: Section1 reads Sections(0), and so on up to
	''' Section5 at Sections(4). Adding or reordering sections in the .rpt changes what each
	''' property returns. The attributes keep these properties out of the property grid and out of
	''' designer code serialization.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(1)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(2)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(3)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(4)
		End Get
	End Property
	
	''' <summary>
	''' Parameter accessors use the same positional scheme over DataDefinition.ParameterFields, with
	''' indexes 0 to 10 in declaration order. The names link to fields only through these indexes.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_ha_as() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_ha_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_date_as() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_date_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_sand_as() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_sanad_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_m_m_as() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(6)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_m_m_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(7)
		End Get
	End Property
	
	''' <summary>
	''' The order flips here: Parameter_mab_ta is at index 8, before Parameter_mab_as at 9. In the
	''' earlier pairs the _as field comes before the _ta field. The index decides which field is
	''' returned, not the name.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_mab_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(8)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_mab_as() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(9)
		End Get
	End Property
	
	''' <summary>
	''' Parameter_ndate reads ParameterFields(10), the eleventh field, so the .rpt must define at
	''' least eleven parameters for this accessor to resolve.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_ndate() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(10)
		End Get
	End Property
End Class
