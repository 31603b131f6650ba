' Maintains rows of the p_av_karkard table: reset_karkard clears the editor and reloads the grid,
' sabt_karkard inserts or renames a row, and delete_karkard removes one after checking
' p_av_karkard_khososiat for uses. TextBox2 holds the name being edited, and TextBox2.Tag holds
' the name as last saved or loaded. Every query matches on that stored name together with the five
' office codes code_a, code_sh, code_b, code_da and code_dy. The Enabled state of the toolbar
' buttons gates the save and delete paths. Saving can write one name into several offices by
' temporarily swapping the shared office codes, which add_row_filter then reads.
Imports System.Data.SqlClient
Imports Fensaro.set_data
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to a blank entry state. Clearing TextBox2.Tag as well as its text means the
    ''' next save treats the name as new, because sabt_karkard reads an empty Tag as having no
    ''' previous name.
    ''' </summary>
    Private Sub reset_karkard()
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        NewToolStripButton.Visible = True
        Try
            ' Any exception here, such as the column index not existing, is swallowed so the rest
            ' of the reset still runs.
            DataGridView3.Columns(2).ReadOnly = True
        Catch ex As Exception

        End Try
        TextBox3.Clear()
        s1 = ""
        TextBox2.Clear()
        TextBox2.Tag = ""
        dg_show_karkard()
        Try
            ' CurrentRow is Nothing when the grid has no current row, and the Try lets that case
            ' pass silently.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_fensaroAll2.Text = ""

        Catch ex As Exception

        End Try
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        set_sabt_karkard()
        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Returns True only when the write completed; a validation failure or a No at the confirmation
    ''' leaves it False.
    ''' </summary>
    Private Function sabt_karkard() As Boolean
        sabt_karkard = False
        If SaveToolStripButton.Enabled = False Then
            Exit Function
        End If

        ' If the box was emptied while a name is loaded, the code falls back to that name, so
        ' saving re-saves the existing row instead of failing.
        If Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) <> "" Then
            TextBox2.Text = Trim(TextBox2.Tag)
        ElseIf Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام کارکرد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If


        dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_karkard where name_karkard =N'" & Trim(TextBox2.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' A match counts as a duplicate only when the name is new (Tag empty) or changed. Saving
        ' an unchanged name, for example Tag 'X' with text 'X', finds its own row and is allowed.
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام کارکرد فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Function
        ' The same check runs again after the confirmation dialog, so a matching row added while
        ' the dialog was open is still caught.
        dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_karkard where name_karkard =N'" & Trim(TextBox2.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام کارکرد فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        ' The session's office codes are kept here so they can be restored after the loop.
        Dim co_a, s_sh, co_b, co_d, co_dy As String

        co_a = set_data.code_a
        s_sh = set_data.code_sh
        co_b = set_data.code_b
        co_d = code_da
        co_dy = code_dy

        Dim dt_d As New DataTable
        ' With NoeMali 3, the name is written for every dehyari row where sabt='1'. Otherwise a
        ' one-row result built from the saved codes makes the loop run once, for the current
        ' office.
        If set_narmafzar.NoeMali = 3 Then
            dt_d = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)
        Else
            dt_d = objDbfunctions.FunQry(" select '" & co_a & "','" & s_sh & "','" & co_b & "','" & co_d & "','" & co_dy & "' ", ClsFunction.DataType.DataTable)
        End If
        If dt_d.Rows.Count > 0 Then
            For i As Integer = 0 To dt_d.Rows.Count - 1
                ' The loop overwrites the session's office codes with each row; they are put back
                ' after the loop.
                code_a = dt_d.Rows(i)(0).ToString
                code_sh = dt_d.Rows(i)(1).ToString
                code_b = dt_d.Rows(i)(2).ToString
                code_da = dt_d.Rows(i)(3).ToString
                code_dy = dt_d.Rows(i)(4).ToString

                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()
                Dim cmd_sel As New SqlCommand
                cmd_sel.Connection = cmd.Connection
                ' Looks up the previously saved name (Tag) in the office this row describes; the
                ' result decides between insert and update.
                cmd_sel.CommandText = "SELECT name_karkard FROM p_av_karkard where name_karkard =@old_name and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy  "
                add_row_filter(cmd_sel)
                dt = New DataTable
                Using da As New SqlDataAdapter(cmd_sel)
                    da.Fill(dt)
                End Using
                ' With no row under the old name, the code inserts. This also happens when
                ' renaming in an office that never had the old name, so renaming 'A' to 'B'
                ' updates 'A' where it exists and adds 'B' elsewhere.
                If dt.Rows.Count < 1 Then
                    cmd.CommandText = "insert into p_av_karkard(name_karkard, sabt, flag,olaviat,parameter ,  code_a, code_sh, code_b, code_da, code_dy)values(@name_karkard, @sabt, @flag,@olaviat,@parameter ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    ' olaviat and the parameter text both come from max_olaviat; for example, 5
                    ' gives olaviat 5 and parameter 'karkard5'.
                    cmd.Parameters.AddWithValue("@parameter", "karkard" & max_olaviat.ToString)
                    cmd.Parameters.AddWithValue("@olaviat", max_olaviat)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Else
                    ' The update renames the row matched by old name and current codes;
                    ' add_row_filter supplies the @old_name and @w_ parameters this text refers
                    ' to.
                    cmd.CommandText = " update p_av_karkard set name_karkard=@name_karkard, sabt=@sabt, flag=@flag where name_karkard =@old_name and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy  "
                    add_row_filter(cmd)
                End If
                ' These three parameters are used by both the insert and update texts, so they are
                ' added after either branch; each saved row gets sabt 1 and flag 0.
                cmd.Parameters.AddWithValue("@name_karkard", Trim(TextBox2.Text))
                cmd.Parameters.AddWithValue("@sabt", 1)
                cmd.Parameters.AddWithValue("@flag", 0)

                cmd.ExecuteNonQuery()
            Next
        End If
        ' This restore must happen before the FrmFlag delete below, which filters on the session
        ' codes.
        code_a = co_a : code_sh = s_sh : code_b = co_b : code_da = co_d : code_dy = co_dy

        ' Reads TextBox2.Tag before it is overwritten two lines down, so the flag removed is the
        ' one keyed by the old name.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & code_karbar & " and code =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        SaveToolStripButton.Enabled = False
        ' The new name becomes the stored name, so a later save with the same text counts as
        ' unchanged and a later delete targets this row.
        TextBox2.Tag = Trim(TextBox2.Text)
        TabControl2.SelectedTab = TabItem3
        Return True
    End Function

    ''' <summary>
    ''' Adds the parameters for the old-name and office filter. The office values are read at call
    ''' time, so inside the save loop they are the current dehyari row's codes.
    ''' </summary>
    Private Sub add_row_filter(ByVal c As SqlCommand)
        c.Parameters.AddWithValue("@old_name", Trim(TextBox2.Tag))
        c.Parameters.AddWithValue("@w_code_a", code_a.ToString)
        c.Parameters.AddWithValue("@w_code_sh", code_sh.ToString)
        c.Parameters.AddWithValue("@w_code_b", code_b.ToString)
        c.Parameters.AddWithValue("@w_code_da", code_da.ToString)
        c.Parameters.AddWithValue("@w_code_dy", code_dy.ToString)
    End Sub

    ''' <summary>
    ''' Returns False and shows an error when p_av_karkard_khososiat has any row with the stored
    ''' name under the current office codes; otherwise returns True.
    ''' </summary>
    Private Function delete_karkard_chek() As Boolean
        delete_karkard_chek = False
        Dim dt_kh As New DataTable
        Dim qry As String = ""
        qry = "SELECT name_karkard FROM p_av_karkard_khososiat where name_karkard =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
        If qry <> "" Then
            dt_kh = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt_kh.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمي باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        delete_karkard_chek = True
    End Function
    ''' <summary>
    ''' Deletes the row named by TextBox2.Tag for the current office codes only, unlike the save,
    ''' which can loop over several offices.
    ''' </summary>
    Private Sub delete_karkard()
        If deleteToolStripButton.Enabled = False Then Exit Sub

        dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_karkard where name_karkard =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If delete_karkard_chek() = False Then Exit Sub

        dt = objDbfunctions.FunQry("SELECT parameter FROM p_av_karkard where name_karkard =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The use check runs again after confirmation, so uses added while the dialog was open
        ' still block the delete.
        If delete_karkard_chek() = False Then Exit Sub

        Try
            ' The FrmFlag entry is removed before the row itself. If the row delete throws, the
            ' Catch reports the row as in use and the reset is skipped.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & code_karbar & " and code =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_param("delete from p_av_karkard where name_karkard =@name_karkard and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", "@name_karkard", Trim(TextBox2.Tag), "@code_a", code_a, "@code_sh", code_sh, "@code_b", code_b, "@code_da", code_da, "@code_dy", code_dy)
            reset_karkard()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        End Try

    End Sub

End Class
