' Wraps the embedded SoratMasrafDalreza.rpt as a typed Crystal Reports class. The ReportClass base
' locates the layout through ResourceName and FullResourceName. The accessors below then read
' ReportDefinition.Sections and DataDefinition.ParameterFields at fixed positions: five sections
' and nineteen parameters. No accessor caches anything; each call looks the item up again in the
' loaded report, and CachedSoratMasrafDalreza creates instances of this class for the caching
' layer.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

''' <summary>
''' Typed wrapper for the embedded SoratMasrafDalreza.rpt statement. Every accessor below depends
''' on the order of sections and parameters in that file, not on their names.
''' </summary>
Public Class SoratMasrafDalreza
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' Bare file name of the layout. The empty setter ignores assignments, so this literal is
    ''' always returned.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SoratMasrafDalreza.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Always True; as with the other overrides here, writing to it has no effect.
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
    ''' Has to match the embedded resource name exactly: namespace "mivirel" followed by the file
    ''' name. After a rename or a namespace change the report can no longer be found when it loads.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.SoratMasrafDalreza.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Browsable(False) hides this from the property grid, and the Hidden setting keeps the
    ''' designer from writing it into generated code. Every accessor below carries the same pair, so
    ''' they are used only from code.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Positions are zero-based, so Section1 reads index 0 and each SectionN reads index N
            ' minus 1.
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
            ' Section5 reads index 4. A layout with fewer than five sections leaves this index
            ' outside the collection.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Parameter accessors begin here at index 0 and continue without gaps up to
    ''' Parameter_showemza3 at 18.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_MabHorofi() As CrystalDecisions.Shared.IParameterField
        Get
            ' This list of 19 names mirrors SoratMasrafZenvalia index for index. Changing one
            ' layout's parameters without the other breaks any code that fills both the same way.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_AmzakonandeDaryaft() As CrystalDecisions.Shared.IParameterField
        Get
            ' AmzakonandeDaryaft and name_shahrdari come straight after MabHorofi, at 1 and 2.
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
            ' nameb and namef occupy 3 and 4; they are separate fields from name1 to name4 further
            ' down.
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
            ' samat1, samat2 and samat3 sit at 5, 6 and 7, with each digit matching its order.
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
            ' Here the digits run backwards: name3 is at 8, name2 at 9 and name1 at 10. A value
            ' meant for name1 must therefore go to index 10, not 8.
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
            ' Mahal at 11 splits the name run, which finishes with name4 at 12.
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
            ' Sh and Date take 13 and 14. Both come back as plain IParameterField, so the value
            ' type each accepts comes from the .rpt, not from this class.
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
            ' TadadMablagVahed and TadadAshar are neighbours at 15 and 16. Swapping them in the
            ' layout would swap what these two accessors return, with nothing here to notice.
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
            ' Parameter_shobe reads index 17, one place before the last accessor.
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_showemza3() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 18 is the highest position read here. A parameter appended to the .rpt after
            ' it has no accessor and has to be reached through DataDefinition.ParameterFields.
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property
End Class
