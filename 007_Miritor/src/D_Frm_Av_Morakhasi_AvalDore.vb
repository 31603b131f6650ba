Imports System.Data.SqlClient

''' <summary>
''' Opening leave balances of the chosen fiscal year (p_av_morakhasie_avale_dore), per employment
''' type: one row per person and leave (days, hours, minutes). F1 on the employment type picks it
''' (F1_Frm_estekhdam1), F1 on a row's leave picks the leave (F1_Frm_morakhasiha); Save rewrites
''' the rows of the employment type.
''' </summary>
Public Class D_Frm_Av_Morakhasi_AvalDore
    Inherits System.Windows.Forms.Form

    Friend WithEvents code_estekhdam As New TextBox
    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents SaveButton As New Button
    Friend WithEvents Label1 As New Label

    Public Sub New()
        Text = "اول دوره مرخصی"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(760, 460)
        Label1.Text = "نوع استخدام (F1)"
        Label1.SetBounds(640, 12, 110, 20)
        code_estekhdam.SetBounds(540, 10, 90, 20)
        SaveButton.Text = "ذخیره"
        SaveButton.SetBounds(10, 8, 90, 24)
        DataGridView1.SetBounds(10, 40, 740, 410)
        DataGridView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        For Each c As String() In New String()() {New String() {"code_p", "کد پرسنلی"}, New String() {"name", "نام"}, New String() {"name_morakhasi", "مرخصی (F1)"}, _
                New String() {"rooz", "روز"}, New String() {"saat", "ساعت"}, New String() {"dagige", "دقیقه"}, New String() {"code_morakhasi", "کد مرخصی"}, New String() {"mabna", "مبنا"}}
            DataGridView1.Columns.Add(c(0), c(1))
        Next
        DataGridView1.Columns(1).ReadOnly = True
        DataGridView1.Columns(2).ReadOnly = True
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(7).ReadOnly = True
        Controls.AddRange(New Control() {Label1, code_estekhdam, SaveButton, DataGridView1})
    End Sub

    Friend Function Cmd(ByVal sql As String) As SqlCommand
        Dim c As New SqlCommand(sql, ClsFunction.setcon())
        c.Parameters.AddWithValue("@salmali", id_salmali)
        c.Parameters.AddWithValue("@code_estekhdam", Val(code_estekhdam.Text).ToString)
        c.Parameters.AddWithValue("@code_a", code_a)
        c.Parameters.AddWithValue("@code_sh", code_sh)
        c.Parameters.AddWithValue("@code_b", code_b)
        c.Parameters.AddWithValue("@code_da", code_da)
        c.Parameters.AddWithValue("@code_dy", code_dy)
        Return c
    End Function

    Private Const Scope As String = " salmali=@salmali and code_estekhdam=@code_estekhdam and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>The stored balances of the employment type, with the person's and the leave's names.</summary>
    Sub dg_show()
        DataGridView1.Rows.Clear()
        If Val(code_estekhdam.Text) = 0 Then Exit Sub
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(Cmd("select a.code_p, (select top 1 name_p + ' ' + family_p from p_etlate_persnel p where p.code_p=a.code_p and p.code_a=a.code_a and p.code_sh=a.code_sh and p.code_b=a.code_b and p.code_da=a.code_da and p.code_dy=a.code_dy) as name, " & _
            "(select top 1 name_karkard from p_av_moarefi_morakhasi_show m where m.code_morakhasi=a.code_morakhasi) as name_morakhasi, a.rooz, a.saat, a.dagige, a.code_morakhasi, " & _
            "(select top 1 mabna from p_av_moarefi_morakhasi_show m where m.code_morakhasi=a.code_morakhasi and m.code_a=@code_a and m.code_sh=@code_sh and m.code_b=@code_b and m.code_da=@code_da and m.code_dy=@code_dy) as mabna from p_av_morakhasie_avale_dore a where" & Scope & " order by a.code_p"))
        Try
            da.Fill(dt)
        Catch ex As Exception
        End Try
        For Each r As DataRow In dt.Rows
            DataGridView1.Rows.Add(r.ItemArray)
        Next
    End Sub

    Private Sub code_estekhdam_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles code_estekhdam.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "morakhasie_avale_dore"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
            dg_show()
        ElseIf e.KeyCode = Keys.Enter Then
            dg_show()
            DataGridView1.Focus()
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.F1 AndAlso DataGridView1.CurrentRow IsNot Nothing AndAlso Not DataGridView1.CurrentRow.IsNewRow Then
            F1_Frm_morakhasiha.frm_name = "morakhasi_avalDore"
            F1_Frm_morakhasiha.ShowDialog()
            F1_Frm_morakhasiha.Dispose()
        End If
    End Sub

    ''' <summary>A typed personnel code brings the person's name.</summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If e.ColumnIndex <> 0 Then Exit Sub
        Dim c As SqlCommand = Cmd("select top 1 name_p + ' ' + family_p from p_etlate_persnel where code_p=@code_p and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        c.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(e.RowIndex).Cells(0).Value & ""))
        DataGridView1.Rows(e.RowIndex).Cells(1).Value = c.ExecuteScalar & ""
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        If Val(code_estekhdam.Text) = 0 Or id_salmali = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        DataGridView1.EndEdit()
        Cmd("delete from p_av_morakhasie_avale_dore where" & Scope).ExecuteNonQuery()
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.IsNewRow OrElse Trim(row.Cells(0).Value & "") = "" OrElse Val(row.Cells(6).Value & "") = 0 Then Continue For
            Dim c As SqlCommand = Cmd("insert into p_av_morakhasie_avale_dore (code_p, code_morakhasi, rooz, saat, dagige, salmali, code_estekhdam, code_a, code_sh, code_b, code_da, code_dy) " & _
                "values (@code_p, @code_morakhasi, @rooz, @saat, @dagige, @salmali, @code_estekhdam, @code_a, @code_sh, @code_b, @code_da, @code_dy)")
            c.Parameters.AddWithValue("@code_p", Trim(row.Cells(0).Value & ""))
            c.Parameters.AddWithValue("@code_morakhasi", Val(row.Cells(6).Value & "").ToString)
            c.Parameters.AddWithValue("@rooz", Val(row.Cells(3).Value & "").ToString)
            c.Parameters.AddWithValue("@saat", Val(row.Cells(4).Value & "").ToString)
            c.Parameters.AddWithValue("@dagige", Val(row.Cells(5).Value & "").ToString)
            c.ExecuteNonQuery()
        Next
        Pmsgbox.ShowMessage(1, "اطلاعات ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
