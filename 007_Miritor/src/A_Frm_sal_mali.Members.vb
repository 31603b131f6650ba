Imports System.Data.SqlClient

''' <summary>The fiscal year window's steps that touch the year's own payroll rows.</summary>
Partial Public Class A_Frm_sal_mali

    Private Function YearCmd(ByVal sql As String, ByVal salmali As Integer) As SqlCommand
        Dim c As New SqlCommand(sql, ClsFunction.setcon())
        c.Parameters.AddWithValue("@salmali", salmali)
        c.Parameters.AddWithValue("@code_a", set_data.code_a)
        c.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        c.Parameters.AddWithValue("@code_b", set_data.code_b)
        c.Parameters.AddWithValue("@code_da", set_data.code_da)
        c.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Return c
    End Function

    Private Const Org As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>
    ''' False (with a message) when a later year carried its leave balances over from the year in
    ''' TextBoxX1 (p_setsabt_morakhasi_avaldore.code_sale_gabl): that year may not be deleted.
    ''' </summary>
    Private Function delete_t_chek() As Boolean
        Dim c As SqlCommand = YearCmd("select count(*) from p_setsabt_morakhasi_avaldore where code_sale_gabl=@code and salmali<>@salmali and" & Org, CInt(Val(TextBoxX1.Text)))
        c.Parameters.AddWithValue("@code", Trim(TextBoxX1.Text))
        If Val(c.ExecuteScalar & "") > 0 Then
            Pmsgbox.ShowMessage(1, "مانده مرخصی سال مالی بعد از این سال منتقل شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False
        End If
        Return True
    End Function

    ''' <summary>Deletes the payroll rows kept per fiscal year (calendar, holidays, opening leave) of the year in TextBoxX1.</summary>
    Private Sub delete_k_pay()
        Dim salmali As Integer = CInt(Val(TextBoxX1.Text))
        For Each table As String In New String() {"p_tagvim_datagrid", "p_tagvim_rooz", "p_av_morakhasie_avale_dore", "p_setsabt_morakhasi_avaldore"}
            YearCmd("delete from " & table & " where salmali=@salmali and" & Org, salmali).ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Gives the new fiscal year cod the work calendar of the latest earlier year (per employment
    ''' type and month), unless it has one already.
    ''' </summary>
    Private Sub entegale_tagvim(ByVal cod As Integer)
        If Val(YearCmd("select count(*) from p_tagvim_datagrid where salmali=@salmali and" & Org, cod).ExecuteScalar & "") > 0 Then Exit Sub
        Dim last As Object = YearCmd("select max(salmali) from p_tagvim_datagrid where salmali<@salmali and" & Org, cod).ExecuteScalar
        If last Is Nothing OrElse IsDBNull(last) Then Exit Sub
        Dim c As SqlCommand = YearCmd("insert into p_tagvim_datagrid (salmali, code_estekhdam, mah, rooz, saat, dagige, Sabt, flag, tatilat, code_a, code_sh, code_b, code_da, code_dy) " & _
            "select @salmali, code_estekhdam, mah, rooz, saat, dagige, Sabt, 0, tatilat, code_a, code_sh, code_b, code_da, code_dy from p_tagvim_datagrid where salmali=@last and" & Org, cod)
        c.Parameters.AddWithValue("@last", CInt(last))
        c.ExecuteNonQuery()
    End Sub
End Class
