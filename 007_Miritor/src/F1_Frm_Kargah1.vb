''' <summary>
''' The organisation's insurance workshops (F1 on the workshop of the insurance list): the chosen
''' workshop's number, name and code, as the list takes them when there is only one.
''' </summary>
Public Class F1_Frm_Kargah1
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Text = "کارگاه"
        Return "select shomare_kargah, name_kargah, code_kargah from p_kargah_show where" & Org & "order by code_kargah"
    End Function

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        G_Frm_M_ListBime2.TextboxX_fensaroAll1.Text = code
        G_Frm_M_ListBime2.TextboxX_fensaroAll2.Text = name
        G_Frm_M_ListBime2.code_karkah = Trim(DataGridView1.CurrentRow.Cells(2).Value & "")
    End Sub
End Class
