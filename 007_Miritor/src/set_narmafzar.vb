''' <summary>
''' The edition and modules this installation holds, handed over by Fensaro when it opens the
''' payroll (NoeMali 1 municipality, 2 organisation, 3 village council, 4 general, 5 council).
''' </summary>
Public Module set_narmafzar
    Public Property NoeMali As Integer
    Public dabirkhane As Boolean
    Public payrol As Boolean
    ''' <summary>Village-council information module (Fensaro's flag).</summary>
    Public ReadOnly Property RoztDeh As Boolean
        Get
            Return Fensaro.set_narmafzar.RoztDeh
        End Get
    End Property
End Module
