' Lets the user open, browse and reset records of table entegal_anbar_m, selected by the number in
' TextBox1 and by codesalmali, through the shared connection Form_voroda.con. Every change of
' TextBox1 runs one path: it releases the code last held in TextBox22 and deletes that code's rows
' with empty tadad or code_k, then checks falag for the new code, sets it to '1', calls db_show
' and shows the sum of tadad in TextBox5. The previous and next buttons only write a code into
' TextBox1, so they load records through that same path. ne and these buttons leave the current
' record only when TextBox10 is nonzero, TextBox1 is blank or the grid has no rows; otherwise they
' show a message instead.
Imports System.Data
Imports System.Math
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Globalization
Partial Public Class Form_entegal_anbar_m
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim con As SqlConnection
    Private j As Integer
    Private k As Integer

    ''' <summary>
    ''' Returns one more than the highest code for the current codesalmali, or 1 when there are
    ''' none. MAX always returns one row, NULL for no matches, so Rows(0) exists. Example: highest
    ''' code 57 gives 58. TextChanged uses it as the upper limit for a typed number, and the
    ''' previous button uses it as the starting point.
    ''' </summary>
    Private Function max_code() As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT max(code) as [max] FROM entegal_anbar_m  where salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "vahed_kala")
        If Not IsDBNull(ds.Tables("vahed_kala").Rows(0).Item(0)) Then
            max_code = (ds.Tables("vahed_kala").Rows(0).Item(0) + 1)
        Else
            max_code = 1
        End If
        ds = Nothing
    End Function
    Private Sub ne()
        ' Same guard as the previous and next buttons. When it fails, nothing is cleared and only
        ' the message is shown.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox2.Enabled = True
            ' Clearing TextBox1 raises TextChanged before the other fields are reset. That handler
            ' releases falag for the code in TextBox22, deletes its empty rows and then takes its
            ' no-record branch.
            TextBox1.Clear()
            TextBox2.Clear()

            TextBox3.Clear()

            TextBox5.Clear()
            TextBox6.Clear()
            TextBox8.Clear()

            TextBox21.Clear()
            TextBox21.BackColor = Color.White
            ' The value passes through TextBox2_TextChanged, which reformats it with the
            ' ####/##/## mask.
            TextBox2.Text = RTrim(Form_main.data1)

            Me.ActiveControl = TextBox2
            j = -1
            k = -1
            TextBox10.Text = "0"
            DataGridView1.DataSource = Nothing

            TextBox2.SelectAll()
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub


    Private Sub Form23_entegal_anbar_m_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
        Catch ex As Exception

        End Try

        Dim style As New DataGridViewCellStyle
        Dim style_bw As New DataGridViewCellStyle
        Dim style_f As New DataGridViewCellStyle



        style_f.Alignment = DataGridViewContentAlignment.BottomRight

        style_bw.BackColor = Color.WhiteSmoke

        ' Only style_bw is attached to the grid here, which gives alternating rows a WhiteSmoke
        ' background.
        DataGridView1.AlternatingRowsDefaultCellStyle = style_bw


        style.Format = "c"
        style.Alignment = DataGridViewContentAlignment.MiddleRight


        ' A blank TextBox1 or "-1" starts a fresh entry. ne still applies its own guard, so for
        ' "-1" the reset happens only if TextBox10 is nonzero or the grid is empty.
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then
            ne()
        End If

        TextBox3.BackColor = Color.White
        TextBox7.BackColor = Color.White
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
        Catch ex As Exception

        End Try


        ' TextBox22 holds the code this form last locked. When TextBox1 moves to another value,
        ' that code's falag goes back to '0' and its rows with zero or null tadad, or with empty
        ' code_k, are deleted. With TextBox22 empty, Val gives 0, so both statements target code
        ' 0.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim cmd_rb As New SqlCommand
            cmd_rb.Connection = Form_voroda.con
            cmd_rb.CommandText = " update entegal_anbar_m set falag='0' where code='" & Val(TextBox22.Text) & "' and salmali=@salmali"
            cmd_rb.Parameters.AddWithValue("@salmali", codesalmali)
            cmd_rb.CommandType = CommandType.Text
            cmd_rb.ExecuteNonQuery()

            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " delete from  entegal_anbar_m " & " where code=" & Val(TextBox22.Text) & " and  (tadad=0 or tadad is null or code_k='' or code_k is null) and salmali=@salmali"
            cmd.Parameters.AddWithValue("@salmali", codesalmali)
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()

            ' Emptying TextBox22 makes the release run once for each opened code.
            TextBox22.Clear()
        End If




        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT falag  FROM  entegal_anbar_m  where code=@code and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad_f")
        ' Rows exist only when the typed code is already stored. Only the first row's falag is
        ' read.
        If ds.Tables("sanad_f").Rows.Count > 0 Then
            ' When falag is "1", the fields are reset but TextBox1 keeps the number. TextBox22
            ' stays empty, so a later change does not release a lock this form never took.
            If Trim(ds.Tables("sanad_f").Rows(0).Item(0).ToString) = "1" Then
                Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                TextBox2.Enabled = True
                TextBox2.Clear()

                TextBox3.Clear()

                TextBox5.Clear()
                TextBox6.Clear()
                TextBox8.Clear()

                TextBox21.Clear()
                TextBox21.BackColor = Color.White
                TextBox2.Text = RTrim(Form_main.data1)

                Me.ActiveControl = TextBox2
                j = -1
                k = -1
                TextBox10.Text = "0"
                DataGridView1.DataSource = Nothing

            Else
                ' The lock is written only where falag is not already "1", before the rows are
                ' shown. If another form took it in between, no row changes and this one backs off.
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update entegal_anbar_m set falag='1' where code=@code and salmali=@salmali and (falag is null or falag<>'1')"
                cmd.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)
                cmd.CommandType = CommandType.Text
                If cmd.ExecuteNonQuery() = 0 Then
                    Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox1.Clear()
                    Exit Sub
                End If
                ' From here on, changing TextBox1 releases this code.
                TextBox22.Text = Trim(TextBox1.Text)
                db_show()

                ' The adapter is reused, so the @salmali parameter added above still binds. The
                ' sum goes into a new table in the same DataSet, and a NULL sum shows as a blank
                ' TextBox5.
                da.SelectCommand.CommandText = "SELECT sum(tadad) FROM  entegal_anbar_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"

                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "factor_kh921")
                If ds.Tables("factor_kh921").Rows.Count > 0 Then

                    TextBox5.Text = Trim(ds.Tables("factor_kh921").Rows(0).Item(0).ToString)
                End If


            End If
        Else
            ' No stored rows for this code, so the fields are reset for a new entry. Unlike ne,
            ' focus is not moved to TextBox2.
            TextBox2.Enabled = True
            TextBox2.Clear()

            TextBox3.Clear()

            TextBox5.Clear()
            TextBox6.Clear()
            TextBox8.Clear()

            TextBox21.Clear()
            TextBox21.BackColor = Color.White
            TextBox2.Text = RTrim(Form_main.data1)


            j = -1
            k = -1
            TextBox10.Text = "0"
            DataGridView1.DataSource = Nothing
        End If

        ' "1" and blank are exempt. Example: with highest code 57, max_code gives 58, so 58 is
        ' accepted as the next new number and 59 is rejected. Emptying TextBox1 raises this
        ' handler again with blank text.
        If Trim(Me.TextBox1.Text) <> "" And Trim(Me.TextBox1.Text) <> "1" Then
            If Val(TextBox1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBox1.Text = ""
            End If
        End If
        ' A typed "0" is cleared. The Clear raises this handler once more with blank text.
        If Trim(Me.TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' When the whole text is selected, or the box is empty, it is cleared before the key
        ' lands, except for Enter and navigation keys. The TextChanged this raises releases the
        ' open document's lock.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And e.KeyCode <> Keys.Enter And Not (e.KeyCode >= Keys.PageUp And e.KeyCode <= Keys.Down) Then
            TextBox1.Clear()
        End If

        ' Enter with a number in the box moves on to the date box and selects its text for
        ' overtyping.
        If e.KeyCode = Keys.Enter And Trim(TextBox1.Text) <> "" Then

            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Shared by TextBox1, TextBox6 and TextBox8, so these boxes accept only digits and Backspace.
    ''' Setting KeyChar to ChrW(0) drops any other key.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, TextBox1.KeyPress, TextBox8.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Moving away is allowed under the same guard as ne. The new code is loaded by TextChanged
        ' when TextBox1 is assigned.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet

            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' A blank box searches below max_code, which lands on the highest existing code.
            ' Example: codes 3, 5 and 9 give 9 from blank and 3 from 5.
            If Trim(Me.TextBox1.Text) = "" Then
                da.SelectCommand.CommandText = "SELECT max(code) FROM  entegal_anbar_m  where  code < @code and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code", CStr(max_code()))
            Else
                da.SelectCommand.CommandText = "SELECT max(code) FROM  entegal_anbar_m  where  code < @code and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code", Me.TextBox1.Text)
            End If
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)


            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_b_kharid1")
            ' A NULL result means there is no lower code, so TextBox1 stays as it is and nothing
            ' reloads.
            If Not IsDBNull(ds.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
                TextBox1.Text = ds.Tables("factor_b_kharid1").Rows(0).Item(0)
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' The nearest higher code is found with MIN. At the last code, the result is NULL and
            ' the check below leaves TextBox1 unchanged.
            da.SelectCommand.CommandText = "SELECT min(code)  FROM  entegal_anbar_m  where  code > @code and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code", Me.TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_b_kharid1")
            If Not IsDBNull(ds.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
                TextBox1.Text = ds.Tables("factor_b_kharid1").Rows(0).Item(0)
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Slashes are stripped, the digits are read with Val and re-masked as ####/##/##. Example:
        ' 12345678 becomes "1234/56/78". Assigning Text here raises this handler again on the
        ' already formatted text.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        ' Setting Text resets the caret, so it is moved back to the end to keep typing appending
        ' digits.
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub
    ''' <summary>
    ''' Reads a yyyy/mm/dd string by position: characters 0–3 are the year, 5–6 the month and 8–9
    ''' the day; the separators are not checked. The values are converted with PersianCalendar and
    ''' returned as the Gregorian DateTime's short date string in the current culture. Non-numeric
    ''' input, a length other than 10, or an invalid day or month (ToDateTime throws) all return 0,
    ''' which becomes the string "0".
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            ShamsiToMiladi = 0
        Else
            Try
                Dim str As String
                Dim Year, Month, Dayz As Integer
                If ShamsiDate.Length <> 10 Then
                    ShamsiToMiladi = 0
                    Exit Function
                End If

                With ShamsiDate
                    Year = CInt(.Substring(0, 4))
                    Month = CInt(.Substring(5, 2))
                    Dayz = CInt(.Substring(8, 2))
                End With
                Dim FarsiCalendar As PersianCalendar = New PersianCalendar
                Dim dt As DateTime = FarsiCalendar.ToDateTime(Year, Month, Dayz, 0, 0, 0, 0, PersianCalendar.PersianEra)
                str = dt.ToShortDateString
                ShamsiToMiladi = str
            Catch ex As Exception
                ShamsiToMiladi = 0
            End Try
        End If


    End Function


End Class
