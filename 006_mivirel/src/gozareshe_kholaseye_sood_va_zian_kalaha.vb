' Exposes an embedded Crystal report through a typed ReportClass subclass plus a cache-ready
' factory component. gozareshe_kholaseye_sood_va_zian_kalaha returns fixed resource names so the
' base class can load the .rpt, then maps its five sections and fourteen parameter fields to named
' properties by index. Cachedgozareshe_kholaseye_sood_va_zian_kalaha implements ICachedReport with
' constant answers and builds a new report instance per CreateReport call, copying its own Site
' across. Writes to any property in either class are ignored.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Stateless apart from the ReportClass base; every getter reads the definition loaded from the
''' resource below.
''' </summary>
Public Class gozareshe_kholaseye_sood_va_zian_kalaha
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded file name exactly, spaces included, for the report to load.
            Return "gozareshe kholaseye sood va zian kalaha.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at True regardless of what is assigned.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' Namespace-qualified form of ResourceName under which the .rpt is embedded; keep the
            ' two in step.
            Return "mivirel.gozareshe kholaseye sood va zian kalaha.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 of five; each SectionN property returns Sections(N - 1), so a change to the
            ' section layout in the .rpt silently redirects these properties.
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
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Parameter indexes follow the report's declaration order, not the names: anbar_ta 0, anbar_as
    ''' 1, then moshtary_as 2 before moshtary_ta 3, and groh_ta 4 before groh_as 5.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_anbar_ta() As CrystalDecisions.Shared.IParameterField
        Get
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
    Public ReadOnly Property Parameter_moshtary_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_moshtary_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_groh_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_groh_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_code_bazaryab_as() As CrystalDecisions.Shared.IParameterField
        Get
            ' code_bazaryab_as is 6 and code_bazaryab_ta is 7, matching the order used for
            ' factor_as 8 and factor_ta 9.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_code_bazaryab_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_factor_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_factor_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_kala_as() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_date_as() As CrystalDecisions.Shared.IParameterField
        Get
            ' date_as (11) falls between kala_as (10) and kala_ta (12), and date_ta is last at 13.
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_kala_ta() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_date_ta() As CrystalDecisions.Shared.IParameterField
        Get
            ' Reading this requires at least fourteen declared parameters; a shorter list makes
            ' the getter fail.
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
End Class
    
''' <summary>
''' Component that designers and ICachedReport consumers use to obtain this report; its icon is the
''' report.bmp resource from the ExportOptions assembly.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class Cachedgozareshe_kholaseye_sood_va_zian_kalaha
Inherits Component
Implements ICachedReport
    
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always reports the report as cacheable.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Timeout is the library default rather than a value chosen here.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns a distinct instance on every call, so callers never share one report object through
    ''' this method.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As gozareshe_kholaseye_sood_va_zian_kalaha = New gozareshe_kholaseye_sood_va_zian_kalaha()
        ' The report inherits this component's Site, which is Nothing when the component has no
        ' container.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' Ignores the request and always returns Nothing, providing no custom cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        
        Return key
    End Function
End Class
