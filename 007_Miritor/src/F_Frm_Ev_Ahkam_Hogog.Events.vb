''' <summary>
''' The designer builds the amount preview box (shown beside the grid while an amount is typed) as
''' TextboxX_fensaro2; the code that formats its thousands names the same box TextboxX_chekad2. The
''' constructor points that second name at the box, so both handlers act on it.
''' </summary>
Partial Public Class F_Frm_Ev_Ahkam_Hogog

    Private Sub JoinTwinNames()
        TextboxX_chekad2 = TextboxX_fensaro2
    End Sub
End Class
