' The secretariat program (fensaro_secretariat.exe) that Frm_main opens is not part of this source.
' Only what Frm_main.SetDabirkane and ButtonX10_Click hand it: its settings modules and its main
' window. The button runs only when fensaro_secretariat.exe lies in the program folder.
Namespace fensaro_secretariat
    Public Module set_data
        Public id_shercat As Integer
        Public DatabaseName, buffer, name_karbar, name_shercat, user_pas, user_name, sting1, ramz As String
        Public AllowUpgradesDate, DatePoshtibani As String
        Public code, FlagKarbar As Integer
        Public in_internet, demo, takkarbar As Boolean
    End Module

    Public Module set_narmafzar
        Public dabirkhane, mali_shardari, payrol As Boolean
    End Module

    Public Class Frm_main
        Inherits Form
        Public Sub New()
            Text = "دبیرخانه"
            RightToLeft = RightToLeft.Yes
        End Sub
    End Class
End Namespace
