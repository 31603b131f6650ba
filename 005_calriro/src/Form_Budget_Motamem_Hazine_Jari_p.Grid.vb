Option Compare Text
' The grid loader, totals and first show this form lacked, after its twin of the 99 years
' (Form_Budget_Motamem_Hazine_Jari_p99); this form's grid has no selection column, so the actual
' amount sits in column 11 and the account names in 12 to 14.
Partial Public Class Form_Budget_Motamem_Hazine_Jari_p
    Inherits System.Windows.Forms.Form

    Dim sal As Integer = 0
    Dim sabt_form As Boolean

    Private Function Unit(ByVal sql As String) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@tg", If(TagsimArgam = 0, 1, TagsimArgam))
        cmd.Parameters.AddWithValue("@g", CodeGHazine)
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' The unit's current-expense lines of the year (approved and proposed amendment, with the
    ''' year's actual from the vouchers), then one total row.
    ''' </summary>
    Private Sub dg_show()
        Const vahed As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
        Dim s As String = "select code_h,name_t2,tadad_mosavab,mab_mosavab,tadad_motamem_p,mab_motamem_p,code_g,code_k,code_m,code_t,code_t2,'1' as noe," &
            "(select round(sum(mab_bad-mab_bas)/@tg,0) from sanad where noe<>1 and noe<>2 and code_g=a.code_g and code_k=a.code_k and code_m=a.code_m and code_t=a.code_t and code_t2=a.code_t2 and " & vahed & ") as maba" &
            ",(select top(1) name_k from kol_hasab as a1 where a.salmali=salmali and a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g and a.code_k=code_k) as name1" &
            ",(select top(1) name_m from moein_hasab as a2 where a.salmali=salmali and a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g and a.code_k=code_k and a.code_m=code_m) as name2" &
            ",(select top(1) name_t from tafsili_hasab as a3 where a.salmali=salmali and a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g and a.code_k=code_k and a.code_m=code_m and a.code_t=code_t) as name3" &
            " from budje_pishnahadi_hazinejari_show as a where " & vahed &
            " union select '','جمع' as a,'0',sum(mab_mosavab),'0',sum(mab_motamem_p),'0','0','0','0','0','2' as noe," &
            "(select round(sum(mab_bad-mab_bas)/@tg,0) from sanad where noe<>1 and noe<>2 and code_g=@g and " & vahed & ") as maba,'','',''" &
            " from budje_pishnahadi_hazinejari_show where " & vahed & " order by noe, code_h"
        Dim dt1 As DataTable = Unit(s)
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt1
        Dim names() As String = {"code_h", "name_t2", "tadad_mosavab", "mab_mosavab", "tadad_motamem_p", "mab_motamem_p", "code_g", "code_k", "code_m", "code_t", "code_t2", "maba", "name3", "name2", "name1"}
        For i As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(i).DataPropertyName = names(i)
            If i <= 10 Then DataGridView1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Next
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
            ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The summary boxes, as on the 99 form: revenue (X3), its current share (X6), current
    ''' expenses with the staff costs' current part (X7), the rest of the expenses with their
    ''' development part (X10), and the differences between them.
    ''' </summary>
    Private Sub set_jammablag()
        Const vahed As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
        Dim dt1 As DataTable = Unit("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where " & vahed)
        TextBoxX3.Text = If(dt1.Rows.Count > 0, Val(dt1.Rows(0).Item(0).ToString).ToString, "")

        Dim maba, maba2 As Double
        Dim dt2 As DataTable = Unit("select round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh, round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd from budje_masaref where ((Id>3 and Id<7) or Id=-2) and " & vahed)
        If dt2.Rows.Count > 0 Then
            maba = Val(dt2.Rows(0).Item("MabMtPh").ToString)
            maba2 = Val(dt2.Rows(0).Item("MabMtPd").ToString)
        End If
        dt1 = Unit("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k=1 and " & vahed)
        TextBoxX7.Text = If(dt1.Rows.Count > 0, Val(dt1.Rows(0).Item(0).ToString), 0) + maba
        dt1 = Unit("select round(sum(mab_boje_motamem_P*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where " & vahed)
        TextBoxX6.Text = If(dt1.Rows.Count > 0, Val(dt1.Rows(0).Item(0).ToString).ToString, "")
        dt1 = Unit("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k<>1 and " & vahed)
        TextBoxX10.Text = If(dt1.Rows.Count > 0, Val(dt1.Rows(0).Item(0).ToString), 0) + maba2

        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

        ' Once registered the lines are read-only; before, only the count and amount columns of
        ' code_m 1 lines take a count.
        Try
            DataGridView1.ReadOnly = sabt_form
            If Not sabt_form Then
                For c As Integer = 0 To 3
                    DataGridView1.CurrentRow.Cells(c).ReadOnly = True
                Next
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then DataGridView1.CurrentRow.Cells(4).ReadOnly = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_Budget_Motamem_Hazine_Jari_p_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        LabelX28.Text = ArgaBe
        ComboBoxEx1.SelectedIndex = 0
        Dim dt1 As DataTable = Unit("select shoro from sal_mali where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code=@salmali")
        If dt1.Rows.Count > 0 Then sal = CInt(Val(Mid(dt1.Rows(0).Item(0).ToString, 1, 4)))
        DataGridView1.Columns(3).HeaderText = sal.ToString
        DataGridView1.Columns(5).HeaderText = sal.ToString
        DataGridView1.Columns(11).HeaderText = sal.ToString

        Dim tarikh As String = ""
        sabt_form = BudgetGrid.Registered("sabt_hazinejari_motamem_p", "date_motamem_p", tarikh)
        ' A finalised amendment (flag_sabt_p_motamem) leaves the form view-only too.
        If Unit("select salmali from budje_date where flag_sabt_p_motamem='1' and " & "code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali").Rows.Count > 0 Then sabt_form = True
        TextBoxX20.Text = tarikh
        TextBoxX20.Enabled = False
        SaveToolStripButton.Enabled = Not sabt_form
        ToolStripButton1.Enabled = sabt_form
        ToolStripButton3.Enabled = Not sabt_form
        PrintToolStripButton.Enabled = sabt_form
        Dim alt As New DataGridViewCellStyle
        alt.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = alt
        dg_show()
        set_jammablag()
    End Sub
End Class
