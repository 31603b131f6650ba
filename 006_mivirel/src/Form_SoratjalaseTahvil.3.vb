' Validates the date typed for a SoratjalaseTahvil document of type 'b', creates its header and
' first detail row, and hands out the next sh_amval numbers for asset lines. Pressing Enter in
' TextBox2 runs data(), which checks the date against the fiscal year in sal_mali and against the
' dates of neighbouring documents with the same code_a; only a True result moves focus to
' TextBox15 and calls sabt1(). The methods share state through the form's controls: TextBox1 holds
' the document code, TextBox7 the code_a, TextBox2 the Shamsi date, and DataGridView1's current
' row the detail line, all over the shared connection Form_voroda.con.
Imports Janus.Windows.Ribbon


Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    Dim s As String

    ''' <summary>
    ''' Turns a Shamsi date into a Date, returning Date.MinValue when the converted text is not a
    ''' valid date, so comparisons never throw on bad input.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Returns True only when the date in TextBox2 may be used; every path that leaves a unset (bad
    ''' date, out of fiscal year, or a "No" answer) returns False.
    ''' </summary>
    Private Function data() As Boolean
        Dim a As Boolean
        Dim tarikh2 As Integer
        Dim tarikh3 As Integer

        ' An unconvertible date shows an error and exits with the function's default result,
        ' False.
        If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        Dim cmd1 As New SqlClient.SqlDataAdapter
        Dim ds1 As New DataSet
        cmd1.SelectCommand = New SqlClient.SqlCommand
        cmd1.SelectCommand.Connection = Form_voroda.con
        cmd1.SelectCommand.CommandText = "SELECT * FROM sal_mali where name=@name"
        ' The fiscal-year name is taken from character 11 of namesalmali to its end, with trailing
        ' spaces removed.
        cmd1.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
        cmd1.SelectCommand.CommandType = CommandType.Text
        cmd1.Fill(ds1, "sal_mali1")
        ' DateDiff returns second date minus first in days, so entering the fiscal start date
        ' gives 0 and passes, while one day before it gives +1 and fails the tarikh2 <= 0 test.
        tarikh2 = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds1.Tables("sal_mali1").Rows(0).Item(2).ToString))
        tarikh3 = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds1.Tables("sal_mali1").Rows(0).Item(3).ToString))
        ' The fiscal-year bounds are compared as dates through the day differences above. Both ends
        ' are inclusive.
        If tarikh2 <= 0 And tarikh3 >= 0 Then
            If Trim(TextBox1.Text) = "" Then
                ' With no code typed, the document is positioned as if it had code max_code();
                ' code_g is compared as quoted text, so ordering follows the column's type in the
                ' database.
                cmd1.SelectCommand.CommandText = "SELECT max(date)  FROM  SoratjalaseTahvil  where code_g<'" & max_code() & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
                cmd1.SelectCommand.CommandType = CommandType.Text
                cmd1.Fill(ds1, "max")

                cmd1.SelectCommand.CommandText = "SELECT min(date)  FROM  SoratjalaseTahvil  where code_g>'" & max_code() & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
                cmd1.SelectCommand.CommandType = CommandType.Text
                cmd1.Fill(ds1, "min")
            Else
                ' For an existing code, "max" is the latest date among lower codes and "min" the
                ' earliest date among higher codes, limited to the same code_a, type 'b' and
                ' shartsalmalideh.
                cmd1.SelectCommand.CommandText = "SELECT max(date)  FROM  SoratjalaseTahvil  where code_g<'" & Val(TextBox1.Text) & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
                cmd1.SelectCommand.CommandType = CommandType.Text
                cmd1.Fill(ds1, "max")

                cmd1.SelectCommand.CommandText = "SELECT min(date)  FROM  SoratjalaseTahvil  where code_g>'" & Val(TextBox1.Text) & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
                cmd1.SelectCommand.CommandType = CommandType.Text
                cmd1.Fill(ds1, "min")
            End If
            ' MAX and MIN each return one row, holding DBNull when no neighbouring document
            ' exists, so each null case drops that side's bound.
            If Not IsDBNull(ds1.Tables("max").Rows(0).Item(0)) Then
                If Not IsDBNull(ds1.Tables("min").Rows(0).Item(0)) Then
                    ' The date must lie between the previous document's date and the next one's,
                    ' both ends inclusive.
                    If MiladiDate(TextBox2.Text) >= MiladiDate(ds1.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) <= MiladiDate(ds1.Tables("min").Rows(0).Item(0)) Then
                            ' A date later than the system date in Form_main.data1 needs a Yes to
                            ' pass; answering No leaves a False and the caller returns focus to
                            ' TextBox2.
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    Me.ActiveControl = TextBox15 : a = True

                                End If
                            Else
                                a = True
                            End If
                        Else
                            ' A date after the next document's date shows a notice but still sets
                            ' a to True, so the caller goes on to sabt1().
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            a = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        a = True
                    End If
                Else
                    ' Only a lower neighbour exists, so only the lower bound and the system-date
                    ' check apply.
                    If MiladiDate(TextBox2.Text) >= MiladiDate(ds1.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                a = True
                            End If
                        Else
                            a = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ  های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        a = True
                    End If
                End If
            Else
                ' Only a higher neighbour exists, so only the upper bound and the system-date
                ' check apply.
                If Not IsDBNull(ds1.Tables("min").Rows(0).Item(0)) Then
                    If MiladiDate(TextBox2.Text) <= MiladiDate(ds1.Tables("min").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                a = True
                            End If
                        Else
                            a = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        a = True
                    End If
                Else
                    ' With no neighbours at all, the system-date check is the only test left.
                    If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                        If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                            a = True
                        End If
                    Else
                        a = True
                    End If
                End If
            End If
        Else
            ' A date outside the fiscal year leaves a False.
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Return a
    End Function


    ''' <summary>
    ''' Enter validates the date and, on success, moves to TextBox15 and saves through sabt1(); on
    ''' failure the date stays selected for retyping. Up arrow goes back to the code box.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If data() = True Then
                Me.ActiveControl = TextBox15
                TextBox15.SelectAll()
                sabt1()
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
    ''' Returns the current grid row's sh_amval (cell 6) when it is already positive; otherwise it
    ''' may assign a fresh number and writes it back into cell 6.
    ''' </summary>
    Public Function max_shamvalKala() As Integer
        If Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 0 Then
            max_shamvalKala = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
        Else
            Dim dt As New DataTable
            Dim al As Boolean = False
            ' If sabt_asnad holds any row with VabasteShAmval '0', no new number is assigned and
            ' the cell's own non-positive value is returned unchanged.
            dt = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='0' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                al = False

                max_shamvalKala = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            Else
                ' The stored sh_amval of this detail line (matched by code_g, code_a, r from cell
                ' 0 and type 'b') is reset to '0' before a new number is chosen.
                objDbfunctions.FunQry(" update SoratjalaseTahvil2 set sh_amval='0'" & _
                "  where code_g='" & Val(TextBox1.Text) & "'and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & _
                "  and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "' and noe='b'", ClsFunction.DataType.DataTable)
                max_shamvalKala = 1
                Dim dt3 As New DataTable
                ' The new number is one more than the larger maximum of the two tables for the
                ' item code in cell 12: with maxima 7 and 10 it becomes 8, then 11; with 7 and 3
                ' it stays 8; an empty table gives DBNull, whose text reads as 0.
                dt3 = objDbfunctions.FunQry("select max(sh_amval) from sh_amval where code_g_k='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt3.Rows.Count > 0 Then max_shamvalKala = Val(dt3.Rows(0).Item(0).ToString) + 1

                dt3 = objDbfunctions.FunQry("select max(sh_amval) from mojode_aval_dore_amval_vahedha  where code_k_g='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
                If dt3.Rows.Count > 0 Then
                    If max_shamvalKala <= Val(dt3.Rows(0).Item(0).ToString) Then
                        max_shamvalKala = Val(dt3.Rows(0).Item(0).ToString) + 1
                    End If
                End If

                ' The chosen number is stored in the grid so the next call takes the
                ' positive-value branch and returns it without querying again.
                DataGridView1.CurrentRow.Cells(6).Value = max_shamvalKala
            End If

        End If
    End Function
    ''' <summary>
    ''' Computes the same next sh_amval as max_shamvalKala for a given item code, without reading or
    ''' changing the grid.
    ''' </summary>
    Public Function max_shamvalKalad(ByVal codeg As Integer) As Integer

        max_shamvalKalad = 1
        Dim dt3 As New DataTable
        dt3 = objDbfunctions.FunQry("select max(sh_amval) from sh_amval where code_g_k='" & codeg & "' ", ClsFunction.DataType.DataTable)
        If dt3.Rows.Count > 0 Then max_shamvalKalad = Val(dt3.Rows(0).Item(0).ToString) + 1

        dt3 = objDbfunctions.FunQry("select max(sh_amval) from mojode_aval_dore_amval_vahedha  where code_k_g='" & codeg & "'  ", ClsFunction.DataType.DataTable)
        If dt3.Rows.Count > 0 Then
            If max_shamvalKalad <= Val(dt3.Rows(0).Item(0).ToString) Then
                max_shamvalKalad = Val(dt3.Rows(0).Item(0).ToString) + 1
            End If
        End If


    End Function

    ''' <summary>
    ''' Runs only while the grid is empty: writes a header row with flag 0 to SoratjalaseTahvil1 and
    ''' a blank first detail row to SoratjalaseTahvil2, then reloads the grid.
    ''' </summary>
    Public Sub insert1()
        If DataGridView1.Rows.Count < 1 Then
            s = Trim(TextBox2.Text)
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " insert into SoratjalaseTahvil1(salmali,code_g,code_a,date,falag,sum_k,sharh,noe)values(@salmali,@code_g,@code_a,@date,@falag,@sum_k,@sharh,@noe)"
            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            If Trim(TextBox1.Text) = "" Then
                cmd.Parameters.AddWithValue("@code_g", max_code())
            Else
                cmd.Parameters.AddWithValue("@code_g", Trim(TextBox1.Text))
            End If

            cmd.Parameters.AddWithValue("@code_a", Trim(TextBox7.Text))
            cmd.Parameters.AddWithValue("@date", s)
            cmd.Parameters.AddWithValue("@falag", 0)
            cmd.Parameters.AddWithValue("@sum_k", 0)
            cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
            cmd.Parameters.AddWithValue("@noe", "b")
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' A typed code's header may already exist (insert1_aval adds it), so only a new
                ' code stops here.
                If Trim(TextBox1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End Try
            ' For a new document, the code just used is taken as max_code() minus 1, read after
            ' the header insert.
            If Trim(TextBox1.Text) = "" Then TextBox1.Text = max_code() - 1
            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = Form_voroda.con
            ' The first detail line gets r = 1 with zero count, amount and sh_amval; the code
            ' fields are passed as numbers here, unlike the header's trimmed text.
            cmd2.CommandText = "insert into SoratjalaseTahvil2(salmali,code_g,code_a,r,tadad,mab_v,noe,sh_amval)values(@salmali,@code_g,@code_a,@r,@tadad,@mab_v,@noe,@sh_amval)"
            cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd2.Parameters.AddWithValue("@code_g", (Val(TextBox1.Text)))
            cmd2.Parameters.AddWithValue("@code_a", (Val(TextBox7.Text)))
            cmd2.Parameters.AddWithValue("@r", 1)
            cmd2.Parameters.AddWithValue("@tadad", 0)
            cmd2.Parameters.AddWithValue("@mab_v", 0)
            cmd2.Parameters.AddWithValue("@noe", "b")
            cmd2.Parameters.AddWithValue("@sh_amval", 0)
            Try
                cmd2.ExecuteNonQuery()
                ' db_show() runs only after the detail insert succeeds, and TextBox22 then mirrors
                ' the document code.
                db_show()
                TextBox22.Text = TextBox1.Text
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes a header row with flag 1, using the typed code and the date straight from TextBox2.
    ''' </summary>
    Private Sub insert1_aval()
        Dim cmd3 As New SqlClient.SqlCommand
        cmd3.Connection = Form_voroda.con
        cmd3.CommandText = "insert into SoratjalaseTahvil1(salmali,code_g,code_a,date,falag,sum_k,sharh,noe)values(@salmali,@code_g,@code_a,@date,@falag,@sum_k,@sharh,@noe)"
        cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd3.Parameters.AddWithValue("@code_g", Trim(TextBox1.Text))
        cmd3.Parameters.AddWithValue("@code_a", Trim(TextBox7.Text))
        cmd3.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd3.Parameters.AddWithValue("@falag", 1)
        cmd3.Parameters.AddWithValue("@sum_k", 0)
        cmd3.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd3.Parameters.AddWithValue("@noe", "b")
        Try
            ' Any insert failure is ignored; TextBox22 takes the code only when the insert
            ' succeeds.
            cmd3.ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception
        End Try
    End Sub


End Class
