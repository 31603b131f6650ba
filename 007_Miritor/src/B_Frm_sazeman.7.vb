' Loads, shows and starts edits of p_shobe records, each keyed by a numeric code plus the five
' set_data scope codes (code_a, code_sh, code_b, code_da, code_dy) that every query here filters
' on. Typing a code in TextboxX_fensaroAll1 fills the detail boxes and the form-level account
' fields code_g, code_k, code_m, code_t, code_t2, code_v1 and code_v2, and set_sabt_shobe then
' picks view, edit or new mode. edit_shobe checks that the record still exists and that no other
' user holds it in FrmFlag, asks for confirmation, writes its own lock row and switches the form
' into edit mode. The handlers share the form-level dt and s1, and setting one box's text raises
' another box's TextChanged, so the order of assignments decides which values win.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports System.Drawing.Printing
Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

#Region "............ Declaration ....................."

#End Region

#Region "............ Functioin  ....................."

    ''' <summary>
    ''' Aborts on an empty code, a record that no longer exists, or a lock held by another user;
    ''' otherwise it locks the record for the current user and enables editing.
    ''' </summary>
    Private Sub edit_shobe()
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If
        ' Val turns the typed code into a number, so input such as "12abc" is looked up as 12.
        dt = objDbfunctions.FunQry("SELECT code_shobe FROM p_shobe where" & " code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_shobe()
            Exit Sub
        End If
        ' A lock is a row for this form's name plus "_2", the same code and salmali '0', owned by
        ' any user other than code_karbar; the current user's own rows are ignored, so reopening
        ' one's own record is allowed.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2" & "' " & " and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0'" & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If MyRecord.Edit_Enable("p_shobe", Trim(TextboxX_fensaroAll1.Text), False) = False Then

            If NoeMali <> 0 Then

                Dim noe_atf1 As String = Trim("shr_")
                Dim noe_atf2 As String = Trim("sph_")
                ' Matches sanad2 rows whose noe_atf starts with "shr" or "sph" and whose account
                ' path equals the one loaded for this record, joined as g/k/m/t/t2; with code_g=1,
                ' code_k=2, code_m=0, code_t=5 and code_t2=0 the compared text is '1/2/0/5/0'. In
                ' LIKE the underscore matches any single character.
                dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf like '" & noe_atf1 & "%'" & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & "  and (cast(code_g as nvarchar(10))+ '/'+ cast(code_k as nvarchar(10))+ '/'+ " & "cast(code_m as nvarchar(10))+ '/'+ cast(code_t as nvarchar(10))+ '/'+ cast(code_t2 as nvarchar(10)))='" & code_g.ToString & "/" & code_k.ToString & "/" & code_m.ToString & "/" & code_t.ToString & "/" & code_t2.ToString & "'" & " union select noe_atf from sanad2 where noe_atf like '" & noe_atf2 & "%'" & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & "  and (cast(code_g as nvarchar(10))+ '/'+ cast(code_k as nvarchar(10))+ '/'+ " & "cast(code_m as nvarchar(10))+ '/'+ cast(code_t as nvarchar(10))+ '/'+ cast(code_t2 as nvarchar(10)))='" & code_g.ToString & "/" & code_k.ToString & "/" & code_m.ToString & "/" & code_t.ToString & "/" & code_t2.ToString & "'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then

                End If
            End If
        End If
        ' Answering No returns before any lock row or update is written.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub

        If MyRecord.Edit_Enable("p_shobe", Trim(TextboxX_fensaroAll1.Text), False) = False Then

            If NoeMali <> 0 Then

                Dim noe_atf1 As String = Trim("shr_")
                Dim noe_atf2 As String = Trim("sph_")
                dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf like '" & noe_atf1 & "%'" & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & "  and (cast(code_g as nvarchar(10))+ '/'+ cast(code_k as nvarchar(10))+ '/'+ " & "cast(code_m as nvarchar(10))+ '/'+ cast(code_t as nvarchar(10))+ '/'+ cast(code_t2 as nvarchar(10)))='" & code_g.ToString & "/" & code_k.ToString & "/" & code_m.ToString & "/" & code_t.ToString & "/" & code_t2.ToString & "'" & " union select noe_atf from sanad2 where noe_atf like '" & noe_atf2 & "%' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & " and (cast(code_g as nvarchar(10))+ '/'+ cast(code_k as nvarchar(10))+ '/'+ " & "cast(code_m as nvarchar(10))+ '/'+ cast(code_t as nvarchar(10))+ '/'+ cast(code_t2 as nvarchar(10)))='" & code_g.ToString & "/" & code_k.ToString & "/" & code_m.ToString & "/" & code_t.ToString & "/" & code_t2.ToString & "'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then

                End If
            End If
        End If

        ' The lock is checked again because the confirmation dialog waits on the user, and another
        ' user may have opened the record in the meantime.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2" & "' " & " and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0'" & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else

            ' The lock row goes into FrmFlag, while the checks above read FrmFlagShow, which also
            ' supplies NameKarbar for the message.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_2" & "','" & Val(TextboxX_fensaroAll1.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)

            ' With flag set to 1 the record counts as in use: set_sabt_shobe puts the form into
            ' view mode whenever sabt or flag is true.
            objDbfunctions.FunQry("update p_shobe set sabt='0',flag='1' where" & " code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & " ", ClsFunction.DataType.DataTable)
            ' Edit mode is set directly here, not through set_sabt_shobe, which would see flag=1
            ' and lock the fields again.
            set_sabt_edit_shobe()
            TextboxX_fensaroAll2.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Edit mode: the code box is locked so the edited code cannot change, save and delete are
    ''' enabled, and new and edit are disabled. TextBoxX2 is not enabled because its text comes from
    ''' the account lookup.
    ''' </summary>
    Private Sub set_sabt_edit_shobe()
        TextboxX_fensaroAll1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextboxX_fensaroAll2.Enabled = True
        TextboxX_fensaroAll4.Enabled = True
        TextboxX_fensaroAll9.Enabled = True
        TCodeSazman.Enabled = True
        TextboxX_fensaroAll5.Enabled = True
        TextboxX_fensaroAll6.Enabled = True
        TextboxX3.Enabled = True
    End Sub
    ''' <summary>
    ''' Chooses the form's mode from the stored sabt and flag of the current code; a missing row
    ''' means a new code.
    ''' </summary>
    Private Sub set_sabt_shobe()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_shobe where" & " code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Either column being true is enough for view mode, so sabt=0 with flag=1 still locks
            ' the fields and leaves only edit and new available.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_fensaroAll1.Enabled = True
                TextboxX_fensaroAll2.Enabled = False
                TextboxX_fensaroAll4.Enabled = False
                TextboxX_fensaroAll9.Enabled = False
                TCodeSazman.Enabled = False
                TextboxX_fensaroAll5.Enabled = False
                TextboxX_fensaroAll6.Enabled = False
                TextboxX3.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True

            Else
                set_sabt_edit_shobe()
            End If
        Else
            ' New-record mode: every field and save are enabled, while delete and edit stay off
            ' because there is nothing stored to act on.
            TextboxX_fensaroAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextboxX_fensaroAll2.Enabled = True
            TextboxX_fensaroAll4.Enabled = True
            TextboxX_fensaroAll5.Enabled = True
            TextboxX_fensaroAll9.Enabled = True
            TCodeSazman.Enabled = True
            TextboxX_fensaroAll6.Enabled = True
            TextboxX3.Enabled = True
        End If
    End Sub
#End Region

#Region "     Event    ........."

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the whole detail panel on every keystroke, filtering p_shobe_show by the current
    ''' financial year or rows with no year, and finishes by setting the mode.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_shobe,code_egtesadi,shomare_sabt,address,shomare_shobe,code_t,code_m,code_k,code_g,code_h,name_h,code_t2,CodeSazman,code_v1,code_v2 from p_shobe_show where" & " code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "' " & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & "  and (salmali='" & id_salmali & "' or salmali is null) ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_fensaroAll2.Text = Trim(dt.Rows(0).Item(0).ToString)
            ' Val turns an empty column into 0, which TextboxX_fensaroAll4_TextChanged then
            ' clears, so the box shows nothing rather than "0"; the same happens for
            ' TextboxX_fensaroAll5.
            TextboxX_fensaroAll4.Text = Val(dt.Rows(0).Item(1).ToString)
            TextboxX_fensaroAll5.Text = Val(dt.Rows(0).Item(2).ToString)
            TextboxX_fensaroAll6.Text = Trim(dt.Rows(0).Item(3).ToString)
            TextboxX_fensaroAll9.Text = Trim(dt.Rows(0).Item(4).ToString)

            ' These are form-level fields that edit_shobe later uses in its sanad2 account-path
            ' query.
            code_g = Val(dt.Rows(0).Item("code_g").ToString)
            code_k = Val(dt.Rows(0).Item("code_k").ToString)
            code_m = Val(dt.Rows(0).Item("code_m").ToString)
            code_t = Val(dt.Rows(0).Item("code_t").ToString)
            code_v1 = Val(dt.Rows(0).Item("code_v1").ToString)
            code_v2 = Val(dt.Rows(0).Item("code_v2").ToString)
            ' When this changes the text it raises TextboxX3_TextChanged, which looks the account
            ' up again and overwrites code_g through code_v2, or zeroes them if the account is not
            ' found.
            TextboxX3.Text = Trim(dt.Rows(0).Item("code_h").ToString)
            ' The name and code_t2 are assigned after the account lookup, so the values stored
            ' with the record win over the lookup's for these two.
            TextBoxX2.Text = Trim(dt.Rows(0).Item("name_h").ToString)
            code_t2 = Val(dt.Rows(0).Item("code_t2").ToString)
            ' A CodeSazman of 0 or empty leaves the box blank instead of showing 0.
            If Val(dt.Rows(0).Item("CodeSazman").ToString) > 0 Then
                TCodeSazman.Text = Val(dt.Rows(0).Item("CodeSazman").ToString)

            Else
                TCodeSazman.Clear()
            End If

        Else
            ' A code above max_code_shobe() is refused and the box is cleared; the message names
            ' that limit. Past code 999 max_code_shobe() is 0 and a typed code is looked up as it is.
            Dim max_c As Integer = max_code_shobe()
            If max_c > 0 And Val(TextboxX_fensaroAll1.Text) > max_c Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code_shobe() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll1.Clear()
                TextboxX_fensaroAll1.Focus()
                Exit Sub
            End If
            ' No record for this code: the panel and account fields are reset so nothing from the
            ' previous code remains.
            TextboxX_fensaroAll2.Clear()
            TextboxX_fensaroAll4.Clear()
            TextboxX_fensaroAll5.Clear()
            TextboxX_fensaroAll6.Clear()
            TextboxX_fensaroAll9.Clear()

            TextboxX3.Clear()
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            code_t2 = 0

            code_v1 = 0
            code_v2 = 0
            TextBoxX2.Clear()

            TCodeSazman.Clear()

        End If
        ' The mode is set after the fields are filled, so it reflects the record just loaded or
        ' its absence.
        set_sabt_shobe()

        ' Zero or non-numeric input such as "abc" gives Val 0 and is wiped; that Clear raises this
        ' handler once more with empty text, which looks up code 0 and resets the panel again.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then

            TextboxX_fensaroAll1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' What dg_select does with the clicked row is decided there; this handler only passes the
    ''' click on.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' dg_select also runs on every key release, so moving through the grid with the arrow keys
    ''' follows the current row.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        ' Right arrow sends focus back to the search box TextBoxX1.
        If e.KeyCode = Keys.Right Then
            TextBoxX1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters the grid by branch name as the user types.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' While a record is being edited the code box is disabled, so the search does nothing and
        ' the code under edit is not cleared.
        If TextboxX_fensaroAll1.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBoxX1.Text) <> "" Then
            ' Single quotes are doubled so the typed text stays inside the N'...' literal; the
            ' fragment is stored in s1 before dg_show_shobe is called.
            s1 = " and " & ClsFunction.toPersianSQL("  name_shobe like N'%" & Replace(Trim(TextBoxX1.Text), "'", "''") & "%' ")
        Else

            s1 = ""
        End If
        dg_show_shobe()
        ' Clearing the code box raises TextboxX_fensaroAll1_TextChanged, which resets the detail
        ' panel and the mode.
        TextboxX_fensaroAll1.Clear()
    End Sub


    ''' <summary>
    ''' Enter moves focus into the grid and selects its first row.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try

                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try

            Me.ActiveControl = DataGridView2
            ' With an empty grid, Rows(0) throws and the error is ignored, leaving focus on the
            ' grid with no row selected.
            Try

                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.Rows(0).Selected = True

            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Values below 1, such as "0", "-5", "0.5" or text, are cleared; the Clear raises this handler
    ''' again with empty text, which changes nothing more.
    ''' </summary>
    Private Sub TextboxX_fensaroAll4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll4.TextChanged
        If Val(TextboxX_fensaroAll4.Text) < 1 Then
            TextboxX_fensaroAll4.Clear()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll5.TextChanged
        If Val(TextboxX_fensaroAll5.Text) < 1 Then
            TextboxX_fensaroAll5.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Resolves the typed account code through serch_hasab_vabaste and fills the account name and
    ''' the form-level account fields.
    ''' </summary>
    Private Sub TextboxX3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX3.TextChanged
        ' A local table is used so this lookup does not replace the form's dt.
        ' TextboxX_fensaroAll1_TextChanged still reads that table right after it sets
        ' TextboxX3.Text.
        Dim dt As New DataTable
        ' ShartCodeHesab is joined directly before "salmali", so it must be empty or end in a
        ' connective such as "and". code_v1 and code_v2 are filled from the code_groh and
        ' code_zirgroh columns.
        dt = objDbfunctions.FunQry_mali(" select code_hv,code_g,code_k,code_m,code_t,name_hv,code_t2,code_groh,code_zirgroh" & " from  serch_hasab_vabaste" & " where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_hv='" & Replace(Trim(TextboxX3.Text), "'", "''") & "'" & " and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "'" & " and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' " & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ' An unknown code zeroes every account field and marks the box's Tag with 0; the Tag
            ' is not reset in the found branch.
            TextboxX3.Tag = 0
            TextBoxX2.Text = ""
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            code_t2 = 0
            code_v1 = 0
            code_v2 = 0

        Else
            If dt.Rows.Count > 0 Then
                TextBoxX2.Text = Trim(dt.Rows(0).Item(5).ToString)
                code_g = Val(dt.Rows(0).Item(1).ToString)
                code_k = Val(dt.Rows(0).Item(2).ToString)
                code_m = Val(dt.Rows(0).Item(3).ToString)
                code_t = Val(dt.Rows(0).Item(4).ToString)
                code_t2 = Val(dt.Rows(0).Item("code_t2").ToString)
                code_v1 = Val(dt.Rows(0).Item("code_groh").ToString)
                code_v2 = Val(dt.Rows(0).Item("code_zirgroh").ToString)
            End If
            ' Only a found code is checked here, so a stored account whose code is 0 or
            ' non-numeric is looked up and then cleared, and that Clear reruns this handler with
            ' empty text.
            If Val(TextboxX3.Text) < 1 Then
                TextboxX3.Clear()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Enter or the Down arrow in the code box jumps to TCodeSazman.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TCodeSazman.Focus()
        End If
    End Sub

#End Region

End Class
