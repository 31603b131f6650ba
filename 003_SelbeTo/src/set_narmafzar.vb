''' <summary>
''' What this run of SelbeTo is: GogareshJameMostagel is set by Fensaro when it opens the reports of
''' the separate (internet) data; the kind of accounting is Fensaro's (Fensaro.set_narmafzar.NoeMali).
''' </summary>
Public Module set_narmafzar
    Public GogareshJameMostagel As Boolean

    Public ReadOnly Property NoeMali As Integer
        Get
            Return Fensaro.set_narmafzar.NoeMali
        End Get
    End Property
End Module
