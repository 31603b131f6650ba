' Wraps the embedded taraz_asli_8 Crystal Reports layout in a typed report class and adds a
' component that creates it for cached report sources. The report class pins the resource the
' engine loads and reaches five sections and twenty-four parameter fields purely by index, giving
' callers named properties instead of string lookups. The cached component returns a new report
' per CreateReport call, copies its own site onto it, and reports fixed cache settings. Everything
' here holds only while the section and parameter order inside the .rpt file matches the indexes
' used.
Imports System.ComponentModel
Imports CrystalDecisions.ReportSource

''' <summary>
''' ReportClass subclass whose layout comes from the embedded resource named below; properties hold
''' nothing themselves and go back to the loaded definitions every time they are read.
''' </summary>
Public Class taraz_asli_8
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' File name of the embedded layout; assignments are ignored and the getter keeps returning
    ''' this constant.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "taraz_asli_8.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Constant True read by the base class; the setter, like the others here, drops the value.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Full manifest name, root namespace followed by the .rpt file name; renaming either one
    ''' without updating this string leaves the engine unable to find the layout.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "calriro.taraz_asli_8.rpt"
        End Get
        Set(ByVal value As String)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer code generation, because each value is
    ''' looked up in the loaded report rather than set at design time.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Zero-based section lookup: Section1 maps to index 0 through Section5 at index 4, so
            ' moving sections in the layout silently changes which section each property returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the highest section read, so all five section accessors resolve only when
            ' the layout has at least five sections.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameters are located by index in DataDefinition.ParameterFields; the name of the property
    ''' is not used by the engine, so it matches the right field only while the report keeps this
    ''' parameter order.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tarikh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mablag_ta() As CrystalDecisions.Shared.IParameterField
        Get
            ' mablag_ta comes before mablag_az, at 1 and 2, so the pair's index order is the
            ' reverse of what the az/ta naming might suggest.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_mablag_az() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_noe_sanad() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_az_hesab() As CrystalDecisions.Shared.IParameterField
        Get
            ' az_hesab at 4 precedes ta_hesab at 5, yet the name fields that follow put
            ' name_hesab_ta at 6 before name_hesab_az at 7.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ta_hesab() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_hesab_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name_hesab_az() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
        Get
            ' name3 is at 8 while name1 and name2 are at 10 and 12, with samat1, samat2 and samat3
            ' at 9, 11 and 13, so the suffix number is not the index.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_samat1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_samat2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_samat3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_code_s_min() As CrystalDecisions.Shared.IParameterField
        Get
            ' The min and max fields sit side by side, code_s at 14 and 15 and date_s at 16 and
            ' 17, min always first.
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_code_s_max() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date_s_min() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_date_s_max() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_shercat() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_sal() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_moshakhasat() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_noe() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_AmzakonandeTaraz() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DateDarGozaresh() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 23 is the last one given a typed property; further parameters would have to be
            ' read from DataDefinition.ParameterFields by hand.
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property

End Class

    ''' <summary>
    ''' Cached report component for taraz_asli_8: report creation goes through CreateReport and
    ''' every cache setting is a constant; the toolbox icon comes from a bitmap resource alongside
    ''' ExportOptions.
    ''' </summary>
    <ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
    Public Class Cachedtaraz_asli_8
        Inherits Component
        Implements CrystalDecisions.ReportSource.ICachedReport

        ''' <summary>
        ''' Cacheable is always True; the setter body is empty, so assigning False has no effect.
        ''' </summary>
        Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set(ByVal value As Boolean)

            End Set
        End Property

        ''' <summary>
        ''' Logon information is never reported as shared; any assigned value is dropped.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set(ByVal value As Boolean)

            End Set
        End Property

        ''' <summary>
        ''' Uses the library's default timeout constant rather than a report-specific span, and
        ''' assignments do not change it.
        ''' </summary>
        Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set(ByVal value As System.TimeSpan)

            End Set
        End Property

        ''' <summary>
        ''' Creates a fresh taraz_asli_8 on each call, so callers never receive a document already
        ''' used by another caller through this method.
        ''' </summary>
        Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
            Dim rptDoc As taraz_asli_8

            rptDoc = New taraz_asli_8

            ' The new report takes over the component's site and with it that site's container and
            ' services; Nothing is copied when the component has no site.
            rptDoc.Site = Me.Site

            Return rptDoc
        End Function


        ''' <summary>
        ''' Returns Nothing for every request, since key is never assigned after its declaration;
        ''' the request context does not take part in the key.
        ''' </summary>
        Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
            Dim key As String = Nothing

            Return key
        End Function

    End Class
