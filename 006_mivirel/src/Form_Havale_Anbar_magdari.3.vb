' Saves, deletes, registers and unregisters a form kept as one header row in havale_a_m1 and line
' rows in havale_a_m2, both keyed by code_a (TextBox7), code_h (TextBox1) and the fiscal-period
' value. Toolbar buttons and Enter in TextBox3 lead into these procedures. Each action first
' checks that TextBox1 matches TextBox22, which insert only sets after it writes a line row.
' TextBox9 holds the registered flag, and changing it runs TextBox9_TextChanged, which locks or
' unlocks editing. Every command uses the shared Form_voroda.con and never opens it, so that
' connection must already be open.
Imports System.Data.SqlClient

Partial Public Class Form_Havale_Anbar_magdari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the rows for a form only while the grid is empty. A form with grid rows falls
    ''' through both branches and nothing is written.
    ''' </summary>
    Private Sub insert()
        ' New-form branch: with no code typed, the header and first line row get a code from
        ' max_code().
        If Trim(TextBox1.Text) = "" And DataGridView1.Rows.Count < 1 Then


            Dim UpdateValues As SqlCommand = New SqlCommand()

            ' The line row is written before the header, with row number 1 and a zero quantity
            ' (tadad) as a placeholder.
            UpdateValues.CommandText = "insert into havale_a_m2(salmali,code_h,r,tadad,code_a)values(@salmali,@code_h,@r,@tadad,@code_a)"
            UpdateValues.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            ' max_code() is called again for the header and once more for TextBox1. The header and
            ' line share a code only if it returns the same value each time.
            UpdateValues.Parameters.AddWithValue("@code_h", max_code())
            UpdateValues.Parameters.AddWithValue("@r", 1)
            UpdateValues.Parameters.AddWithValue("@tadad", 0)
            UpdateValues.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
            UpdateValues.Connection = Form_voroda.con
            UpdateValues.ExecuteNonQuery()
            Dim UpdateValues1 As SqlCommand = New SqlCommand()
            UpdateValues1.CommandText = "insert into havale_a_m1(salmali,code_h,date,code_h_m,sharh,code_a,falag,code_m_m)values(@salmali,@code_h,@date,@code_h_m,@sharh,@code_a,@falag,@code_m_m)"
            UpdateValues1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            UpdateValues1.Parameters.AddWithValue("@code_h", max_code())
            UpdateValues1.Parameters.AddWithValue("@date", TextBox2.Text)
            ' The 102 prefix is joined to the text, not added. TextBox6 = "35" gives "10235", so
            ' code_h_m is 10235, while code_m_m keeps 35.
            UpdateValues1.Parameters.AddWithValue("@code_h_m", Val("102" & Val(TextBox6.Text)))
            UpdateValues1.Parameters.AddWithValue("@sharh", TextBox3.Text)
            UpdateValues1.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
            UpdateValues1.Parameters.AddWithValue("@falag", 0)
            UpdateValues1.Parameters.AddWithValue("@code_m_m", Val(TextBox6.Text))
            UpdateValues1.Connection = Form_voroda.con


            UpdateValues1.ExecuteNonQuery()
            ' Shows the code just used, on the assumption that max_code() now returns one past it.
            TextBox1.Text = max_code() - 1

        ElseIf DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) <> "" Then
            Dim ds As DataTable
            ' The lookup filters on codesalmali, but the inserts below write
            ' Form_main.TextBox5.Text. The check only works when these hold the same period.
            ds = objDbfunctions.FunQry(" SELECT code_h FROM  havale_a_m1 where code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
            If ds.Rows.Count < 1 Then
                Dim UpdateValues1 As SqlCommand = New SqlCommand()

                UpdateValues1.CommandText = "insert into havale_a_m1(salmali,code_h,date,code_h_m,sharh,code_a,falag,code_m_m)values(@salmali,@code_h,@date,@code_h_m,@sharh,@code_a,@falag,@code_m_m)"
                UpdateValues1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                UpdateValues1.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
                UpdateValues1.Parameters.AddWithValue("@date", TextBox2.Text)
                UpdateValues1.Parameters.AddWithValue("@code_h_m", Val("102" & Val(TextBox6.Text)))
                UpdateValues1.Parameters.AddWithValue("@sharh", TextBox3.Text)
                UpdateValues1.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                ' The header inserted here has falag 1, while the new-form branch uses 0.
                UpdateValues1.Parameters.AddWithValue("@falag", 1)
                UpdateValues1.Parameters.AddWithValue("@code_m_m", Val(TextBox6.Text))
                UpdateValues1.Connection = Form_voroda.con


                UpdateValues1.ExecuteNonQuery()
            End If
            Dim ds1 As DataTable
            ds1 = objDbfunctions.FunQry(" SELECT code_h FROM  havale_a_m2 where code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
            If ds1.Rows.Count < 1 Then
                Dim UpdateValues As SqlCommand = New SqlCommand()
                UpdateValues.CommandText = "insert into havale_a_m2(salmali,code_h,r,tadad,code_a)values(@salmali,@code_h,@r,@tadad,@code_a)"
                UpdateValues.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                UpdateValues.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
                UpdateValues.Parameters.AddWithValue("@r", 1)
                UpdateValues.Parameters.AddWithValue("@tadad", 0)
                UpdateValues.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                UpdateValues.Connection = Form_voroda.con
                ' A failed insert is shown and leaves TextBox22 unchanged, so the
                ' code-mismatch guard will block later actions.
                Try
                    UpdateValues.ExecuteNonQuery()
                    TextBox22.Text = Trim(TextBox1.Text)
                    ' Refreshes the display only after the line row is written.
                    db_show()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try


            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes only a header row. Unlike insert, code_h_m is the plain Val of TextBox6 (no 102
    ''' prefix), and code_m_m is not set.
    ''' </summary>
    Private Sub insert_aval()
        Dim UpdateValues As SqlCommand = New SqlCommand()

        UpdateValues.CommandText = "insert into havale_a_m1(salmali,code_h,date,code_h_m,sharh,code_a,falag)values(@salmali,@code_h,@date,@code_h_m,@sharh,@code_a,@falag)"
        UpdateValues.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        UpdateValues.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
        UpdateValues.Parameters.AddWithValue("@date", TextBox2.Text)
        UpdateValues.Parameters.AddWithValue("@code_h_m", Val(TextBox6.Text))
        UpdateValues.Parameters.AddWithValue("@sharh", TextBox3.Text)
        UpdateValues.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        UpdateValues.Parameters.AddWithValue("@falag", 1)
        UpdateValues.Connection = Form_voroda.con
        Try
            ' Any failure is swallowed without a message. TextBox22 then keeps its old value, so
            ' the code-mismatch guard blocks later actions.
            UpdateValues.ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Up moves focus back to TextBox6. Enter saves the header fields and moves the user into the
    ''' grid.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox6
        End If
        If e.KeyCode = Keys.Enter Then
            ' A mismatch between the typed code and the code last written by this form stops the
            ' save. The message says another user has opened the code.
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
                Exit Sub
            End If
            ' insert must run first so the rows exist before sabt1 works on them.
            Call insert()
            Call sabt1()
            ' Focus goes to the first cell only when there are rows, because Rows(0) on an empty
            ' grid would throw.
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the form's header and all its line rows, but only while the form is unregistered
    ''' (TextBox9 empty) and after the user confirms.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If
        If TextBox9.Text = "" Then
            Dim adapter As New SqlDataAdapter()
            Dim ds As New DataSet
            adapter.SelectCommand = New SqlCommand()
            adapter.SelectCommand.Connection = Form_voroda.con
            ' code_h and salmali are passed as parameters, while code_a is put into the SQL text
            ' as a number.
            adapter.SelectCommand.CommandText = "SELECT * FROM  havale_a_m1  where code_a=" & Val(TextBox7.Text) & " and code_h=@code_h and salmali=@salmali"
            adapter.SelectCommand.Parameters.AddWithValue("@code_h", TextBox1.Text)
            adapter.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            adapter.SelectCommand.CommandType = CommandType.Text
            ' The name factor_forosh1 only labels the DataTable inside the DataSet. It is not the
            ' table that was queried.
            adapter.Fill(ds, "factor_forosh1")
            If ds.Tables("factor_forosh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal) = Windows.Forms.DialogResult.Yes Then
                    Dim Cmd As SqlCommand = New SqlCommand()
                    Cmd.Connection = Form_voroda.con
                    Cmd.CommandText = " delete from havale_a_m1 where code_a=" & Val(TextBox7.Text) & " and code_h=@code_h and salmali=@salmali"
                    Cmd.Parameters.AddWithValue("@code_h", TextBox1.Text)
                    Cmd.Parameters.AddWithValue("@salmali", codesalmali)
                    Cmd.CommandType = CommandType.Text
                    Cmd.ExecuteNonQuery()


                    ' The same command object is reused, so its @code_h and @salmali values carry
                    ' over to the line-row delete.
                    Cmd.CommandText = " delete from havale_a_m2 where code_a=" & Val(TextBox7.Text) & " and code_h=@code_h and salmali=@salmali"
                    Cmd.CommandType = CommandType.Text
                    Cmd.ExecuteNonQuery()
                    TextBox1.Text = ""
                    ' TextBox1 is cleared before ne() runs.
                    Call ne()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            End If
            ds = Nothing
        Else
            ' A registered form is refused with a message saying it is already registered.
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
        End If
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    ''' <summary>
    ''' Registers the form. The steps run in this order: period check, code guard,
    ''' not-yet-registered, b_hasab, place of use (TextBox8), valid Shamsi date, and data(). Any
    ''' failure stops before anything is written.
    ''' </summary>
    Private Sub sabt_a()

        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If

        If Trim(TextBox9.Text) <> "" Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If


        If Form_moro_asnad_a.b_hasab() = False Then Exit Sub

        If Trim(TextBox8.Text) = "" Then
            Pmsgbox.ShowMessage(1, " لطفا محل مصرف را مشخص کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If

        ' The Shamsi text is converted to Gregorian and then tested with IsDate, so an impossible
        ' date like 1402/13/40 is rejected.
        If Not (IsDate(ShamsiToMiladi(Trim(TextBox2.Text)))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If

        If data() = False Then Exit Sub
        ' Pending grid edits are saved and cleaned up through sabt1 and del_k before the total is
        ' read.
        Call sabt1()

        Call del_k()

        Call db_show()
        Dim dt As New DataTable
        ' This sums tadad from havale_a_m, which is a different table from havale_a_m2. When no
        ' rows match, SUM returns NULL, its ToString is empty, and Val gives 0.
        dt = objDbfunctions.FunQry("SELECT sum(tadad) FROM  havale_a_m where code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox5.Text = Val(dt.Rows(0).Item(0).ToString)

        End If
        ' A zero total means nothing would be registered, so the form stays open for editing.
        If Val(TextBox5.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal) = Windows.Forms.DialogResult.Yes Then
            Dim Cmd As New SqlCommand
            Cmd.Connection = Form_voroda.con
            Cmd.CommandText = " update havale_a_m1 set sabt=@sabt where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "'"
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.AddWithValue("@sabt", 1)

            Cmd.ExecuteNonQuery()
            ' Setting 1 fires TextBox9_TextChanged, which locks the grid and header fields.
            TextBox9.Text = (1)
        End If
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub
    ''' <summary>
    ''' Unregisters the form. The sabt flag goes back to 0 only if no row for it exists in havale_a.
    ''' </summary>
    Private Sub b_sabt()

        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If
        ' A value of "-1" in TextBox9 counts as not registered here, even though
        ' TextBox9_TextChanged still locks editing for it because its Val is not zero.
        If Trim(TextBox9.Text) <> "" And Trim(TextBox9.Text) <> "-1" Then
            Dim ds As New DataTable
            ' Quotes in the code are doubled so it can sit inside the SQL string literal.
            ds = objDbfunctions.FunQry("SELECT *   FROM  havale_a   where  salmali='" & codesalmali & "' and code_a=" & Val(TextBox7.Text) & " and code_h='" & Replace(TextBox1.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            ' If a matching havale_a row exists, the message says the receipt has already been
            ' valued in rials, and unregistering is refused.
            If ds.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "قبض انبار فوق ریالی شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal) = Windows.Forms.DialogResult.Yes Then
                Dim Cmd As New SqlCommand
                Cmd.Connection = Form_voroda.con
                Cmd.CommandText = " update havale_a_m1 set sabt=@sabt where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "'"
                Cmd.CommandType = CommandType.Text
                Cmd.Parameters.AddWithValue("@sabt", 0)

                Cmd.ExecuteNonQuery()
                ' Clearing TextBox9 fires TextBox9_TextChanged, which unlocks the editable columns
                ' again.
                TextBox9.Text = ""
            End If
        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
        End If

    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Reflects the registered flag in the UI. Any value whose Val is nonzero locks editing. Empty,
    ''' "0" or non-numeric text unlocks it.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged


        If Val(TextBox9.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            TextBox6.Enabled = False
        Else
            DataGridView1.ReadOnly = False
            ' Even while unlocked, columns 0, 2, 3, 5 and 6 stay read-only, so only the other
            ' columns can be typed into.
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(0).ReadOnly = True
            TextBox2.Enabled = True
            TextBox3.Enabled = True
            TextBox6.Enabled = True

        End If

        ' "0" is turned into an empty string so the Trim(TextBox9.Text) <> "" checks treat it as
        ' unregistered. Clearing runs this handler once more, and it takes the same unlock branch.
        If Trim(TextBox9.Text) = "0" Then
            TextBox9.Clear()
        End If
    End Sub

End Class
