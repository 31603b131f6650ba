' Wraps the embedded taed_chek.rpt as a typed Crystal Reports class. It uses fixed resource names
' for loading, five zero-based section accessors and three parameter accessors that read by
' position from the loaded report. Each accessor looks its item up afresh on every call, and
' Cachedtaed_chek builds instances of this class for the caching layer.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class taed_chek
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' File name of the layout; the empty setter leaves this literal unchanged.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "taed_chek.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed at True; assignments are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Must stay identical to the embedded resource name, "mivirel." plus the .rpt file name.
    ''' Otherwise the report fails to load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.taed_chek.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, like every accessor in this
    ''' class. Section1 reads index 0.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 reads index 4, so the .rpt needs at least five sections for it to resolve.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Parameter_matn is the first parameter, index 0. Reordering parameters in the .rpt changes
    ''' which field each accessor returns.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_matn() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name_b() As CrystalDecisions.Shared.IParameterField
        Get
            ' name_b sits at 1 and name_sh at 2. Unlike SoratMasrafDalreza and
            ' SoratMasrafZenvalia, which read nineteen positions, this class reads only three.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name_sh() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 2 is the last one read here. A fourth parameter in the .rpt would need a new
            ' accessor at index 3 or a lookup through DataDefinition.ParameterFields.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
End Class
