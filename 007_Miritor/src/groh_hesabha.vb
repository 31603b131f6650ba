' Exposes the embedded groh_hesabha.rpt layout as a typed ReportClass with fixed resource and
' source names, five positional section accessors and a single parameter accessor. The name
' properties ignore assignment, so the binding to the layout cannot change at run time. Every
' accessor reads the base class's definitions afresh on each call. Cachedgroh_hesabha constructs
' this class in CreateReport and passes on its Site.
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class groh_hesabha
    Inherits ReportClass

    ''' <summary>
    ''' Reports a constant data source name to the base class. The property is ReadOnly, so it
    ''' cannot even be assigned.
    ''' </summary>
    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "goroh_hasab"
        End Get
    End Property

    ''' <summary>
    ''' The empty setter keeps this name fixed. It has to stay consistent with the file name inside
    ''' FullResourceName.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "groh_hesabha.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Has to equal the Miritor namespace plus the .rpt file name, because the layout is
            ' looked up under exactly this string.
            Return "Miritor.groh_hesabha.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Sections(0) through Sections(4) are taken by position, so reordering sections in the .rpt
    ''' changes what each property returns.
    ''' </summary>
    <System.ComponentModel.Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' This is the only parameter accessor, at index 0. If the layout gains a parameter ahead of
    ''' it, Parameter_tarikh returns that new field instead.
    ''' </summary>
    <System.ComponentModel.Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tarikh() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class
