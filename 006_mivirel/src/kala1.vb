' Wraps the embedded kala1.rpt report as a typed Crystal ReportClass. It fixes the source and
' resource names and gives positional access to five report sections, with no parameter accessors.
' The overridden setters do nothing, so the embedded resource this class loads cannot be switched
' from outside.
Option Strict Off
Option Explicit On

Public Class kala1
	Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

	Public Overrides ReadOnly Property SourceName() As String
	    Get
	        Return "kala1"
	    End Get
	End Property
	
	Public Overrides Property ResourceName() As String
		Get
			Return "kala1.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	Public Overrides Property FullResourceName() As String
		Get
			' Must equal the root namespace plus ResourceName, here mivirel.kala1.rpt, for the
			' embedded report to be located. Renaming the .rpt means changing both strings.
			Return "mivirel.kala1.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' Section1 to Section5 map to Sections(0) to Sections(4) by position. Reordering sections in
	''' the report designer changes which section each name returns, even though the names stay the
	''' same.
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
End Class
