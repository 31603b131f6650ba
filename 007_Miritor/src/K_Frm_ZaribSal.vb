' Maintains a table of per-year rows in P_Ka_ZaribSal, each keyed by the integer Sal and carrying
' Zarib, MabHP and MabHK, through a grid and four text boxes. Typing or picking a year in t1 looks
' the row up and fills t2 to t4. Save then inserts or updates depending on whether that year
' already exists, and delete removes it. The shared field dt is reused by every query. t1.Enabled
' doubles as the mode flag: a disabled t1 means edit mode, which blocks grid picking, sorting
' resets and closing the form.
Imports System.Data.SqlClient
Imports Fensaro
Imports fensaro.ClsFunction
Imports fensaro.Pmsgbox


Public Class K_Frm_ZaribSal


    ''' <summary>
    ''' Reassigning this field only swaps the reference, so the grid stays bound to whatever table
    ''' dg_show_reshte last gave it.
    ''' </summary>
    Dim dt As New DataTable
    Dim s1 As String
    ''' <summary>
    ''' Reloads every row ordered by year and binds the grid. Columns are mapped by position, so the
    ''' designer's column order must match Sal, Zarib, MabHP, MabHK.
    ''' </summary>
    Sub dg_show_reshte()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            ' If unbinding throws, the reload is skipped entirely and the old data stays visible.
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT * from P_Ka_ZaribSal   order by Sal", DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "Sal"
        DataGridView1.Columns(1).DataPropertyName = "Zarib"
        DataGridView1.Columns(2).DataPropertyName = "MabHP"
        DataGridView1.Columns(3).DataPropertyName = "MabHK"
        Try
            ' CurrentRow is Nothing when the table is empty, which is why the deselect is wrapped
            ' in an empty Try.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears all inputs, reloads the grid and returns focus to the key box. Clearing t1 raises its
    ''' TextChanged handler, and that handler calls set_sabt_reshte, which is how a reset leaves
    ''' edit mode.
    ''' </summary>
    Private Sub reset_reshte()
        ' Writing a space before Clear makes TextChanged fire even when t1 was already empty, so
        ' the lookup and re-enabling always run.
        t1.Text = " "
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        TextBox3.Clear()
        s1 = ""
        dg_show_reshte()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        t1.Focus()

    End Sub
    ''' <summary>
    ''' The enabled check also guards the F4 path. The year and Zarib must both be non-blank, and
    ''' the user must confirm before anything is written.
    ''' </summary>
    Private Sub sabt_reshte()
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Trim(t2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا ضریب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim sal As Integer = Val(t1.Text)
        ' The existence check decides between insert and update. Val keeps only the leading
        ' number, so "1402x" is stored as 1402.
        dt = objDbfunctions.FunQry("SELECT Sal FROM P_Ka_ZaribSal where Sal='" & Val(t1.Text) & "'  ", DataType.DataTable)


        Dim cmd As New SqlCommand
        cmd.Connection = setcon()
        If dt.Rows.Count < 1 Then
            cmd.CommandText = "insert into P_Ka_ZaribSal(Sal,Zarib,MabHP,MabHK )values(@Sal,@Zarib,@MabHP,@MabHK )"
            cmd.Parameters.AddWithValue("@Sal", Val(t1.Text))
        Else
            cmd.CommandText = " update P_Ka_ZaribSal set Zarib=@Zarib,MabHP=@MabHP,MabHK=@MabHK where Sal=@Sal   "
            cmd.Parameters.AddWithValue("@Sal", Val(t1.Text))
        End If
        cmd.Parameters.AddWithValue("@Zarib", Val(t2.Text))
        ' Commas are stripped because Val stops at the first one: "1,500" would give 1, while
        ' "1500" gives 1500.
        cmd.Parameters.AddWithValue("@MabHP", Val(Replace(t3.Text, ",", "")))
        cmd.Parameters.AddWithValue("@MabHK", Val(Replace(t4.Text, ",", "")))

        cmd.ExecuteNonQuery()
        reset_reshte()
        Try
            ' Moves the current cell to the last row and then deselects it. On an empty grid
            ' Rows(-1) throws, and the empty Catch absorbs that.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes by year after the user confirms. Any exception from the delete is reported as the
    ''' row being in use, and in that case the form is not reset.
    ''' </summary>
    Private Sub delete_reshte()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try

            objDbfunctions.FunQry("delete from P_Ka_ZaribSal where Sal='" & Val(t1.Text) & "'   ", DataType.DataTable)
            reset_reshte()


        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Locks the key box so only the three value fields can change, then moves focus to t2. The
    ''' enabled check stops this from running when it is reached through F8 while the button is
    ''' disabled.
    ''' </summary>
    Private Sub edit_reshte()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        set_sabt_edit_reshte()
        t2.Focus()
    End Sub
    ''' <summary>
    ''' Edit mode: t1 and New are disabled. Other handlers read the disabled t1 as the signal that
    ''' an edit is in progress.
    ''' </summary>
    Private Sub set_sabt_edit_reshte()
        t1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        t2.Enabled = True
        t3.Enabled = True
        t4.Enabled = True

    End Sub
    ''' <summary>
    ''' Normal entry mode: every field is editable and New is available again.
    ''' </summary>
    Private Sub set_sabt_reshte()
        t1.Enabled = True
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = True
        t2.Enabled = True
        t3.Enabled = True
        t4.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs on every change to t1, so each keystroke queries the row for that year. It fills t2 to
    ''' t4 from the row, or clears them when no row exists.
    ''' </summary>
    Private Sub Textbox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged

        dt = objDbfunctions.FunQry("SELECT Zarib,MabHP,MabHK from P_Ka_ZaribSal where Sal='" & Val(t1.Text) & "'    ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Indexes follow the column order in the SELECT above: 0 is Zarib, 1 is MabHP, 2 is
            ' MabHK.
            t2.Text = Trim(dt.Rows(0)(0).ToString)
            t3.Text = Trim(dt.Rows(0)(1).ToString)
            t4.Text = Trim(dt.Rows(0)(2).ToString)
        Else
            t2.Clear()
            t3.Clear()
            t4.Clear()
        End If
        set_sabt_reshte()
        ' A non-numeric or zero year is wiped. For example, "abc" gives Val 0, t1 is cleared, and
        ' the handler runs once more on "". Clearing an already empty box raises no further
        ' change, so the chain stops there.
        If Val(t1.Text) < 1 Then
            t1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Copies the current row's year into t1, which triggers the lookup that fills the other
    ''' fields. It is skipped in edit mode so the key cannot change mid-edit, and it needs a
    ''' selected row.
    ''' </summary>
    Private Sub dg_select()
        If t1.Enabled = False Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
        Try
            t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()

    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        ' The Right arrow in the grid sends focus to TextBox3.
        If e.KeyCode = Keys.Right Then TextBox3.Focus()

    End Sub

    Private Sub Textbox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Enter or Down moves through t1, t2, t3, t4 and then to Save. Up steps back one field,
        ' except from t4, where it jumps to t1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t2.Focus()
    End Sub

    Private Sub Textbox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t3.Focus()
    End Sub
    Private Sub Textbox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t4.Focus()
    End Sub
    Private Sub Textbox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The navigator is made the active control first so that selecting its Save button
            ' takes the keyboard focus.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_reshte()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_reshte()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_reshte()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_reshte()
    End Sub

    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' While in edit mode the form refuses to close and shows an error message.
        If t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If

    End Sub

    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F10 is swallowed. F2 resets only when New is enabled. F4, F8 and F5 call save, edit and
        ' delete, each of which checks its own button state.
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset_reshte()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_reshte()
        End If
        If e.KeyCode = Keys.F8 Then
            edit_reshte()
        End If

        If e.KeyCode = Keys.F5 Then
            delete_reshte()
        End If

    End Sub


    ''' <summary>
    ''' Runs on Load despite its name. It creates the table if it is missing, with Sal as the
    ''' clustered primary key, which is why a second row for the same year cannot exist. It then
    ''' hides the edit and print buttons and resets the form, which also loads the grid.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objDbfunctions.FunQry(" IF OBJECT_ID(N'[dbo].[P_Ka_ZaribSal]', N'U') IS NULL CREATE TABLE [dbo].[P_Ka_ZaribSal](" & vbTab & "[Sal] [int] NOT NULL," & vbTab & "[Zarib] [int]  NULL," & vbTab & "[MabHP] [numeric](18, 0) NULL," & vbTab & "[MabHK] [numeric](18, 0) NULL, CONSTRAINT [PK_P_Ka_ZaribSal] PRIMARY KEY CLUSTERED (" & vbTab & "[Sal] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, OPTIMIZE_FOR_SEQUENTIAL_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] ", DataType.DataTable)


        editToolStripButton.Visible = False
        PrintToolStripButton.Visible = False
        reset_reshte()
        Dim dgvCellStyle3 As New DataGridViewCellStyle

        dgvCellStyle3.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle3
        t1.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            ' After a sort, t1 is cleared unless an edit is in progress. Clearing it fires the
            ' lookup, which empties the value fields.
            If t1.Enabled = False Then Exit Sub
            t1.Text = ""

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears any row selection present when the form first appears and puts focus in the key box.
    ''' </summary>
    Private Sub Frm_Reshte_tahsili_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        t1.Focus()

    End Sub

End Class
