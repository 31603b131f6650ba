' Exposes the embedded Crystal Reports layout moror_pay.rpt as a typed report object with five
' section accessors that work by position. The base ReportClass finds the layout through the
' resource names below. Every setter ignores its argument, so those names stay fixed. Each section
' accessor reads the loaded ReportDefinition at an index from 0 to 4, so the order must match the
' sections saved in the .rpt.
Option Strict On
Option Explicit On


Public Class moror_pay
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            ' This string differs from both the class name and the resource name. It is returned
            ' unchanged and has no setter.
            Return "moro_pardakht"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "moror_pay.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This is always True; the setter leaves it unchanged.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' This is the namespace-qualified manifest name of the embedded .rpt. It must follow any
    ''' rename of the file or of the mivirel namespace. Assignments are ignored, so the value never
    ''' changes at runtime.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.moror_pay.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' These attributes hide the accessor from the property grid and from designer-written code,
    ''' because the section is read from the loaded layout and cannot be assigned.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the fifth and last section. Moving or deleting sections in the .rpt
            ' changes what each index returns.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
