Imports System.Data.SqlClient

''' <summary>
''' The warehouse ledger (دفتر انبار): each receipt line of the year beside the issue that took it
''' out (view daftar_anbar), narrowed by warehouse (t25; F1 picks), goods group from-to (t1, t3; F1
''' picks), goods code from-to within the group (t5, t7) and the place of use (t9, t11) and receiver
''' (t13, t15) accounts from-to, each as the account picker writes it (code1 followed by code2).
''' Show lists the lines.
''' </summary>
Public Class Form_gozarsh_anbar
    Inherits System.Windows.Forms.Form

    Friend WithEvents t25 As New TextBox
    Friend WithEvents t1 As New TextBox
    Friend WithEvents t3 As New TextBox
    Friend WithEvents t5 As New TextBox
    Friend WithEvents t7 As New TextBox
    Friend WithEvents t9 As New TextBox
    Friend WithEvents t11 As New TextBox
    Friend WithEvents t13 As New TextBox
    Friend WithEvents t15 As New TextBox
    Friend WithEvents Button1 As New Button With {.Text = "نمایش"}
    Friend WithEvents DataGridView1 As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .Dock = DockStyle.Fill}

    Public Sub New()
        Dim bala As New TableLayoutPanel With {.Dock = DockStyle.Top, .Height = 130, .ColumnCount = 6}
        For Each pair In New Object()() {New Object() {"انبار", t25}, New Object() {"گروه از", t1}, New Object() {"تا", t3},
                                         New Object() {"کالا از", t5}, New Object() {"تا", t7}, New Object() {"محل مصرف از", t9},
                                         New Object() {"تا", t11}, New Object() {"تحویل گیرنده از", t13}, New Object() {"تا", t15}}
            bala.Controls.Add(New Label With {.Text = CStr(pair(0)), .AutoSize = True})
            bala.Controls.Add(CType(pair(1), Control))
        Next
        bala.Controls.Add(Button1)
        Controls.Add(DataGridView1)
        Controls.Add(bala)
        Name = "Form_gozarsh_anbar"
        Text = "دفتر انبار"
        ClientSize = New Size(900, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub t25_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t25.KeyDown
        If e.KeyCode = Keys.F1 Then Form_entakhab_anbar_a1.ShowDialog()
    End Sub

    Private Sub goroh_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t1.KeyDown, t3.KeyDown
        If e.KeyCode <> Keys.F1 Then Exit Sub
        Form_list_groha.noe = If(sender Is t1, 1, 2)
        Form_list_groha.ShowDialog()
    End Sub

    ''' <summary>Show: the ledger lines within the ranges filled in (an empty pair is no bound).</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cmd As New SqlCommand("SELECT code_g,date_g,code_g_k,code_m_k,name2,tadad_g,mab_v_g,code_h,date_h,tadad_h,mab_v_h,name_m,name_t FROM daftar_anbar where salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Val(codesalmali))
        If Trim(t25.Text) <> "" Then
            cmd.CommandText &= " and code_a=@code_a"
            cmd.Parameters.AddWithValue("@code_a", Val(t25.Text))
        End If
        For Each bazeh In New Object()() {New Object() {"code_g_k", t1, t3}, New Object() {"code_m_k", t5, t7},
                                          New Object() {"cast('102' + cast(code_m_m as nvarchar(20)) as int)", t9, t11},
                                          New Object() {"cast('101' + cast(code_m_t as nvarchar(20)) as int)", t13, t15}}
            Dim az As TextBox = CType(bazeh(1), TextBox), ta As TextBox = CType(bazeh(2), TextBox)
            If Trim(az.Text) = "" Or Trim(ta.Text) = "" Then Continue For
            Dim n As Integer = cmd.Parameters.Count
            cmd.CommandText &= " and " & CStr(bazeh(0)) & " between @p" & n & " and @p" & n + 1
            cmd.Parameters.AddWithValue("@p" & n, Val(az.Text))
            cmd.Parameters.AddWithValue("@p" & n + 1, Val(ta.Text))
        Next
        cmd.CommandText &= " order by code_g_k,code_m_k,date_g,code_g"
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        DataGridView1.DataSource = dt
    End Sub
End Class
