' Maintains the markaz_hazene rows for the salmali held in sal through a keyboard-driven form. A
' grid lists the rows, filtered by code or name. Typing a code in TextBox1, or picking a grid row,
' loads that row's fields, and set_sabt then enables the controls for viewing, editing or new
' entry. TextBox1.Enabled works as the mode flag: edit writes flag=1 and sabt=0 to the row and
' locks TextBox1, and sabt writes flag=0 and sabt=1 back. While TextBox1 is locked, closing the
' form, grid picks and searches are all refused.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX


Public Class Form_Tarif_Markaz_Hazine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound to the grid by db_m_show, but sabt and del also reuse this field for lookups; the grid
    ''' keeps showing the old table object until db_m_show binds again.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' s1 is an extra WHERE fragment that starts with " and ", and db_m_show appends it after the
    ''' salmali filter; an empty string means no filter. The two search boxes each overwrite it, so
    ''' only one filter applies at a time.
    ''' </summary>
    Dim s1, s2 As String
    ''' <summary>
    ''' Read from set_data.id_salmali on Load; every query here that is scoped by year uses it, as
    ''' does the report's selection formula.
    ''' </summary>
    Public sal As Integer
    Dim dt As New DataTable

    ''' <summary>
    ''' Closes the form; FormClosing still refuses while a row is open for editing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid for year sal, plus any filter in s1, ordered by code_m. The four designer
    ''' columns are bound by position to the four selected columns, so the grid must keep at least
    ''' four columns in that order.
    ''' </summary>
    Private Sub db_m_show()
        Try
            ' If clearing the binding throws, the whole reload is skipped and the grid keeps its
            ' current contents.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dtab = objDbfunctions.FunQry_mali("select code_m,name_m,gofl,sharh from markaz_hazene where salmali=" & sal & s1 & " order by code_m", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        ' Turning auto-generation off keeps the designer columns; without it, binding would add a
        ' second set of columns.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns.Item(0).DataPropertyName = "code_m"
        DataGridView1.Columns.Item(1).DataPropertyName = "name_m"
        DataGridView1.Columns.Item(2).DataPropertyName = "gofl"
        DataGridView1.Columns.Item(3).DataPropertyName = "sharh"
        ' CurrentRow is Nothing when the result is empty, so the exception is swallowed and
        ' nothing stays selected.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to new-entry state: it clears the code and both search boxes, drops the
    ''' filter, reloads the full grid and moves focus to the name box. Clearing TextBox1 runs
    ''' TextBox1_TextChanged, which empties the fields and calls set_sabt with no matching row.
    ''' </summary>
    Private Sub reset()
        ' Setting a different value before Clear makes TextChanged fire even when the box is
        ' already empty, because WinForms raises it only when the text actually changes.
        Me.TextBox1.Text = " "
        TextBox1.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        s1 = ""
        Call db_m_show()

        TextBox2.Focus()

        TextBoxX5.Clear()

        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A locked TextBox1 means edit has marked the row flag=1. Leaving before saving would leave
    ''' that mark in the database, and edit then refuses the row as opened by another user, so the
    ''' close is cancelled.
    ''' </summary>
    Private Sub Form_Tarif_Markaz_Hazine_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBox1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                         System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Function-key shortcuts call the same routines as the toolbar. Each routine checks its own
    ''' button's Enabled state, so the keys obey the current mode; print has no such check and runs
    ''' in any mode.
    ''' </summary>
    Private Sub Form_Tarif_Markaz_Hazine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            ' Marking F10 handled keeps it from doing its default menu activation on the form.
            e.Handled = True
        End If
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            Call reset()
        End If
        If e.KeyCode = Keys.F4 Then
            Call sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del()
        End If
        If e.KeyCode = Keys.F8 Then
            Call edit()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
        If e.KeyCode = Keys.F11 Then
            Me.TextBoxX3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' sal must be set before reset, because reset's grid reload and the TextBox1 lookup it
    ''' triggers both filter by it.
    ''' </summary>
    Private Sub Form_Tarif_Markaz_Hazine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        sal = set_data.id_salmali
        Call reset()
        Dim dgvCellStyle2 As New DataGridViewCellStyle
        dgvCellStyle2.BackColor = Color.WhiteSmoke

        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle2
    End Sub

    ''' <summary>
    ''' Binding can leave the first row selected when the form first appears; clearing that
    ''' selection keeps a grid pick from looking already made.
    ''' </summary>
    Private Sub Form_Tarif_Markaz_Hazine_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        Me.TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Down moves forward through code, name, description, checkbox and the save button;
    ''' Up moves back one field.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The name box will not advance while it is blank; sabt rejects a blank name for the
            ' same reason.
            If Trim(Me.TextBox2.Text) <> "" Then
                Me.TextBox3.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام مرکز را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                 System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
    End Sub


    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            CheckBoxX1.Focus()
        End If
    End Sub

    Private Sub CheckBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' A ToolStrip item is not a Control, so its container is made active first and Select
            ' then puts focus on the save button.
            ActiveControl = Me.BindingNavigator1
            Me.SaveToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Copies the current row's code into TextBox1, and the TextChanged handler does the loading.
    ''' It only runs while browsing and when a row is selected.
    ''' </summary>
    Private Sub dg_select()
        If TextBox1.Enabled = False Then Exit Sub
        If Me.DataGridView1.SelectedRows.Count < 1 Then Exit Sub

        Try
            ' The code is checked in the database again, because the row may have been deleted
            ' since the grid loaded. This check matches the code in any salmali.
            Me.dt = objDbfunctions.FunQry_mali("select code_m from markaz_hazene where code_m = '" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' ", _
                                                ClsFunction.DataType.DataTable)

            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                            System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Call reset()

                Exit Sub
            Else

                ' Setting TextBox1 runs TextBox1_TextChanged, which fills the fields and calls
                ' set_sabt to pick the mode.
                Me.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.DataGridView1.CurrentRow.Selected = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates, asks for confirmation, then either updates the current year's row or inserts the
    ''' code into each year that lacks it. Any exception outside the insert and update calls is not
    ''' caught here.
    ''' </summary>
    Private Sub sabt()

        Dim code As Integer
        Dim dv As DataTable
        Dim d1 As DataTable
        Dim d As DataTable
        Dim cmded As SqlCommand
        Dim insertFailed As Boolean = False
        If SaveToolStripButton.Enabled = False Then Exit Sub


        If Trim(Me.TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام مرکز را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                 System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        ' When the checkbox (stored as gofl) is ticked, the save is refused if
        ' ertabat_markaz_hazeine already has an ertabat=1 link for this code in year sal.
        If CheckBoxX1.Checked = True Then

            dv = objDbfunctions.FunQry_mali("SELECT code_mh from ertabat_markaz_hazeine  where code_mh ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & " and ertabat =1 ", ClsFunction.DataType.DataTable)

            If dv.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد مرکز " & Me.TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                    System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.CheckBoxX1.Focus()
                Exit Sub
            End If

        End If

        ' A name must be unique among the other codes of the year. N marks the literal as Unicode,
        ' and doubled quotes keep the text inside it.
        dtab = objDbfunctions.FunQry_mali("SELECT code_m from markaz_hazene  where name_m =N'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "' and code_m <>'" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                         ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام مرکز فوق قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                  System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, _
                         System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Both checks run again after the confirmation dialog, so a link or duplicate name added
        ' while the dialog was open still stops the save.
        If CheckBoxX1.Checked = True Then

            d1 = objDbfunctions.FunQry_mali("SELECT code_mh from ertabat_markaz_hazeine  where code_mh ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & " and ertabat =1 ", ClsFunction.DataType.DataTable)

            If d1.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کد مرکز " & Me.TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                    System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.CheckBoxX1.Focus()
                Exit Sub
            End If
        End If
        dtab = objDbfunctions.FunQry_mali("SELECT code_m from markaz_hazene  where name_m =N'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "' and code_m <>'" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                          ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام مرکز فوق قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                 System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Sub
        End If

        ' Val of a blank code gives 0; "12" gives 12. This value is used by the update branch and
        ' by inserts when the box is not blank.
        code = CInt(Val(Me.TextBox1.Text))
        ' Whether the code already exists in year sal decides between update and insert.
        dtab = objDbfunctions.FunQry_mali("SELECT code_m from markaz_hazene  where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                               ClsFunction.DataType.DataTable)

        cmded = New SqlCommand
        cmded.Connection = ClsFunction.setcon()
        cmded.CommandType = CommandType.Text

        ' The insert branch walks every year code from sal_mali and inserts only into years
        ' without this code. With a typed code, the same code goes into each such year. With a
        ' blank box, each year gets its own max(code_m)+1: a year whose max is 7 gets 8, and one
        ' whose max is 3 gets 4.
        If dtab.Rows.Count < 1 Then
            d = New DataTable
            d = objDbfunctions.FunQry("select code from  sal_mali ", ClsFunction.DataType.DataTable)
            If d.Rows.Count > 0 Then
                For i As Integer = 0 To d.Rows.Count - 1
                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandType = CommandType.Text
                    dtab = objDbfunctions.FunQry_mali("SELECT code_m from markaz_hazene  where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & Val(d.Rows(i).Item(0).ToString) & "", _
                                               ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count < 1 Then
                        If Trim(Me.TextBox1.Text) = "" Then
                            code = CInt(Val(objDbfunctions.FunQry_mali("select max(code_m) as max from markaz_hazene where salmali =" & Val(d.Rows(i).Item(0).ToString) & " ", ClsFunction.DataType.Int16).ToString) + 1)
                        End If
                        cmd.CommandText = "insert into markaz_hazene(salmali,code_m,name_m,sharh,gofl,sabt,flag)" & _
                                        "values(@salmali,@code_m,@name_m,@sharh,@gofl,@sabt,@flag)"
                        cmd.Parameters.AddWithValue("@salmali", Val(d.Rows(i).Item(0).ToString))
                        cmd.Parameters.AddWithValue("@code_m", code)
                        cmd.Parameters.AddWithValue("@name_m", Trim(Me.TextBox2.Text))
                        cmd.Parameters.AddWithValue("@sharh", Trim(Me.TextBox3.Text))
                        ' The checkbox state is passed through Val, matching how
                        ' TextBox1_TextChanged reads column 4 back with Val.
                        cmd.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
                        cmd.Parameters.AddWithValue("@sabt", 1)
                        cmd.Parameters.AddWithValue("@flag", 0)
                        ' A failed insert for one year is noted, and the loop goes on to the
                        ' next year.
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            insertFailed = True
                        End Try
                    End If
                Next
                ' On any failed year, the error is shown and the method returns without reset, so
                ' the entry stays for another try. Rows already inserted for other years remain.
                If insertFailed Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                         System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            End If
        Else
            ' Only year sal is updated. Writing sabt=1 and flag=0 clears the edit mark that edit
            ' set.
            cmded.CommandText = " update markaz_hazene set name_m=@name_m ,sharh=@sharh,gofl=@gofl,sabt=@sabt,flag=@flag where code_m='" & code & "'and salmali=" & sal & ""
            cmded.Parameters.AddWithValue("@name_m", Trim(Me.TextBox2.Text))
            cmded.Parameters.AddWithValue("@sharh", Trim(Me.TextBox3.Text))
            cmded.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
            cmded.Parameters.AddWithValue("@sabt", 1)
            cmded.Parameters.AddWithValue("@flag", 0)
            Try
                cmded.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                     System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If


        ' After a successful save, reset restores new-entry mode and reloads. The grid is then
        ' scrolled to its last row without selecting it; on an empty grid Rows(-1) throws and is
        ' swallowed.
        Call reset()
        Try
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(0)
            Me.DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False, after showing a message, when any p_Ev_Ahkam_Moshakhasat row refers to this
    ''' code through code_markaz_hazine. That query is not limited to year sal.
    ''' </summary>
    Private Function del_chek() As Boolean

        del_chek = False
        Dim dt_estefade As New DataTable
        Dim strd As String

        strd = ""
        strd = "SELECT code_p FROM p_Ev_Ahkam_Moshakhasat where code_markaz_hazine='" & Val(Me.TextBox1.Text) & "' "
        If strd <> "" Then
            Try
                ' If the query throws, dt_estefade stays the empty table and the check passes.
                dt_estefade = objDbfunctions.FunQry(strd, ClsFunction.DataType.DataTable)
            Catch ex As Exception

            End Try
            If dt_estefade.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                       System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function

            End If
        End If
        del_chek = True
    End Function

    ''' <summary>
    ''' Deletes the code from year sal after several checks: the code must be present, it must have
    ''' no ertabat=1 link, and del_chek must pass. del_chek runs again after the confirmation dialog
    ''' to catch references added meanwhile.
    ''' </summary>
    Private Sub del()
        If deleteToolStripButton.Enabled = False Then Exit Sub

        If Trim(Me.TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد مرکز را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If

        dtab = objDbfunctions.FunQry_mali("SELECT code_m from markaz_hazene  where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                            ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد فوق موجود نمی باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                               System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If


        dtab = objDbfunctions.FunQry_mali("SELECT code_mh from ertabat_markaz_hazeine  where code_mh ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & " and ertabat =1 ", ClsFunction.DataType.DataTable)

        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد مرکز " & Me.TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If
        If Not del_chek() Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, _
                          System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        If Not del_chek() Then Exit Sub
        Try
            ' Only year sal's row is deleted; copies that sabt inserted into other years remain.
            ' Its remaining ertabat_markaz_hazeine rows for the year are deleted with it.
            objDbfunctions.FunQry_mali(" delete from markaz_hazene where   code_m='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_mali(" delete from ertabat_markaz_hazeine where   code_mh='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", ClsFunction.DataType.DataTable)
            Call reset()
        Catch ex As Exception
            ' Any failure in either delete is reported with the same in-use message; reset is
            ' skipped, so the form stays on the row.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                      System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        End Try

    End Sub

    ''' <summary>
    ''' Opens the row for editing. It refuses if the row has left year sal or if flag is already
    ''' set, and checks flag again after the confirmation dialog. It then writes sabt=0 and flag=1
    ''' and locks the code box through set_sabt_edit.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub

        If Trim(Me.TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                   System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry_mali("SELECT code_m from markaz_hazene  where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                             ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                               System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Call reset()
            Exit Sub
        Else
            dt = objDbfunctions.FunQry_mali("SELECT flag from markaz_hazene where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                         ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' flag is compared with True, so a row marked by another session's edit blocks
                ' this one until that session saves.
                If dt.Rows(0).Item(0) = True Then

                    Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                               System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, _
                           System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

            dt = objDbfunctions.FunQry_mali("SELECT flag from markaz_hazene where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                         ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item(0) = True Then

                    Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                               System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            objDbfunctions.FunQry_mali("update markaz_hazene set sabt='0',flag='1' where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", ClsFunction.DataType.DataTable)

            Call set_sabt_edit()

            Me.TextBox2.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Picks the mode for the code in TextBox1. A stored row with sabt or flag set is view-only:
    ''' fields locked, only edit and new enabled. A stored row with both cleared goes to edit state.
    ''' No row means new entry, with the fields and save enabled.
    ''' </summary>
    Private Sub set_sabt()


        dt = objDbfunctions.FunQry_mali("SELECT sabt,flag FROM markaz_hazene where code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and salmali=" & sal & "", _
                                         ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                Me.TextBox1.Enabled = True
                Me.TextBox2.Enabled = False
                Me.TextBox3.Enabled = False
                Me.CheckBoxX1.Enabled = False
                Me.SaveToolStripButton.Enabled = False
                Me.deleteToolStripButton.Enabled = False
                Me.editToolStripButton.Enabled = True
                Me.NewToolStripButton.Enabled = True

                Exit Sub
            Else

                Call set_sabt_edit()

                Exit Sub
            End If

        Else
            Me.TextBox1.Enabled = True
            Me.SaveToolStripButton.Enabled = True
            Me.deleteToolStripButton.Enabled = False
            Me.editToolStripButton.Enabled = False
            Me.NewToolStripButton.Enabled = True
            Me.TextBox2.Enabled = True
            Me.TextBox3.Enabled = True
            Me.CheckBoxX1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Edit state: the code box is locked, which FormClosing, dg_select, the search boxes and the
    ''' Sorted handler all treat as a row being open. Save and delete are enabled; edit and new are
    ''' disabled.
    ''' </summary>
    Private Sub set_sabt_edit()

        Me.TextBox1.Enabled = False
        Me.SaveToolStripButton.Enabled = True
        Me.deleteToolStripButton.Enabled = True
        Me.editToolStripButton.Enabled = False
        Me.NewToolStripButton.Enabled = False
        Me.TextBox2.Enabled = True
        Me.TextBox3.Enabled = True
        Me.CheckBoxX1.Enabled = True
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Call reset()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        Call del()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Call sabt()
    End Sub

    ''' <summary>
    ''' Sorting moves rows. While browsing, the code box is cleared so the loaded fields do not stay
    ''' tied to a row that has moved.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False

            If TextBox1.Enabled = False Then

                Exit Sub
            End If

            Me.TextBox1.Text = ""
        Catch ex As Exception

        End Try


    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Call dg_select()
    End Sub

    ''' <summary>
    ''' Any key released in the grid loads the current row, so arrow keys move the loaded row along
    ''' with the cursor.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Call Me.dg_select()
        If e.KeyCode = Keys.Right Then
            Me.TextBoxX3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace get through to the code box and the code search box; any other
    ''' typed character is replaced.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBoxX3.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' The code search applies only while browsing. The text is passed through Val before the LIKE:
    ''' "012" becomes "%12%", which matches 12, 112 and 120. TextBox1 is then cleared, which returns
    ''' the form to new-entry state.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If TextBox1.Enabled = False Then
            Exit Sub
        End If
        If Trim(Me.TextBoxX3.Text) = "" Then
            s1 = ""
        Else
            s1 = " and code_m like '%" & (Val(Me.TextBoxX3.Text)) & "%'"

        End If
        Call Me.db_m_show()

        Me.TextBox1.Clear()

    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If TextBox1.Enabled = False Then
            Exit Sub
        End If

        If Trim(Me.TextBoxX4.Text) = "" Then
            s1 = ""
        Else
            ' The name pattern has its quotes doubled and is passed through
            ' ClsFunction.toPersianSQL before it joins the WHERE clause.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_m like N'%" & Replace(Trim(Me.TextBoxX4.Text), "'", "''") & "%'")

        End If
        Call Me.db_m_show()

        Me.TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves into the grid and selects its first row, and a missing first row is swallowed.
    ''' Left moves to the name search.
    ''' </summary>
    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        If e.KeyCode = Keys.Enter Then

            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            ActiveControl = Me.DataGridView1

            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            Me.TextBoxX4.Focus()
        End If
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

            ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        ' Right returns to the code search; entering either search box clears the other, whose
        ' TextChanged then drops the filter.
        If e.KeyCode = Keys.Right Then
            Me.TextBoxX3.Focus()
        End If

    End Sub

    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        TextBoxX3.Clear()
    End Sub

    Private Sub TextBoxX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter
        TextBoxX4.Clear()
    End Sub

    ''' <summary>
    ''' Runs on every change to the code box, whether from typing, a grid pick or reset. Each
    ''' keystroke queries again, so typing "15" looks up 1 and then 15. A found row fills name,
    ''' description and checkbox from columns 2, 3 and 4 of SELECT *, so the table's column order
    ''' matters.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim db As DataTable
        db = objDbfunctions.FunQry_mali("SELECT * FROM markaz_hazene  where code_m=" & Val(Me.TextBox1.Text) & "  and salmali=" & Val(sal) & "", ClsFunction.DataType.DataTable)
        If db.Rows.Count > 0 Then
            Me.TextBox2.Text = Trim(db.Rows(0).Item(2).ToString)
            Me.TextBox3.Text = Trim(db.Rows(0).Item(3).ToString)
            Me.CheckBoxX1.Checked = Val(db.Rows(0).Item(4))
        Else
            ' An unknown code may be at most one past the year's highest code. With max 7, typing
            ' 8 starts a new entry; typing 9 shows a message naming 8 and clears the box.
            If Val(Me.TextBox1.Text) > Val(objDbfunctions.FunQry_mali("select max(code_m) as max from markaz_hazene where salmali =" & sal & " ", ClsFunction.DataType.Int16).ToString) + 1 Then

                Pmsgbox.ShowMessage(1, "کد  " & Val(objDbfunctions.FunQry_mali("select max(code_m) as max from markaz_hazene where salmali =" & sal & " ", ClsFunction.DataType.Int16).ToString) + 1 & " هنوز ثبت نشده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                                   System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' This Clear re-enters the handler with an empty code, which already runs
                ' set_sabt, so the Exit Sub below skips nothing that is needed.
                Me.TextBox1.Clear()
                Me.TextBox1.Focus()
                Exit Sub
            Else
                Me.TextBox2.Clear()
                Me.TextBox3.Clear()
                Me.CheckBoxX1.Checked = False
            End If
        End If
        Call set_sabt()
        ' A code below 1, including a blank box, is cleared after set_sabt has set new-entry mode.
        If Val(Me.TextBox1.Text) < 1 Then
            Me.TextBox1.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Prepares the report with rep_set.seting and sets its date parameter from dRemoteDate through
    ''' MiladiToShamsi.tabdil; any failure there is ignored. The report is limited to year sal and
    ''' shown in a modal viewer.
    ''' </summary>
    Private Sub print()

        Dim r As New groh_markaze_hazine

        rep_set.seting(r)


        Try
            Dim tarikh As String
            tarikh = set_data.date_roze
            r.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        Catch ex As Exception

        End Try
        r.RecordSelectionFormula = "{markaz_hazene.salmali}=" & sal


        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        Form_gozaresh.ShowDialog()

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Opens the help page under set_data.buffer; a missing file or path is ignored.
            System.Diagnostics.Process.Start(set_data.buffer & "\help\help_shahrdari_files\Page3600.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        Call edit()
    End Sub
End Class
