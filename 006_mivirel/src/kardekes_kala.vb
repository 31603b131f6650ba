' Wraps the embedded kardekes_kala.rpt Crystal report, exposing five sections and nine parameter
' fields by position. Only the resource names and the generator flag are overridden. SourceName is
' not overridden, so the base class value applies. Every accessor re-reads the report definition
' by index on each access, so the indexes here must match the parameter and section order stored
' in the .rpt.
Option Strict Off
Option Explicit On

Public Class kardekes_kala
	Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
	
	''' <summary>
	''' File name of the embedded report. The empty setter means assignments leave it unchanged.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
			Return "kardekes_kala.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' Fixed at true regardless of what is assigned.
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
	''' The namespace-qualified form of ResourceName used to find the embedded resource. It must
	''' change together with ResourceName and the root namespace.
	''' </summary>
	Public Overrides Property FullResourceName() As String
		Get
			Return "mivirel.kardekes_kala.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' The five section accessors read Sections(0) to Sections(4). The attributes hide them from
	''' the property grid and from designer serialization, so they are for use from code only.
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
	''' Parameter accessors index DataDefinition.ParameterFields from 0 to 8 in declaration order,
	''' reading the collection on every access. A parameter added or moved in the .rpt shifts every
	''' accessor after it.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_code_a() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name_a() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_code_k() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name_k() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property
	
	''' <summary>
	''' The date pair sits at indexes 4 and 5, with the _as field first, matching the sibling
	''' kardekes_kala_m wrapper.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_date_as() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_date_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property
	
	''' <summary>
	''' Parameter_code is at index 6 and Parameter_name at 7. The kardekes_kala_m wrapper has these
	''' two the other way round, so code that fills parameters by position cannot reuse the same
	''' indexes for both reports.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_code() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(6)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(7)
		End Get
	End Property
	
	''' <summary>
	''' Parameter_NoeK is index 8, the ninth and last field exposed here. The .rpt must define at
	''' least nine parameters for this accessor to find a field.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_NoeK() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(8)
		End Get
	End Property
End Class
