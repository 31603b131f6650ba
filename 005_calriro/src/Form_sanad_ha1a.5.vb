' Handles keys in the TextBox3 box of this form: F1 opens a selection dialog, Up moves to
' TextBox2, and Enter stores the text as sharh on the matching sanad1 row, then runs a chain of
' database checks before calling insert and sabt1 and moving focus into the grid. Every query is
' limited to one scope by the six parameters that AddSanadFilter adds. Most queries run through
' FillTable, which returns an empty table when the query fails, so a failed check query reads as
' "no rows". sabt1 writes the sanad1 row from the form's controls, and sabt2 writes the grid's
' current row to sanad2. Option Compare Text makes the date test in the Enter path a text
' comparison.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form


    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown

        If e.KeyCode = Keys.F1 Then
            ' noe is set to "2" only while the modal dialog is open and is cleared once ShowDialog
            ' returns, so later openings do not see it.
            Form_Entekhabe_Sharh.noe = "2"
            Form_Entekhabe_Sharh.ShowDialog()
            Form_Entekhabe_Sharh.noe = ""
        End If

        If e.KeyCode = Keys.Enter Then
            ' With an empty grid, this removes sanad2 rows in the current scope whose code_s has
            ' no sanad1 row in the same scope. Running it through FillTable still executes the
            ' delete, and any error is ignored.
            If DataGridView1.Rows.Count < 1 Then
                Dim deleteCommand As New SqlCommand(" delete  from  sanad2  where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and  code_s not in (select code_s from  sanad1 where  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and sanad2.code_s=sanad1.code_s ) ")
                AddSanadFilter(deleteCommand)
                FillTable(deleteCommand)
            End If
            ' The sharh update runs before the closed-account and permission checks, so it is
            ' saved even when one of those checks ends the handler.
            Dim updateCommand As New SqlCommand(" update sanad1 set sharh=@sharh  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ")
            updateCommand.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
            updateCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
            AddSanadFilter(updateCommand)
            FillTable(updateCommand)
            Dim dt As DataTable = New DataTable
            ' Any sanad row in scope with noe '1' or '2' blocks everything that follows.
            Dim closedCommand As New SqlCommand("select  * from  sanad where  (noe='1' or noe='2')  AND salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
            AddSanadFilter(closedCommand)
            dt = FillTable(closedCommand)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If TestDastrasi("ثبت اسناد", "سند حسابداری", "ایجاد سطر") = False Then
                Exit Sub
            End If
            ' Header work goes ahead only when the number in TextBox1 evaluates to id. Otherwise
            ' the else branch reports the number as opened by another user.
            If Val(TextBox1.Text) = id Then
                If chek_date(Trim(TextBox2.Text)) = False Then
                    TextBox2.Focus()
                    Exit Sub
                End If

                ' SetErsal refreshes Ersal and RozeErsal. The date limit applies only when Ersal
                ' is 1 and RozeErsal is positive.
                Form_Tanzimat1.SetErsal()
                If Form_Tanzimat1.Ersal = 1 And Form_Tanzimat1.RozeErsal > 0 Then
                    Dim maxd As String
                    Form_ٍErsal.dbshow()

                    maxd = Form_ٍErsal.MaxDate
                    ' With no MaxDate, the earliest date_s in scope is used instead. On an empty
                    ' sanad1, MIN returns one row holding NULL, whose ToString is "", so maxd
                    ' stays empty and the date limit is skipped.
                    If maxd = "" Then
                        Dim minDateCommand As New SqlCommand("select  min(date_s) from  sanad1 where   salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
                        AddSanadFilter(minDateCommand)
                        dt = FillTable(minDateCommand)
                        If dt.Rows.Count > 0 Then
                            maxd = dt.Rows(0).Item(0).ToString.Trim
                        End If


                    End If
                    If maxd <> "" Then

                        Dim d As Date
                        ' The limit is maxd plus RozeErsal days, converted back to a shamsi
                        ' string. With RozeErsal = 10, any TextBox2 date that sorts after the date
                        ' ten days past maxd is rejected. The comparison is a string comparison,
                        ' not a date comparison.
                        d = shamsi_to_miliadi.tabdil(maxd)
                        d = d.AddDays(Form_Tanzimat1.RozeErsal)
                        Dim n As String = MiladiToShamsi.tabdil(d.Year, d.Month, d.Day)
                        If TextBox2.Text.Trim > n Then
                            Pmsgbox.ShowMessage(1, "اسناد ارسال نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    End If


                End If
                ' These checks run only before the first row exists: an empty grid and a blank
                ' TextBox1.
                If DataGridView1.Rows.Count < 1 Then
                    If TextBox1.Text.Trim = "" Then
                        ' The two checks below apply only when samat has AdamSabtSanadBaKhali = 1
                        ' for this scope.
                        Dim samatCommand As New SqlCommand(" select AdamSabtSanadBaKhali from samat where AdamSabtSanadBaKhali=1 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
                        AddSanadFilter(samatCommand)
                        dt = FillTable(samatCommand)
                        If dt.Rows.Count > 0 Then
                            Dim countCommand As New SqlCommand("SELECT max(code_s),count(code_s) FROM sanad1 where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ")
                            AddSanadFilter(countCommand)
                            dt = FillTable(countCommand)
                            If dt.Rows.Count > 0 Then
                                ' A gap in code_s numbering makes max and count differ. For codes
                                ' 1, 2 and 4, max is 4 and count is 3, so creation is refused.
                                ' With no rows, max is NULL, which Val reads as 0, and count is 0,
                                ' so the check passes.
                                If Val(dt.Rows(0).Item(0).ToString) <> Val(dt.Rows(0).Item(1).ToString) Then
                                    Pmsgbox.ShowMessage(1, "بعلت وجود اسناد خالی سند جدید قابل ایجاد نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub
                                End If


                            End If
                            ' Any row in scope with sabt_m other than 1 also blocks creation.
                            Dim unregisteredCommand As New SqlCommand("SELECT code_s FROM sanad1 where  sabt_m<>1 and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ")
                            AddSanadFilter(unregisteredCommand)
                            dt = FillTable(unregisteredCommand)
                            If dt.Rows.Count > 0 Then
                                Pmsgbox.ShowMessage(1, "بعلت وجود اسناد ثبت نشده سند جدید قابل ایجاد نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If
                        End If
                    End If
                    insert()
                End If
                ' sabt1 runs whether or not insert was called, rewriting the sanad1 row from the
                ' current controls.
                sabt1()
                If DataGridView1.Rows.Count > 0 Then
                    ' CurrentRow can be Nothing, so clearing its selection is allowed to fail
                    ' silently.
                    Try
                        DataGridView1.CurrentRow.Selected = False
                    Catch ex As Exception
                    End Try
                    ' The current cell is set to column 0 but the selection is column 1 of the
                    ' first row, so editing starts there.
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Rows(0).Cells(0).Selected = False
                    DataGridView1.Rows(0).Cells(1).Selected = True
                End If
                DataGridView1.Focus()
            Else
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
        End If



    End Sub

    Sub sabt1()
        Try

            ' The update happens only under the same match with id that the Enter handler checks.
            If Val(TextBox1.Text) = id Then
                Dim command As New SqlCommand
                command.Connection = ClsFunction.setcon
                command.CommandText = " update sanad1 set noe=@noe, SabtKonandeh=@SabtKonandeh,DateSabt=@DateSabt ,date_s=@date_s,taraz=@taraz,sabt_m=@sabt_m,sum_bad=@sum_bad,sum_bas=@sum_bas,ekhtalaf=@ekhtalaf where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                command.CommandType = CommandType.Text
                command.Parameters.AddWithValue("@DateSabt", date_roze)
                AddSanadFilter(command)
                ' If nothing is selected in ComboBox1, SelectedIndex is -1 and that value is
                ' stored as noe.
                command.Parameters.AddWithValue("@noe", ComboBox1.SelectedIndex)
                command.Parameters.AddWithValue("@SabtKonandeh", name_karbar)
                command.Parameters.AddWithValue("@date_s", Trim(TextBox2.Text))
                command.Parameters.AddWithValue("@taraz", Val(CheckBox1.Checked))
                command.Parameters.AddWithValue("@sabt_m", Val(CheckBox2.Checked))
                ' Thousands separators are removed before conversion: "1,250,000" becomes 1250000.
                ' Empty text makes CDec throw, which the outer Catch reports, and then no update
                ' is made.
                command.Parameters.AddWithValue("@sum_bad", CDec(Replace(TextBox5.Text, ",", "")))
                command.Parameters.AddWithValue("@sum_bas", CDec(Replace(TextBox4.Text, ",", "")))
                command.Parameters.AddWithValue("@ekhtalaf", CDec(Replace(TextBox11.Text, ",", "")))
                command.Parameters.AddWithValue("@code_s", TextBox1.Text)
                Try
                    If Fensaro.set_data.con.State = ConnectionState.Closed Then
                        Fensaro.set_data.con.Open()
                    End If

                    command.ExecuteNonQuery()


                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' This is set only after the update succeeds.
                SabtKonandeh = name_karbar

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Sub sabt2()

        Dim command As New SqlCommand
        command.Connection = ClsFunction.setcon
        ' code_s and r are put into the SQL text through Val, so only their leading numeric part
        ' is used. r comes from column 18 of the current row and selects the single sanad2 row to
        ' update.
        command.CommandText = " update sanad2 set DateSabt=@DateSabt ,code_h=@code_h,code_g=@code_g,code_k=@code_k,code_m=@code_m,code_t=@code_t,code_mh=@code_mh,sharh_articl=@sharh_articl,mab_bad=@mab_bad,mab_bas=@mab_bas,code_h_m=@code_h_m,shomare=@shomare,sh_fish=@sh_fish,code_goroh=@code_goroh,code_zirgoroh=@code_zirgoroh,code_t2=@code_t2,code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3  where code_s=" & Val(TextBox1.Text) & " and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and r=" & Val(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString)) & ""
        command.CommandType = CommandType.Text
        command.Parameters.AddWithValue("@DateSabt", date_roze)
        AddSanadFilter(command)

        ' Grid columns map to fields: 1 code_h, 8 to 11 code_g to code_t, 2 code_mh, 4
        ' sharh_articl, 5 and 6 the amounts, 14 to 16 group codes, 20 to 22 code_m1 to code_m3.
        command.Parameters.AddWithValue("@code_h", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
        command.Parameters.AddWithValue("@code_g", Val(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)))
        command.Parameters.AddWithValue("@code_k", Val(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)))
        command.Parameters.AddWithValue("@code_m", Val(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)))
        command.Parameters.AddWithValue("@code_t", Val(Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)))
        command.Parameters.AddWithValue("@code_mh", Val(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)))
        command.Parameters.AddWithValue("@sharh_articl", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
        command.Parameters.AddWithValue("@mab_bad", CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString))
        command.Parameters.AddWithValue("@mab_bas", CDec(DataGridView1.CurrentRow.Cells(6).Value.ToString))

        ' When column 2 is filled, code_h_m is column 1 followed by Val of columns 14 and 15
        ' joined. For "1101", "3" and "05", Val("305") gives "1101305". Leading zeros of the
        ' joined part are lost.
        If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" Then
            command.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) & Val(Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString) & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)).ToString)

        Else
            command.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
        End If
        Try
            ' A cell value that cannot convert to chek, for example DBNull, counts as False.
            chek = DataGridView1.CurrentRow.Cells(13).Value


        Catch ex As Exception
            chek = False

        End Try
        ' Column 7 goes to exactly one of shomare (as a number) or sh_fish (as text), and the
        ' other field is set to 0.
        If chek Then

            command.Parameters.AddWithValue("@shomare", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
            command.Parameters.AddWithValue("@sh_fish", 0)
        Else
            command.Parameters.AddWithValue("@shomare", 0)
            command.Parameters.AddWithValue("@sh_fish", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
        End If

        command.Parameters.AddWithValue("@code_goroh", Val(Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString)))
        command.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)))
        command.Parameters.AddWithValue("@code_t2", Val(Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString)))
        command.Parameters.AddWithValue("@code_m1", Val(Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString)))
        command.Parameters.AddWithValue("@code_m2", Val(Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString)))
        command.Parameters.AddWithValue("@code_m3", Val(Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString)))


        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()
            End If

            command.ExecuteNonQuery()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub AddSanadFilter(ByVal command As SqlCommand)
        command.Parameters.AddWithValue("@salmali", id_salmali)
        command.Parameters.AddWithValue("@code_a", code_a)
        command.Parameters.AddWithValue("@code_sh", code_sh)
        command.Parameters.AddWithValue("@code_b", code_b)
        command.Parameters.AddWithValue("@code_da", code_da)
        command.Parameters.AddWithValue("@code_dy", code_dy)
    End Sub

    ''' <summary>
    ''' Binds the command to ClsFunction.setcon and fills a new table. Any exception is swallowed
    ''' and an empty table is returned, so callers cannot tell a failure from an empty result. The
    ''' adapter opens and closes the connection itself if it is closed.
    ''' </summary>
    Private Function FillTable(ByVal command As SqlCommand) As DataTable
        Dim dt As New DataTable
        command.Connection = ClsFunction.setcon
        command.CommandType = CommandType.Text
        Try
            Using adapter As New SqlDataAdapter(command)
                adapter.Fill(dt)
            End Using
        Catch ex As Exception
        End Try
        Return dt
    End Function

End Class
