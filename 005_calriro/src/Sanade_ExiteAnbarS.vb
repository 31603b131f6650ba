' Provides a typed Crystal Reports class for an embedded .rpt with five sections and six parameter
' fields, together with a cache-ready component that creates instances of it. Each section and
' parameter property returns the item at a fixed position in the loaded definition, so the
' property list must follow the layout's own order. The companion class answers ICachedReport with
' fixed settings and hands out a new report whenever one is requested.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
''' <summary>
''' All accessors read from the layout loaded from the resource named by FullResourceName.
''' </summary>
Public Class Sanade_ExiteAnbarS
    Inherits ReportClass
    
    ''' <summary>
    ''' Assignments are dropped by the empty setter, so this literal is always the name returned.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Sanade_ExiteAnbarS.rpt"
        End Get
        Set
            
            ' Do nothing
            
        End Set
    End Property
    
    ''' <summary>
    ''' This always returns true, and setting it has no effect.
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
            ' The report is loaded from the embedded resource of this name, and the calriro prefix
            ' must match the resource in the assembly.
            Return "calriro.Sanade_ExiteAnbarS.rpt"
        End Get
        Set
            
            ' Do nothing
            
        End Set
    End Property
    
    ''' <summary>
    ''' The sections are taken by position, 0 through 4. Adding or moving a section in the .rpt
    ''' silently shifts which section each property returns.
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
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Parameter accessors follow the .rpt's parameter order, so this is whichever field is listed
    ''' first there.
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_nameb() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_namesh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_namedy() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
        Get
            ' The name parameters are not sequential: name2 is index 3, name3 is 4 and name1 is 5.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 5 is the last one used, so the layout needs at least six parameters.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
End Class

''' <summary>
''' This supplies the report to a caching report source through ICachedReport. ToolboxBitmap only
''' affects the designer icon.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedSanade_ExiteAnbarS
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' Caching is always allowed, and the empty setter ignores any attempt to disable it.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' This is always false, so cached copies keep their own database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' Each call returns a new report that carries this component's Site, or Nothing if the
    ''' component is unsited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Sanade_ExiteAnbarS = New Sanade_ExiteAnbarS
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' Returning Nothing supplies no custom key; the request argument is unused.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
