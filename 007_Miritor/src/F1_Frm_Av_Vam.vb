''' <summary>Loans defined in "معرفی وام", which keeps them for the whole company as the calculation's loan columns read them (F1 on the loan of an individual loan): the chosen loan's name.</summary>
Public Class F1_Frm_Av_Vam
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Text = "وام"
        Return "select olaviat, name_vam from p_av_moarefi_vam order by name_vam"
    End Function

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        D_Frm_Av_Vam_Fardi.t3.Text = name
    End Sub
End Class
