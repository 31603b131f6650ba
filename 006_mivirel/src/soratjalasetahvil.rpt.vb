Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Report class over the layout soratjalasetahvil.rpt, as Form_SoratjalaseTahvil.11.vb print it.</summary>
Public Class soratjalasetahvil
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "SoratjalaseTahvil1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "soratjalasetahvil.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "mivirel.soratjalasetahvil.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
