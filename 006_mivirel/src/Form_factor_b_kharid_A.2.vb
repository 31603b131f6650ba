' Handles entry of a two-level invoice: a header row in factor_b_kharid1 and numbered line rows in
' factor_b_kharid2, both keyed by code_f_b and salmali and edited through the form's TextBoxes and
' DataGridView1. Pressing Enter in TextBox17 creates the header if it is missing (insert_a), seeds
' a first empty line (insert2) and then rewrites the header from the form (sabt1). sabt2 saves the
' grid's current row, and insert appends a blank row once the last row is complete. Timer1 keeps
' the derived totals and control states in step with what is typed. Every command runs on the
' shared Form_voroda.con connection, which must already be open for ExecuteNonQuery to succeed.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class Form_factor_b_kharid_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts as a gate: sabt1 and the Enter handler of TextBox17 only write when its trimmed text
    ''' equals TextBox1's, and a mismatch is reported as the invoice being opened elsewhere.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Supplies the salmali_f_kh value that sabt2 writes into every line row it updates.
    ''' </summary>
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' F1 opens a list dialog modally; Enter or Down saves the header and moves on, but only when
    ''' TextBox8 already holds a name.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_list_hasab_kola.ShowDialog()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            If Trim(TextBox8.Text) <> "" Then
                Me.ActiveControl = TextBox7
                TextBox7.SelectAll()
                ' Runs after focus moves, so the header update reads TextBox7 as it stands at this
                ' moment, before any new value is typed there.
                sabt1()
            Else
                ' Clearing the code stops an unresolved value from staying in the field after the
                ' error message.
                TextBox6.Text = ""
                Pmsgbox.ShowMessage(1, "کد کل موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If



        End If
    End Sub


    ''' <summary>
    ''' Recomputes derived values on every tick instead of in change events, so the displayed totals
    ''' follow any edit within one timer interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If CheckBox1.Checked = True Then

            TextBox23.Text = ""
        Else
            ' Commas are removed before Val, because Val stops reading at the first comma; for
            ' example "1,500" and "200" give 1300 here, whereas "1,500" alone would read as 1.
            TextBox23.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
        End If


        ' TextBox11 always receives the difference, even when CheckBox1 hides it in TextBox23;
        ' insert_a stores this value as sum_kol and sabt1 stores it as mande.
        TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
        TextBox10.BackColor = Color.White
        ' A lone "0" is cleared so that the field shows as empty rather than a zero code.
        If TextBox7.Text = "0" Then TextBox7.Clear()
        If TextBox10.Text = "0" Then TextBox10.Clear()
        If TextBox6.Text = "0" Then TextBox6.Clear()
        ' While the grid shows rows, ComboBox1 is locked, so the dore_mali value saved with the
        ' header cannot change under existing lines.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            ComboBox1.Enabled = False
            ComboBox1.DropDownStyle = ComboBoxStyle.Simple
        Else
            ComboBox1.Enabled = True
            ComboBox1.DropDownStyle = ComboBoxStyle.DropDown
        End If


        ' TextBox1 can be edited only while it is empty, while the grid has no rows, or while
        ' TextBox9 holds text; once lines exist for a number, that number is frozen.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Creates the header row only if none exists for this number and codesalmali, so repeated
    ''' Enter presses do not duplicate it; the insert itself takes salmali from Form_main.TextBox5.
    ''' </summary>
    Private Sub insert_a()

        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        da1.SelectCommand = New SqlCommand
        da1.SelectCommand.Connection = Form_voroda.con
        da1.SelectCommand.CommandText = "SELECT code_f_b FROM  factor_b_kharid1  where code_f_b=@code_f_b and salmali=@salmali"
        da1.SelectCommand.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
        da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.Fill(ds1, "sanad50")
        If ds1.Tables("sanad50").Rows.Count < 1 Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into factor_b_kharid1(salmali,code_f_b,date,nagde,code_k,code_m,sum_t,sum_kol,sharh,darsad,tachphiph,name_m,dore_mali)values(@salmali,@code_f_b,@date,@nagde,@code_k,@code_m,@sum_t,@sum_kol,@sharh,@darsad,@tachphiph,@name_m,@dore_mali)"
            cmd.Parameters.AddWithValue("@salmali", Trim(Form_main.TextBox5.Text))
            If Trim(TextBox1.Text) = "" Then
                ' With no number typed, the new header takes the value from max_code().
                cmd.Parameters.AddWithValue("@code_f_b", max_code())
            Else

                cmd.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
            End If
            cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            If CheckBox1.Checked = False Then
                cmd.Parameters.AddWithValue("@nagde", False)
            Else
                cmd.Parameters.AddWithValue("@nagde", True)
            End If
            cmd.Parameters.AddWithValue("@code_k", Val(TextBox6.Text))
            cmd.Parameters.AddWithValue("@code_m", Val(TextBox7.Text))
            cmd.Parameters.AddWithValue("@sum_t", Val(TextBox5.Text))
            ' The header insert stores TextBox11 (total minus tachphiph) as sum_kol, while sabt1
            ' later overwrites sum_kol with TextBox4 and puts TextBox11 into mande.
            cmd.Parameters.AddWithValue("@sum_kol", Val(Replace(TextBox11.Text, ",", "")))
            cmd.Parameters.AddWithValue("@sharh", Trim(TextBox17.Text))
            cmd.Parameters.AddWithValue("@darsad", TextBox12.Text)
            cmd.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
            cmd.Parameters.AddWithValue("@name_m", Trim(TextBox8.Text))
            cmd.Parameters.AddWithValue("@dore_mali", Trim(ComboBox1.Text))
            cmd.ExecuteNonQuery()
            ' Writes back the number just used, so that insert2 and sabt1 find the row; it is read
            ' as max_code() again minus one, which equals the inserted number only if max_code
            ' returns one more than the highest stored number.
            If Trim(TextBox1.Text) = "" Then TextBox1.Text = max_code() - 1

        End If
    End Sub
    ''' <summary>
    ''' Same insert as insert_a, but it also sets falag. It never generates a number, so TextBox1
    ''' must already be filled. A failed insert is reported to the user.
    ''' </summary>
    Private Sub insert_aval()
        ' The same existence check as insert_a, so an already stored header is left untouched and
        ' nothing is reported.
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        da1.SelectCommand = New SqlCommand
        da1.SelectCommand.Connection = Form_voroda.con
        da1.SelectCommand.CommandText = "SELECT code_f_b FROM  factor_b_kharid1  where code_f_b=@code_f_b and salmali=@salmali"
        da1.SelectCommand.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
        da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.Fill(ds1, "sanad50")
        If ds1.Tables("sanad50").Rows.Count < 1 Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into factor_b_kharid1(salmali,code_f_b,date,nagde,code_k,code_m,sum_t,sum_kol,sharh,darsad,tachphiph,name_m,dore_mali,falag)values(@salmali,@code_f_b,@date,@nagde,@code_k,@code_m,@sum_t,@sum_kol,@sharh,@darsad,@tachphiph,@name_m,@dore_mali,@falag)"
            cmd.Parameters.AddWithValue("@salmali", Trim(Form_main.TextBox5.Text))
            cmd.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
            cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            If CheckBox1.Checked = False Then
                cmd.Parameters.AddWithValue("@nagde", False)
            Else
                cmd.Parameters.AddWithValue("@nagde", True)
            End If
            cmd.Parameters.AddWithValue("@code_k", Val(TextBox6.Text))
            cmd.Parameters.AddWithValue("@code_m", Val(TextBox7.Text))
            cmd.Parameters.AddWithValue("@sum_t", Val(TextBox5.Text))
            cmd.Parameters.AddWithValue("@sum_kol", Val(Replace(TextBox11.Text, ",", "")))
            cmd.Parameters.AddWithValue("@sharh", Trim(TextBox17.Text))
            cmd.Parameters.AddWithValue("@darsad", TextBox12.Text)
            cmd.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
            cmd.Parameters.AddWithValue("@name_m", Trim(TextBox8.Text))
            cmd.Parameters.AddWithValue("@dore_mali", Trim(ComboBox1.Text))
            cmd.Parameters.AddWithValue("@falag", True)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Seeds a new invoice with line r = 1 and zero codes, but only when there is a number and the
    ''' grid is still empty; db_show then reloads the view so the row can be edited.
    ''' </summary>
    Private Sub insert2()
        If Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count < 1 Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into factor_b_kharid2  ( salmali,code_f_b,r, code_f,code_k,code_a)values( @salmali,@code_f_b,@r, @code_f,@code_k,@code_a )"
            ' salmali is passed through Val here, whereas insert passes the raw text of the same
            ' TextBox.
            cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
            cmd.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
            cmd.Parameters.AddWithValue("@r", 1)
            cmd.Parameters.AddWithValue("@code_f", 0)
            cmd.Parameters.AddWithValue("@code_k", 0)
            cmd.Parameters.AddWithValue("@code_a", 0)
            cmd.ExecuteNonQuery()
            db_show()
        End If
    End Sub

    ''' <summary>
    ''' Rewrites every editable header column from the form; it needs the header row to exist
    ''' already (insert_a), because an UPDATE that matches no row changes nothing.
    ''' </summary>
    Private Sub sabt1()

        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            ' A header is written only when it has both the name and the TextBox7 code, unless
            ' CheckBox1 is set, in which case both come from the database below.
            If Trim(TextBox1.Text) <> "" And ((Trim(TextBox8.Text) <> "" And Trim(TextBox7.Text) <> "") Or CheckBox1.Checked = True) Then
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update factor_b_kharid1 set date=@date,nagde=@nagde,code_k=@code_k,code_m=@code_m,sum_t=@sum_t,sum_kol=@sum_kol,sharh=@sharh,darsad=@darsad,tachphiph=@tachphiph,name_m=@name_m,dore_mali=@dore_mali,mande=@mande,code_h=@code_h where code_f_b=@code_f_b and salmali=@salmali"
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)

                cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                If CheckBox1.Checked = False Then
                    cmd.Parameters.AddWithValue("@nagde", False)
                Else
                    cmd.Parameters.AddWithValue("@nagde", True)
                End If
                Dim da89 As New SqlDataAdapter
                Dim ds89 As New DataSet

                da89.SelectCommand = New SqlCommand
                da89.SelectCommand.Connection = Form_voroda.con
                da89.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                If CheckBox1.Checked = False Then
                    cmd.Parameters.AddWithValue("@code_k", Val(TextBox6.Text))
                    cmd.Parameters.AddWithValue("@code_m", Val(TextBox7.Text))
                Else
                    ' With CheckBox1 set, code_k is fixed at 101 and code_m is taken from the
                    ' first pish_farz row with code1 = 101; if there is no such row, the exception
                    ' is swallowed and @code_m is never added.
                    da89.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where ( code1=101 )  and   salmali=@salmali"
                    da89.SelectCommand.CommandType = CommandType.Text
                    da89.Fill(ds89, "pish_farz")
                    cmd.Parameters.AddWithValue("@code_k", 101)
                    Try
                        cmd.Parameters.AddWithValue("@code_m", Val(ds89.Tables("pish_farz").Rows(0).Item(0).ToString))
                    Catch ex As Exception
                    End Try
                End If
                cmd.Parameters.AddWithValue("@sum_t", Val(TextBox5.Text))
                cmd.Parameters.AddWithValue("@sum_kol", Val(Replace(TextBox4.Text, ",", "")))
                cmd.Parameters.AddWithValue("@sharh", Trim(TextBox17.Text))
                cmd.Parameters.AddWithValue("@darsad", Trim(TextBox12.Text))
                cmd.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
                If CheckBox1.Checked = False Then
                    cmd.Parameters.AddWithValue("@name_m", Trim(TextBox8.Text))
                Else
                    ' The code2 value is put through Val before it is concatenated, so only a
                    ' number enters this SQL text; the name is then read from the first matching
                    ' hasab_moein row.
                    da89.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where ( code1=101 ) and code2=" & Val(ds89.Tables("pish_farz").Rows(0).Item(0).ToString) & "  and   salmali=@salmali"
                    da89.SelectCommand.CommandType = CommandType.Text
                    da89.Fill(ds89, "pish_farz1")
                    cmd.Parameters.AddWithValue("@name_m", Trim(ds89.Tables("pish_farz1").Rows(0).Item(0).ToString))
                End If
                cmd.Parameters.AddWithValue("@dore_mali", Trim(ComboBox1.Text))
                cmd.Parameters.AddWithValue("@mande", Val(Replace(TextBox11.Text, ",", "")))
                If CheckBox1.Checked = False Then
                    ' code_h joins the two codes as text before converting; for example TextBox6
                    ' "101" and TextBox7 "23" give 10123.
                    cmd.Parameters.AddWithValue("@code_h", Val(TextBox6.Text & TextBox7.Text))
                Else
                    ' Filling the existing "pish_farz" table again adds rows after the earlier
                    ' ones, so Rows(0) still holds the first result; for example code2 "5" gives
                    ' code_h 1015.
                    da89.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where ( code1=101 )  and   salmali=@salmali"
                    da89.SelectCommand.CommandType = CommandType.Text
                    da89.Fill(ds89, "pish_farz")
                    Try
                        cmd.Parameters.AddWithValue("@code_h", Val("101" & Trim(ds89.Tables("pish_farz").Rows(0).Item(0).ToString)))
                    Catch ex As Exception
                    End Try
                End If
                cmd.ExecuteNonQuery()
                ds89 = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the grid's current row into the line whose r matches cell 0; cells 2 to 11 map in
    ''' order to the columns being set, and cell 1 is not written.
    ''' </summary>
    Private Sub sabt2()


        If DataGridView1.Rows.Count > 0 Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            ' The key values are built into the SQL text through Val, so a non-numeric TextBox1 or
            ' cell 0 becomes 0 and matches r = 0.
            cmd.CommandText = " update factor_b_kharid2 set code_k=@code_k,name_k=@name_k,code_a=@code_a,name_a=@name_a,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k,salmali_f_kh=@salmali_f_kh   where code_f_b=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & " and r=" & Val(DataGridView1.CurrentRow.Cells(0).Value) & ""
            cmd.CommandType = CommandType.Text

            cmd.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
            cmd.Parameters.AddWithValue("@name_k", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
            cmd.Parameters.AddWithValue("@code_a", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
            cmd.Parameters.AddWithValue("@name_a", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
            cmd.Parameters.AddWithValue("@vahad", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
            cmd.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
            cmd.Parameters.AddWithValue("@mablag_v", Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
            cmd.Parameters.AddWithValue("@mablag_k", Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
            cmd.Parameters.AddWithValue("@code_k_g", Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString))
            cmd.Parameters.AddWithValue("@code_k_k", Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString))
            cmd.Parameters.AddWithValue("@salmali_f_kh", Val(TextBox24.Text))
            cmd.ExecuteNonQuery()
        End If
    End Sub


    ''' <summary>
    ''' Enter needs the TextBox1/TextBox22 match; the steps must run in this order so that the
    ''' header exists and TextBox1 is filled before insert2 and sabt1 use them.
    ''' </summary>
    Private Sub TextBox17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox17.KeyDown
        If e.KeyCode = Keys.Enter Then

            If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
                insert_a()
                insert2()
                ' The first line's first cell becomes current so that entry continues in the grid;
                ' this assumes db_show has left at least one row.
                DataGridView1.Rows.Item(0).Cells(0).Selected = False
                DataGridView1.CurrentCell = DataGridView1.Rows.Item(0).Cells(0)
                Me.ActiveControl = DataGridView1
                DataGridView1.Focus()
                ' sabt1 repeats the TextBox1/TextBox22 comparison, so the header is not rewritten
                ' if insert_a assigned a number that TextBox22 does not yet match.
                sabt1()
            Else
                Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox7
    End Sub
    ''' <summary>
    ''' Appends a blank line only when TextBox9 is zero and the cursor is on column 8 of the last
    ''' row, and that row has codes in cells 2, 4 and 6 plus non-zero values in cells 7 and 8.
    ''' </summary>
    Private Sub insert()
        If Val(TextBox9.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 8 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 0 Then
            Dim da99 As New SqlDataAdapter
            Dim ds99 As New DataSet
            da99.SelectCommand = New SqlCommand
            da99.SelectCommand.Connection = Form_voroda.con
            ' MAX always returns exactly one row, so the check below always passes; for an invoice
            ' without lines it yields NULL, whose empty text Val turns into 0, giving r = 1.
            da99.SelectCommand.CommandText = "SELECT max(r)  FROM  factor_b_kharid2 where code_f_b=" & Val(TextBox1.Text) & " and  salmali=" & Val(Form_main.TextBox5.Text)
            da99.SelectCommand.CommandType = CommandType.Text
            da99.Fill(ds99, "factor_b_kharid99")
            If ds99.Tables("factor_b_kharid99").Rows.Count > 0 Then
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into factor_b_kharid2(salmali,code_f_b,r,tadad,mablag_v,code_f,code_k,code_a)values(@salmali,@code_f_b,@r,@tadad,@mablag_v,@code_f,@code_k,@code_a)"
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                ' The new line number is one past the highest stored; for example a maximum r of 3
                ' gives 4.
                cmd.Parameters.AddWithValue("@r", Val(ds99.Tables("factor_b_kharid99").Rows(0).Item(0).ToString) + 1)
                cmd.Parameters.AddWithValue("@tadad", 0)
                cmd.Parameters.AddWithValue("@mablag_v", 0)
                cmd.Parameters.AddWithValue("@code_f", 0)
                cmd.Parameters.AddWithValue("@code_k", 0)
                cmd.Parameters.AddWithValue("@code_a", 0)
                cmd.ExecuteNonQuery()
                db_show()
                ' After the reload, the cursor moves to column 1 of the new last row so that
                ' typing continues on the added line.
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1)

            End If
        End If
    End Sub
End Class
