' A Windows Forms screen for keeping the rows of table P_Ka_MazayaMab (Id, NameMazaya, DateN,
' MabH). It lists them in DataGridView1, copies a picked row into t1, t2 and t3, and saves,
' updates or deletes through objDbfunctions.FunQry and a SqlCommand. Idr carries the Id of the row
' being worked on between these steps. t1.Enabled doubles as a mode flag: while it is False the
' form is in edit mode, so grid picks are ignored and closing is refused. Every successful write
' ends in reset_reshte, which clears the fields and reloads the grid, and the F2, F4, F8 and F5
' keys mirror the toolbar buttons.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient


Public Class K_Frm_MablagMazaya
   ''' <summary>
   ''' Grid source filled by dg_show_reshte. sabt_reshte reuses it for its Id lookup, which leaves
   ''' the grid on its earlier table until reset_reshte reloads it.
   ''' </summary>
   Dim dt As New DataTable
   Dim s1 As String
   ''' <summary>
   ''' Id of the row loaded by dg_select; 0 after reset_reshte. sabt_reshte updates when a row with
   ''' this Id exists and inserts otherwise.
   ''' </summary>
   Dim Idr As Integer = 0

    ''' <summary>
    ''' The grid's columns are bound by position with AutoGenerateColumns off, so columns 0 to 3
    ''' must stay in the order Id, NameMazaya, DateN, MabH, which dg_select also reads by index.
    ''' </summary>
    Sub dg_show_reshte()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT * from P_Ka_MazayaMab   order by Id", ClsFunction.DataType.DataTable)

        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt

        DataGridView1.Columns(0).DataPropertyName = "Id" 
        DataGridView1.Columns(1).DataPropertyName = "NameMazaya"
        DataGridView1.Columns(2).DataPropertyName = "DateN"
        DataGridView1.Columns(3).DataPropertyName = "MabH" 

        ' Binding selects the first row; clearing that stops it from looking chosen before the
        ' user clicks.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Setting Idr to 0 and re-enabling t1 leaves edit mode, so the next save inserts and grid
    ''' picks work again.
    ''' </summary>
    Private Sub reset_reshte()
        t1.Text = " "
        t1.Clear()
        t3.Clear()
        t2.Clear()
        Idr = 0
        TextBox3.Clear()
        t1.Enabled = True
        NewToolStripButton.Enabled = True
        editToolStripButton.Enabled = True

        s1 = ""
        dg_show_reshte()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        t1.Focus()
    End Sub

    ''' <summary>
    ''' Each guard stops at the first failing field and focuses it, so nothing reaches the database
    ''' until all three checks and the Yes answer pass.
    ''' </summary>
    Private Sub sabt_reshte()
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If
        Dim i, j As Integer
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مزایا نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' The converted value is only used for this check; DateN is stored as the trimmed t2 text
        ' itself.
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
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If
        i = Val(t1.Text)

        ' Whether this lookup returns a row decides the branch: none means a new record, one means
        ' an update of Idr.
        dt = objDbfunctions.FunQry("SELECT NameMazaya FROM P_Ka_MazayaMab where Id='" & Val(Idr) & "'  ", ClsFunction.DataType.DataTable)
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            Dim tb As New DataTable
            tb = objDbfunctions.FunQry("SELECT MAX(Id) FROM P_Ka_MazayaMab", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then
                ' Ids come from MAX(Id) + 1, so with a largest Id of 7 the new row gets 8. On an
                ' empty table MAX returns one NULL row, its ToString is empty, Val gives 0, and
                ' the Id becomes 1.
                Idr = Val(tb.Rows(0).Item(0).ToString) + 1
            Else
                Idr = 1
            End If
            cmd.CommandText = "insert into P_Ka_MazayaMab(Id, NameMazaya, DateN, MabH )values(@Id, @NameMazaya, @DateN, @MabH )"
            cmd.Parameters.AddWithValue("@Id", Val(Idr))
        Else
            cmd.CommandText = " update P_Ka_MazayaMab set NameMazaya=@NameMazaya,DateN=@DateN,MabH=@MabH where Id='" & Val(Idr) & "'   "
        End If
        cmd.Parameters.AddWithValue("@NameMazaya", Trim(t1.Text))
        cmd.Parameters.AddWithValue("@DateN", Trim(t2.Text))
        ' Thousands separators are stripped before Val, so "1,250,000" is stored as 1250000.
        cmd.Parameters.AddWithValue("@MabH", Val(Replace(t3.Text, ",", "")))
        cmd.ExecuteNonQuery()
        reset_reshte()
        Try
            ' The grid is ordered by Id and a new row has the largest Id, so the last row is where
            ' it lands; on an empty grid the exception is swallowed.
            j = DataGridView1.Rows.Count - 1
            DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The delete uses Idr, not the text in t1. Any exception, such as a referencing row blocking
    ''' the delete, shows one fixed error and leaves the form as it is.
    ''' </summary>
    Private Sub delete_reshte()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If
        Try
            objDbfunctions.FunQry("delete from P_Ka_MazayaMab where Id='" & Val(Idr) & "'   ", ClsFunction.DataType.DataTable)
            reset_reshte()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' After the Yes answer this only switches the form into edit mode. Saving is still done by
    ''' sabt_reshte, and t1 stays locked until reset_reshte runs.
    ''' </summary>
    Private Sub edit_reshte()
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If
        set_sabt_edit_reshte()
        t3.Focus()
    End Sub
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
    ''' Same as set_sabt_edit_reshte except that t1 and the New button stay enabled.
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
    ''' Returns in edit mode so a grid click cannot overwrite the record being edited. Any error
    ''' reading the cells is swallowed and leaves the fields unchanged.
    ''' </summary>
    Private Sub dg_select()
        If t1.Enabled = False Then
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        Try
            Idr = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            t1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            t2.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
            t3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' Handled on KeyUp so that after arrow keys move the current row, the fields follow it.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub
    Private Sub Textbox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If
        ' Opens F1_Frm_Entekhab modally with Noe set to 5 and disposes it once it closes.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Entekhab.Noe = 5
            F1_Frm_Entekhab.ShowDialog()
            F1_Frm_Entekhab.Dispose()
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
            ' Enter in t1, then t2, then t3 walks the user to the Save button.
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
    ''' Closing is cancelled while t1 is disabled, i.e. while a record is in edit mode.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else


        End If
    End Sub
    ''' <summary>
    ''' F2 checks the New button itself, while F4, F8 and F5 rely on the Enabled checks at the top
    ''' of sabt_reshte, edit_reshte and delete_reshte.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then
                Exit Sub
            End If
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
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on every Load and creates the table only when it does not exist. Id is a plain int key, not an identity, so
        ' sabt_reshte must assign it. DateN holds 10 characters, matching t2.MaxLength. NameMazaya
        ' holds 50.
        objDbfunctions.FunQry(" IF OBJECT_ID(N'[dbo].[P_Ka_MazayaMab]', N'U') IS NULL CREATE TABLE [dbo].[P_Ka_MazayaMab](" & _
                             vbTab & "[Id] [int] NOT NULL, " & _
                             "[NameMazaya] [nvarchar](50) NOT NULL," & _
                             vbTab & "[DateN] [nvarchar](10) NOT NULL," & _
                             vbTab & "[MabH] decimal(18, 0) NULL," & _
                             " CONSTRAINT [PK_P_Ka_MazayaMab] PRIMARY KEY CLUSTERED " & _
                             "(" & _
                             vbTab & "[Id] ASC " & _
                             ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, OPTIMIZE_FOR_SEQUENTIAL_KEY = OFF) ON [PRIMARY]" & _
                             ") ON [PRIMARY] ", ClsFunction.DataType.DataTable)


        ' Edit and print are hidden but not disabled, so F8 still reaches edit_reshte.
        ' reset_reshte then loads the grid for the first time.
        editToolStripButton.Visible = False
        PrintToolStripButton.Visible = False
        reset_reshte()
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
        t1.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After a sort, the selection is cleared and t1 emptied, except in edit mode, where the loaded
    ''' record is kept.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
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
    ''' Repeats the deselect after the first display, because the grid can select a row again once
    ''' it becomes visible.
    ''' </summary>
    Private Sub Frm_Reshte_tahsili_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        t1.Focus()
    End Sub
End Class
