' Maintains a table of reshte records (code_reshte plus name_reshte) on a single form, scoped to
' the current code_a, code_sh, code_b, code_da and code_dy of set_data. The user browses or
' filters the grid, picks or types a code, and TextBox1_TextChanged loads the name and sets which
' buttons are enabled. Saving inserts or updates the row, and a new record takes the next free
' code. Editing first places a lock row in FrmFlag and marks the record sabt=0, flag=1. Save and
' delete remove that lock again. While TextBox1 is disabled the form is in edit mode and refuses
' to close.
Imports System.Data.SqlClient
Imports fensaro
Imports DevComponents.DotNetBar

Public Class C_Frm_Reshte_tahsili
    ''' <summary>
    ''' Shared scratch table that almost every method overwrites with its latest query, so its
    ''' contents are only valid right after the call that filled it.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra WHERE clause for the grid, built from the search box and starting with " and ", or
    ''' empty when there is no filter; dg_show_reshte appends it before the ORDER BY.
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' Returns the next code within the current scope, or 0 when that would pass 999, and callers
    ''' read 0 as "no code left". MAX over zero rows still gives one row holding NULL, whose
    ''' ToString is "" and Val gives 0, so an empty scope yields 1. With codes up to 999 the result
    ''' is 1000, which becomes 0.
    ''' </summary>
    Private Function max_code_reshte() As Integer


        dt = objDbfunctions.FunQry("SELECT max(code_reshte) as [max] FROM p_reshte  where code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count() > 0 Then
            max_code_reshte = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_reshte = 1
        End If
        If max_code_reshte > 999 Then
            max_code_reshte = 0


        End If
    End Function
    ''' <summary>
    ''' Rebinds the grid to the scoped rows, filtered by s1 and ordered by code. If clearing the old
    ''' DataSource throws, the method exits and leaves the grid unchanged.
    ''' </summary>
    Public Sub dg_show_reshte()

        Try


            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        dt = objDbfunctions.FunQry("SELECT code_reshte,name_reshte from p_reshte  where code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  " + s1 + " order by code_reshte", ClsFunction.DataType.DataTable)
        ' With auto-generation off, the grid uses its designer columns: column 0 is bound to
        ' code_reshte and column 1 to name_reshte, so the code cell is always Cells(0).
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_reshte"
        DataGridView1.Columns(1).DataPropertyName = "name_reshte"

        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to browse mode with no record selected and no filter. Setting TextBox1 to a
    ''' space before clearing it makes sure the text really changes, so TextChanged fires even when
    ''' the box was already empty and reruns set_sabt_reshte to reset the buttons.
    ''' </summary>
    Private Sub reset_reshte()
        TextBox1.Text = " "

        TextBox1.Clear()

        TextBox3.Clear()

        s1 = ""

        dg_show_reshte()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Saves the name in TextBox2 under the code in TextBox1, or under a newly allocated code when
    ''' TextBox1 is empty. It runs only while the save button is enabled, so F4 cannot bypass the
    ''' button state.
    ''' </summary>
    Private Sub sabt_reshte()
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            ShowMessage(1, "لطفا نام رشته تحصیلی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox2.Focus()
            Exit Sub
        End If

        ' Rejects a name that another code in the same scope already uses. The current code is
        ' excluded so an unchanged name can be saved again. An empty TextBox1 gives Val 0, so
        ' every existing row is compared.
        dt = objDbfunctions.FunQry("SELECT code_reshte FROM p_reshte where code_reshte <>'" & Val(TextBox1.Text) & "' and name_reshte = N'" + Replace(Trim(TextBox2.Text), "'", "''") + "'  and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox2.Focus()
            Exit Sub
        End If

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The duplicate check is repeated after the confirmation dialog, because another user may
        ' have saved the same name while the dialog was open.
        dt = objDbfunctions.FunQry("SELECT code_reshte FROM p_reshte where code_reshte <>'" & Val(TextBox1.Text) & "' and name_reshte = N'" + Replace(Trim(TextBox2.Text), "'", "''") + "'  and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox2.Focus()
            Exit Sub
        End If


        Dim code_reshte As New Integer

        code_reshte = Val(TextBox1.Text)

        ' Whether a row with this code already exists decides between insert and update.
        dt = objDbfunctions.FunQry("SELECT code_reshte FROM p_reshte where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

        Dim cm As New SqlClient.SqlCommand
        cm.Connection = ClsFunction.setcon
        If dt.Rows.Count < 1 Then
            ' An empty code box means a new record, so the code comes from max_code_reshte. For
            ' example, with codes 1 to 7 present it is 8. A typed code that does not exist yet is
            ' inserted as typed.
            If Trim(TextBox1.Text) = "" Then


                code_reshte = max_code_reshte()
                If code_reshte = 0 Then
                    ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox2.Focus()
                    Exit Sub
                End If

            End If
            ' The insert sets the five scope codes from set_data, so the new row belongs to the
            ' current scope.
            cm.CommandText = "insert into p_reshte(code_reshte,name_reshte,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_reshte,@name_reshte,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            cm.Parameters.AddWithValue("@code_reshte", code_reshte)

            cm.Parameters.AddWithValue("@code_a", set_data.code_a)
            cm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cm.Parameters.AddWithValue("@code_b", set_data.code_b)
            cm.Parameters.AddWithValue("@code_da", set_data.code_da)
            cm.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else
            With cm
                .CommandText = " update p_reshte set flag=@flag,name_reshte=@name_reshte,sabt=@sabt where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  "
            End With
        End If
        ' Name, sabt and flag are added after the branch because both the insert and the update
        ' use them. Parameters are matched by name, not by order. Saving always leaves sabt=1 and
        ' flag=0, which set_sabt_reshte reads as a saved, unlocked record.
        cm.Parameters.AddWithValue("@name_reshte", Trim(TextBox2.Text))
        cm.Parameters.AddWithValue("@sabt", 1)
        cm.Parameters.AddWithValue("@flag", 0)
        cm.ExecuteNonQuery()

        ' Removes the FrmFlag lock that edit_reshte placed for this user, form and code, which
        ' releases the record for other users.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)


        ' Only a newly numbered record gets a message reporting the code it was given, held in
        ' code_reshte.
        If Trim(TextBox1.Text) = "" Then
            ShowMessage(1, "اطلاعات فوق با کد " & code_reshte & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

        reset_reshte()


        Try
            ' After the reload the grid is ordered by code, so the last row holds the highest
            ' code. The current cell moves there and is then deselected, which leaves the row
            ' visible without selecting it.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False, after showing an error, when p_ep_tahsilat has any row with this code in the
    ''' current scope. A referenced record is therefore never deleted.
    ''' </summary>
    Private Function delet_chek() As Boolean

        Dim tah_dt As New DataTable


        Dim qry As String = ""
        qry = "SELECT code_reshte FROM p_ep_tahsilat where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  "

        If qry = "" Then


        Else


            tah_dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If tah_dt.Rows.Count > 0 Then
                ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            End If


        End If

        Return True
    End Function
    ''' <summary>
    ''' Deletes the record whose code is in TextBox1. It needs the delete button enabled, a
    ''' non-empty code that still exists, and no references in p_ep_tahsilat.
    ''' </summary>
    Private Sub delete_reshte()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If

        If Trim(TextBox1.Text) = "" Then
            ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox1.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_reshte FROM p_reshte where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If delet_chek() = False Then
            Exit Sub
        End If


        If ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The reference check runs again after the confirmation, because p_ep_tahsilat may have
        ' gained rows while the dialog was open.
        If delet_chek() = False Then
            Exit Sub
        End If

        Try
            ' Any failure of the delete or of the lock removal is reported with the same message
            ' text as delet_chek, and the form is not reset.
            objDbfunctions.FunQry("delete from p_reshte where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            reset_reshte()
        Catch ex As Exception
            ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub

    ''' <summary>
    ''' Switches an existing record into edit mode. The record must still exist, no other user may
    ''' hold its FrmFlag lock, and Edit_Enable must not return False. The lock and Edit_Enable
    ''' checks run both before and after the confirmation dialog, because either can change while
    ''' the dialog is open.
    ''' </summary>
    Private Sub edit_reshte()
        If editToolStripButton.Enabled = False Then
            Exit Sub

        End If

        If Trim(TextBox1.Text) = "" Then
            ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox1.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_reshte FROM p_reshte where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        ' If the record has vanished, the message is shown and the form returns to browse mode
        ' through reset_reshte.
        If dt.Rows.Count < 1 Then
            ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_reshte()
        Else


            ' FrmFlagShow rows for this form and code held by a user other than
            ' set_data.code_karbar mean someone else is editing. The first such row's NameKarbar
            ' is shown in the error.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                ShowMessage(1, "اطلاعات فوق توسط کاربر " + Trim(dt.Rows(0)("NameKarbar").ToString) + " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            Dim rec_name As String = "p_reshte"

            If Edit_Enable(rec_name, Trim(TextBox1.Text), True) = False Then Exit Sub

            If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            rec_name = "p_reshte"
            If Edit_Enable(rec_name, Trim(TextBox1.Text), True) = False Then
                Exit Sub
            End If


            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                ShowMessage(1, "اطلاعات فوق توسط کاربر " + Trim(dt.Rows(0)("NameKarbar").ToString) + " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            ' Claims the record by inserting the lock row that sabt_reshte and delete_reshte later
            ' remove. salmali is always '0' on this form.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(TextBox1.Text) & "','0','" + set_data.code_a + "','" + set_data.code_sh + "','" + set_data.code_b + "','" + set_data.code_da + "','" + set_data.code_dy + "')", ClsFunction.DataType.DataTable)

            ' Marks the row as being edited (sabt=0, flag=1) before the controls are switched to
            ' edit mode.
            objDbfunctions.FunQry("update p_reshte set sabt='0',flag='1' where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            set_sabt_edit_reshte()
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Edit-mode control layout. The code box is locked, the name is editable, save and delete are
    ''' on, and edit and new are off. FormClosing treats a disabled TextBox1 as unsaved work.
    ''' </summary>
    Private Sub set_sabt_edit_reshte()
        TextBox1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True

    End Sub
    ''' <summary>
    ''' Chooses the control layout from the stored sabt and flag of the code in TextBox1. If either
    ''' is true, the row is shown read-only with edit and new available. A row with both false opens
    ''' in edit mode. An unknown code gives new-record mode, with save on and delete and edit off.
    ''' </summary>
    Private Sub set_sabt_reshte()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_reshte where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then

                TextBox1.Enabled = True
                TextBox2.Enabled = False

                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_reshte()
            End If
        Else
            TextBox1.Enabled = True

            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs on every change of the code box, whether typed, set from the grid or cleared. It loads
    ''' the matching name and then sets the control state through set_sabt_reshte.
    ''' </summary>
    Private Sub Textbox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_reshte from p_reshte where code_reshte='" & Val(TextBox1.Text) & "' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox2.Text = Trim(dt.Rows(0)(0).ToString)

        Else

            ' A code not yet in the table may not skip past the next free code. If the next code
            ' is 8, typing 12 is rejected and cleared, while 8 is accepted as a new record. When
            ' max_code_reshte returns 0 (over 999), no limit is applied.
            Dim max_code_ As Integer = max_code_reshte()
            If max_code_ > 0 And Val(TextBox1.Text) > max_code_ Then
                ShowMessage(1, "کد  " & max_code_reshte() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Clear()
                TextBox1.Focus()
                Exit Sub
            End If
            TextBox2.Clear()
        End If
        set_sabt_reshte()

        ' Values below 1, such as "0" or non-numeric text that Val turns into 0, are cleared from
        ' the code box.
        If Val(TextBox1.Text) < 1 Then
            TextBox1.Clear()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Copies the current grid row's code into TextBox1, whose TextChanged handler then loads the
    ''' record. It is ignored in edit mode and when no row is selected. A row that another user has
    ''' deleted makes the form reset instead. Errors from an empty or missing cell are swallowed.
    ''' </summary>
    Private Sub dg_select()

        If TextBox1.Enabled = False Then
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
        Try
            dt = objDbfunctions.FunQry("select code_reshte from p_reshte where code_reshte = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_reshte()

                Exit Sub

            End If

            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' Keyboard navigation in the grid loads the row just as a click does. Right arrow then moves
    ''' focus to the search box.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Each keystroke in the search box rebuilds s1 as a LIKE match on name_reshte, with single
    ''' quotes doubled, and reloads the grid. The filter is ignored in edit mode. Clearing TextBox1
    ''' afterwards drops any record that was loaded before.
    ''' </summary>
    Private Sub Textbox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox1.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox3.Text) <> "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" name_reshte like N'%" + Replace(Trim(TextBox3.Text), "'", "''") + "%' ")
        Else
            s1 = ""
        End If
        dg_show_reshte()

        TextBox1.Clear()


    End Sub

    ''' <summary>
    ''' Enter moves from the search box into the grid and selects the first row when one exists. The
    ''' try blocks absorb the errors raised by an empty grid.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub Textbox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up goes back to the code box. Enter or Down moves to the save button, but only when a name
    ''' has been typed.
    ''' </summary>
    Private Sub Textbox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                ShowMessage(1, "لطفا نام رشته تحصیلی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBox2.Focus()
            End If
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
    ''' Closing is refused while the form is in edit mode, that is while TextBox1 is disabled, so a
    ''' record cannot be left locked and marked flag=1 by closing the form.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBox1.Enabled = False Then

            ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            e.Cancel = True
        Else

        End If

    End Sub

    ''' <summary>
    ''' F10 is marked handled. F2 starts a new record only when the new button is enabled. F4, F8
    ''' and F5 call save, edit and delete, and each of those checks its own button's Enabled state.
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

    ''' <summary>
    ''' Handles Load: it resets the form, which fills the grid, and gives alternate rows a light
    ''' background.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        reset_reshte()
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After a column sort, the selection is removed and, in browse mode, the code box is cleared,
    ''' because the highlighted row no longer matches the loaded record.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If TextBox1.Enabled = False Then
                Exit Sub
            End If

            TextBox1.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' After the form is shown, the grid's default first-row selection is cleared and focus goes to
    ''' the name box.
    ''' </summary>
    Private Sub Frm_Reshte_tahsili_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBox2.Focus()
    End Sub
End Class
