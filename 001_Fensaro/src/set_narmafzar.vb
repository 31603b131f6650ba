''' <summary>
''' Which products this installation holds (the shercat flags the start reads): the kind of
''' accounting (NoeMali 1 municipality, 2 organisation, 3 village, 4 general, 5 council) and one
''' flag per module.
''' </summary>
Public Module set_narmafzar
    Public NoeMali As Integer
    Public NoeVorod As Integer
    Public system_daryaft As Boolean
    Public system_daramad As Boolean
    Public system_InfoDeh As Boolean
    Public SystemB As Boolean
    Public SystemKh As Boolean
    Public SystemKh7 As Boolean
    Public SystemAV As Boolean
    Public SystemAvSanad As Boolean
    Public SystemGT As Boolean
    Public SystemPay As Boolean
    Public SystemMoadiyan As Boolean
    Public SystemParvane As Boolean
    Public RoztDeh As Boolean
    Public payrol As Boolean
    Public dabirkhane As Boolean
End Module
