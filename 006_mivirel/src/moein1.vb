' Wraps the embedded moein1.rpt report as a typed Crystal ReportClass. It fixes the source and
' resource names and exposes five sections by position, with no parameter accessors. The
' overridden setters ignore assignments, so the report this class loads stays fixed.
Option Strict Off
Option Explicit On

Public Class moein1
	Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

	''' <summary>
	''' Fixed source name given to the base class. It differs from the class and resource file
	''' names.
	''' </summary>
	Public Overrides ReadOnly Property SourceName() As String
	    Get
	        Return "hasab_moein"
	    End Get
	End Property
	
	Public Overrides Property ResourceName() As String
		Get
			Return "moein1.rpt"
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
	
	''' <summary>
	''' Must equal the root namespace plus ResourceName, mivirel.moein1.rpt, for the embedded report
	''' to be found.
	''' </summary>
	Public Overrides Property FullResourceName() As String
		Get
			Return "mivirel.moein1.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property
	
	''' <summary>
	''' Named differently from its neighbours but still reads position 1. The name is only a label,
	''' and the index decides which section is returned.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false), _
	 Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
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
