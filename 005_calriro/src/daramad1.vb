' Typed Crystal Reports document for daramad1.rpt, with one parameter and five positional
' sections, plus a caching component. Unlike the daftare_etebarat classes, it also overrides
' SourceName. The cache component creates a fresh daramad1 on each request and copies its Site
' onto it.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Public Class daramad1
    Inherits ReportClass

    ''' <summary>
    ''' Fixed source name returned to the base ReportClass; daramad2 returns the same string.
    ''' </summary>
    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "daramad1"
        End Get
    End Property

    ''' <summary>
    ''' The resource names are constants whose setters discard assignments; FullResourceName adds
    ''' the calriro prefix.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "daramad1.rpt"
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

    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.daramad1.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

	''' <summary>
	''' Sections are read by index 0 through 4 and hidden from designer browsing and serialization.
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
	''' The only parameter exposed, at index 0; a parameter added ahead of it in the layout would
	''' change what this returns.
	''' </summary>
	<Browsable(False)> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_name_sh() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property

End Class

''' <summary>
''' Provides daramad1 reports to the cache through ICachedReport, using constant settings whose
''' setters do nothing.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cacheddaramad1
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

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

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a new daramad1 per call and gives it this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As daramad1 = New daramad1
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Always Nothing, so no custom key is derived from the request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
