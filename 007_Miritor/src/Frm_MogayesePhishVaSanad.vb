' Lists, for one year and a range of months, each person's net-pay rows from p_M_Mohasebe_Hogog
' with an amount owed and an amount received, scoped to the current set_data codes. Load fills the
' year box and both month lists from dRemoteDate via tabdil. The toolbar button builds the SQL and
' binds the result to the grid. Editing the year or either month clears the grid, so the rows
' shown always match the current filters.
Imports calriro
Imports System.Math

Public Class Frm_MogayesePhishVaSanad
    Private Sub Frm_MogayesePhishVaSanad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t1.Text = Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        ' Characters 6-7 of the tabdil string are read as the month: a value like 1402/05/10 gives
        ' list index 4, the fifth item. Both lists start on the current month.
        c1.SelectedIndex = Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        c2.SelectedIndex = Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1

    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim qry As String = ""
        ' MabPhish adds the row's magdar to that month's mission costs, the Eydi KhalasPay and the
        ' p_M_Mohasebe_Moavage_showFu total. Each is wrapped in isnull so a missing part counts as
        ' 0 rather than turning the whole sum null.
        qry = " select code_p,(select name_p from p_etlate_persnel where a.code_da=code_da and  a.code_dy=code_dy and a.code_p=code_p ) as name_p  ,(select family_p from p_etlate_persnel where a.code_da=code_da and  a.code_dy=code_dy and a.code_p=code_p )  as famili ,magdar+"
        qry = qry & " isnull((select sum(HazineSafar+MabBaBeytote+MabBedonBeytote)  from p_M_Mamoriyat where code_p=a.code_p     and  sal_jari=a.sal_jari and   mah_jari=a.mah_jari),0)  +isnull((SELECT        p_M_Mohasebe_Eydi.KhalasPay"
        qry = qry & " FROM            p_M_Mohasebe_EydiSarbarg INNER JOIN"
        qry = qry & "                          p_M_Mohasebe_Eydi ON p_M_Mohasebe_EydiSarbarg.Id = p_M_Mohasebe_Eydi.Id AND p_M_Mohasebe_EydiSarbarg.code_dy = p_M_Mohasebe_Eydi.code_dy AND "
        qry = qry & "                          p_M_Mohasebe_EydiSarbarg.code_da = p_M_Mohasebe_Eydi.code_da  where  a.sal_jari=p_M_Mohasebe_EydiSarbarg.sal_jari and p_M_Mohasebe_EydiSarbarg.mah_jari=a.mah_jari and p_M_Mohasebe_Eydi.code_p=a.code_p),0) + isnull((select sum(magdar) from p_M_Mohasebe_Moavage_showFu('0','0' ,a.code_estakhdam,a.sal_jari ,a.mah_jari ) where  name_amalkar=N'خالص پرداختی'  and code_p=a.code_p   ),0) as MabPhish "
        ' MabDaryafti sums the payment columns for the same person, year and month. Mandeh is
        ' always the constant 0.
        qry = qry & " ,isnull((select sum(azafekari) + sum(mamoriat) + sum(jime) + sum(PayanKar) + sum(mabalg_joze)+ sum(refahi)+ sum(eidi)  from p_As_Pardakht_Hogog_show where  code_p=a.code_p and code_dy =a.code_dy    and sal=a.sal_jari  and mah=a.mah_jari),0) as MabDaryafti ,0 as Mandeh "

        ' Month bounds are the list indexes plus 1, both inclusive, so each person gets one row
        ' per month. An empty year box becomes 0 through Val.
        qry = qry & " from p_M_Mohasebe_Hogog as a where   name_amalkar=N'خالص پرداختی'  and sal_jari=" & CInt(Val(t1.Text.Trim)) & " and mah_jari>=" & c1.SelectedIndex + 1 & " and mah_jari<=" & c2.SelectedIndex + 1 & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_p "
        Dim dtg As New DataTable
        dtg = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = dtg
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        DataGridView1.DataSource = Nothing

    End Sub

    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        DataGridView1.DataSource = Nothing

    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        DataGridView1.DataSource = Nothing

    End Sub

End Class
