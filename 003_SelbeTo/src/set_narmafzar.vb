''' <summary>
''' What the installation holds, as the reports ask it: the kind of accounting (NoeMali 3 village,
''' 4 general, ...) and whether the main program opened the reports for an independent
''' consolidation (the same flag as modPublic.GogareshJameMostagel).
''' </summary>
Public Class set_narmafzar
    ''' <summary>Fensaro's: the reports follow the accounting of the program that opened them.</summary>
    Public Shared ReadOnly Property NoeMali() As Integer
        Get
            Return Fensaro.set_narmafzar.NoeMali
        End Get
    End Property

    Public Shared Property GogareshJameMostagel() As Boolean
        Get
            Return modPublic.GogareshJameMostagel
        End Get
        Set(ByVal value As Boolean)
            modPublic.GogareshJameMostagel = value
        End Set
    End Property
End Class
