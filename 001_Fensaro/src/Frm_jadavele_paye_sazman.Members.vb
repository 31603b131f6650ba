Imports System.Data.SqlClient

''' <summary>
''' The secretariat's base tables: besides the organisation chart (d_chart, tab TabItem7), the
''' people inside the organisation (tab TabItem4, d_shakhs_daronsazmani: code_sh, name, famili,
''' email, tel, onvan = post, code_vahed = chart unit, g_fal = inactive) and outside it (tab
''' TabItem5, d_shakhs_boronsazmani: code_sh, noe = person kind, moasese, name, onvan = title in
''' letters, ertebat = relation to the institution, groh = group, tel1, tel2, fax1, fax2, email,
''' address, g_fal). The lists filter on the columns the search boxes name (code_sh, name, famili,
''' onvan, groh, moasese, g_fal).
''' </summary>
Partial Public Class Frm_jadavele_paye_sazman

    ''' <summary>Lists the people inside the organisation under the search filters.</summary>
    Private Sub dg_show1()
        Dim where As String = If(Trim(s_fd & "") = "", " (g_fal=0 or g_fal=1) ", s_fd)
        Dim dt As DataTable = Query(" select code_sh, name, famili, onvan from d_shakhs_daronsazmani where " & where & s3 & s_onvan_d, find_a, " order by code_sh ")
        DataGridView_a.AutoGenerateColumns = False
        Dim names() As String = {"code_sh", "name", "famili", "onvan"}
        For i As Integer = 0 To names.Length - 1
            DataGridView_a.Columns(i).DataPropertyName = names(i)
        Next
        DataGridView_a.DataSource = dt
    End Sub

    ''' <summary>Lists the people outside the organisation under the search filters.</summary>
    Private Sub dg_show2()
        Dim where As String = If(Trim(s_fb & "") = "", " (g_fal=0 or g_fal=1) ", s_fb)
        Dim dt As DataTable = Query(" select code_sh, groh, moasese, name, onvan, noe from d_shakhs_boronsazmani where " & where & s_onvan_b & s_moasese, find_b, " order by code_sh ")
        DataGridView_b.AutoGenerateColumns = False
        Dim names() As String = {"code_sh", "groh", "moasese", "name", "onvan", "noe"}
        For i As Integer = 0 To names.Length - 1
            DataGridView_b.Columns(i).DataPropertyName = names(i)
        Next
        DataGridView_b.DataSource = dt
    End Sub

    ''' <summary>
    ''' The search texts the lists match with LIKE, by column: find_a for the people inside
    ''' (TextBoxX4 code, TextBoxX7 name), find_b for those outside (te12 group, te14 name).
    ''' </summary>
    Private find_a As New Dictionary(Of String, String), find_b As New Dictionary(Of String, String)

    ''' <summary>Runs head, the conditions of find (as parameters) and tail on the company database.</summary>
    Private Function Query(ByVal head As String, ByVal find As Dictionary(Of String, String), ByVal tail As String) As DataTable
        Dim cmd As New SqlCommand("", set_data.con)
        For Each kv As KeyValuePair(Of String, String) In find
            If kv.Value = "" Then Continue For
            head &= " and " & kv.Key & " like @" & kv.Key
            cmd.Parameters.AddWithValue("@" & kv.Key, "%" & kv.Value & "%")
        Next
        cmd.CommandText = head & tail
        Dim dt As New DataTable
        Try
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As Exception
        End Try
        Return dt
    End Function

    ''' <summary>A new person inside the organisation.</summary>
    Private Sub reset_2()
        TextBoxX15.Clear() : TextBoxX14.Clear() : TextBoxX13.Clear() : TextBoxX1.Clear() : TextBoxX2.Clear() : TextBoxX11.Clear()
        CheckBox1.Checked = False
        code_vahed = ""
        SaveToolStripButton.Enabled = True
        dg_show1()
        TextBoxX15.Focus()
    End Sub

    ''' <summary>A new person outside the organisation.</summary>
    Private Sub reset_3()
        For Each t As Control In New Control() {te1, te2, te3, te4, te5, te6, te7, te8, te9, te10, te11, te17}
            t.Text = ""
        Next
        CheckBox3.Checked = False
        SaveToolStripButton.Enabled = True
        dg_show2()
        te1.Focus()
    End Sub

    ''' <summary>Saves the entry of the tab shown (F4).</summary>
    Private Sub sabt_k()
        If TabControl1.SelectedTab.Name = "TabItem7" Then
            sabt1()
        ElseIf TabControl1.SelectedTab.Name = "TabItem4" Then
            If Not sabt2_eror() Then Exit Sub
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Save("d_shakhs_daronsazmani", code_p, New String() {"name", "famili", "email", "tel", "onvan", "code_vahed", "g_fal"}, _
                 New Object() {Trim(TextBoxX14.Text), Trim(TextBoxX13.Text), Trim(TextBoxX1.Text), Trim(TextBoxX2.Text), Trim(TextBoxX11.Text), code_vahed & "", CheckBox1.Checked})
            reset_2()
        ElseIf TabControl1.SelectedTab.Name = "TabItem5" Then
            If Trim(te1.Text) = "" Or Val(te1.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                te1.Focus()
                Exit Sub
            End If
            If Trim(te3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                te3.Focus()
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Save("d_shakhs_boronsazmani", Trim(te1.Text).PadLeft(10, "0"c), New String() {"noe", "moasese", "name", "onvan", "ertebat", "groh", "tel1", "tel2", "fax1", "fax2", "email", "address", "g_fal"}, _
                 New Object() {Trim(ce1.Text), Trim(te2.Text), Trim(te3.Text), Trim(te4.Text), Trim(te5.Text), Trim(te17.Text), Trim(te6.Text), Trim(te7.Text), Trim(te8.Text), Trim(te9.Text), Trim(te10.Text), Trim(te11.Text), CheckBox3.Checked})
            reset_3()
        End If
    End Sub

    ''' <summary>Writes a person's row under its code, replacing an earlier one.</summary>
    Private Sub Save(ByVal table As String, ByVal code As String, ByVal cols() As String, ByVal values() As Object)
        If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
        Dim tr As SqlTransaction = set_data.con.BeginTransaction
        Try
            Dim cmdDelete As New SqlCommand("delete from " & table & " where code_sh=@code_sh", set_data.con, tr)
            cmdDelete.Parameters.AddWithValue("@code_sh", code)
            cmdDelete.ExecuteNonQuery()
            Dim cmdInsert As New SqlCommand("insert into " & table & " (code_sh, " & String.Join(", ", cols) & ") values (@code_sh, @" & String.Join(", @", cols) & ")", set_data.con, tr)
            cmdInsert.Parameters.AddWithValue("@code_sh", code)
            For k As Integer = 0 To cols.Length - 1
                cmdInsert.Parameters.AddWithValue("@" & cols(k), values(k))
            Next
            cmdInsert.ExecuteNonQuery()
            tr.Commit()
        Catch ex As Exception
            tr.Rollback()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the entry of the tab shown (F5): a chart unit that has no units under it, or the
    ''' person whose code is in the entry.
    ''' </summary>
    Private Sub del_k()
        Dim table As String = "", code As String = ""
        If TabControl1.SelectedTab.Name = "TabItem7" Then
            If TreeView2.SelectedNode Is Nothing Then Exit Sub
            If TreeView2.SelectedNode.Nodes.Count > 0 Then
                Pmsgbox.ShowMessage(1, "این واحد دارای زیر مجموعه است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Dim c As New SqlCommand("delete from d_chart where id=@id", set_data.con)
            c.Parameters.AddWithValue("@id", Val(TreeView2.SelectedNode.Name))
            If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
            c.ExecuteNonQuery()
            reset_1()
            Exit Sub
        ElseIf TabControl1.SelectedTab.Name = "TabItem4" Then
            table = "d_shakhs_daronsazmani" : code = Trim(TextBoxX15.Text)
        ElseIf TabControl1.SelectedTab.Name = "TabItem5" Then
            table = "d_shakhs_boronsazmani" : code = Trim(te1.Text)
        End If
        If table = "" OrElse code = "" Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd As New SqlCommand("delete from " & table & " where code_sh=@code_sh", set_data.con)
        cmd.Parameters.AddWithValue("@code_sh", code.PadLeft(10, "0"c))
        If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
        cmd.ExecuteNonQuery()
        If table = "d_shakhs_daronsazmani" Then reset_2() Else reset_3()
    End Sub
End Class
