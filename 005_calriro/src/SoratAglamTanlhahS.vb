' Exposes an embedded Crystal Reports layout through a typed report class with five section and
' nine parameter properties, plus a component that lets a caching report source create instances
' of it. Every property fetches its item by fixed index from ReportDefinition.Sections or
' DataDefinition.ParameterFields, so the class stays correct only while the .rpt keeps the same
' order. The first six parameter properties use the same names and positions as the exit report
' class. The cached companion reports fixed cache settings and builds a fresh report on each
' request.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
''' <summary>
''' Accessors here read from the layout loaded from the resource named by FullResourceName, never
''' from stored values.
''' </summary>
Public Class SoratAglamTanlhahS
    Inherits ReportClass
    
    ''' <summary>
    ''' Because the setter body is empty, this literal is always returned.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SoratAglamTanlhahS.rpt"
        End Get
        Set
            
            ' Do nothing
            
        End Set
    End Property
    
    ''' <summary>
    ''' This is fixed at true, and assigned values are discarded.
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
            ' The report is loaded from the embedded resource of this name, so the calriro prefix
            ' and the file name must match the resource in the assembly.
            Return "calriro.SoratAglamTanlhahS.rpt"
        End Get
        Set
            
            ' Do nothing
            
        End Set
    End Property
    
    ''' <summary>
    ''' Sections are bound by index, 0 through 4, and the designer attributes hide them from the
    ''' property grid and from serialization. Reordering sections in the .rpt changes what each
    ''' property returns, and no error is raised.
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
    ''' Parameters are also positional: this is the first parameter in the .rpt's list, whatever it
    ''' is named there.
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
    
    ''' <summary>
    ''' The name parameters are out of numeric order: name2 is at index 3, name3 at 4 and name1 at
    ''' 5.
    ''' </summary>
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
        Get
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
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat1() As CrystalDecisions.Shared.IParameterField
        Get
            ' The samat parameters run in ascending order, samat1 at 6 to samat3 at 8, unlike the
            ' name parameters above.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    <Browsable(false), _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat3() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 8 is the highest one used, so the layout must carry at least nine parameters
            ' for every accessor to work.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
End Class

''' <summary>
''' This lets a caching report source obtain this report through ICachedReport. ToolboxBitmap only
''' selects the designer toolbox icon.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedSoratAglamTanlhahS
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' This always reports the report as cacheable, and setting it does nothing.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' This is always false, so database logon information is not shared between cached instances.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' The library's default timeout applies, and assignments are ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' A fresh report is built on each call and given this component's Site, which is Nothing when
    ''' the component is not sited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As SoratAglamTanlhahS = New SoratAglamTanlhahS
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' No custom cache key is produced and the request is not read, so key selection stays with the
    ''' caching code.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
