Option Compare Text

' Handlers of the receipt account picker that nothing joined. They follow the form's own
' routines (db_goroh_show, db2_show, sabt, entakab/entakab2 through the F12 key) and the twin
' picker Form_entakhab_hasab_asli_vabaste: TextBox1/TextBox2 search the accounts, c1/t1/t2 the
' linked sub-groups, CheckBox1 narrows the list, column 0 of the grids takes the cheque's shares.
Partial Public Class Form_entakhab_hasab_daryaft1

    ' CheckBox1's condition and the "chosen accounts only" condition of ToolStripButton3, both
    ' on hasab_kol (alias a) in db_goroh_show.
    Dim s5 As String = ""
    Dim s10 As String = ""

    Private Sub Form_entakhab_hasab_daryaft1_Ev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s5 = ""
        s10 = ""
        Form_entakhab_hasab_daryaft1_Load(sender, e)
    End Sub

    Private Sub Form_entakhab_hasab_daryaft1_Ev_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Form_entakhab_hasab_Shown(sender, e)
    End Sub

    Private Sub Form_entakhab_hasab_daryaft1_Ev_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form_entakhab_hasab_daryaft_FormClosing(sender, e)
    End Sub

    Private Sub Form_entakhab_hasab_daryaft1_Ev_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Form_entakhab_hasab1_KeyDown(sender, e)
        If e.KeyCode = Keys.F5 Then hazf()
    End Sub

    ''' <summary>Income accounts only while checked (group 7, group 6 in the NoeMali 3 chart).</summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            s5 = If(set_narmafzar.NoeMali = 3, " and code_g='6' ", " and code_g='7' ")
        Else
            s5 = ""
        End If
        db_goroh_show()
        jam()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Form_entakhab_hasab1_KeyDown(sender, New KeyEventArgs(Keys.F12))
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Try
            Form_tarif_hasab.ShowDialog()
        Catch ex As Exception
        End Try
        db_goroh_show()
    End Sub

    ''' <summary>Shows only the accounts that hold a share of this cheque; a second click shows all again.</summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If s10 = "" Then
            s10 = " and exists(select 1 from daryaft_daramad as d where d.id=" & Val(id_chek) & " and d.salmali=a.salmali and d.code_g_daramad=a.code_g and d.code_k_daramad=a.code_k and d.code_m_daramad=a.code_m and d.code_t_daramad=a.code_t and d.code_t2_daramad=a.code_t2 and d.code_a=a.code_a and d.code_sh=a.code_sh and d.code_b=a.code_b and d.code_da=a.code_da and d.code_dy=a.code_dy) "
        Else
            s10 = ""
        End If
        db_goroh_show()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        hazf()
    End Sub

    ''' <summary>
    ''' Delete - F5: removes the cheque's shares of the current account (with all its sub-groups)
    ''' and reloads the lists.
    ''' </summary>
    Private Sub hazf()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        Try
            Using cmd As New SqlClient.SqlCommand("delete from daryaft_daramad where id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" &
                                                  " and code_g_daramad=@g and code_k_daramad=@k and code_m_daramad=@m and code_t_daramad=@t and code_t2_daramad=@t2", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@id", id_chek)
                cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
                cmd.Parameters.AddWithValue("@code_a", code_a & "")
                cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
                cmd.Parameters.AddWithValue("@code_b", code_b & "")
                cmd.Parameters.AddWithValue("@code_da", code_da & "")
                cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
                cmd.Parameters.AddWithValue("@g", Val(r.Cells(7).Value & "").ToString)
                cmd.Parameters.AddWithValue("@k", Val(r.Cells(8).Value & "").ToString)
                cmd.Parameters.AddWithValue("@m", Val(r.Cells(9).Value & "").ToString)
                cmd.Parameters.AddWithValue("@t", Val(r.Cells(10).Value & "").ToString)
                cmd.Parameters.AddWithValue("@t2", Val(r.Cells(11).Value & "").ToString)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        db_goroh_show()
        jam()
    End Sub

    ''' <summary>Sum of the shares typed in column 0 and what is left of the cheque amount.</summary>
    Private Sub jam()
        Dim jam_mablag As Double = 0
        For Each r As DataGridViewRow In DataGridView1.Rows
            jam_mablag += Val(Replace(r.Cells(0).Value & "", ",", ""))
        Next
        TextBoxX1.Text = Format(jam_mablag, "#,##0")
        TextBoxX2.Text = Format(mab_chek - jam_mablag, "#,##0")
    End Sub

#Region "accounts: TextBox1 code, TextBox2 name, ComboBoxEx1 level"

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s1 = " and code_h like '%" + Replace(Trim(TextBox1.Text), "'", "''") + "%' "
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s1 = " and code_hk like '%" + Replace(Trim(TextBox1.Text), "'", "''") + "%' "
        End If
        db_goroh_show()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s2 = " and " & toPersianSQL("name_h like '%" + Replace(Trim(TextBox2.Text), "'", "''") + "%' ")
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s2 = " and " & toPersianSQL("name_k like '%" + Replace(Trim(TextBox2.Text), "'", "''") + "%' ")
        End If
        db_goroh_show()
    End Sub

    Private Sub c1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1.KeyPress
        ' Typing is blocked so the search mode changes only by picking an item.
        e.KeyChar = ""
    End Sub

    Private Sub ComboBoxEx1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEx1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox1
        End If
    End Sub

    ' TextBox2 sits left of TextBox1, so Left and Right move between them by screen position.
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then Me.ActiveControl = TextBox2
        If e.KeyCode = Keys.Right Then Me.ActiveControl = ComboBoxEx1
        If e.KeyCode = Keys.Enter Then to_grid1()
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then Me.ActiveControl = TextBox1
        If e.KeyCode = Keys.Enter Then to_grid1()
    End Sub

    Private Sub to_grid1()
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            Try
                If DataGridView1.CurrentRow Is Nothing Then DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
                DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

#Region "linked sub-groups: c1 level, t1 code, t2 name"

    Private Sub c1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1.TextChanged
        If Trim(c1.Text) = "" Then c1.Text = Trim(ComboItem3.Text)
        t1.Clear()
        t2.Clear()
    End Sub

    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            Me.ActiveControl = t1
        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        db2_show()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        db2_show()
    End Sub

    ''' <summary>
    ''' Lists in DataGridView2 the sub-groups linked to the account of DataGridView1's current row
    ''' (columns: share of this cheque, sub-group code and name, group code and name), narrowed by
    ''' the code in t1 and the name in t2 on the level c1 names (group or sub-group).
    ''' </summary>
    Private Sub db2_show()
        Dim dt As New DataTable
        Try
            If DataGridView1.CurrentRow IsNot Nothing Then
                Dim r As DataGridViewRow = DataGridView1.CurrentRow
                Dim groh As Boolean = Trim(c1.Text) = Trim(ComboItem4.Text)
                Dim sql As String = "select distinct a.code_groh, a.name_groh, a.code_zirgroh, a.name_m," &
                    " (select sum(d.mablag_chek) from daryaft_daramad as d where d.id=@id and d.salmali=a.salmali and d.code_a=a.code_a and d.code_sh=a.code_sh and d.code_b=a.code_b and d.code_da=a.code_da and d.code_dy=a.code_dy" &
                    " and d.code_g_daramad=a.code_g and d.code_k_daramad=a.code_k and d.code_m_daramad=a.code_m and d.code_t_daramad=a.code_t and d.code_t2_daramad=a.code_t2 and d.code_gv_daramad=a.code_groh and d.code_zv_daramad=a.code_zirgroh) as mablag_chek" &
                    " from ertabat_zirgroh_vabaste_show as a where a.gofl<>'1' and a.ertabat='1' and a.salmali=@salmali and a.code_a=@code_a and a.code_sh=@code_sh and a.code_b=@code_b and a.code_da=@code_da and a.code_dy=@code_dy" &
                    " and a.code_g=@g and a.code_k=@k and a.code_m=@m and a.code_t=@t and a.code_t2=@t2"
                Dim cmd As New SqlClient.SqlCommand
                If Trim(t1.Text) <> "" Then
                    sql &= If(groh, " and a.code_groh=@c", " and a.code_zirgroh=@c")
                    cmd.Parameters.AddWithValue("@c", CInt(Val(t1.Text)))
                End If
                If Trim(t2.Text) <> "" Then
                    sql &= If(groh, " and a.name_groh like @n", " and a.name_m like @n")
                    cmd.Parameters.AddWithValue("@n", "%" & Trim(t2.Text) & "%")
                End If
                cmd.CommandText = sql & " order by a.code_groh, a.code_zirgroh"
                cmd.Parameters.AddWithValue("@id", id_chek)
                cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
                cmd.Parameters.AddWithValue("@code_a", code_a & "")
                cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
                cmd.Parameters.AddWithValue("@code_b", code_b & "")
                cmd.Parameters.AddWithValue("@code_da", code_da & "")
                cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
                cmd.Parameters.AddWithValue("@g", Val(r.Cells(7).Value & "").ToString)
                cmd.Parameters.AddWithValue("@k", Val(r.Cells(8).Value & "").ToString)
                cmd.Parameters.AddWithValue("@m", Val(r.Cells(9).Value & "").ToString)
                cmd.Parameters.AddWithValue("@t", Val(r.Cells(10).Value & "").ToString)
                cmd.Parameters.AddWithValue("@t2", Val(r.Cells(11).Value & "").ToString)
                cmd.Connection = ClsFunction.setcon()
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End If
        Catch ex As Exception
        End Try
        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dt
        If dt.Columns.Count > 0 Then
            DataGridView2.Columns(0).DataPropertyName = "mablag_chek"
            DataGridView2.Columns(1).DataPropertyName = "code_zirgroh"
            DataGridView2.Columns(2).DataPropertyName = "name_m"
            DataGridView2.Columns(3).DataPropertyName = "code_groh"
            DataGridView2.Columns(4).DataPropertyName = "name_groh"
        End If
        Try
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        DataGridView2.Columns(0).Visible = DataGridView1.Columns(0).Visible
    End Sub

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Left Then t2.Focus()
        If e.KeyCode = Keys.Right Then c1.Focus()
        If e.KeyCode = Keys.Enter Then to_grid2()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Right Then t1.Focus()
        If e.KeyCode = Keys.Enter Then to_grid2()
    End Sub

    Private Sub to_grid2()
        If DataGridView2.Rows.Count > 0 Then
            Try
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(1)
                DataGridView2.CurrentRow.Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

#Region "grids"

    ''' <summary>Each move in the accounts grid lists the sub-groups linked to that account.</summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        db2_show()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Or e.ColumnIndex = 0 Then Exit Sub
        If DataGridView2.Rows.Count > 0 Then
            to_grid2()
        Else
            Form_entakhab_hasab1_KeyDown(sender, New KeyEventArgs(Keys.F12))
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If e.RowIndex < 0 Or e.ColumnIndex = 0 Then Exit Sub
        Form_entakhab_hasab1_KeyDown(sender, New KeyEventArgs(Keys.F12))
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right And Not DataGridView1.IsCurrentCellInEditMode Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Left And DataGridView2.Rows.Count > 0 Then
            e.Handled = True
            to_grid2()
        End If
        ' Without a cheque there are no shares to type: Enter picks, or goes on to the sub-groups.
        If e.KeyCode = Keys.Enter And id_chek = 0 And DataGridView1.Rows.Count > 0 Then
            e.Handled = True
            If DataGridView2.Rows.Count > 0 Then
                to_grid2()
            Else
                Form_entakhab_hasab1_KeyDown(sender, New KeyEventArgs(Keys.F12))
            End If
        End If
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter And id_chek = 0 And DataGridView2.Rows.Count > 0 Then
            e.Handled = True
            Form_entakhab_hasab1_KeyDown(sender, New KeyEventArgs(Keys.F12))
        End If
        If e.KeyCode = Keys.Right And Not DataGridView2.IsCurrentCellInEditMode Then
            Try
                DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            t2.Focus()
        End If
        If e.KeyCode = Keys.Left And DataGridView1.Rows.Count > 0 Then
            e.Handled = True
            Me.ActiveControl = DataGridView1
        End If
    End Sub

    ''' <summary>A share typed in column 0 updates the sum and the remainder of the cheque.</summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If e.ColumnIndex = 0 Then jam()
    End Sub

    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        If e.ColumnIndex <> 0 Then Exit Sub
        Dim jam_mablag As Double = 0
        For Each r As DataGridViewRow In DataGridView2.Rows
            jam_mablag += Val(Replace(r.Cells(0).Value & "", ",", ""))
        Next
        TextBoxX1.Text = Format(jam_mablag, "#,##0")
        TextBoxX2.Text = Format(mab_chek - jam_mablag, "#,##0")
    End Sub

    ''' <summary>An amount that is not a number is refused and the cell keeps its former value.</summary>
    Private Sub DataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError, DataGridView2.DataError
        Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        e.ThrowException = False
        Try
            DirectCast(sender, DataGridView).CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf validatecell
        If DataGridView1.CurrentCell.ColumnIndex = 0 Then AddHandler e.Control.KeyPress, AddressOf validatecell
    End Sub

    ''' <summary>Only digits, Backspace and Enter in the amount cell.</summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then e.Handled = True
    End Sub

#End Region

End Class
