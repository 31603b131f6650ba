''' <summary>
''' Maintains rows of P_Ka_MazayaDarsad (Id, NameMazaya, DateN, Darsad) through a grid and three
''' inputs. The text of t1 is saved as NameMazaya, t2 as DateN and t3 as Darsad. Load creates the
''' table if needed and calls reset_reshte, which clears the inputs, sets Idr to 0 and reloads the
''' grid through dg_show_reshte. Selecting a grid row copies it into the inputs and Idr through
''' dg_select. Idr is the shared state that decides which row sabt_reshte updates or delete_reshte
''' removes. A disabled t1 marks edit mode, which blocks row selection and closing until a save or
''' delete runs reset_reshte.
''' </summary>
Public Class K_Frm_DarsadMazaya
    Dim dt As New DataTable
    Dim s1 As String
    Dim Idr As Integer = 0

    ''' <summary>
    ''' Rebinds the grid to a fresh query ordered by Id; if clearing the old source throws, the
    ''' reload is skipped.
    ''' </summary>
    Sub dg_show_reshte()
        Try
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT * from P_Ka_MazayaDarsad   order by Id", ClsFunction.DataType.DataTable)

        '//////////////////////////////dataGrid//////////////////////////////////
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "Id"
        DataGridView1.Columns(1).DataPropertyName = "NameMazaya"
        DataGridView1.Columns(2).DataPropertyName = "DateN"
        DataGridView1.Columns(3).DataPropertyName = "Darsad"
        '//////////////////////////////////////////////////////////////////////////////
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to new-entry state: blank inputs, and Idr of 0 so the next save normally
    ''' inserts. t1 and the edit and New buttons are re-enabled if edit mode had disabled them.
    ''' </summary>
    Private Sub reset_reshte()
        t1.Text = " "
        t1.Clear()
        t3.Clear()
        t2.Clear()
        Idr = 0
        TextBox3.Clear()


        ''------------------------------------------------
        s1 = ""
        If t1.Enabled = False Then
            t1.Enabled = True
            editToolStripButton.Enabled = True
            NewToolStripButton.Enabled = True
        End If
        dg_show_reshte()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        t1.Focus()
    End Sub

    ''' <summary>
    ''' Checks the name, date and value in that order, then asks for confirmation before writing one
    ''' row; the first failing check shows an error, focuses that input and stops.
    ''' </summary>
    Private Sub sabt_reshte()
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مزایا نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If


        ' The date is checked by converting t2 with shamsi_to_miliadi.tabdil and testing IsDate,
        ' but DateN stores the trimmed text of t2 as typed, not the converted value.
        If Not IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Sub
        End If

        If Trim(t3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مبلغ را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t3.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub


        ' A row with Id equal to Idr means the form holds an existing record, so it is updated;
        ' otherwise a new row is inserted. After reset_reshte Idr is 0, which normally matches no
        ' row.
        dt = objDbfunctions.FunQry("SELECT NameMazaya FROM P_Ka_MazayaDarsad where Id='" & Val(Idr) & "'  ", ClsFunction.DataType.DataTable)

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()


        If dt.Rows.Count < 1 Then
            Dim adp As New DataTable
            ' The table has no identity column, so the new Id is the current maximum plus one; for
            ' example, MAX(Id) = 7 gives Idr = 8.
            adp = objDbfunctions.FunQry("SELECT MAX(Id) FROM P_Ka_MazayaDarsad  ", ClsFunction.DataType.DataTable)

            If adp.Rows.Count > 0 Then
                Idr = Val(adp.Rows(0).Item(0).ToString) + 1
            Else
                Idr = 1
            End If
            cmd.CommandText = "insert into P_Ka_MazayaDarsad(Id, NameMazaya, DateN, Darsad )values(@Id, @NameMazaya, @DateN, @Darsad )"

            cmd.Parameters.AddWithValue("@Id", Val(Idr))
        Else
            ' Idr keeps the Id read by dg_select, so only the three value columns of that row
            ' change.
            cmd.CommandText = " update P_Ka_MazayaDarsad set NameMazaya=@NameMazaya,DateN=@DateN,Darsad=@Darsad where Id='" & Val(Idr) & "'   "

        End If
        cmd.Parameters.AddWithValue("@NameMazaya", Trim(t1.Text))
        cmd.Parameters.AddWithValue("@DateN", Trim(t2.Text))
        ' Val reads the leading number in t3, so "12.5" stores 12.5.
        cmd.Parameters.AddWithValue("@Darsad", Val(t3.Text))


        cmd.ExecuteNonQuery()
        ' After reset_reshte reloads the grid, the current cell moves to the last row and is
        ' deselected; errors there, such as on an empty grid, are ignored.
        reset_reshte()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row whose Id equals Idr, after checking that t1 is non-empty and getting
    ''' confirmation; Idr, not the text of t1, picks the row.
    ''' </summary>
    Private Sub delete_reshte()

        If deleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        ' Any exception from the delete shows an error message and skips reset_reshte, so the
        ' inputs keep their values.
        Try
            objDbfunctions.FunQry("delete from P_Ka_MazayaDarsad where Id='" & Val(Idr) & "'   ", ClsFunction.DataType.DataTable)
            reset_reshte()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub


    ''' <summary>
    ''' Enters edit mode once t1 is non-empty and the user confirms, then focuses t3.
    ''' </summary>
    Private Sub edit_reshte()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        set_sabt_edit_reshte()
        t3.Focus()

    End Sub
    ''' <summary>
    ''' Edit mode disables t1 and the New and edit buttons, so the name and Idr stay fixed, and
    ''' enables save, delete, t2 and t3.
    ''' </summary>
    Private Sub set_sabt_edit_reshte()
        t1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        t3.Enabled = True
        t2.Enabled = True

    End Sub
    ''' <summary>
    ''' Enables the same controls as edit mode, except that t1 and the New button stay enabled.
    ''' </summary>
    Private Sub set_sabt_reshte()
        t1.Enabled = True
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = True
        t3.Enabled = True
        t2.Enabled = True

    End Sub
    ''' <summary>
    ''' Copies the current grid row into Idr and the three inputs. It is skipped in edit mode, so a
    ''' loaded record is not replaced, and when no row is selected. A null cell throws, and the
    ''' exception is ignored, so fields copied before it keep their new values.
    ''' </summary>
    Private Sub dg_select()
        If t1.Enabled = False Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
        Try
            ' The trimmed Id text is converted implicitly to Integer.
            Idr = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            t1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            t2.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
            t3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Down moves focus to t2; F1 opens F1_Frm_Entekhab modally with Noe set to 6 and
    ''' disposes it once it closes.
    ''' </summary>
    Private Sub Textbox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t2.Focus()
        If e.KeyCode = Keys.F1 Then

            F1_Frm_Entekhab.Noe = 6
            F1_Frm_Entekhab.ShowDialog()
            F1_Frm_Entekhab.Dispose()

        End If

    End Sub

    Private Sub Textbox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t3.Focus()
    End Sub
    Private Sub Textbox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Focus goes to the navigator strip before SaveToolStripButton is selected.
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

    ''' <summary>
    ''' Closing is refused in edit mode with an error message; only a save or delete that runs
    ''' reset_reshte re-enables t1 and allows closing.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else

        End If
    End Sub

    ''' <summary>
    ''' F2 resets when New is enabled, F4 saves, F8 edits and F5 deletes; F10 is marked handled.
    ''' Each action method re-checks its own button's Enabled state.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset_reshte()
        End If
        If e.KeyCode = Keys.F4 Then sabt_reshte()
        If e.KeyCode = Keys.F8 Then edit_reshte()
        If e.KeyCode = Keys.F5 Then delete_reshte()
    End Sub

    Private Sub Form_Estekhtam_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The table is created on load when it does not exist yet. Id has no identity, so sabt_reshte assigns ids
        ' itself. DateN holds up to 10 characters, matching t2's MaxLength. decimal(5, 2) holds at
        ' most 999.99, and t3's key rules keep entries at or below 100.
        objDbfunctions.FunQry(" IF OBJECT_ID(N'[dbo].[P_Ka_MazayaDarsad]', N'U') IS NULL CREATE TABLE [dbo].[P_Ka_MazayaDarsad](" & vbTab & "[Id] [int] NOT NULL, [NameMazaya] [nvarchar](50) NOT NULL," & vbTab & "[DateN] [nvarchar](10) NOT NULL," & vbTab & "[Darsad] decimal(5, 2)  NULL, CONSTRAINT [PK_P_Ka_MazayaDarsad] PRIMARY KEY CLUSTERED (" & vbTab & "[Id] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, OPTIMIZE_FOR_SEQUENTIAL_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] ", ClsFunction.DataType.DataTable)


        ' The edit and print buttons are hidden; reset_reshte then loads the grid and prepares a
        ' new entry.
        editToolStripButton.Visible = False
        PrintToolStripButton.Visible = False
        reset_reshte()
        Dim DataGridViewCellStyle8 As New DataGridViewCellStyle
        DataGridViewCellStyle8.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        t1.Focus()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After sorting, the selection is cleared and, outside edit mode, t1 is emptied; Idr, t2 and
    ''' t3 keep their values.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        Try
            If Not t1.Enabled Then Exit Sub
            t1.Text = ""

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The grid can select a row again when the form first appears, so the selection is cleared
    ''' here as well.
    ''' </summary>
    Private Sub Frm_Reshte_tahsili_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        t1.Focus()
    End Sub

    ''' <summary>
    ''' Filters keystrokes in t3 to a value of at most 100, with one decimal point and at most two
    ''' digits after it.
    ''' </summary>
    Private Sub t3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t3.KeyPress



        ' When all the text is selected, a typed digit replaces it directly and the caret moves to
        ' the end; for example, "45" fully selected plus "7" gives "7".
        If t3.SelectedText.Length = t3.Text.Length And Char.IsDigit(e.KeyChar) Then
            e.Handled = True
            t3.Text = e.KeyChar.ToString()
            t3.SelectionStart = t3.Text.Length

        End If
        ' Tests the value the key would produce: "10" plus "5" makes 105 and is rejected, while
        ' "10" plus "0" makes 100 and is allowed. Backspace passes because Val stops at the
        ' control character.
        If Val(t3.Text.Trim + e.KeyChar.ToString) > 100 Then e.Handled = True
        If t3.Text.Trim.IndexOf(".") > -1 And e.KeyChar.ToString = "." Then e.Handled = True
        Dim mahal_momayez As Integer = t3.Text.Trim.IndexOf(".")

        ' With the point at index 1 or 2, any key except backspace that would make the text longer
        ' than point index + 3 is rejected. For example, "12.34" has its point at 2, so a sixth
        ' character (6 > 5) is refused; text without a point is not limited here.
        If e.KeyChar.ToString <> ChrW(8) And ((t3.Text.Trim + e.KeyChar).Length > mahal_momayez + 3 And mahal_momayez = 2 Or (t3.Text.Trim + e.KeyChar).Length > mahal_momayez + 3 And mahal_momayez = 1) Then e.Handled = True

    End Sub

End Class
