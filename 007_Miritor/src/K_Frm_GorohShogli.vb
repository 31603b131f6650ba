''' <summary>
''' Maintains the rows of the SQL Server table P_Ka_GorohShogli (integer Id, integer Goroh, text
''' DateN, integer MabHP) through a grid and the text boxes t1, t2 and t3. Loading the form creates
''' the table if needed and fills the grid. Picking a grid row copies its cells into the boxes and
''' its Id into Idr. Saving inserts when no row has Id Idr and updates otherwise, while deleting
''' removes the row with Id Idr; both then call reset_reshte, which sets Idr back to 0 and reloads
''' the grid. Edit mode locks t1, which stops grid picking and closing until a completed save or
''' delete resets the form.
''' </summary>
Public Class K_Frm_GorohShogli

    ''' <summary>
    ''' Holds the table bound by dg_show_reshte. sabt_reshte later reuses the variable for its
    ''' lookup, which leaves the grid bound to the earlier table object.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Rebinds the grid to every row ordered by Id. If clearing the old binding throws, the grid is
    ''' left unchanged.
    ''' </summary>
    Sub dg_show_reshte()
        Try

            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub

        End Try
        dt = objDbfunctions.FunQry("SELECT * from P_Ka_GorohShogli   order by Id", DataType.DataTable)

        ' With AutoGenerateColumns off, the designer columns are bound by position. Columns 0 to 3
        ' must stay Id, Goroh, DateN and MabHP, because dg_select reads cells by the same indexes.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "Id"
        DataGridView1.Columns(1).DataPropertyName = "Goroh"
        DataGridView1.Columns(2).DataPropertyName = "DateN"
        DataGridView1.Columns(3).DataPropertyName = "MabHP"


        ' CurrentRow is Nothing when the table is empty, so an error from the deselect is ignored.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub reset_reshte()
        t1.Text = " "
        t1.Clear()
        t3.Clear()
        t2.Clear()
        ' No stored Id is 0, since Ids start at 1, so the next save takes the insert branch.
        Idr = 0
        TextBox3.Clear()
        s1 = ""
        t1.Enabled = True
        NewToolStripButton.Enabled = True
        editToolStripButton.Enabled = True

        dg_show_reshte()

        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        t1.Focus()


    End Sub
    Dim s1 As String
    ''' <summary>
    ''' Id of the row being worked on. It is set from the grid in dg_select, from MAX(Id)+1 on
    ''' insert, and to 0 by reset_reshte. Save and delete both act on the row with this Id.
    ''' </summary>
    Dim Idr As Integer = 0
    Private Sub sabt_reshte()
        ' F4 calls this directly, so the button state is checked here rather than relying on the
        ' click.
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفاگروه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If

        ' t2 is validated by passing it through shamsi_to_miliadi.tabdil and testing the result
        ' with IsDate. What gets stored is still the trimmed text of t2, which the DateN column
        ' limits to 10 characters.
        If IsDate(shamsi_to_miliadi.tabdil(t2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t2.Focus()
            Exit Sub
        End If
        ' Only emptiness is checked here. Val later reads "12a" as 12 and "a" as 0.
        If Trim(t3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا عدد مبنا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t3.Focus()
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim gorohNo As Integer = Val(t1.Text)
        ' Chooses between insert and update by looking up Idr. After a reset Idr is 0, no row
        ' matches, and a new row is inserted.
        dt = objDbfunctions.FunQry("SELECT Goroh FROM P_Ka_GorohShogli where Id='" & Val(Idr) & "'  ", DataType.DataTable)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon
        If dt.Rows.Count < 1 Then
            Dim dt1 As New DataTable
            ' MAX on an empty table still returns one row holding NULL, so Val of its empty text
            ' gives 0 and the first Id becomes 1. With Ids 1, 2 and 5 stored, the new Id is 6.
            dt1 = objDbfunctions.FunQry("SELECT MAX(Id) FROM P_Ka_GorohShogli  ", DataType.DataTable)
            If dt1.Rows.Count > 0 Then

                Idr = Val(dt1.Rows(0).Item(0).ToString) + 1
            Else
                Idr = 1
            End If
            cmd.CommandText = "insert into P_Ka_GorohShogli(Id, Goroh, DateN, MabHP )values(@Id, @Goroh, @DateN, @MabHP )"
            cmd.Parameters.AddWithValue("@Id", Val(Idr))
        Else
            cmd.CommandText = " update P_Ka_GorohShogli set Goroh=@Goroh,DateN=@DateN,MabHP=@MabHP where Id='" & Val(Idr) & "'   "
        End If
        ' Goroh is stored as the number Val reads from t1. TextChanged keeps that number at 1 or
        ' more.
        cmd.Parameters.AddWithValue("@Goroh", Val(t1.Text))
        cmd.Parameters.AddWithValue("@DateN", Trim(t2.Text))
        cmd.Parameters.AddWithValue("@MabHP", Val(t3.Text))
        cmd.ExecuteNonQuery()
        reset_reshte()

        Try
            ' The reload is ordered by Id, so the last row holds the highest Id, which after an
            ' insert is the new row. It is made current but left unselected.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub delete_reshte()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If
        ' Only checks that t1 is filled. The row removed is chosen by Idr, not by the text in t1.
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Any exception from this call is reported as the row being in use, and the form is
            ' left without a reset.
            objDbfunctions.FunQry("delete from P_Ka_GorohShogli where Id='" & Val(Idr) & "'   ", DataType.DataTable)
            reset_reshte()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, switches the form into edit mode and moves focus to t3.
    ''' </summary>
    Private Sub edit_reshte()
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        set_sabt_edit_reshte()

        t3.Focus()

    End Sub
    ''' <summary>
    ''' Edit mode locks t1, which also makes dg_select ignore the grid and FormClosing refuse to
    ''' close. Only save and delete stay available; reset_reshte re-enables t1, New and Edit.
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
    ''' Sets the same buttons as edit mode but keeps t1 and New enabled, so grid picking and closing
    ''' still work.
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



    Private Sub Textbox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        ' Any text Val reads as below 1, such as "0", "-3" or "abc", is wiped at once. As a result
        ' t1 holds either nothing or a number of at least 1.
        If Val(t1.Text) < 1 Then
            t1.Clear()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Copies the current grid row into Idr and the three boxes by cell index. It does nothing in
    ''' edit mode, so the record being edited cannot be swapped by clicking another row.
    ''' </summary>
    Private Sub dg_select()
        If t1.Enabled = False Then
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If

        Try

            ' The trimmed Id text converts implicitly to Integer. A null or non-numeric cell
            ' throws, and the catch leaves the boxes after the failing line with their old values.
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

    ''' <summary>
    ''' Runs after arrow-key moves through the grid, so the boxes follow the current row. The Right
    ''' key sends focus to TextBox3.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()


        End If

    End Sub
    Private Sub Textbox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Enter and Down step from t1 to t2, then to t3, then to the save button; Up steps back.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If

    End Sub

    Private Sub Textbox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown

        If e.KeyCode = Keys.Up Then
            t1.Focus()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()
        End If

    End Sub
    Private Sub Textbox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown

        If e.KeyCode = Keys.Up Then
            t2.Focus()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The navigator strip is made the active control so that selecting its save button
            ' gives it keyboard focus.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If

    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_reshte()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles editToolStripButton.Click
        edit_reshte()

    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_reshte()

    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_reshte()
    End Sub


    Private Sub Form_Estekhtam_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Refuses to close while edit mode has t1 locked, so an edit must end with a completed
        ' save or delete.
        If t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            e.Cancel = True
        Else


        End If


    End Sub

    Private Sub Form_Estekhtam_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key map: F2 new (only while New is enabled), F4 save, F8 edit, F5 delete. Each routine
        ' repeats its own button check. F10 is marked handled.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True

        End If
        If e.KeyCode = Keys.F2 Then

            If Me.NewToolStripButton.Enabled = False Then
                Exit Sub
            Else

                reset_reshte()
            End If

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

    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs on every load and creates the table only when it does not exist. Its columns must match those read in
        ' dg_show_reshte and written in sabt_reshte.
        objDbfunctions.FunQry(" IF OBJECT_ID(N'[dbo].[P_Ka_GorohShogli]', N'U') IS NULL CREATE TABLE [dbo].[P_Ka_GorohShogli](" & vbTab & "[Id] [int] NOT NULL," & _
" [Goroh] [int] NOT NULL," & vbTab & "[DateN] [nvarchar](10) NOT NULL," & _
vbTab & "[MabHP] [int] NULL," & _
" CONSTRAINT [PK_P_Ka_GorohShogli] PRIMARY KEY CLUSTERED " & _
"(" & vbTab & "[Id] ASC " & _
")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, OPTIMIZE_FOR_SEQUENTIAL_KEY = OFF) ON [PRIMARY]" & _
") ON [PRIMARY] ", DataType.DataTable)
        ' Hiding sets only Visible and leaves Enabled untouched, so the guard in edit_reshte still
        ' passes and F8 can start edit mode.
        editToolStripButton.Visible = False
        PrintToolStripButton.Visible = False
        ' Besides clearing the boxes, this loads the grid for the first time.
        reset_reshte()
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
        t1.Focus()
    End Sub



    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closing passes through FormClosing, which cancels it in edit mode.
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ' Sorting reorders the rows, so the current row is deselected. Outside edit mode t1 is
        ' also cleared, while Idr, t2 and t3 keep their values.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If t1.Enabled = False Then
                Exit Sub
            End If
            t1.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Focus requested during Load has no effect while the form is not yet visible, so it is
    ''' requested again once the form is shown.
    ''' </summary>
    Private Sub Frm_Reshte_tahsili_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        t1.Focus()
    End Sub

End Class
