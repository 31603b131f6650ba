' Edits the rows of table mojode_aval_dore_m that share one code within the fiscal period in
' codesalmali, using the shared connection Form_voroda.con. Each change of the code in TextBox1
' goes through TextBox1_TextChanged: it releases the code held in TextBox22, tries to claim the
' new code by setting its falag column to '1', and on success loads that code's lines into the
' grid with db_show. The navigation buttons only write a new value into TextBox1 and leave the
' rest to that handler, and they refuse to move unless TextBox1 matches the held code. ne resets
' the form for a new entry, and max_code sets the upper bound for typed codes. The commands run
' with ExecuteNonQuery expect Form_voroda.con to be open already.
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class Form_mojode_aval_dorea_m
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the current code. Every change to it, whether typed or set by code, runs
    ''' TextBox1_TextChanged.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Gets the Val of column 10 of the loaded record. A nonzero value is one of the conditions
    ''' that let ne and the navigation buttons go ahead.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the code this form has claimed through falag. It is empty when no code is held.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox

    Dim con As SqlClient.SqlConnection
    ''' <summary>
    ''' Both are set to -1 whenever the form is reset. db_show declares its own local k, so its loop
    ''' leaves this field unchanged.
    ''' </summary>
    Dim j, k As Integer
    ''' <summary>
    ''' Returns one more than the highest stored code for the current fiscal period, or 1 when the
    ''' period has none, because MAX then returns NULL. Example: stored codes 3 and 7 give 8.
    ''' TextBox1_TextChanged uses it as the upper limit for typed codes, and the previous button
    ''' uses it to reach the last code.
    ''' </summary>
    Private Function max_code() As Integer
        Dim SqlCmd5 As New SqlClient.SqlDataAdapter
        Dim myDs5 As New DataSet
        SqlCmd5.SelectCommand = New SqlCommand()
        SqlCmd5.SelectCommand.Connection = Form_voroda.con
        SqlCmd5.SelectCommand.CommandText = "SELECT max(code) as [max] FROM mojode_aval_dore_m  where salmali=@salmali"
        ' If(codesalmali, "") passes an empty string when codesalmali is Nothing. The same pattern
        ' is used in every query here.
        SqlCmd5.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        SqlCmd5.SelectCommand.CommandType = CommandType.Text
        SqlCmd5.Fill(myDs5, "vahed_kala")

        If Not IsDBNull(myDs5.Tables("vahed_kala").Rows(0).Item(0)) Then
            max_code = myDs5.Tables("vahed_kala").Rows(0).Item(0) + 1
        Else
            max_code = 1
        End If
        myDs5 = Nothing

    End Function
    ''' <summary>
    ''' Claims the code in TextBox1 by setting falag to '1', but only on rows not already at '1'. It
    ''' returns True only when at least one row changed. Because the test and the change are a
    ''' single UPDATE, a second form that runs it after the first gets a row count of zero and
    ''' therefore False.
    ''' </summary>
    Private Function claim_code() As Boolean
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update mojode_aval_dore_m set falag='1' where code=@code and salmali=@salmali and (falag<>'1' or falag is null)"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code", TextBox1.Text)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Return cmd.ExecuteNonQuery() > 0
    End Function
    ''' <summary>
    ''' Resets the form for a new entry only when TextBox10 is nonzero, no code is entered, or the
    ''' grid has no rows. In any other case it shows an informational message naming the code and
    ''' changes nothing.
    ''' </summary>
    Private Sub ne()

        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

            ' Clearing TextBox1 raises TextChanged, which releases the code held in TextBox22
            ' before the rest of the reset runs.
            TextBox1.Clear()
            ' TextBox2 gets the shoro value of the current fiscal period from sal_mali. Its own
            ' TextChanged handler then reformats that value with slashes.
            TextBox2.Text = objDbfunctions.FunQry("select shoro from sal_mali where   code='" & codesalmali & "'  ", ClsFunction.DataType.Int16).ToString
            TextBox5.Clear()
            TextBox6.Clear()
            j = -1
            k = -1
            TextBox10.Text = "0"
            DataGridView1.DataSource = Nothing
            ' Only TextBox6 stays editable and receives focus with its text selected.
            TextBox2.Enabled = False
            ActiveControl = TextBox6
            TextBox6.SelectAll()
            TextBox6.Enabled = True
            TextBox6.Focus()
        Else

            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()

    End Sub

    ''' <summary>
    ''' Sets a WhiteSmoke colour for alternate grid rows. It starts a new entry when TextBox1 is
    ''' empty or holds "-1".
    ''' </summary>
    Private Sub Form24_mogode_aval_dore_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dataGridViewCellStyle11, style2 As DataGridViewCellStyle
        Dim style As New DataGridViewCellStyle
        style.Alignment = DataGridViewContentAlignment.BottomRight
        dataGridViewCellStyle11 = New DataGridViewCellStyle
        dataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle11


        style2 = New DataGridViewCellStyle
        style2.Format = "c"
        style2.Alignment = DataGridViewContentAlignment.MiddleRight
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then

            ne()

        End If


        TextBox7.BackColor = Color.White

    End Sub
#Region "functions"
    ''' <summary>
    ''' Loads the lines of the code in TextBox1 and renumbers their r column in the database to
    ''' 1..n. It then loads them again, binds them to the grid, and copies columns 2, 3 and 10 of
    ''' the first row into TextBox2, TextBox6 and TextBox10. If committing the grid's current edit
    ''' throws, it returns at once without reloading.
    ''' </summary>
    Sub db_show()
        Try

            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try


        DataGridView1.DataSource = Nothing
        Dim SqlCmd1 As New SqlClient.SqlDataAdapter
        Dim myDs1 As New DataSet
        SqlCmd1.SelectCommand = New SqlCommand()
        SqlCmd1.SelectCommand.Connection = Form_voroda.con
        ' The code is put into the SQL text through Val, so non-numeric text selects code 0.
        SqlCmd1.SelectCommand.CommandText = "SELECT * FROM  mojode_aval_dore_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        SqlCmd1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        SqlCmd1.SelectCommand.CommandType = CommandType.Text
        SqlCmd1.Fill(myDs1, "factor_kh22")
        ' This local k shadows the form-level field k.
        Dim k As Integer
        DataGridView1.AutoGenerateColumns = False
        ' This first load is sorted by r and bound only so that the loop can read each row's
        ' current r from column 0 in that order.
        Dim ds5 As New DataView(myDs1.Tables("factor_kh22"))
        ds5.Sort = "r"
        DataGridView1.DataSource = ds5
        DataGridView1.Columns(0).DataPropertyName = "r"
        If DataGridView1.Rows.Count > 0 Then

            ' The lines are renumbered 1..n in their current r order. Each update sets one row to
            ' the negative of its new number, so an update never hits a row already renumbered
            ' and rows that share an r value get separate numbers. The signs are turned back
            ' after the loop. Example: r values 2, 5, 7 become 1, 2, 3.
            For k = 0 To DataGridView1.Rows.Count - 1
                Dim cmd1 As New SqlCommand()
                cmd1.Connection = Form_voroda.con
                ' The row is matched by the old r value read from the grid, and top (1) limits
                ' each statement to a single row.
                cmd1.CommandText = " update top (1) mojode_aval_dore_m set r=@r  where code=@code and salmali=@salmali and r=" & Val(DataGridView1.Rows(k).Cells(0).Value.ToString)
                cmd1.CommandType = CommandType.Text
                cmd1.Parameters.AddWithValue("@r", -(k + 1))
                cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                cmd1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd1.ExecuteNonQuery()


            Next
            Dim cmd2 As New SqlCommand()
            cmd2.Connection = Form_voroda.con
            cmd2.CommandText = " update mojode_aval_dore_m set r=-r  where code=@code and salmali=@salmali and r<0"
            cmd2.CommandType = CommandType.Text
            cmd2.Parameters.AddWithValue("@code", TextBox1.Text)
            cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd2.ExecuteNonQuery()
        End If

        ' The second fill goes into a new table of the same DataSet, so it reads the renumbered r
        ' values. The @salmali parameter added earlier is still attached to the command.
        SqlCmd1.SelectCommand.CommandText = "SELECT * FROM  mojode_aval_dore_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        SqlCmd1.SelectCommand.CommandType = CommandType.Text
        SqlCmd1.Fill(myDs1, "factor_b_kharid2")

        If myDs1.Tables("factor_b_kharid2").Rows.Count > 0 Then
            ' The header boxes are filled from the first row only. TextBox6 and TextBox10 get the
            ' Val of their columns, so an empty or non-numeric value shows as 0.
            TextBox2.Text = Trim(myDs1.Tables("factor_b_kharid2").Rows(0).Item(2).ToString)

            TextBox6.Text = Val(myDs1.Tables("factor_b_kharid2").Rows(0).Item(3).ToString)

            TextBox10.Text = Val(myDs1.Tables("factor_b_kharid2").Rows(0).Item(10).ToString)


        End If

        DataGridView1.AutoGenerateColumns = False

        Dim ds As New DataView(myDs1.Tables("factor_b_kharid2"))
        ds.Sort = "r"
        DataGridView1.DataSource = ds
        ' Grid columns 0 to 6 are bound by position, so the grid's column order must match this
        ' list.
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "vahad"
        DataGridView1.Columns(4).DataPropertyName = "tadad"
        DataGridView1.Columns(5).DataPropertyName = "code_k_g"
        DataGridView1.Columns(6).DataPropertyName = "code_k_k"
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Cells(0).Selected = False
        myDs1 = Nothing
    End Sub
    ''' <summary>
    ''' Reloads and binds the lines of the current code the same way as the last step of db_show. It
    ''' does not renumber r and does not touch the header text boxes.
    ''' </summary>
    Sub db_show_k()
        Try

            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try


        DataGridView1.DataSource = Nothing

        Dim SqlCmd As New SqlClient.SqlDataAdapter
        Dim myDs As New DataSet
        SqlCmd.SelectCommand = New SqlCommand()
        SqlCmd.SelectCommand.Connection = Form_voroda.con
        SqlCmd.SelectCommand.CommandText = "SELECT * FROM  mojode_aval_dore_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        SqlCmd.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        SqlCmd.SelectCommand.CommandType = CommandType.Text
        SqlCmd.Fill(myDs, "factor_b_kharid2")

        DataGridView1.AutoGenerateColumns = False

        Dim ds2 As New DataView(myDs.Tables("factor_b_kharid2"))
        ds2.Sort = "r"
        DataGridView1.DataSource = ds2
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "vahad"
        DataGridView1.Columns(4).DataPropertyName = "tadad"
        DataGridView1.Columns(5).DataPropertyName = "code_k_g"
        DataGridView1.Columns(6).DataPropertyName = "code_k_k"
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Cells(0).Selected = False
        myDs = Nothing
    End Sub
#End Region
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' When TextBox1 moves away from the held code, that code's falag is set back to '0'. Its
        ' lines with an empty or NULL code_k are then deleted, and TextBox22 is cleared.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = Form_voroda.con
            cmd1.CommandText = " update mojode_aval_dore_m set falag='0' where code=@code and salmali=@salmali"
            cmd1.CommandType = CommandType.Text
            cmd1.Parameters.AddWithValue("@code", TextBox22.Text)
            cmd1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd1.ExecuteNonQuery()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " delete from  mojode_aval_dore_m  where code=" & Val(TextBox22.Text) & " and ( code_k='' or code_k is null) and  salmali=@salmali"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd.ExecuteNonQuery()

            TextBox22.Clear()


        End If
        Dim SqlCmd As New SqlClient.SqlDataAdapter
        Dim myDs As New DataSet
        SqlCmd.SelectCommand = New SqlCommand()
        SqlCmd.SelectCommand.Connection = Form_voroda.con
        ' Reads falag for the new code. No rows means the code has no stored lines, which leads to
        ' the reset branch below.
        SqlCmd.SelectCommand.CommandText = "SELECT falag  FROM  mojode_aval_dore_m  where code=@code and salmali=@salmali"
        SqlCmd.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
        SqlCmd.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        SqlCmd.SelectCommand.CommandType = CommandType.Text

        SqlCmd.Fill(myDs, "sanad_f")
        If myDs.Tables("sanad_f").Rows.Count > 0 Then

            ' AndAlso calls claim_code only when the read falag isn't '1'. Another form can still
            ' claim the code between this read and the claim; claim_code then returns False and
            ' this form shows the same message.
            If Trim(myDs.Tables("sanad_f").Rows(0).Item(0).ToString) <> "1" AndAlso claim_code() Then

                ' The pending grid edit is cancelled before reloading. After a successful load,
                ' the code is recorded in TextBox22 as held.
                DataGridView1.CancelEdit()
                db_show()

                TextBox22.Text = Trim(TextBox1.Text)

            Else
                ' Another user holds the code. The form is reset as in ne, but TextBox1 keeps the
                ' code and TextBox22 stays empty, so the navigation buttons refuse to move until a
                ' different code is typed.
                Pmsgbox.ShowMessage(1, "کد دوره  " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBox2.Text = objDbfunctions.FunQry("select shoro from sal_mali where   code='" & codesalmali & "'  ", ClsFunction.DataType.Int16).ToString
                TextBox5.Clear()
                TextBox6.Clear()
                j = -1
                k = -1
                TextBox10.Text = "0"
                DataGridView1.DataSource = Nothing
                TextBox2.Enabled = False
                ActiveControl = TextBox6
                TextBox6.SelectAll()
                TextBox6.Enabled = True
                TextBox6.Focus()
            End If

        Else
            ' The code has no stored lines, so nothing is claimed and the fields are reset.
            TextBox2.Text = objDbfunctions.FunQry("select shoro from sal_mali where   code='" & codesalmali & "'  ", ClsFunction.DataType.Int16).ToString
            TextBox5.Clear()
            TextBox6.Clear()
            j = -1
            k = -1
            TextBox10.Text = "0"
            DataGridView1.DataSource = Nothing

        End If

        If Trim(TextBox1.Text) <> "" Then
            ' A typed code above max_code is refused. Example: stored codes up to 7 give max_code
            ' 8, so 8 is accepted as the next new code and 9 is cleared. Clearing the box runs
            ' this handler again with empty text.
            If Val(TextBox1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""

            End If
        End If

        ' A code of 0 is cleared, which again runs this handler with empty text.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' When the whole text is selected, a digit key clears the box before it is handled. This also
        ' raises TextChanged, which releases the held record.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And ((e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9)) Then TextBox1.Clear()
        ' Enter moves focus to TextBox6 and puts the caret at the end of its text.
        If e.KeyCode = Keys.Enter Then
            ActiveControl = TextBox6
            TextBox6.SelectionStart = Len(TextBox6.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shared by TextBox1 and TextBox6. Any character that IsNumeric rejects, other than backspace,
    ''' is replaced with Chr(0).
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox6.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Moves to the previous code by writing it into TextBox1. TextBox1_TextChanged then releases
    ''' the current code and claims the new one.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Navigation is allowed only while the code shown is the one this form holds, or when both
        ' boxes are empty.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        ' Same condition as in ne. Otherwise the informational message is shown and the code stays
        ' as it is.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

            Dim SqlCmd1111 As New SqlClient.SqlDataAdapter
            Dim myDs1111 As New DataSet
            SqlCmd1111.SelectCommand = New SqlCommand()
            SqlCmd1111.SelectCommand.Connection = Form_voroda.con
            If Trim(TextBox1.Text) = "" Then

                ' With no code entered, this finds the highest stored code, since every stored
                ' code is below max_code. Example: codes 1, 2 and 5 give max_code 6, so 5 is
                ' shown.
                SqlCmd1111.SelectCommand.CommandText = "SELECT max(code) FROM  mojode_aval_dore_m  where  code < '" & max_code() & "' and salmali=@salmali"
            Else
                ' Otherwise it takes the nearest lower code. Example: from 5, with codes 1, 2 and
                ' 5 stored, it gives 2.
                SqlCmd1111.SelectCommand.CommandText = "SELECT max(code) FROM  mojode_aval_dore_m  where  code < @code and salmali=@salmali"
                SqlCmd1111.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            End If
            SqlCmd1111.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            SqlCmd1111.SelectCommand.CommandType = CommandType.Text
            SqlCmd1111.Fill(myDs1111, "factor_b_kharid1")
            ' MAX returns NULL when no lower code exists, and TextBox1 is then left as it is.
            If Not IsDBNull(myDs1111.Tables("factor_b_kharid1").Rows(0).Item(0)) Then TextBox1.Text = myDs1111.Tables("factor_b_kharid1").Rows(0).Item(0)
            myDs1111 = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

    ''' <summary>
    ''' Moves to the next higher code in the same way as the previous button. Example: from 2, with
    ''' codes 1, 2 and 5 stored, it goes to 5; from 5, MIN is NULL and nothing changes.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then


            Dim SqlCmd1111 As New SqlClient.SqlDataAdapter
            Dim myDs1111 As New DataSet
            SqlCmd1111.SelectCommand = New SqlCommand()
            SqlCmd1111.SelectCommand.Connection = Form_voroda.con
            SqlCmd1111.SelectCommand.CommandText = "SELECT min(code)  FROM  mojode_aval_dore_m  where  code > @code and salmali=@salmali"
            SqlCmd1111.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            SqlCmd1111.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            SqlCmd1111.SelectCommand.CommandType = CommandType.Text
            SqlCmd1111.Fill(myDs1111, "factor_b_kharid1")
            If Not IsDBNull(myDs1111.Tables("factor_b_kharid1").Rows(0).Item(0)) Then TextBox1.Text = myDs1111.Tables("factor_b_kharid1").Rows(0).Item(0)
            myDs1111 = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub


    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Strips the slashes and reformats the digits. Example: "14020101" becomes "1402/01/01",
        ' and stripping that text again gives the same digits.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)

    End Sub
    ''' <summary>
    ''' Converts a Persian-calendar date written as yyyy/mm/dd into a Gregorian date string, using
    ''' PersianCalendar and the current culture's short date format. Every failure returns 0, which
    ''' becomes the string "0". Failures are text that isn't numeric once the slashes are removed, a
    ''' length other than 10, and values that ToDateTime rejects.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String

        'بررسی مقدار ورودی
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0
        End If

        Try

            'بررسی طول تاریخ
            If ShamsiDate.Length <> 10 Then
                Return 0
            End If

            Dim PerCal As New System.Globalization.PersianCalendar
            Dim dt As DateTime

            ' Year, month and day are read from fixed positions 0, 5 and 8, so the separators must
            ' sit at positions 4 and 7.
            dt = PerCal.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
            Return CStr(dt.ToShortDateString)


        Catch ex As Exception
            Return 0
        End Try

    End Function


End Class
