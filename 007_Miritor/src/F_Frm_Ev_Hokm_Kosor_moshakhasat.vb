' Edits one record of p_Ev_Hokm_Kosor_moshakhasat for the person in t1. The record is keyed by
' shomare plus code_p through code_dy, and t5.Tag holds the stored row's number; it is empty or 0
' until the first save. Load calls reset, which loads the stored row or fills defaults and then
' calls set_sabt to lock or unlock the inputs from the row's sabt and flag columns; only after
' that is the read-only panel filled from p_Ev_Ahkam_Moshakhasat_show. sabt checks the input
' through sabt_erore, inserts or updates the row, deletes this user's FrmFlag row and refreshes
' F_Frm_Ev_Hokm_Kosor's grids; edite reopens a saved row by writing sabt 0 and flag 1 and
' inserting a FrmFlag row that other users are refused by. FormClosing blocks closing while a
' reopened row is unsaved, and delete refuses a row that another row outranks in olaviat.
Imports fensaro
Public Class F_Frm_Ev_Hokm_Kosor_moshakhasat
    ''' <summary>
    ''' Copied from the view row at load and written unchanged into the sh_hokm column on every
    ''' insert and update.
    ''' </summary>
    Private sh_hokm As String
    ''' <summary>
    ''' Execution date read from the same view row; sabt_erore rejects a t3 value that sorts before
    ''' it. Load resets it to an empty string, so when the view has no row the check passes for any
    ''' non-empty t3.
    ''' </summary>
    Private date_ejra_hokm As String
    Private code_estekhdam As Integer
    ''' <summary>
    ''' Set by reset, from the stored row or from column 5 of the parent grid's current row. Load
    ''' filters the view on it and an insert writes it to olaviat_hokm.
    ''' </summary>
    Private olaviat_hokm As Integer = 0
    ''' <summary>
    ''' Form-level shortcuts. Each called routine first checks the Enabled state of its own toolbar
    ''' button, so a key cannot do what the disabled button cannot.
    ''' </summary>
    Private Sub F_Frm_Ev_Hokm_Kosor_moshakhasat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F4 Then Call sabt()
        If e.KeyCode = Keys.F5 Then Call delete()
        If e.KeyCode = Keys.F8 Then Call edite()
    End Sub
    Private Sub F_Frm_Ev_Hokm_Kosor_moshakhasat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dt_moshakhasat = New DataTable
        Dim dt1 = New DataTable
        date_ejra_hokm = ""
        code_estekhdam = 0
        ' reset must run before the query below because it sets olaviat_hokm, which the query
        ' filters on; run in the other order, the filter would use the previous value, 0 on a
        ' fresh form.
        Call reset()
        ' Only the first matching row is used. Columns are read by position: 0 to 6 fill t7 to t13
        ' and 7 to 9 fill the fields; with no row, everything keeps the values set above.
        dt_moshakhasat = objDbfunctions.FunQry(" select date_estakhdam,noe_estekhdam,noe_khadmat,name_post,name_vahed,name_mahal,name_shogl,sh_hokm,date_ejra,code_estekhdam from p_Ev_Ahkam_Moshakhasat_show where code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and olaviat ='" & olaviat_hokm & "'", ClsFunction.DataType.DataTable)
        If dt_moshakhasat.Rows.Count > 0 Then
            ' t4_KeyDown later uses t7 as the lower bound for t4.
            t7.Text = Trim(dt_moshakhasat.Rows(0)(0).ToString)
            t8.Text = Trim(dt_moshakhasat.Rows(0)(1).ToString)
            t9.Text = Trim(dt_moshakhasat.Rows(0)(2).ToString)
            t10.Text = Trim(dt_moshakhasat.Rows(0)(3).ToString)
            t11.Text = Trim(dt_moshakhasat.Rows(0)(4).ToString)
            t12.Text = Trim(dt_moshakhasat.Rows(0)(5).ToString)
            t13.Text = Trim(dt_moshakhasat.Rows(0)(6).ToString)
            sh_hokm = Trim(dt_moshakhasat.Rows(0)(7).ToString)
            date_ejra_hokm = Trim(dt_moshakhasat.Rows(0)(8).ToString)
            ' Val reads only the leading numeric part of the text, so empty or non-numeric text
            ' gives 0.
            code_estekhdam = Val(dt_moshakhasat.Rows(0)(9).ToString)
        End If
    End Sub
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t3.Focus()
    End Sub
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' If controle_tarikh_rooz returns False, focus stays on t3 with its text selected for
            ' retyping; only True moves on to t4.
            If controle_tarikh_rooz(Trim(t3.Text), "صدور", "<=now") = False Then
                t3.Focus()
                t3.SelectAll()
            Else
                t4.Focus()
            End If
        End If
    End Sub
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then t3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The comparison with t7 is a string comparison, so it orders dates correctly only
            ' when both share a fixed layout; for example "1402/05/09" < "1402/11/01" holds
            ' character by character.
            If controle_tarikh_system(Trim(t4.Text), "اجرا") = True Then
                If Trim(t4.Text) < Trim(t7.Text) Then
                    Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                Else
                    t17.Focus()
                End If
            Else
                t4.Focus()
            End If
        End If
    End Sub
    Private Sub t17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t17.KeyDown
        If e.KeyCode = Keys.Up Then t4.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' An empty t17 skips both checks. A non-empty t17 must convert through
            ' shamsi_to_miliadi.tabdil to something IsDate accepts and must not sort before t4 as
            ' a string.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(t17.Text))) = False And Trim(t17.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "تاریخ اعتبار صحیح وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf Trim(t17.Text) < Trim(t4.Text) And Trim(t17.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "تاریخ اعتبار نمی تواند از تاریخ اجرا کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            t6.Focus()
        End If
    End Sub
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        ' Up leaves t6 only when its whole text is selected, so inside the text Up still moves the
        ' caret; e.Handled stops the default handling before focus moves to t17.
        If e.KeyCode = Keys.Up And t6.SelectedText = t6.Text Then
            e.Handled = True
            t17.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Enter or Down hands focus to the toolbar and selects ToolStripButton4, the button
            ' whose Click calls sabt.
            t6.DeselectAll()
            Me.ActiveControl = BindingNavigator1
            ToolStripButton4.Select()
        End If
    End Sub
    Private Sub t6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t6.KeyPress
        ' The Enter character has code 13, the same value as Keys.Enter. Marking it handled keeps
        ' it out of t6's text after KeyDown has already moved focus.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            ToolStripButton4.Select()
        End If
    End Sub
    Private Sub F_Frm_Ev_Hokm_Kosor_moshakhasat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' t3 is disabled when set_sabt has locked a saved row, so focus then goes to ButtonX4.
        If t3.Enabled = True Then
            t3.Focus()
        Else
            ButtonX4.Focus()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets which inputs and buttons are usable from the stored row's sabt and flag columns. A row
    ''' with either column true is locked: inputs, save and delete are off, and edit is on only when
    ''' no other row has a higher olaviat. A row with neither set, or no row at all, is fully open
    ''' with edit off.
    ''' </summary>
    Private Sub set_sabt()
        Dim dt_hokm = New DataTable
        dt_hokm = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dt_hokm.Rows.Count > 0 Then
            ' Either column being true is enough to lock the form; the DB values are compared to
            ' True directly.
            If dt_hokm.Rows(0)(0) = True Or dt_hokm.Rows(0)(1) = True Then
                t3.Enabled = False
                t5.Enabled = False
                t4.Enabled = False
                t6.Enabled = False
                t17.Enabled = False
                ToolStripButton4.Enabled = False
                ToolStripButton5.Enabled = False
                EditToolStripButton.Enabled = True
                ' Finds rows that outrank this one in olaviat. If there is any, edit stays off, so
                ' only the highest-ranked row can be reopened, the same rule delete applies.
                dt_hokm = objDbfunctions.FunQry("select olaviat FROM p_Ev_Hokm_Kosor_moshakhasat where  code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and shomare <> N'" & Trim(t5.Tag) & "'  and olaviat > (select olaviat FROM p_Ev_Hokm_Kosor_moshakhasat where   code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and shomare =N'" & Trim(t5.Tag) & "')  ", ClsFunction.DataType.DataTable)
                If dt_hokm.Rows.Count > 0 Then
                    EditToolStripButton.Enabled = False
                End If
                Dim dt1 = New DataTable
                ' Runs Persnel_motabar with today's date from dRemoteDate and narrows the result
                ' through the view filter to this person's key values.
                dt1 = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")
                With dt1.DefaultView
                    .RowFilter = " code_p ='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     "
                End With
                If dt1.DefaultView.Count < 1 Then
                End If
            Else
                ' A stored row with neither sabt nor flag set is still being worked on, so the
                ' inputs stay open.
                t3.Enabled = True
                t5.Enabled = True
                t4.Enabled = True
                t17.Enabled = True
                t6.Enabled = True
                ToolStripButton4.Enabled = True
                ToolStripButton5.Enabled = True
                EditToolStripButton.Enabled = False
            End If
        Else
            ' No stored row means a new record, so every input is open and there is nothing to
            ' edit yet.
            t3.Enabled = True
            t5.Enabled = True
            t4.Enabled = True
            t6.Enabled = True
            t17.Enabled = True
            ToolStripButton4.Enabled = True
            ToolStripButton5.Enabled = True
            EditToolStripButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the row whose shomare equals Val(t5.Tag) into the inputs, or prepares a new record
    ''' when there is none, then calls set_sabt so the lock state matches the row.
    ''' </summary>
    Private Sub reset()
        Dim dt_hokm As New DataTable
        ' Val of an empty Tag is 0, so a form opened without a number looks up shomare 0.
        dt_hokm = objDbfunctions.FunQry("SELECT shomare,date_sodor,date_ejra,date_atbar,sharh,olaviat_hokm FROM p_Ev_Hokm_Kosor_moshakhasat where code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and shomare ='" & Val(t5.Tag) & "'", ClsFunction.DataType.DataTable)
        If dt_hokm.Rows.Count > 0 Then
            t3.Text = Trim(dt_hokm.Rows(0)(1).ToString)
            t4.Text = Trim(dt_hokm.Rows(0)(2).ToString)
            t17.Text = Trim(dt_hokm.Rows(0)(3).ToString)
            t6.Text = Trim(dt_hokm.Rows(0)(4).ToString)
            t5.Text = Trim(dt_hokm.Rows(0)(0).ToString)
            olaviat_hokm = Val(dt_hokm.Rows(0).Item("olaviat_hokm").ToString)
        Else
            ' A new record starts with t3 and t4 set to today from dRemoteDate, formatted by
            ' MiladiToShamsi.tabdil.
            t3.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            t3.Focus()
            t4.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            ' An empty Tag marks the record as unsaved; sabt then inserts instead of updating.
            t5.Tag = ""
            t17.Text = ""
            t6.Text = ""
            t5.Text = ""
            ' Any exception reading the parent grid, such as having no current row, is swallowed,
            ' and olaviat_hokm keeps its previous value.
            Try
                olaviat_hokm = Val(F_Frm_Ev_Hokm_Kosor.DataGridView1.CurrentRow.Cells(5).Value.ToString)
            Catch ex As Exception

            End Try
        End If
        ' Runs last so the enabled state reflects the row just loaded or its absence.
        set_sabt()
    End Sub
    ''' <summary>
    ''' Shared by FormClosing, max_shomare, sabt_erore, max_olavit, sabt and edite; each reads it
    ''' right after its own query. In sabt, the insert-or-update lookup must come after sabt_erore
    ''' and max_shomare, because both overwrite it.
    ''' </summary>
    Dim dt As New DataTable
    Private Sub F_Frm_Ev_Ahkam_Moshakhasat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A stored row with sabt other than 1 exists only after edite has reset it, so closing is
        ' refused until sabt writes sabt 1 again.
        dt = objDbfunctions.FunQry("select sabt from p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and sabt<>'1'", ClsFunction.DataType.DataTable)
        ' EditToolStripButton is disabled during an edit, because edite turns it off.
        If dt.Rows.Count > 0 And EditToolStripButton.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else

        End If
    End Sub
    ''' <summary>
    ''' Returns the next free shomare for this person. MAX over no rows gives a single NULL, which
    ''' becomes "" and Val turns into 0, so the first number is 1; with an existing maximum of 4 it
    ''' returns 5.
    ''' </summary>
    Private Function max_shomare() As Double
        dt = objDbfunctions.FunQry("SELECT max(shomare) FROM p_Ev_Hokm_Kosor_moshakhasat where code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_shomare = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_shomare = 1
        End If
    End Function

    ''' <summary>
    ''' Runs sql with parameters passed as alternating name and value arguments and returns the
    ''' filled table.
    ''' </summary>
    Private Function FunQry_param(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using com As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
            ' Steps by two over name/value pairs; with four values i is 0 then 2. A trailing name
            ' without a value is skipped, because the loop stops at Length - 2.
            For i As Integer = 0 To values.Length - 2 Step 2
                com.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            Using da As New SqlClient.SqlDataAdapter(com)
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Returns True only from the final success path. Every earlier exit leaves False, either the
    ''' default when test_personelmotabar fails or the value set just below.
    ''' </summary>
    Private Function sabt_erore() As Boolean
        If test_personelmotabar(Trim(t1.Text)) = False Then
            Exit Function
        Else
            sabt_erore = False
            ' A number typed into t5 for a record not yet stored (Tag 0) must not already exist
            ' for this person.
            If Val(t5.Text) > 0 And Val(t5.Tag) = 0 Then
                dt = objDbfunctions.FunQry("select shomare FROM p_Ev_Hokm_Kosor_moshakhasat where shomare='" & Val(t5.Text) & "' and  code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "شماره فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    t5.Focus()
                    t5.SelectAll()
                    Exit Function
                End If
            End If
            ' The date checks form one If/ElseIf chain, so only the first failure is reported. The
            ' later checks run only in the final Else, after t3 has passed all three.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(t3.Text))) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ صدور را صحیح وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t3.Focus()
                t3.SelectAll()
            ElseIf date_ejra_hokm > Trim(t3.Text) Then
                Pmsgbox.ShowMessage(1, " تاریخ صدور از تاریخ اجرای  حکم کارگزینی کوچکتر است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t3.Focus()
                t3.SelectAll()
            ElseIf controle_tarikh_rooz(Trim(t3.Text), "صدور", "<=now") = False Then
                t3.Focus()
                t3.SelectAll()
            Else
                ' Runs only while t3 is enabled. The year comes from characters 1 to 4 and the
                ' month from characters 6 and 7, so "1402/07/15" gives 1402 and 7.
                If t3.Enabled = True Then
                    If in_Etelate_mahane(0, Val(Microsoft.VisualBasic.Mid(t3.Text, 1, 4)), Val(Microsoft.VisualBasic.Mid(t3.Text, 6, 2)), True, Trim(t1.Text)) = True Then
                        Exit Function
                    End If
                End If
                ' Looks for another number with the same t3 date. The current row is excluded
                ' through shomare <> Tag, so resaving the same row does not match itself.
                dt = FunQry_param("select date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where date_sodor=@date_sodor and shomare <>@shomare and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     ", "@date_sodor", Trim(t3.Text), "@shomare", CStr(Val(t5.Tag)), "@code_p", Trim(t1.Text), "@code_a", code_a, "@code_sh", code_sh, "@code_b", code_b, "@code_da", code_da, "@code_dy", code_dy)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    t3.Focus()
                    t3.SelectAll()
                    Exit Function
                End If
                ' Any other row dated on or after t3 blocks the save, so t3 must be later than
                ' every other row. With rows dated 1402/03/01 and 1402/06/10, t3 = 1402/05/01 is
                ' refused. An equal date was already caught above with its own message.
                dt = FunQry_param("SELECT shomare FROM p_Ev_Hokm_Kosor_moshakhasat where date_sodor >=@date_sodor and shomare<>@shomare and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     ", "@date_sodor", Trim(t3.Text), "@shomare", CStr(Val(t5.Tag)), "@code_p", Trim(t1.Text), "@code_a", code_a, "@code_sh", code_sh, "@code_b", code_b, "@code_da", code_da, "@code_dy", code_dy)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند از تاریخ صدور آخرین حکم کمتر یا مساوی  ثبت شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    t3.Focus()
                    t3.SelectAll()
                    Exit Function
                End If
                ' t4 is checked by controle_tarikh_system before it is compared with anything.
                If controle_tarikh_system(Trim(t4.Text), "اجرا") = False Then
                    t4.Focus()
                    t4.SelectAll()
                Else
                    ' Compares t4 with date_ejra of the view row that matches the fixed noe_hokm
                    ' value and olaviat 1. Any exception while reading or comparing is swallowed
                    ' and the check is skipped.
                    Try
                        If Trim(t4.Text) < Trim(objDbfunctions.FunQry(" select date_ejra from p_Ev_Ahkam_Moshakhasat_show where code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and  noe_hokm='حقوق' and olaviat ='1' ", ClsFunction.DataType.string).ToString) Then
                            Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اجرای حکم استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Function
                        End If
                    Catch ex As Exception

                    End Try

                    ' t17 is optional. When it is filled it must be a valid date, must not be
                    ' before t4, and no payroll period may follow its month.
                    If Trim(t17.Text) <> "" Then
                        If IsDate(shamsi_to_miliadi.tabdil(Trim(t17.Text))) = False Then
                            Pmsgbox.ShowMessage(1, "لطفا تاریخ اعتبار را صحیح وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Function
                        ElseIf Trim(t17.Text) < Trim(t4.Text) Then
                            Pmsgbox.ShowMessage(1, "تاریخ اعتبار نمی تواند از تاریخ اجرا کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Function
                        End If
                        ' Finds payroll rows after t17's year and month. For t17 = 1402/07/15 this
                        ' matches rows with sal_jari 1402 and mah_jari above 7, or any sal_jari
                        ' above 1402.
                        dt = objDbfunctions.FunQry(" select sal_jari from p_M_Mohasebe_Hogog where code_p='" & Trim(t1.Text) & "' and   ((sal_jari='" & Val(Microsoft.VisualBasic.Mid(t17.Text, 1, 4)) & "' and mah_jari>'" & Val(Microsoft.VisualBasic.Mid(t17.Text, 6, 2)) & "')or sal_jari>'" & Val(Microsoft.VisualBasic.Mid(t17.Text, 1, 4)) & "')and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Function
                        End If
                    End If
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Gives the next olaviat using the same NULL-to-1 pattern as max_shomare. It is called only on
    ''' insert, so a new row ranks above all existing rows of this person.
    ''' </summary>
    Private Function max_olavit() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) FROM p_Ev_Hokm_Kosor_moshakhasat where code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_olavit = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_olavit = 1
        End If
    End Function

    ''' <summary>
    ''' Saves the form. If the save button is disabled it returns True without writing. Otherwise it
    ''' validates, asks for confirmation, validates again, inserts or updates, refreshes the parent
    ''' grids, relocks the form and, while visible, opens F_Frm_Ev_Hokm_Kosor_Kosor and closes.
    ''' </summary>
    Private Function sabt() As Boolean
        sabt = False
        ' A disabled save button means the row is locked, and the True result lets ButtonX4_Click
        ' go on to its hand-off.
        If ToolStripButton4.Enabled = False Then
            sabt = True
            Exit Function
        End If
        If sabt_erore() = False Then
            Exit Function
        End If
        ' The checks run again after the prompt, so a row stored while the dialog was open is
        ' still caught.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Function
        ElseIf sabt_erore() = False Then
            Exit Function
        End If
        Dim max_shomare_ As Double
        ' An empty t5 takes the next free number; otherwise the typed number is used.
        If Trim(t5.Text) = "" Then
            max_shomare_ = max_shomare()
        Else
            max_shomare_ = Val(t5.Text)
        End If
        ' Whether a row with Val(t5.Tag) exists decides between insert and update.
        dt = objDbfunctions.FunQry("SELECT shomare FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
        Dim com As New SqlClient.SqlCommand
        com.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            ' The insert sets the key columns, olaviat from max_olavit and olaviat_hokm. The
            ' update below leaves those columns untouched.
            com.CommandText = "insert into p_Ev_Hokm_Kosor_moshakhasat(sh_hokm,code_p,shomare,olaviat,olaviat_hokm, date_sodor, date_ejra, date_atbar, sharh, flag, sabt,  code_a, code_sh, code_b, code_da, code_dy)values(@sh_hokm,@code_p,@shomare,@olaviat,@olaviat_hokm, @date_sodor, @date_ejra, @date_atbar, @sharh, @flag, @sabt,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            com.Parameters.AddWithValue("@code_p", Trim(t1.Text))
            com.Parameters.AddWithValue("@shomare", max_shomare_)
            com.Parameters.AddWithValue("@olaviat", max_olavit)
            com.Parameters.AddWithValue("@olaviat_hokm", olaviat_hokm)
            com.Parameters.AddWithValue("@code_a", code_a)
            com.Parameters.AddWithValue("@code_sh", code_sh)
            com.Parameters.AddWithValue("@code_b", code_b)
            com.Parameters.AddWithValue("@code_da", code_da)
            com.Parameters.AddWithValue("@code_dy", code_dy)
        Else
            com.CommandText = " update p_Ev_Hokm_Kosor_moshakhasat set  sh_hokm=@sh_hokm,date_sodor=@date_sodor, date_ejra=@date_ejra, date_atbar=@date_atbar, sharh=@sharh, flag=@flag, sabt=@sabt where shomare =@shomare and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     "
            ' CStr(Val(t5.Tag)) turns an empty Tag into "0".
            com.Parameters.AddWithValue("@shomare", CStr(Val(t5.Tag)))
            com.Parameters.AddWithValue("@code_p", Trim(t1.Text))
            com.Parameters.AddWithValue("@code_a", code_a)
            com.Parameters.AddWithValue("@code_sh", code_sh)
            com.Parameters.AddWithValue("@code_b", code_b)
            com.Parameters.AddWithValue("@code_da", code_da)
            com.Parameters.AddWithValue("@code_dy", code_dy)
        End If
        com.Parameters.AddWithValue("@sh_hokm", sh_hokm)
        com.Parameters.AddWithValue("@date_sodor", Trim(t3.Text))
        com.Parameters.AddWithValue("@date_ejra", Trim(t4.Text))
        com.Parameters.AddWithValue("@date_atbar", Trim(t17.Text))
        com.Parameters.AddWithValue("@sharh", Trim(t6.Text))
        ' Every write sets flag 0 and sabt 1. set_sabt reads these to lock the form, and
        ' FormClosing needs sabt 1 to allow closing.
        com.Parameters.AddWithValue("@flag", 0)
        com.Parameters.AddWithValue("@sabt", 1)
        Try
            com.ExecuteNonQuery()
            ' Deletes this user's FrmFlag row for the number, which releases the claim made by
            ' edite.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(t5.Tag) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            F_Frm_Ev_Hokm_Kosor.dg2_show()
        Catch ex As SqlClient.SqlException
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End Try
        F_Frm_Ev_Hokm_Kosor.set_dg1_show()
        F_Frm_Ev_Hokm_Kosor.dg2_show()
        ' After an insert t5 and its Tag take the new number, so later saves update that row.
        If Trim(t5.Text) = "" Then t5.Text = max_shomare_
        If Val(t5.Tag) = 0 Then t5.Tag = max_shomare_
        ToolStripButton4.Enabled = True
        ' set_sabt now finds sabt 1 and locks the inputs.
        Call set_sabt()
        sabt = True
        ' Passes t1, t2, t5 and t4 to F_Frm_Ev_Hokm_Kosor_Kosor, shows it modally, disposes it and
        ' closes this form.
        If Me.Visible = True Then
            F_Frm_Ev_Hokm_Kosor_Kosor.t1.Text = Trim(t1.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.t2.Text = Trim(t2.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.sh_hokm = Trim(t5.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.data_ejra = Trim(t4.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.ShowDialog()
            F_Frm_Ev_Hokm_Kosor_Kosor.Dispose()

            Close()
        End If
    End Function
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call sabt()
    End Sub

    ''' <summary>
    ''' Deletes the stored row after checking the button, test_personelmotabar, the ranking rule and
    ''' a confirmation. It then removes this user's FrmFlag row and resets the form to a new record.
    ''' </summary>
    Private Sub delete()
        If ToolStripButton5.Enabled = False Then Exit Sub
        If test_personelmotabar(Trim(t1.Text)) = False Then Exit Sub
        Dim dt2 = New DataTable
        ' Rows must be deleted newest first. With olaviat 1, 2 and 3, deleting 2 is refused
        ' because 3 outranks it.
        dt2 = objDbfunctions.FunQry("select olaviat FROM p_Ev_Hokm_Kosor_moshakhasat where  code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and shomare <>" & Val(t5.Tag) & "  and olaviat > (select olaviat FROM p_Ev_Hokm_Kosor_moshakhasat where   code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and shomare=" & Val(t5.Tag) & ")  ", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حکم فوق قابل حذف نمی باشد حکم ها باید به ترتیب از آخر حذف شوند", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Try
                ' Any exception from either delete is caught and reported by the message below.
                objDbfunctions.FunQry("delete from p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(t5.Tag) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' Clearing t5 and its Tag returns the form to new-record state, so the next save
                ' inserts.
                t4.Clear()
                t17.Clear()
                t5.Clear()
                t5.Tag = ""
                t6.Clear()
                t3.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                t3.Focus()
                F_Frm_Ev_Hokm_Kosor.set_dg1_show()
                F_Frm_Ev_Hokm_Kosor.dg2_show()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Call delete()
    End Sub
    ''' <summary>
    ''' Reopens a saved row. It refuses when the row is missing, when another user holds it in
    ''' FrmFlagShow, or when in_Etelate_mahane returns True for t3's month; it then claims the row
    ''' in FrmFlag and writes sabt 0 and flag 1.
    ''' </summary>
    Private Sub edite()
        If EditToolStripButton.Enabled = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT shomare FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A FrmFlagShow row from a different CodeKarbar means another user has the record open;
        ' the message names that user from NameKarbar.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(t5.Tag) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Uses the same year and month taken from t3 as sabt_erore.
        If in_Etelate_mahane(0, Val(Microsoft.VisualBasic.Mid(t3.Text, 1, 4)), Val(Microsoft.VisualBasic.Mid(t3.Text, 6, 2)), True, Trim(t1.Text)) = True Then
            Exit Sub
        End If
        ' MyRecord.Edit_Enable is called first with False, and its result picks the path. The key
        ' joins t1 and the Tag with "~", so t1 "1050" with Tag 3 gives "1050~3".
        If MyRecord.Edit_Enable("p_Ev_Hokm_Kosor_moshakhasat", Trim(t1.Text) & "~" & Trim(t5.Tag), False) = False Then
            ' The FrmFlag row inserted here is the claim that sabt and delete remove.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(t5.Tag) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("update p_Ev_Hokm_Kosor_moshakhasat set sabt='0' where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_Ev_Hokm_Kosor_moshakhasat set flag='1' where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' On this path only t17 and saving are reopened; the other inputs stay locked.
            t17.Enabled = True
            EditToolStripButton.Enabled = False
            ToolStripButton4.Enabled = True
        Else
            ' On this path edite asks for confirmation, then calls Edit_Enable again with True; a
            ' False result aborts.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            ElseIf MyRecord.Edit_Enable("p_Ev_Hokm_Kosor_moshakhasat", Trim(t1.Text) & "~" & Trim(t5.Tag), True) = False Then
                Exit Sub
            End If
            ' The lock is checked again because another user may have claimed the record while the
            ' prompt was open.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(t5.Tag) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(t5.Tag) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("update p_Ev_Hokm_Kosor_moshakhasat set sabt='0' where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' set_sabt runs between the two updates. With sabt already 0 and flag still 0 from the
            ' last save, it unlocks the inputs; writing flag 1 first would keep them locked.
            Call set_sabt()
            t3.Focus()
            objDbfunctions.FunQry("update p_Ev_Hokm_Kosor_moshakhasat set flag='1' where shomare ='" & Val(t5.Tag) & "' and code_p='" & Trim(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     ", ClsFunction.DataType.DataTable)
        End If
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        Call edite()
    End Sub

    ''' <summary>
    ''' sabt returns True without opening anything when the row is locked, so this block does the
    ''' hand-off in that case. It also passes t3 and t17 as date_sodor and data_etebar.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        If sabt() = True And Me.Visible = True Then
            F_Frm_Ev_Hokm_Kosor_Kosor.t1.Text = Trim(t1.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.t2.Text = Trim(t2.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.sh_hokm = Trim(t5.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.data_ejra = Trim(t4.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.date_sodor = Trim(t3.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.data_etebar = Trim(t17.Text)
            F_Frm_Ev_Hokm_Kosor_Kosor.ShowDialog()
            F_Frm_Ev_Hokm_Kosor_Kosor.Dispose()

            Close()
        End If

    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged

    End Sub

End Class
