' Wraps an embedded Crystal report that has group sections and sixteen parameter fields.
' gozareshe_mojoodye_Amval_megdary2 gives the ReportClass base the resource names to load, then
' exposes nine sections, including two group headers and two group footers, and the parameters as
' read-only properties that index into the loaded definition by position.
' Cachedgozareshe_mojoodye_Amval_megdary2 is an ICachedReport component that declares the report
' cacheable with the default timeout and constructs a new sited report instance on request.
' Setters in both classes accept a value and discard it.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' All members read positional slots from the loaded definition, so the property-to-index mapping
''' below is valid only while the .rpt keeps the same sections and parameters in the same order.
''' </summary>
Public Class gozareshe_mojoodye_Amval_megdary2
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' Has to equal the embedded file name exactly, spaces included.
            Return "gozareshe mojoodye Amval_megdary2.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Constant True; setting it changes nothing.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' Root namespace mivirel plus the file name, the key under which the .rpt is embedded;
            ' rename both strings together.
            Return "mivirel.gozareshe mojoodye Amval_megdary2.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(false) keeps this out of the property grid and Hidden stops the designer from
    ''' serializing it.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section1 is index 0 and Section2 index 1.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Group headers are nested in reverse number order: GroupHeaderSection2 is index 2 and
            ' GroupHeaderSection1 index 3, both before the detail at index 4.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Footers close in the opposite order to the headers: GroupFooterSection1 at 5, then
            ' GroupFooterSection2 at 6, so the group numbered 1 sits inside group 2.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 8 is the last of nine sections; a layout with fewer sections makes this getter
            ' fail.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_anbar_ta() As CrystalDecisions.Shared.IParameterField
        Get
            ' The first four pairs put _ta before _as: anbar_ta 0, anbar_as 1, groh_ta 2, groh_as
            ' 3, and date_ta 4 before date_as 5, unlike the _as-first order of some other pairs.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_anbar_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_groh_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_groh_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_date_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_date_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_kala_ta() As CrystalDecisions.Shared.IParameterField
        Get
            ' kala_ta 6 and kala_as 7 keep the _ta-first order, followed by the single code_a at
            ' 8.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_kala_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_code_a() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_namgroh_az() As CrystalDecisions.Shared.IParameterField
        Get
            ' From index 9 the pairs end in _az and _ta, _az first: namgroh 9 and 10, namkala 11
            ' and 12, namanbar 13 and 14.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_namgroh_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_namkala_az() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_namkala_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_namanbar_az() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_namanbar_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_ndate() As CrystalDecisions.Shared.IParameterField
        Get
            ' ndate is the only unpaired parameter after code_a and takes the last slot, 15, so
            ' the report must declare at least sixteen parameters.
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property
End Class
    
''' <summary>
''' The toolbox icon is the report.bmp resource from the ExportOptions assembly.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class Cachedgozareshe_mojoodye_Amval_megdary2
Inherits Component
Implements ICachedReport
    
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Reports every instance from this component as cacheable.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Constant False for ShareDBLogonInfo; assignments are dropped.
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Falls back on the library's default cache timeout.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a new report per call, so separate callers never receive the same object from here.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As gozareshe_mojoodye_Amval_megdary2 = New gozareshe_mojoodye_Amval_megdary2()
        ' Hands this component's Site to the report so it resolves services from the same
        ' container; with no container both are Nothing.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' The request parameter is unused and Nothing is returned for every call, so no
    ''' report-specific cache key is produced.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        
        Return key
    End Function
End Class
