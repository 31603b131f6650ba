' Wraps an embedded Crystal Reports layout as a typed report class, and pairs it with a component
' that builds fresh copies of that report for a cached report source. The report class returns
' fixed resource names so the engine can find and load the layout. It then exposes the loaded
' sections and parameter fields through accessors that index the definition by position. The
' cached wrapper keeps no state of its own: it answers the caching questions with constants and
' creates a new report on demand. The accessors only have something to return once the layout
' named by FullResourceName has been loaded.
Imports System.ComponentModel

Public Class taraz_8_date
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Short name of the embedded layout. The setter throws away whatever is assigned, so
            ' this getter returns the same string every time.
            Return "taraz_8_date.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at True. As with every overridden property in this class, assigning a value
            ' has no effect.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Manifest name the engine uses to locate the embedded layout. It has to equal the
            ' resource's real name, including the mivirel prefix, or the report cannot load.
            Return "mivirel.taraz_8_date.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and skipped by designer serialization, because the value is
    ''' read live from the loaded definition instead of being stored. Every accessor below uses the
    ''' same pair of attributes.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are looked up by position. Adding or removing a section in the layout
            ' shifts every later index, so these accessors would return a different section, or
            ' throw once an index passes the end.
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The group header at index 2 and GroupFooterSection1 at index 4 surround Section3 at
            ' index 3. Keep them paired like this if the grouping in the layout changes.
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mindate() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter fields are positional too: mindate is field 0 and maxdate is field 1 of
            ' the layout's parameter list.
            Return DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_maxdate() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_8() As CrystalDecisions.Shared.IParameterField
        Get
            ' The numbered parameters run backwards here. Parameter_8 is field 2 and Parameter_1
            ' is field 9, so the digit in the name does not give the index; go by the argument
            ' passed to ParameterFields.
            Return DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_7() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_6() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_5() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_4() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_3() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_2() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(8)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_1() As CrystalDecisions.Shared.IParameterField
        Get
            Return DataDefinition.ParameterFields(9)
        End Get
    End Property

End Class

''' <summary>
''' The toolbox icon is the report.bmp resource looked up next to the ExportOptions type. Inheriting
''' Component lets the class be placed and sited in a designer container.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedtaraz_8_date
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " Designer generated code "

#End Region

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always reports the report as cacheable. The setter ignores assigned values, like
            ' every setter on this class.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Returns False for every instance, so this report does not ask the cache to share
            ' database logon information.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant rather than a custom span.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds a new report object on every call. Any reuse between requests is left to the
        ' cache that calls this method.
        Dim rpt As taraz_8_date = New taraz_8_date()
        ' Hands the component's site to the new report so both belong to the same container. If
        ' this component is not sited, Site is Nothing and the report is left unsited as well.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Ignores the request and returns Nothing for every call, so no custom cache key is ever
        ' supplied.
        Dim key As String = Nothing
        Return key
    End Function

End Class
