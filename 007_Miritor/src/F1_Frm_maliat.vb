''' <summary>
''' Tax offices (F1 on the tax-office code of employment types and of a decree's other details): the
''' organisation's active, registered tax records by branch number; the chosen branch goes to the
''' code box of the form that is open, whose own lookup then shows the branch name.
''' </summary>
Public Class F1_Frm_maliat
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Text = "شعب مالیاتی"
        Return "select shomare_shobe, name_shobe from p_etelaate_maliat_show where geyre_faal='0' and sabt='1' and" & Org & "order by shomare_shobe"
    End Function

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        If F_Frm_Ev_Ahkam_Sayer.Visible Then F_Frm_Ev_Ahkam_Sayer.t3.Text = code
        If B_Frm_Estekhtam.Visible Then B_Frm_Estekhtam.t3.Text = code
    End Sub
End Class
