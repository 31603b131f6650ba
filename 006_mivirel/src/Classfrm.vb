''' <summary>The village council (dehyari) chosen in the accounting module, as calriro's Form_Tarif_Deh sets it.</summary>
Public Class Classfrm
    ''' <summary>code_a/code_sh/code_b/code_da/code_dy of the chosen council.</summary>
    Public Shared code_dy As String = ""
    Public Shared Name_dy As String = ""
    Public Shared DehyariName As String = ""
    Public Shared DehestanName As String = ""
    Public Shared BakhshName As String = ""
    Public Shared ShahrestanName As String = ""
    Public Shared OstanName As String = ""
    Public Shared IdSalmali As Integer
    Public Shared NameSalmali As String = ""
End Class
