' Keeps the p_av_sanavat_avaleDore values (sal, mah, mablag, kasre_rooz) for every person listed
' under the code typed into TextBoxX4. The grid binds columns 0, 1 and 6 to a stored-procedure
' result and fills columns 2 to 5 row by row from that table. CellEndEdit hands each cell edit to
' sabt_dg, which writes it straight to the database. A p_setSabt row for the code and form_name
' 'sanavat_avaleDore' holds the sabt and flag bits that set_sabt reads to pick the grid's mode.
' Enter or Down on the code sets flag=1, F4 sets sabt=1 and flag=0, F8 sets flag=1 again, and F5
' deletes both.
Option Explicit On
Imports System.Data.SqlClient
Imports Bravara.DateFunction
Imports Bravara.ClsFunction
Public Class D_Frm_Av_Sanavat_Avalye
    ''' <summary>
    ''' Shared result table that each query below overwrites, so anything read from it must be used
    ''' before the next FunQry or Exec_SP call.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra RowFilter clause that dg_show appends after the code filter; each filter box's
    ''' TextChanged replaces it whole, so it holds a code_p clause or a name_p clause but not both.
    ''' </summary>
    Dim s1 As String = ""
    ''' <summary>
    ''' Row index of the cell being left, recorded by the grid's KeyDown and CellEndEdit and read by
    ''' KeyUp; -1 means no pending move, and KeyUp sets it back to -1 on every key release.
    ''' </summary>
    Public rdif As Integer
    ''' <summary>
    ''' Column index recorded alongside rdif; a failed check overwrites it with the column the
    ''' cursor must return to, 2 for the year and 3 for the month.
    ''' </summary>
    Public soton As Integer
    ''' <summary>
    ''' Set to 1 at the start of each grid key press or cell commit and to -1 when a check rejects
    ''' input; -1 makes KeyUp put the cursor back at (rdif, soton) and makes sabt stop.
    ''' </summary>
    Public insel As Integer
    ''' <summary>
    ''' Doubles every single quote so the text cannot end the quoted SQL literal early, e.g. a'b
    ''' becomes a''b.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Clearing TextBoxX4 raises its TextChanged, which empties the grid and reruns dg_show and
    ''' set_sabt, so reset also sets the toolbar for an empty code.
    ''' </summary>
    Private Sub reset()
        rdif = -1
        TextBox1.Clear()
        TextBox2.Clear()
        s1 = ""
        TextBoxX4.Clear()
        TextBoxX4.Focus()
        ' CurrentRow is Nothing when the grid has no rows; the empty Catch absorbs that case.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Finishes entry for the current code: validates it, asks for confirmation, purges empty data
    ''' rows, then writes sabt=1 and flag=0 to p_setSabt, which set_sabt shows as read-only.
    ''' </summary>
    Private Sub sabt()
        ' The save button's Enabled state is the mode check, so F4 does nothing while set_sabt has
        ' the form in read-only mode.
        If saveToolStripButton.Enabled = False Then Exit Sub
        ' EndEdit commits any open cell through CellEndEdit and sabt_dg; insel is set to 1 first,
        ' so a rejection there (insel=-1) is seen below and stops the save.
        insel = 1
        ' Makes TextBoxX4's KeyUp skip one Enter or Down that reaches its tag check, clearing the
        ' mark as it does.
        TextBoxX4.Tag = "naro_pain"
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If insel = -1 Then Exit Sub
        ' When the filter boxes hold text, clearing them reruns dg_show unfiltered, so the row
        ' count checked below covers every person under the code.
        TextBox1.Clear()
        TextBox2.Clear()

        If Trim(TextBoxX4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' TextBoxX5 is filled only when p_estekhdam has a noe_estekhdam for the code, so an empty
        ' box means the code was not found.
        If Trim(TextBoxX5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد استخدام " & Trim(TextBoxX4.Text) & " ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If

        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "پرسنلی با کد استخدامی فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Clear()
            TextBoxX4.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Applies to the whole table, not only this code: deletes every row whose mablag and
        ' kasre_rooz are both null, 0 or below 1. A row that sabt_dg inserted with mablag 0 and no
        ' kasre_rooz is removed here.
        objDbfunctions.FunQry("delete FROM dbo.p_av_sanavat_avaleDore WHERE (mablag IS NULL OR mablag = '0' OR mablag < 1) AND (kasre_rooz IS NULL OR  kasre_rooz = '0' OR kasre_rooz < 1)", DataType.DataTable)
        Dim VcmdSabt As New SqlCommand
        ' Tries to insert the p_setSabt row first; any exception from the insert falls back to an
        ' update that gives the row for this code the same sabt=1 and flag=0.
        VcmdSabt.Connection = setcon()
        VcmdSabt.CommandText = "insert into p_setSabt (code_estekhdam,sabt,flag,form_name) values(@code_estekhdam,@sabt,@flag,'sanavat_avaleDore')"
        VcmdSabt.Parameters.AddWithValue("@code_estekhdam", Val(TextBoxX4.Text))
        VcmdSabt.Parameters.AddWithValue("@sabt", 1)
        VcmdSabt.Parameters.AddWithValue("@flag", 0)
        Try
            VcmdSabt.ExecuteNonQuery()
        Catch ex As Exception
            objDbfunctions.FunQry(" update p_setSabt set sabt='1',flag='0' where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_avaleDore' ", DataType.DataTable)
        End Try
        reset()
    End Sub
    ''' <summary>
    ''' Reopens a finished code: checks the flag in p_setSabt, asks for confirmation, writes sabt=0
    ''' and flag=1, reloads the grid and switches to edit mode.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        TextBox1.Clear()
        TextBox2.Clear()
        If Trim(TextBoxX4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' A true flag stops the edit. If p_setSabt has no row for the code at all, the form is
        ' reset instead.
        dt = objDbfunctions.FunQry("SELECT flag from p_setSabt where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_avaleDore' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Else
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If
        If Trim(TextBoxX5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد استخدام " & Trim(TextBoxX4.Text) & " ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The flag is read again after the prompt, because the dialog can stay open while another
        ' session sets it; this second read lets a missing row pass.
        dt = objDbfunctions.FunQry("SELECT flag from p_setSabt where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_avaleDore'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' The flag is written before dg_show and set_sabt_edit, so the code is already marked open
        ' in p_setSabt when the grid becomes editable.
        objDbfunctions.FunQry(" update p_setSabt set sabt='0',flag='1' where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_avaleDore' ", DataType.DataTable)
        dg_show()
        set_sabt_edit()
        ' Rows(0) throws when the grid has no rows; the Try leaves focus where it was.
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the unbound columns 2 to 5 of each row with one query per row, keyed on column 0's
    ''' code_p, and reads only the first matching row. With no row the year and month are blank and
    ''' both amounts are 0.
    ''' </summary>
    Private Sub add_Data_to_dg()
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            dt = objDbfunctions.FunQry(" select sal, mah, mablag, kasre_rooz from p_av_sanavat_avaleDore where code_p ='" & sqlText(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)) & "' ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Val of a null field's text is Val("") = 0, so a null or 0 sal shows as blank. A
                ' stored mah is shown as the text set_name_mah returns for its number.
                If Val(dt.Rows(0).Item(0).ToString) > 0 Then DataGridView1.Rows(i).Cells(2).Value = Val(dt.Rows(0).Item(0).ToString) Else DataGridView1.Rows(i).Cells(2).Value = ""
                If Val(dt.Rows(0).Item(1).ToString) > 0 Then DataGridView1.Rows(i).Cells(3).Value = set_name_mah(Val(dt.Rows(0).Item(1).ToString)) Else DataGridView1.Rows(i).Cells(3).Value = ""

                ' Amounts are always written as numbers, so a missing mablag or kasre_rooz shows
                ' as 0 rather than blank.
                DataGridView1.Rows(i).Cells(4).Value = Val(dt.Rows(0).Item(2).ToString)
                DataGridView1.Rows(i).Cells(5).Value = Val(dt.Rows(0).Item(3).ToString)
            Else
                DataGridView1.Rows(i).Cells(2).Value = ""
                DataGridView1.Rows(i).Cells(3).Value = ""
                DataGridView1.Rows(i).Cells(4).Value = 0
                DataGridView1.Rows(i).Cells(5).Value = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the grid. It runs Persnel_motabar with today's dRemoteDate converted by
    ''' MiladiToShamsi.tabdil and filters the result's default view to the code plus s1. It then
    ''' binds columns 0, 1 and 6, fills columns 2 to 5 and sets the count and totals.
    ''' </summary>
    Private Sub dg_show()
        Try
            ' Unbinding first drops the old rows together with the values held in the unbound
            ' columns.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try

        dt = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")
        DataGridView1.AutoGenerateColumns = False
        ' Val keeps the code part numeric: text such as 12ab becomes 12, giving code_estakhdam
        ' ='12' before any s1 clause.
        dt.DefaultView.RowFilter = " code_estakhdam ='" & Val(TextBoxX4.Text) & "' " & s1
        DataGridView1.DataSource = dt.DefaultView
        DataGridView1.Columns(0).DataPropertyName = "code_p"
        DataGridView1.Columns(1).DataPropertyName = "name_p"
        DataGridView1.Columns(6).DataPropertyName = "date_estakhdam"

        ' Shows the row count; TextBoxX11_TextChanged blanks it when the count is 0.
        TextBoxX11.Text = Val(DataGridView1.Rows.Count).ToString

        If DataGridView1.Rows.Count < 1 Then
            TextBoxX3.Text = ""
            TextBoxX1.Text = ""
        Else
            add_Data_to_dg()
            ' Totals columns 4 and 5 over the rows still visible; e.g. mablag values 200, 0 and 50
            ' put 250 in TextBoxX3, and a total of 0 is blanked by TextBoxX3_TextChanged.
            Dim mbl As Double, kasr_rooz As Double
            For Each dr As DataGridViewRow In DataGridView1.Rows
                mbl = mbl + Val(dr.Cells(4).Value.ToString)
                kasr_rooz = kasr_rooz + Val(dr.Cells(5).Value.ToString)
            Next
            TextBoxX3.Text = mbl
            TextBoxX1.Text = kasr_rooz
            Try
                ' Clearing CurrentCell leaves no cell highlighted after the reload.
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the p_av_sanavat_avaleDore rows of every person in the grid, then the p_setSabt row
    ''' for the code. If any statement throws, an error is shown and the rows already deleted stay
    ''' deleted.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        ' Clearing the filter boxes reruns dg_show unfiltered when they held text, so the delete
        ' loop reaches every person under the code, not only the filtered ones.
        TextBox1.Clear()
        TextBox2.Clear()
        If Trim(TextBoxX4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If Trim(TextBoxX5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد استخدام " & Trim(TextBoxX4.Text) & " ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Discards a cell still being edited instead of committing it through CellEndEdit and
            ' sabt_dg.
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try

        Try
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Each row's code_p is trimmed and quote-doubled before it goes into the delete.
                objDbfunctions.FunQry("delete from p_av_sanavat_avaleDore where code_p='" & sqlText(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)) & "' ", DataType.DataTable)
            Next
            objDbfunctions.FunQry("delete from p_setSabt where code_estekhdam='" & Val(TextBoxX4.Text) & "' and form_name='sanavat_avaleDore' ", DataType.DataTable)
            reset()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' TextBoxX4 is disabled only in set_sabt_edit, so a disabled box means the code is open with
    ''' flag=1. Closing is refused until F4 or the save button runs.
    ''' </summary>
    Private Sub Form_Av_Sanavat_Avalye_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBoxX4.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Edit mode: locks the code box, enables save and delete, disables edit and new, and leaves
    ''' only columns 0 and 1 of the grid read-only.
    ''' </summary>
    Private Sub set_sabt_edit()
        TextBoxX4.Enabled = False
        saveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        DataGridView1.ReadOnly = False
        newToolStripButton.Enabled = False
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(1).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Picks the mode from p_setSabt. sabt or flag true gives a read-only grid with edit and new
    ''' enabled; a row with both false gives edit mode. With no row the form goes to new-entry mode,
    ''' with save enabled and the code box still editable.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_setSabt where  code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_avaleDore' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A code whose flag is already 1 also takes this branch, so typing a code that is open
            ' for editing shows it read-only.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBoxX4.Enabled = True
                DataGridView1.ReadOnly = True
                saveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                newToolStripButton.Enabled = True
            Else
                set_sabt_edit()
            End If
        Else
            TextBoxX4.Enabled = True
            saveToolStripButton.Enabled = True
            editToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
            DataGridView1.ReadOnly = False
            newToolStripButton.Enabled = True
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
        End If
    End Sub
    Private Sub TextBoxx4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' And binds tighter than Or, so the lookup dialog opens on F1 at any time, or on Enter
        ' only when the code box is empty.
        If e.KeyCode = Keys.F1 Or Trim(TextBoxX4.Text) = "" And e.KeyCode = Keys.Enter Then
            ' frm_name tells the dialog which form opened it; it is disposed once ShowDialog
            ' returns.
            F1_Frm_estekhdam1.frm_name = "form_Sanavat_avaleDore"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
            TextBoxX4.Tag = "naro_pain"
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Refreshes TextBoxX5 with noe_estekhdam on Enter or Down; sabt, edit and delete
            ' refuse to run while it is empty.
            dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(TextBoxX4.Text) & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX5.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX5.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every change reloads the grid and the mode. A text whose Val is 0 or less (empty, 0,
    ''' negative or non-numeric) first clears both boxes and the grid, so typing a letter is wiped
    ''' at once.
    ''' </summary>
    Private Sub TextBoxx4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Val(TextBoxX4.Text) > 0 Then
            dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(TextBoxX4.Text) & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX5.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX5.Clear()
            End If
        Else
            ' Clear raises TextChanged again with empty text; that nested call runs this branch,
            ' dg_show and set_sabt before the outer call continues.
            TextBoxX4.Clear()
            TextBoxX5.Clear()
            Try
                DataGridView1.DataSource = Nothing
                DataGridView1.Rows.Clear()
            Catch ex As Exception
            End Try
        End If
        dg_show()
        set_sabt()
    End Sub
    ''' <summary>
    ''' Opens the code for editing when Enter or Down is released with a nonzero code. It writes a
    ''' p_setSabt row with sabt=0 and flag=1, reloads the grid and puts the cursor on the year cell
    ''' of row 0.
    ''' </summary>
    Private Sub TextBoxX4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyUp
        If Val(TextBoxX4.Text) = 0 Then Exit Sub
        ' Clearing the filters here means the row count checked below is taken over all people
        ' under the code.
        TextBox1.Clear()
        TextBox2.Clear()
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down Then Exit Sub
        ' Set by sabt and after the lookup dialog; the first Enter or Down that gets this far only
        ' clears the mark.
        If TextBoxX4.Tag = "naro_pain" Then
            TextBoxX4.Tag = ""
            Exit Sub
        End If

        ' A code with no people gets an error, loses any p_setSabt row it had, and is cleared.
        If DataGridView1.Rows.Count < 1 Then
            If Trim(TextBoxX4.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "پرسنلی با کد استخدامی فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                objDbfunctions.FunQry("delete from p_setSabt where code_estekhdam='" & Val(TextBoxX4.Text) & "' and form_name='sanavat_avaleDore' ", DataType.DataTable)
                TextBoxX4.Clear()
                Exit Sub
            End If
        End If
        Dim VcmdSabt As New SqlCommand
        VcmdSabt.Connection = setcon()
        VcmdSabt.CommandText = "insert into p_setSabt (code_estekhdam,sabt,flag,form_name) values(@code_estekhdam,@sabt,@flag,'sanavat_avaleDore')"
        VcmdSabt.Parameters.AddWithValue("@code_estekhdam", Val(TextBoxX4.Text))
        VcmdSabt.Parameters.AddWithValue("@sabt", 0)
        VcmdSabt.Parameters.AddWithValue("@flag", 1)
        ' A successful insert means no p_setSabt row existed, so the form goes straight to edit
        ' mode. If the insert throws, set_sabt picks the mode from the existing row; e.g. sabt=1
        ' gives read-only.
        Try
            VcmdSabt.ExecuteNonQuery()
            set_sabt_edit()
        Catch ex As Exception
            set_sabt()
        End Try
        dg_show()
        ' RowsDefaultCellStyle's selection colour is set to light blue while the cursor moves;
        ' Rows(0) throws on an empty grid and the Try absorbs it.
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            DataGridView1.Rows(0).Cells(2).Selected = True
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Entering either filter box clears the other, so only one filter clause is active in s1 at a
    ''' time.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub
    ''' <summary>
    ''' Enter moves the cursor to the year cell of the first row. Left moves to TextBox2 and, in the
    ''' next handler, Right moves back to TextBox1.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try

            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try

        End If
        If e.KeyCode = Keys.Left Then TextBox2.Focus()
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try

            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try

        End If
        If e.KeyCode = Keys.Right Then TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Each keystroke rebuilds s1 as a code_p LIKE '%text%' clause and reruns dg_show, which
    ''' queries the stored procedure again and refills columns 2 to 5.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> "" Then
            s1 = " and code_p like'%" & sqlText(Trim(TextBox1.Text)) & "%' "
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) <> "" Then
            ' The name clause goes through toPersianSQL before it is appended after " and ".
            s1 = " and  " & toPersianSQL(" name_p like'%" & sqlText(Trim(TextBox2.Text)) & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    ''' <summary>
    ''' Form-level keys: Escape closes (still subject to FormClosing), F2 resets when new is
    ''' enabled, F4 runs sabt, F5 runs delete and F8 runs edit; F10 is only marked handled.
    ''' </summary>
    Private Sub Form_Av_Sanavat_Avalye_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F2 Then
            If Me.newToolStripButton.Enabled = False Then Exit Sub
            reset()
        End If
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            delete()
        End If
        If e.KeyCode = Keys.F4 Then
            e.Handled = True
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            e.Handled = True
            edit()
        End If
    End Sub
    ''' <summary>
    ''' reset already triggers set_sabt through TextBoxX4's TextChanged; the explicit call runs
    ''' set_sabt again after the alternating row style is applied.
    ''' </summary>
    Private Sub Form_Av_Sanavat_Avalye_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        set_sabt()
    End Sub
    ''' <summary>
    ''' Keeps the month cell (column 3) from opening until column 2 holds a year no lower than the
    ''' first four characters of column 6. On rejection the month is blanked, soton becomes 2, insel
    ''' becomes -1 and the cursor moves to the year.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        If (DataGridView1.CurrentCell.ColumnIndex = 3 And (Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "" Or Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) < Val(Mid(DataGridView1.CurrentRow.Cells(6).Value.ToString, 1, 4).ToString))) Then
            DataGridView1.CurrentRow.Cells(3).Value = ""
            Pmsgbox.ShowMessage(1, "لطفا سال را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            soton = 2
            insel = -1
            Try
                DataGridView1.CurrentCell = DataGridView1.CurrentRow.Cells(soton)
            Catch ex As Exception
            End Try

            ' Cancelling stops the month editor from opening on this attempt.
            e.Cancel = True
        Else
        End If
    End Sub
    ''' <summary>
    ''' A click in column 0 selects the whole row; the light-blue selection colour is restored after
    ''' CellEndEdit may have changed it.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                DataGridView1.CurrentRow.Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every committed cell passes through here: the position is recorded for KeyUp, insel goes
    ''' back to 1, and sabt_dg validates and stores the value.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        insel = 1
        rdif = DataGridView1.CurrentCell.RowIndex
        soton = DataGridView1.CurrentCell.ColumnIndex
        ' The selection colour follows row parity, White for odd row indexes and WhiteSmoke for
        ' even ones.
        If (DataGridView1.CurrentCell.RowIndex Mod 2) <> 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        Else
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
        End If
        If DataGridView1.CurrentCell.ColumnIndex >= 2 Then
            ' A cleared cell holds Nothing; putting "" in it keeps the .Value.ToString calls in
            ' sabt_dg from throwing on this cell.
            If DataGridView1.CurrentCell.Value Is Nothing Then DataGridView1.CurrentCell.Value = ""
        End If
        sabt_dg()
    End Sub
    ''' <summary>
    ''' Stores the cell just edited, chosen by soton: 2 updates sal, 3 updates mah, and 4 or 5
    ''' insert or update mablag or kasre_rooz. A year or month alone never creates a row; the first
    ''' insert comes from column 4 or 5 and carries the year and month typed so far. A rejection
    ''' resets cells, may delete the stored row, sets insel=-1 and points soton at the column to
    ''' fix.
    ''' </summary>
    Private Sub sabt_dg()
        Try
            Select Case soton
                Case 2
                    For i = 3 To 5
                        ' A year shorter than four characters is refused once any of columns 3 to
                        ' 5 holds something other than blank or 0; e.g. year 139 with mablag 500
                        ' clears the row on screen and deletes it from the table.
                        If (Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "0" And Len(DataGridView1.CurrentRow.Cells(2).Value.ToString) < 4) Then
                            Pmsgbox.ShowMessage(1, "لطفا سال را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            DataGridView1.CurrentRow.Cells(2).Value = ""
                            DataGridView1.CurrentRow.Cells(3).Value = ""
                            DataGridView1.CurrentRow.Cells(4).Value = 0
                            DataGridView1.CurrentRow.Cells(5).Value = 0
                            objDbfunctions.funNonQry("delete from p_av_sanavat_avaleDore where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ")
                            insel = -1
                            Exit Sub
                        End If
                    Next

                    ' A year lower than column 6's first four characters, read by Val, is refused
                    ' with the same row clearing and delete.
                    If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) < Val(Mid(DataGridView1.CurrentRow.Cells(6).Value.ToString, 1, 4).ToString) Then
                        Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(2).Value = ""
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(4).Value = 0
                        DataGridView1.CurrentRow.Cells(5).Value = 0
                        objDbfunctions.funNonQry("delete from p_av_sanavat_avaleDore where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ")

                        insel = -1
                        Exit Sub
                    End If

                    ' Only an existing row has its sal updated; if funNonQry returns False, strerr
                    ' is thrown and shown by the Catch below.
                    dt = objDbfunctions.FunQry("select code_p from p_av_sanavat_avaleDore where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "'", DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        If Not objDbfunctions.funNonQry("update p_av_sanavat_avaleDore set sal='" & Val(DataGridView1.CurrentCell.Value.ToString) & "' where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ") Then Throw New Exception(objDbfunctions.strerr)
                    End If
                Case 3
                    ' A month chosen while the year is shorter than four characters clears the
                    ' row, deletes it from the table and sends the cursor back to the year.
                    If (Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0" And Len(DataGridView1.CurrentRow.Cells(2).Value.ToString) < 4) Then
                        Pmsgbox.ShowMessage(1, "لطفا سال را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(2).Value = ""
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(4).Value = 0
                        DataGridView1.CurrentRow.Cells(5).Value = 0
                        objDbfunctions.funNonQry("delete from p_av_sanavat_avaleDore where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ")
                        soton = 2
                        insel = -1
                        Exit Sub
                    End If
                    ' i jumps from 3 to 4, so columns 2, 4 and 5 are checked: i=2, then 3 becomes
                    ' 4, then 5.
                    For i = 2 To 5
                        If i = 3 Then i = 4
                        ' Any of those filled while the month is empty zeroes both amounts on
                        ' screen; the stored row is left as it is.
                        If (Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "") Then
                            Pmsgbox.ShowMessage(1, "لطفا ماه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            DataGridView1.CurrentRow.Cells(4).Value = 0
                            DataGridView1.CurrentRow.Cells(5).Value = 0
                            insel = -1
                            Exit Sub
                        End If
                    Next

                    ' For the same year as column 6's first four characters, a month number (from
                    ' set_shomare_mah) below characters 6 and 7 of column 6 is refused; e.g. if
                    ' those read 07, month 5 is refused and month 7 passes.
                    If Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) = Val(Mid(DataGridView1.CurrentRow.Cells(6).Value.ToString, 1, 4).ToString) And set_shomare_mah(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)) < Val(Mid(DataGridView1.CurrentRow.Cells(6).Value.ToString, 6, 2).ToString) Then
                        Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(4).Value = 0
                        DataGridView1.CurrentRow.Cells(5).Value = 0
                        insel = -1
                        Exit Sub
                    End If
                    ' Only an existing row has its mah updated, stored as the number
                    ' set_shomare_mah returns for the chosen text.
                    dt = objDbfunctions.FunQry("select code_p from p_av_sanavat_avaleDore where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "'", DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        If Not objDbfunctions.funNonQry("update p_av_sanavat_avaleDore set mah='" & set_shomare_mah(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)) & "' where code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ") Then Throw New Exception(objDbfunctions.strerr)
                    End If
                Case 4
                    ' Normalises the typed amount: Val("12ab") gives 12, and a blank gives 0.
                    DataGridView1.CurrentCell.Value = Val(DataGridView1.CurrentCell.Value.ToString)
                    ' Totals are recomputed here, before the checks below run.
                    Dim mbl As Double, kasr_rooz As Double
                    For Each dr As DataGridViewRow In DataGridView1.Rows
                        mbl = mbl + Val(dr.Cells(4).Value.ToString)
                        kasr_rooz = kasr_rooz + Val(dr.Cells(5).Value.ToString)
                    Next
                    TextBoxX3.Text = mbl
                    TextBoxX1.Text = kasr_rooz

                    ' A nonzero amount with a year shorter than four characters clears the row,
                    ' deletes it from the table and sends the cursor back to column 2.
                    If (Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0" And Len(DataGridView1.CurrentRow.Cells(2).Value.ToString) < 4) Then
                        Pmsgbox.ShowMessage(1, "لطفا سال را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(2).Value = ""
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(4).Value = 0
                        DataGridView1.CurrentRow.Cells(5).Value = 0
                        objDbfunctions.funNonQry("delete from p_av_sanavat_avaleDore where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ")
                        soton = 2
                        insel = -1
                        Exit Sub
                    End If

                    ' A nonzero amount with no month zeroes both amounts and sends the cursor to
                    ' column 3.
                    If (Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0") And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا ماه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(4).Value = 0
                        DataGridView1.CurrentRow.Cells(5).Value = 0
                        soton = 3
                        insel = -1
                        Exit Sub
                    End If
                    ' The first amount for a person inserts sal, mah and mablag together; later
                    ' ones update mablag only. A mablag of 0 is still stored, and sabt's purge
                    ' removes it later if kasre_rooz is also empty.
                    dt = objDbfunctions.FunQry("select code_p from p_av_sanavat_avaleDore where code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "'", DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        If Not objDbfunctions.funNonQry("insert into p_av_sanavat_avaleDore (sal,mah,mablag,code_p) values('" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "','" & set_shomare_mah(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)) & "','" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "',N'" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ) ") Then Throw New Exception(objDbfunctions.strerr)
                    Else
                        If Not objDbfunctions.funNonQry("update p_av_sanavat_avaleDore set mablag='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ") Then Throw New Exception(objDbfunctions.strerr)
                    End If

                Case 5
                    ' Same totals and checks as column 4, but the value is not passed through Val
                    ' first, so Val is applied when it is stored.
                    Dim mbl As Double, kasr_rooz As Double
                    For Each dr As DataGridViewRow In DataGridView1.Rows
                        mbl = mbl + Val(dr.Cells(4).Value.ToString)
                        kasr_rooz = kasr_rooz + Val(dr.Cells(5).Value.ToString)
                    Next
                    TextBoxX3.Text = mbl
                    TextBoxX1.Text = kasr_rooz

                    If (Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0" And Len(DataGridView1.CurrentRow.Cells(2).Value.ToString) < 4) Then
                        Pmsgbox.ShowMessage(1, "لطفا سال را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(2).Value = ""
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(4).Value = 0
                        DataGridView1.CurrentRow.Cells(5).Value = 0
                        objDbfunctions.funNonQry("delete from p_av_sanavat_avaleDore where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ")
                        soton = 2
                        insel = -1
                        Exit Sub
                    End If
                    If (Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0") And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا ماه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(4).Value = 0
                        DataGridView1.CurrentRow.Cells(5).Value = 0
                        soton = 3
                        insel = -1
                        Exit Sub
                    End If
                    ' The first kasre_rooz for a person inserts sal, mah and kasre_rooz; later
                    ' ones update kasre_rooz only.
                    dt = objDbfunctions.FunQry("select code_p from p_av_sanavat_avaleDore where code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "'", DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        If Not objDbfunctions.funNonQry("insert into p_av_sanavat_avaleDore (sal,mah,kasre_rooz,code_p) values('" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "','" & set_shomare_mah(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)) & "','" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "',N'" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ) ") Then Throw New Exception(objDbfunctions.strerr)
                    Else
                        If Not objDbfunctions.funNonQry("update p_av_sanavat_avaleDore set kasre_rooz='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' where  code_p = '" & sqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' ") Then Throw New Exception(objDbfunctions.strerr)
                    End If
            End Select
        Catch ex As Exception
            ' Shows strerr from a failed funNonQry, or any other exception raised in the cases
            ' above, such as ToString on a cell still holding Nothing.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub
    ''' <summary>
    ''' Runs before the grid moves the cursor. It records the starting cell in rdif and soton for
    ''' KeyUp. On Enter it repeats sabt_dg's year and month checks without writing to the database.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        insel = 1
        Try
            rdif = DataGridView1.CurrentCell.RowIndex
            soton = DataGridView1.CurrentCell.ColumnIndex
        Catch ex As Exception
        End Try
        Try
            ' Down on an editable month cell is swallowed and insel=-1 holds the cursor in place;
            ' KeyUp then opens that cell for editing.
            If e.KeyCode = Keys.Down And DataGridView1.CurrentCell.ColumnIndex = 3 Then
                If DataGridView1.CurrentCell.ReadOnly = False Then
                    insel = -1
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
        End Try
        If e.KeyCode = Keys.Enter Then
            Try
                If (DataGridView1.CurrentCell.RowIndex Mod 2) <> 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Else
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                End If
            Catch ex As Exception
            End Try
            Try
                ' From column 3 onward, a nonzero value with a year shorter than four characters
                ' sends the cursor back to column 2.
                If (DataGridView1.CurrentCell.ColumnIndex > 2 And Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0" And Len(DataGridView1.CurrentRow.Cells(2).Value.ToString) < 4) Then
                    Pmsgbox.ShowMessage(1, "لطفا سال را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    soton = 2
                    insel = -1
                    Exit Sub
                End If
                For i = 3 To 5
                    If (DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "0" And Len(DataGridView1.CurrentRow.Cells(2).Value.ToString) < 4) Then
                        Pmsgbox.ShowMessage(1, "لطفا سال را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(2).Value = ""
                        soton = 2
                        insel = -1
                        Exit Sub
                    End If
                Next
                ' A year lower than column 6's first four characters is blanked and the cursor
                ' stays on column 2.
                If (DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) < Val(Mid(DataGridView1.CurrentRow.Cells(6).Value.ToString, 1, 4).ToString)) Then
                    DataGridView1.CurrentRow.Cells(2).Value = ""
                    Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    soton = 2
                    insel = -1
                    Exit Sub
                End If
                If (DataGridView1.CurrentCell.ColumnIndex > 3 And Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "") Then
                    Pmsgbox.ShowMessage(1, "لطفا ماه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    soton = 3
                    insel = -1
                    Exit Sub
                End If
                ' Checks columns 2, 4 and 5 the same way as sabt_dg: i=2, then 3 becomes 4, then
                ' 5.
                For i = 2 To 5
                    If i = 3 Then i = 4
                    If (DataGridView1.CurrentCell.ColumnIndex = 3 And Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(i).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "") Then
                        Pmsgbox.ShowMessage(1, "لطفا ماه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        soton = 3
                        insel = -1
                        Exit Sub
                    End If
                Next
                If (DataGridView1.CurrentCell.ColumnIndex = 3 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) = Val(Mid(DataGridView1.CurrentRow.Cells(6).Value.ToString, 1, 4).ToString) And set_shomare_mah(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)) < Val(Mid(DataGridView1.CurrentRow.Cells(6).Value.ToString, 6, 2).ToString)) Then
                    DataGridView1.CurrentRow.Cells(3).Value = ""
                    Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    soton = 3
                    insel = -1
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
            Try
                ' Enter on column 5 of the last row moves focus to the save button, but only while
                ' save is enabled.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 5 And saveToolStripButton.Enabled = True Then
                    Me.ActiveControl = BindingNavigator3
                    saveToolStripButton.Select()
                End If
            Catch ex As Exception
            End Try
        End If

        Try
            ' Up from the first row returns to the code box, unless edit mode has disabled it.
            If e.KeyCode = Keys.Up And DataGridView1.CurrentCell.RowIndex = 0 And TextBoxX4.Enabled = True Then
                TextBoxX4.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the grid's own Enter move. From soton below 5 the cursor goes right to soton+1 in
    ''' the same row; from column 5 it goes to column 2 of the next row. E.g. Enter in row 0, column
    ''' 4 lands on row 0, column 5, and from column 5 on row 1, column 2.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Enter Then
            If rdif > -1 Then
                If soton < 5 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(rdif).Cells(soton + 1)
                Else
                    Try
                        ' On the last row rdif+1 is out of range, and the Catch leaves the cursor
                        ' where it is.
                        DataGridView1.CurrentCell = DataGridView1.Rows(rdif + 1).Cells(2)
                    Catch ex As Exception
                    End Try

                End If
            End If
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        End If

        ' After a rejection the cursor goes back to (rdif, soton), the column named by the failed
        ' check.
        If insel = -1 Then
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(rdif).Cells(soton)
            Catch ex As Exception

            End Try
        End If
        ' Pairs with KeyDown's swallowed Down on the month column: the cell opens for editing
        ' instead of the cursor moving.
        Try
            If (e.KeyCode = Keys.Down And DataGridView1.CurrentCell.ColumnIndex = 3) Then
                DataGridView1.BeginEdit(True)
            End If
        Catch ex As Exception
        End Try
        ' Resetting rdif means the move above happens only when KeyDown or CellEndEdit recorded a
        ' position in the same keystroke.
        rdif = -1
    End Sub
    ''' <summary>
    ''' Format errors from typed values are absorbed by cancelling the edit, which puts back the
    ''' cell's previous value instead of showing the grid's default error dialog.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub DataGridView1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Leave
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The grid can reuse one editing control for several cells, so the handler is removed before
    ''' being added. Columns 2, 4 and 5 get validatecell on KeyPress; every other column has it
    ''' removed.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex = 2 Or DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
            AddHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
        Else
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
            RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf validatecell)
        End If
    End Sub
    ''' <summary>
    ''' Toolbar buttons call the same routines as F4, F8, F5 and F2, and each routine checks its own
    ''' button's Enabled state.
    ''' </summary>
    Private Sub saveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveToolStripButton.Click
        sabt()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub

    Private Sub newToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton.Click
        reset()
    End Sub
    ''' <summary>
    ''' Closing through this button also goes through FormClosing's edit-mode check.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Focus starts in the code box with no grid row highlighted.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBoxX4.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Columns 2 to 5 are unbound, so after a sort they are refilled from the database to match the
    ''' new row order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
        add_Data_to_dg()
    End Sub


    ''' <summary>
    ''' A count below 1 shows as blank.
    ''' </summary>
    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged
        If Val(TextBoxX11.Text) < 1 Then TextBoxX11.Clear()
    End Sub

    ''' <summary>
    ''' The clipboard is emptied each time a cell is entered, so nothing copied earlier can be
    ''' pasted into the grid.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        System.Windows.Forms.Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Totals below 1, such as 0 or 0.5, show as blank.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Val(Me.TextBoxX1.Text) < 1 Then TextBoxX1.Clear()
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If Val(Me.TextBoxX3.Text) < 1 Then TextBoxX3.Clear()
    End Sub

    ''' <summary>
    ''' The count and total boxes cannot keep focus; entering any of them moves focus to PanelEx1.
    ''' </summary>
    Private Sub TextBoxX11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX11.Enter, TextBoxX3.Enter, TextBoxX1.Enter
        Me.ActiveControl = Me.PanelEx1
    End Sub
End Class
