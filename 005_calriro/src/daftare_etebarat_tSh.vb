' Declares the typed Crystal Reports document for daftare_etebarat_tSh.rpt and its caching
' companion. It follows the same pattern as daftare_etebarat_tDehA but reads fifteen parameters
' instead of sixteen. Every section and parameter property maps a fixed index onto the engine's
' collections, so the layout's order is the only link between a property and what it returns.
' Cacheddaftare_etebarat_tSh creates a new daftare_etebarat_tSh per CreateReport call and passes
' its Site along. Its caching settings are constants.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Public Class daftare_etebarat_tSh
    Inherits ReportClass

    ''' <summary>
    ''' Constant resource name; assignments are swallowed by the empty setter.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "daftare_etebarat_tSh.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must name the embedded .rpt exactly, with the calriro prefix; renaming the resource without
    ''' changing this string breaks the link between the class and its layout.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.daftare_etebarat_tSh.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

	''' <summary>
	''' Section properties read ReportDefinition.Sections by position, 0 through 4, and are hidden
	''' from the property grid and from designer serialization.
	''' </summary>
	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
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

	''' <summary>
	''' Despite its name, this is simply the section at index 2.
	''' </summary>
	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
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
	''' Parameter 0 of the layout; the property name is never compared with the parameter's name in
	''' the .rpt, so only the order of fields there decides what each accessor returns.
	''' </summary>
	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_tarikh_az() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_tarikh_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_sanad_az() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_sanad_ta() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_code_hesab() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name_hesab() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name_sh() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(6)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_sal() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(7)
		End Get
	End Property

	''' <summary>
	''' Same descending name/samat pairing as in daftare_etebarat_tDehA, occupying indices 8 through
	''' 13.
	''' </summary>
	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(8)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_samat3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(9)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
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
	Public ReadOnly Property Parameter_name1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(12)
		End Get
	End Property

	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_samat1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(13)
		End Get
	End Property

	''' <summary>
	''' Index 14 is the last parameter read by this class; the layout may hold more fields, but none
	''' is exposed here.
	''' </summary>
	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_boje() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(14)
		End Get
	End Property

End Class

''' <summary>
''' Caching companion for daftare_etebarat_tSh; the engine gets reports from it through
''' ICachedReport.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cacheddaftare_etebarat_tSh
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' IsCacheable, ShareDBLogonInfo and CacheTimeOut return fixed values and ignore assignments.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Uses the library's default cache timeout constant.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' A new report each call, carrying this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As daftare_etebarat_tSh = New daftare_etebarat_tSh
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' No custom cache key; the request is not examined.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
