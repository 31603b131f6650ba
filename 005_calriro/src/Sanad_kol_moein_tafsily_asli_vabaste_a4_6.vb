' Wraps an embedded Crystal Reports layout in a typed report class and pairs it with a component
' that a report source can use to build cached copies. The report class names the .rpt resource
' that the engine loads. It then exposes the seven sections and fourteen parameter fields of that
' layout as read-only properties, each of which indexes ReportDefinition.Sections or
' DataDefinition.ParameterFields by position. The companion class implements ICachedReport:
' CreateReport makes a fresh report instance, and the fixed property values tell the cache how to
' treat it. Option Compare Text makes any string comparison in the file case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
''' <summary>
''' Every accessor in this class reads from the definition loaded from the resource named below, so
''' its results depend entirely on the layout stored in that .rpt.
''' </summary>
Public Class Sanad_kol_moein_tafsily_asli_vabaste_a4_6
    Inherits ReportClass
    
    ''' <summary>
    ''' The setter body is empty, so any assigned name is discarded and this literal is always
    ''' returned.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Sanad_kol_moein_tafsily_asli_vabaste_a4_6.rpt"
        End Get
        Set
            
            ' Do nothing
            
        End Set
    End Property
    
    ''' <summary>
    ''' This is fixed at true, and assignments are silently dropped, so the base class always sees
    ''' true here.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            
            ' Do nothing
            
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' The report is loaded from the embedded resource of this name. The calriro prefix and
            ' the file name must both match the resource in the assembly, or loading fails.
            Return "calriro.Sanad_kol_moein_tafsily_asli_vabaste_a4_6.rpt"
        End Get
        Set
            
            ' Do nothing
            
        End Set
    End Property
    
    ''' <summary>
    ''' Sections map by position, not by name: Section1 is Sections(0), and so on. Browsable(false)
    ''' keeps the property out of the property grid, and Hidden stops the designer from serializing
    ''' it, because the value always comes from the loaded layout.
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 sits at index 3, between Section3 and Section4. If sections are
            ' added, removed or reordered in the .rpt, every index from here on points at a
            ' different section, and nothing raises an error.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageFooterSection2 is index 5, so Section5 ends up at 6, the last section this class
            ' expects.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    ''' <summary>
    ''' Parameters are also bound by position, so ParameterFields(0) must be the first parameter in
    ''' the .rpt's list. Values set through this property go into whatever field occupies that slot.
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_mab() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name_sh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    
    ''' <summary>
    ''' The numbering is not sequential by index: name3/samat3 occupy 2 and 3, name2/samat2 occupy 4
    ''' and 5, and name1/samat1 occupy 6 and 7. Pick the property by name, not by assumed order.
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_moshakhasat() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_EmzaSanad() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_showemza3() As CrystalDecisions.Shared.IParameterField
        Get
            ' The showemza flags run downward as well: showemza3 is 10, showemza2 is 11 and
            ' showemza1 is 12.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_showemza2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_showemza1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Atf() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 13 is the highest one used, so the layout must define at least fourteen
            ' parameters for every accessor here to resolve.
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
End Class

''' <summary>
''' ToolboxBitmap only chooses the toolbox icon, which is the report.bmp resource found beside
''' ExportOptions. The class itself just answers the ICachedReport questions for the report above.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedSanad_kol_moein_tafsily_asli_vabaste_a4_6
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' Reports from this component are always offered to the cache. The empty setter means this
    ''' cannot be switched off at run time.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' This is always false, so cached instances do not share database logon information with each
    ''' other.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' This uses the library's default timeout constant. Because assignments are ignored, a
    ''' different timeout needs a change to this getter.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' A new report is built on every call and given this component's Site, so a report created in
    ''' a designer container reaches the same services. If the component is unsited, Site is Nothing
    ''' and so is the report's.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Sanad_kol_moein_tafsily_asli_vabaste_a4_6 = New Sanad_kol_moein_tafsily_asli_vabaste_a4_6
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' The request is never read, and Nothing is returned, so no custom key is supplied and key
    ''' selection is left to the caching code.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
