' Validates and saves the header of an entry in mojode_aval_dore_m, whose rows share a code and
' salmali and are numbered by r. When Enter is pressed in TextBox2, data() checks the date against
' the sal_mali range, the dates of neighbouring codes and Form_main.data1, and only then moves
' focus on to TextBox6. Typing in TextBox6 looks the code up in anbar and fills TextBox7. Enter or
' Down then checks for duplicates and saves through insert1, insert and sabt1. TextBox1 holds the
' entry code, and TextBox22 records the code insert1 wrote, which gates the updates in sabt1 and
' sabt2. Every command runs on the shared connection Form_voroda.con.
Imports System.Data.SqlClient
Partial Public Class Form_mojode_aval_dorea_m
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text that ShamsiToMiladi cannot turn into a date yields Date.MinValue. In the comparisons in
    ''' data() such a value counts as earlier than any real date, so an unparsable stored date
    ''' always passes a "&gt;=" check.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Returns True when the caller may move on from the date field and False when focus should
    ''' stay on TextBox2. Several branches show an informational message and still return True. Only
    ''' an invalid date, a date outside the sal_mali range, or a "No" answer to the future-date
    ''' question return False.
    ''' </summary>
    Private Function data() As Boolean
        Dim flag As Boolean = False
        Dim rooz_ta_aval, rooz_ta_akhar As Integer
        If IsDate(ShamsiToMiladi(TextBox2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand()
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            ' Mid from position 11 drops the first ten characters of namesalmali, and RTrim
            ' removes trailing spaces from the rest. That remainder is matched against
            ' sal_mali.name.
            da.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sal_mali1")
            ' DateDiff("d", a, b) gives b minus a in days. Column 2 of the matched sal_mali row is
            ' therefore compared as the range start, and column 3 on the next line as the range
            ' end. For example, an entered date 10 days after the start gives rooz_ta_aval = -10.
            rooz_ta_aval = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(2).ToString))
            rooz_ta_akhar = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(3).ToString))

            ' The range check uses the day differences rooz_ta_aval and rooz_ta_akhar, so it compares
            ' dates rather than text and does not depend on zero-padded months or days.
            If rooz_ta_aval <= 0 And rooz_ta_akhar >= 0 Then
                ' With no entry code yet, max_code() stands in as the boundary. All existing codes
                ' of this salmali then count as earlier, so "max" gets the latest stored date and
                ' "min" usually gets no rows to aggregate.
                If Trim(TextBox1.Text) = "" Then
                    da.SelectCommand.CommandText = "SELECT max(date)  FROM  mojode_aval_dore_m  where code<@code and salmali=@salmali"
                    da.SelectCommand.Parameters.Clear()
                    da.SelectCommand.Parameters.AddWithValue("@code", CStr(max_code()))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "max")

                    da.SelectCommand.CommandText = "SELECT min(date)  FROM  mojode_aval_dore_m  where code>@code and salmali=@salmali"
                    da.SelectCommand.Parameters.Clear()
                    da.SelectCommand.Parameters.AddWithValue("@code", CStr(max_code()))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "min")

                Else
                    da.SelectCommand.CommandText = "SELECT max(date)  FROM  mojode_aval_dore_m  where code<@code and salmali=@salmali"
                    da.SelectCommand.Parameters.Clear()
                    da.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "max")

                    da.SelectCommand.CommandText = "SELECT min(date)  FROM  mojode_aval_dore_m  where code>@code and salmali=@salmali"
                    da.SelectCommand.Parameters.Clear()
                    da.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "min")
                End If

                ' These repeat the neighbour queries using Val(TextBox1.Text). Fill appends to the
                ' existing "max" and "min" tables, so Rows(0), read below, still holds the result
                ' from the If/Else branch above. These calls only add a second row.
                da.SelectCommand.CommandText = "SELECT max(date)  FROM  mojode_aval_dore_m  where code<@code and salmali=@salmali"
                da.SelectCommand.Parameters.Clear()
                da.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
                da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "max")

                da.SelectCommand.CommandText = "SELECT min(date)  FROM  mojode_aval_dore_m  where code>@code and salmali=@salmali"
                da.SelectCommand.Parameters.Clear()
                da.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
                da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "min")

                ' A DBNull aggregate means no earlier code (for "max") or no later code (for
                ' "min") exists in this salmali. The four branches below cover each combination of
                ' neighbours being present or absent.
                If Not IsDBNull(ds.Tables("max").Rows(0).Item(0)) Then
                    If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                        ' Both neighbours exist. The date is accepted outright when it lies
                        ' between them and is not after Form_main.data1. If it is later than
                        ' data1, it is accepted only when the user answers Yes.
                        If MiladiDate(TextBox2.Text) >= MiladiDate(ds.Tables("max").Rows(0).Item(0)) Then
                            If MiladiDate(TextBox2.Text) <= MiladiDate(ds.Tables("min").Rows(0).Item(0)) Then
                                If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                    If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                        flag = True
                                    End If
                                Else
                                    flag = True
                                End If
                            Else
                                ' A date beyond the next entry's date is reported but still
                                ' accepted, because flag is set to True.
                                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                flag = True
                            End If
                        Else
                            ' A date before the previous entry's date is likewise reported and
                            ' still accepted.
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            flag = True

                        End If
                    Else
                        ' Only an earlier code exists, so only the lower bound and the
                        ' Form_main.data1 check apply.
                        If MiladiDate(TextBox2.Text) >= MiladiDate(ds.Tables("max").Rows(0).Item(0)) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    flag = True
                                End If
                            Else
                                flag = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            flag = True

                        End If
                    End If
                Else
                    ' Only a later code exists, so only the upper bound and the Form_main.data1
                    ' check apply.
                    If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) <= MiladiDate(ds.Tables("min").Rows(0).Item(0)) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    flag = True
                                End If
                            Else
                                flag = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ  بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            flag = True

                        End If
                    Else
                        ' No neighbouring codes exist, so only the comparison with Form_main.data1
                        ' remains.
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                flag = True
                            End If
                        Else
                            flag = True
                        End If
                    End If
                End If
            Else
                ' Reached when rooz_ta_aval is positive or rooz_ta_akhar is negative, meaning the
                ' date falls before the range start or after its end. flag stays False.
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        Return flag
    End Function

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        Dim flag As Boolean
        ' The result of data() decides whether focus moves on to TextBox6 or returns to TextBox2
        ' with the text selected for retyping.
        If e.KeyCode = Keys.Enter Then
            flag = data()
            If flag = True Then
                Me.ActiveControl = TextBox6
            Else
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        End If


    End Sub

    ''' <summary>
    ''' Runs on every change to TextBox6, including Clear() calls made in TextBox6_KeyDown. TextBox7
    ''' therefore always reflects the current code. An empty or non-numeric code is looked up as Val
    ''' = 0.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim da As New SqlDataAdapter()
        Dim ds As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM anbar where code= @code and ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox6.Text))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_kol")

        If ds.Tables("hasab_kol").Rows.Count > 0 Then
            ' Column 1 of the matching anbar row fills TextBox7. A non-empty TextBox7 is what
            ' TextBox6_KeyDown treats as a valid code.
            TextBox7.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(1))
        Else
            TextBox7.Text = ""
        End If
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Creates the header row with r = 1 only when there is no entry code and the grid is empty.
    ''' Exceptions are shown to the user, and a failed insert leaves TextBox1 empty.
    ''' </summary>
    Private Sub insert()
        Try
            ' The insert takes salmali from Form_main.TextBox5.Text, while the lookups in this
            ' class filter by codesalmali. Rows written here are found later only when the two
            ' values match.
            If Trim(TextBox1.Text) = "" And DataGridView1.Rows.Count < 1 Then
                Dim com As New SqlCommand
                com.Connection = Form_voroda.con
                com.CommandText = "insert into mojode_aval_dore_m (salmali,code,date,code_a,r)values(@salmali,@code,@date,@code_a,@r)"
                com.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com.Parameters.AddWithValue("@code", max_code())
                com.Parameters.AddWithValue("@date", TextBox2.Text)
                com.Parameters.AddWithValue("@code_a", TextBox6.Text)
                com.Parameters.AddWithValue("@r", 1)
                com.ExecuteNonQuery()
                ' Filling TextBox1 marks the entry as created, so a later call skips this block.
                ' TextBox22 is not set here, so sabt1 and sabt2 stay inactive for this code until
                ' TextBox22 matches it.
                TextBox1.Text = max_code() - 1
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub insert1()
        Try
            ' Needs an existing entry code. The new row's r is one more than the grid's row count,
            ' so an empty grid produces r = 1.
            If Trim(TextBox1.Text) = "" Then
            Else
                Dim com As New SqlCommand
                com.Connection = Form_voroda.con
                com.CommandText = "insert into mojode_aval_dore_m (salmali,code,date,code_a,r,falag)values(@salmali,@code,@date,@code_a,@r,@falag)"
                com.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com.Parameters.AddWithValue("@code", TextBox1.Text)
                com.Parameters.AddWithValue("@date", TextBox2.Text)
                com.Parameters.AddWithValue("@code_a", TextBox6.Text)
                com.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                com.Parameters.AddWithValue("@falag", True)
                com.ExecuteNonQuery()
                db_show()
                ' Recording the code in TextBox22 enables sabt1 and sabt2, which act only while
                ' TextBox1 and TextBox22 hold the same trimmed text.
                TextBox22.Text = Trim(TextBox1.Text)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Updates date, code_a and name_a on every row of the entry, whatever its r, so all rows keep
    ''' the same header values.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
        Else
            If TextBox1.Text = "" Then
            Else
                Dim com As New SqlCommand
                com.Connection = Form_voroda.con
                com.CommandText = " update mojode_aval_dore_m set date=@date,code_a=@code_a,name_a=@name_a where code=@code and salmali=@salmali"
                com.CommandType = CommandType.Text
                com.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                ' code_a is stored through Val, so "12a" is written as 12 and non-numeric text as
                ' 0.
                com.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
                com.Parameters.AddWithValue("@name_a", Trim(TextBox7.Text))
                com.Parameters.AddWithValue("@code", TextBox1.Text)
                com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

                com.ExecuteNonQuery()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the current grid row back to the row whose r equals Val of cell 0. Cells 1 to 6 map
    ''' in order to code_k, name_k, vahad, tadad, code_k_g and code_k_k.
    ''' </summary>
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
        Else
            If DataGridView1.Rows.Count > 0 Then
                Dim com As New SqlCommand
                com.Connection = Form_voroda.con
                com.CommandText = " update mojode_aval_dore_m set code_k=@code_k,name_k=@name_k,vahad=@vahad,tadad=@tadad,code_k_g=@code_k_g,code_k_k=@code_k_k " & "  where code=@code and salmali=@salmali and r=@r"
                com.CommandType = CommandType.Text
                com.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                com.Parameters.AddWithValue("@name_k", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                com.Parameters.AddWithValue("@vahad", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                ' tadad goes through Val, so text such as "5 kg" is stored as 5 and an empty cell
                ' as 0.
                com.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                com.Parameters.AddWithValue("@code_k_g", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                com.Parameters.AddWithValue("@code_k_k", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                com.Parameters.AddWithValue("@code", TextBox1.Text)
                com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                com.Parameters.AddWithValue("@r", CStr(Val(DataGridView1.CurrentRow.Cells(0).Value)))
                com.ExecuteNonQuery()
            End If
        End If

    End Sub
    Private Sub TextBox6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown

        ' Clear() raises TextChanged, which looks up Val("") = 0 in anbar. Unless code 0 exists
        ' there, TextBox7 stays empty, and the save block at the end of this handler is skipped.
        If e.KeyCode = Keys.Enter And Trim(TextBox7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد انبار موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox6.Clear()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Dim da As New SqlDataAdapter()
            Dim ds As New DataSet()
            da.SelectCommand = New SqlCommand()
            da.SelectCommand.Connection = Form_voroda.con

            ' Any existing row for this warehouse in the fiscal year under another entry code
            ' counts as an opening-stock entry already made, so the code is cleared.
            da.SelectCommand.CommandText = "SELECT * FROM mojode_aval_dore_m where code_a= @code_a and ( salmali=@salmali) and code<>@code"
            da.SelectCommand.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
            ' An empty TextBox1 becomes "0" here, so for a new entry every existing row with this
            ' code_a in the salmali counts as a duplicate.
            da.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "mojode_aval_dore_m")

            If ds.Tables("mojode_aval_dore_m").Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای انبار فوق موجودی اول دوره زده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Clearing also empties TextBox7 through TextChanged, unless anbar has code 0. The
                ' save step below therefore does not run for a rejected code.
                TextBox6.Clear()
            End If
            ds = Nothing

        End If
        If e.KeyCode = Keys.F1 Then
            ' The selection dialog is opened modally, so this handler waits until it closes.
            Form_entakhab_anbar_a1.ShowDialog()
        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
            ' Places the caret at the end of the date text rather than selecting it.
            TextBox2.SelectionStart = Len(TextBox2.Text)


        End If
        ' The order matters here. insert1 adds the first row for an existing code with an empty
        ' grid and sets TextBox22. insert creates a new entry only while TextBox1 is still empty.
        ' sabt1 then pushes the header values onto every row of the code.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox7.Text) <> "" Then
            If DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) <> "" Then
                insert1()
            End If

            insert()
            sabt1()

            ' With an empty grid, Rows(0) throws. The exception is swallowed and focus stays where
            ' it is.
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                Me.ActiveControl = DataGridView1
                DataGridView1.Focus()
            Catch ex As Exception

            End Try


        End If


    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue


        ' Selecting the whole current row happens only for clicks in column 0 and only when at
        ' least one row is visible.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                DataGridView1.CurrentRow.Selected = True
            End If
        End If


    End Sub


End Class
