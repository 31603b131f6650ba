' Presents the embedded SoratMasrafZenvalia.rpt as a Crystal Reports class with typed handles.
' ResourceName and FullResourceName let the ReportClass base find the layout. The read-only
' properties then index into ReportDefinition.Sections, from 0 to 4, and
' DataDefinition.ParameterFields, from 0 to 18. Nothing is stored between calls, since each
' property performs a fresh lookup in the loaded report, and CachedSoratMasrafZenvalia builds
' instances for the caching layer.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

''' <summary>
''' Typed wrapper for the embedded SoratMasrafZenvalia.rpt expenditure statement. Its section and
''' parameter accessors use positions, not names, so they stay correct only while the layout in the
''' .rpt keeps the same order.
''' </summary>
Public Class SoratMasrafZenvalia
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' Bare file name. The setter body is empty, so writes are discarded and this literal is always
    ''' returned.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SoratMasrafZenvalia.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Constant True; like the other overrides in this class, its setter does nothing.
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
    ''' Must equal the manifest name of the embedded .rpt: the namespace "mivirel" plus the file
    ''' name. Moving or renaming the file or the namespace changes that name, and loading then fails
    ''' at run time.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.SoratMasrafZenvalia.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' The Browsable and DesignerSerializationVisibility attributes, repeated on every accessor,
    ''' keep the property out of the designer's grid and out of generated designer code. Section1
    ''' maps to index 0, the first section.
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
            ' Each later section accessor adds one: Section2 is index 1 and Section3 is index 2.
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
            ' Section5, at index 4, needs a layout with at least five sections; otherwise the
            ' index lies outside the collection.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    ''' <summary>
    ''' The parameter accessors start at index 0 and step by one through Parameter_showemza3.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_MabHorofi() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_AmzakonandeDaryaft() As CrystalDecisions.Shared.IParameterField
        Get
            ' AmzakonandeDaryaft and name_shahrdari follow MabHorofi directly, at 1 and 2.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name_shahrdari() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_nameb() As CrystalDecisions.Shared.IParameterField
        Get
            ' nameb and namef, at 3 and 4, are distinct from the numbered name1 to name4 fields
            ' later in the list.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_namef() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat1() As CrystalDecisions.Shared.IParameterField
        Get
            ' The three samat fields are in numeric order: samat1 at 5, samat2 at 6 and samat3 at
            ' 7.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_samat3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name3() As CrystalDecisions.Shared.IParameterField
        Get
            ' The numbered name fields are reversed: name3 is 8, name2 is 9 and name1 is 10.
            ' Filling name1 therefore means writing to index 10; going by the suffix would put the
            ' value in name3.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Mahal() As CrystalDecisions.Shared.IParameterField
        Get
            ' Mahal takes 11, between name1 and name4, so name4 lands at 12 rather than 11.
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_name4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Sh() As CrystalDecisions.Shared.IParameterField
        Get
            ' Sh at 13 and Date at 14 come back as plain IParameterField. The value type each
            ' accepts is set in the .rpt, not by this class.
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Date() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_TadadMablagVahed() As CrystalDecisions.Shared.IParameterField
        Get
            ' TadadMablagVahed at 15 and TadadAshar at 16 sit side by side. Swapping them in the
            ' layout would silently swap what these accessors return.
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_TadadAshar() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_shobe() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_shobe reads index 17, the last position before showemza3.
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 18 makes 19 parameters in all. SoratMasrafDalreza declares the same 19 names in the
    ''' same order, so code that fills them by position works for both reports only while both
    ''' layouts stay aligned.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_showemza3() As CrystalDecisions.Shared.IParameterField
        Get
            ' No accessor reads beyond this index. A parameter added to the .rpt after it can be
            ' reached through DataDefinition.ParameterFields.
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property
End Class
