' Binds an embedded Crystal report to two .NET classes. gozareshe__sood_va_zian_faktorha_kholase
' inherits ReportClass, names the .rpt resource to load, and exposes the report's five sections
' and fourteen parameter fields as read-only properties that index into ReportDefinition.Sections
' and DataDefinition.ParameterFields by fixed position.
' Cachedgozareshe__sood_va_zian_faktorha_kholase is a Component implementing ICachedReport: it
' declares the report cacheable with the default timeout, and CreateReport hands out a new report
' object that carries the component's Site. Every property setter in both classes discards the
' assigned value, so the getters alone decide behaviour.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Holds no fields of its own; every member reads from the definition that the ReportClass base
''' loads from the resource named below.
''' </summary>
Public Class gozareshe__sood_va_zian_faktorha_kholase
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' The class name's double underscore corresponds to the two spaces in this string, and
            ' the string has to match the embedded .rpt name character for character for the
            ' resource to be found.
            Return "gozareshe  sood va zian faktorha_kholase.rpt"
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
            ' The same file name prefixed with the root namespace mivirel, which is the form an
            ' embedded resource is stored under; it has to change together with ResourceName if
            ' the .rpt is renamed.
            Return "mivirel.gozareshe  sood va zian faktorha_kholase.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and never serialized by the designer, so these accessors stay
    ''' runtime views of the loaded definition.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are addressed by position, Section1 at index 0 through Section5 at index 4,
            ' so adding or reordering sections in the .rpt changes what each property returns
            ' without any compile error.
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
    ''' Parameters are positional too, and the pairs do not share one order: anbar_ta is 0 and
    ''' anbar_as is 1, but moshtary_as is 2 and moshtary_ta is 3, so set values through the named
    ''' property instead of assuming a pattern.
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
            ' kala_as (10) and kala_ta (12) are not adjacent; date_as sits between them at 11.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_date_as() As CrystalDecisions.Shared.IParameterField
        Get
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
            ' Index 13 is the last one read, so the report must declare at least fourteen
            ' parameter fields in this order or this getter fails.
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
End Class
    
''' <summary>
''' The toolbox icon comes from the report.bmp resource in the assembly that defines ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class Cachedgozareshe__sood_va_zian_faktorha_kholase
Inherits Component
Implements ICachedReport
    
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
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
            ' Uses the library's default timeout constant; assigning CacheTimeOut has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call constructs a new report object; nothing is kept or reused between calls inside
    ''' this class.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As gozareshe__sood_va_zian_faktorha_kholase = New gozareshe__sood_va_zian_faktorha_kholase()
        ' Passing the Site on lets the report share this component's container services; an
        ' unsited component gives the report a Nothing Site.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' The request is never read and the result is Nothing for every request, so this class
    ''' supplies no per-request cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        
        Return key
    End Function
End Class
