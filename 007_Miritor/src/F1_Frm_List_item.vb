Imports System.Data.SqlClient

''' <summary>
''' Items of a person's salary in a year (F1 on the item of the individual salary report): the
''' earnings (M), deductions and tax (o), employer contributions (t) of the calculated pay and the
''' work-time items (k) of the monthly input, of the category the report chose (c2: all, earnings,
''' deductions, contributions, work time); the chosen item's name.
''' </summary>
Public Class F1_Frm_List_item
    Inherits F1_Frm_Picker

    Protected Overrides Function Query() As String
        Text = "آیتم ها"
        Return "select distinct name_amalkar, noe from (" &
               "select name_amalkar, case when noe_amalkar like 'o%' or noe_amalkar in ('mablag_maliat','sum_moavage_k','mogarrymahaval','sum_mablag_maliat_gamli') then 'o' " &
               "when noe_amalkar like 't%' then 't' " &
               "when noe_amalkar='sum_moavage' or noe_amalkar like 'M%' and noe_amalkar not in ('maliat_mashmol','maliat_mashmol_asli','maliayat_azafekari','mogarrymahaval_gabl') then 'M' end as noe " &
               "from p_M_Mohasebe_Hogog where name_amalkar<>N'کارکرد موثر' and magdar<>0 and code_p=@code_p and sal_jari=@sal and" & Org &
               "union select name, 'k' from p_Ev_Etelaate_Mahane where noe like 'k%' and magdar<>0 and code_p=@code_p and sal_jari=@sal and" & Org &
               ") as items where noe is not null and (@noe='' or noe=@noe) order by name_amalkar"
    End Function

    Protected Overrides Sub AddValues(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_p", Trim(G_Frm_M_gozaresh_Hogog2.t2.Text))
        cmd.Parameters.AddWithValue("@sal", Val(G_Frm_M_gozaresh_Hogog2.t1.Text))
        cmd.Parameters.AddWithValue("@noe", Mid(" Motk", Math.Max(G_Frm_M_gozaresh_Hogog2.c2.SelectedIndex, 0) + 1, 1).Trim)
    End Sub

    Protected Overrides Sub Choose(ByVal code As String, ByVal name As String)
        G_Frm_M_gozaresh_Hogog2.t4.Text = code
    End Sub
End Class
