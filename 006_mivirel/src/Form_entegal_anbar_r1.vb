' Drives a form that browses, opens and locks numbered entegal_anbar documents within the current
' salmali. Every change of the code in TextBox1 goes through TextBox1_TextChanged, whether the
' code is typed, cleared by ne or set by the previous and next buttons. That handler first
' releases the document held in TextBox22 by resetting falag, deleting its incomplete rows and
' removing its FrmFlag entry. It then refuses the new code if FrmFlagShow shows another user on
' it, or else marks it with falag '1', records a FrmFlag row, loads its totals and calls db_show.
' max_code bounds both navigation and manual entry, and ShamsiToMiladi converts a slash-separated
' Persian calendar date to a Gregorian short date string.
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class Form_entegal_anbar_r1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton

    Dim con As SqlConnection
    ''' <summary>
    ''' Takes the first column of the FrmFlagShow row when another user holds the requested code,
    ''' and is empty otherwise.
    ''' </summary>
    Dim namekarbar As String
    ''' <summary>
    ''' Both are set to -1 each time the form is cleared for a new or refused code.
    ''' </summary>
    Dim j, k As Integer

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal built by
    ''' concatenation; for example a'b becomes a''b.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function


    ''' <summary>
    ''' Returns one more than the largest code stored for the current salmali, or 1 when the salmali
    ''' has none, so it is the next free number: with a largest code of 41 it returns 42. A null
    ''' codesalmali is sent as an empty string.
    ''' </summary>
    Private Function max_code() As Integer
        Dim max As Integer
        Dim sqad As New SqlDataAdapter
        Dim dts As New DataSet


        sqad.SelectCommand = New SqlCommand
        sqad.SelectCommand.Connection = Form_voroda.con
        sqad.SelectCommand.CommandText = "SELECT max(code) as [max] FROM entegal_anbar  where salmali=@salmali"
        sqad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

        sqad.SelectCommand.CommandType = CommandType.Text
        sqad.Fill(dts, "vahed_kala")
        ' MAX over no rows still returns one row holding NULL, which is why Rows(0) is read
        ' without a count check and the NULL case falls back to 1.
        If (IsDBNull(dts.Tables("vahed_kala").Rows(0)(0)) = False) Then

            max = dts.Tables("vahed_kala").Rows(0)(0) + 1
        Else : max = 1

        End If
        dts = Nothing
        Return max
    End Function


    ''' <summary>
    ''' Clears the form for a new document only when TextBox10 is nonzero, TextBox1 is blank or the
    ''' grid has no rows; otherwise it tells the user the current form number has not been recorded
    ''' and changes nothing.
    ''' </summary>
    Private Sub ne()
        If (Val(TextBox10.Text) <> 0) Or (Trim(TextBox1.Text) = "") Or DataGridView1.Rows.Count < 1 Then
            TextBox2.Enabled = True
            ' Clearing TextBox1 fires TextBox1_TextChanged, which releases the lock on the code
            ' kept in TextBox22 before the other fields are reset.
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()
            TextBox8.Clear()
            TextBox21.Clear()
            TextBox21.BackColor = Color.White
            ' Refilled from Form_main.data1; the assignment passes through TextBox2_TextChanged,
            ' which reformats it with slashes.
            TextBox2.Text = RTrim(Form_main.data1)

            Me.ActiveControl = TextBox2

            j = -1
            k = -1
            TextBox10.Text = "0"
            DataGridView1.DataSource = Nothing
            TextBox2.SelectAll()
        Else

            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If


    End Sub


    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    ''' <summary>
    ''' Reads the entagal_anbar column of the vorod row for the logged-in user and disposes the form
    ''' when it is False, so users without that flag never get to use it. Rows(0) assumes the user's
    ''' vorod row exists.
    ''' </summary>
    Private Sub Form_entegal_anbar_r_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tblkarbar As New DataTable
        tblkarbar = objDbfunctions.FunQry("SELECT entagal_anbar FROM vorod where code ='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable)
        If tblkarbar.Rows(0)(0) = False Then
            Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Sets the grid's alternating row colour and, when no code is loaded (blank or -1), starts the
    ''' form through ne so the fields are cleared and TextBox2 gets its default text.
    ''' </summary>
    Private Sub Form23_entegal_anbar_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        Try

        Catch ex As Exception

        End Try

        Dim AlignmentStyle As New DataGridViewCellStyle()
        AlignmentStyle.Alignment = DataGridViewContentAlignment.BottomRight


        Dim DataGridView1DefaultCellStyle As New DataGridViewCellStyle()
        DataGridView1DefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridView1DefaultCellStyle

        Dim CurrencyCellStyle As New DataGridViewCellStyle()
        CurrencyCellStyle.Format = "c"
        CurrencyCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then

            ne()
        End If
        TextBox3.BackColor = Color.White
        TextBox7.BackColor = Color.White

    End Sub


    ''' <summary>
    ''' Central handler for every code change. It releases the previously held code, then refuses
    ''' the new code if another user holds it, opens and locks it if it exists, or clears the fields
    ''' if it does not; the labels aa and bb join these paths, and bb finally checks the code
    ''' against max_code.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try

        Catch ex As Exception

        End Try

        ' TextBox22 holds the code this form locked last, so any other code in TextBox1 means that
        ' lock must be given up first.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then


            Dim cmd21 As New SqlCommand
            cmd21.Connection = Form_voroda.con
            ' Resets falag to '0' so the released document is no longer marked open;
            ' ExecuteNonQuery needs Form_voroda.con already open, unlike Fill, which opens a
            ' closed connection itself.
            cmd21.CommandText = " update entegal_anbar set falag='0' where code='" & Val(TextBox22.Text) & "' and salmali=@salmali"
            cmd21.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd21.CommandType = CommandType.Text
            cmd21.ExecuteNonQuery()

            Dim cmd2 As New SqlCommand
            cmd2.Connection = Form_voroda.con
            ' Removes rows of the released document whose mablag_k is zero or null or whose code_k
            ' is empty or null, so incomplete lines are not left behind.
            cmd2.CommandText = " delete from  entegal_anbar  where code=" & Val(TextBox22.Text) & " and  (mablag_k=0 or mablag_k is null or code_k='' or code_k is null) and salmali=@salmali"
            cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()

            ' Drops this user's FrmFlag entry for the released code, matched on the form Name, the
            ' user code in Form_voroda.TextBox3 and the salmali in Form_main.TextBox5.
            objDbfunctions.FunQry(" delete  from FrmFlag where FrmName='" & SqlText(Name.Trim) & "'  " & " and CodeKarbar =" & Val(Form_voroda.TextBox3.Text) & "  and code =" & Val(TextBox22.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "  ", ClsFunction.DataType.DataTable)

            ' Emptying TextBox22 records that nothing is held, so later changes skip this release
            ' block until a new code is locked.
            TextBox22.Clear()

        End If


        '---------------------------------------------
        Dim tblflag As New DataTable
        ' Looks for a lock on the new code held by any user other than the current one; a hit
        ' sends control straight to the refusal message below.
        tblflag = objDbfunctions.FunQry(" select * from FrmFlagShow where FrmName='" & SqlText(Name.Trim) & "' " & " and CodeKarbar <>" & Val(Form_voroda.TextBox3.Text) & " and code =" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "  ", ClsFunction.DataType.DataTable)

        namekarbar = ""
        If (tblflag.Rows.Count > 0) Then
            namekarbar = Trim(tblflag.Rows(0)(0).ToString)


        Else

            Dim sqad2 As New SqlDataAdapter
            Dim dts2 As New DataSet

            sqad2.SelectCommand = New SqlCommand
            sqad2.SelectCommand.Connection = Form_voroda.con
            sqad2.SelectCommand.CommandText = "SELECT falag  FROM  entegal_anbar  where code=@code and salmali=@salmali"
            sqad2.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            sqad2.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            sqad2.SelectCommand.CommandType = CommandType.Text
            sqad2.Fill(dts2, "sanad_f")
            ' A code with no entegal_anbar row jumps to aa, which clears the fields but keeps the
            ' typed code so it can be used as a new number.
            If dts2.Tables("sanad_f").Rows.Count > 0 Then

                If dts2.Tables("sanad_f").Rows.Count > 0 Then

                    Dim cmd2 As New SqlCommand
                    cmd2.Connection = Form_voroda.con
                    ' Marks the document as open with falag '1'; TextBox22 and the FrmFlag insert
                    ' record the lock so the next code change can release it.
                    cmd2.CommandText = " update entegal_anbar set falag='1' where code=@code and salmali=@salmali"
                    cmd2.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd2.CommandType = CommandType.Text
                    cmd2.ExecuteNonQuery()

                    TextBox22.Text = Trim(TextBox1.Text)

                    objDbfunctions.FunQry(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali)values('" & SqlText(Form_voroda.TextBox3.Text) & "','" & SqlText(Name.Trim) & "','" & SqlText(TextBox1.Text.Trim) & "','" & SqlText(codesalmali) & "')", ClsFunction.DataType.DataTable)

                    ' Reuses the adapter, so the @code and @salmali parameters added earlier are
                    ' still attached; the code itself is put into the text through Val.
                    sqad2.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entegal_anbar where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
                    sqad2.SelectCommand.CommandType = CommandType.Text
                    sqad2.Fill(dts2, "factor_kh921")

                    ' An aggregate without GROUP BY always returns one row; when no sums exist,
                    ' the DBNull values turn into empty strings through ToString.
                    If dts2.Tables("factor_kh921").Rows.Count > 0 Then

                        TextBox5.Text = Trim(dts2.Tables("factor_kh921").Rows(0)(0).ToString)
                        TextBox4.Text = Trim(dts2.Tables("factor_kh921").Rows(0)(1).ToString)

                    End If
                    db_show()
                    ' Skips both clearing blocks so the loaded document stays on screen.
                    GoTo bb

                End If

            Else
                GoTo aa
            End If
        End If
        ' Reached only when another user holds the code: shows a stop message, then clears the
        ' detail fields while TextBox1 keeps the refused code and nothing new is locked.
        Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        TextBox2.Enabled = True
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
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
        GoTo bb

' Path for a code with no stored rows; it does the same clearing as the refusal path but shows no
' message and does not move focus.
aa:
        TextBox2.Enabled = True
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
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

bb:
        ' Codes other than blank and 1 may not exceed max_code, the next free number: with a
        ' largest stored code of 12, entering 13 is accepted as new while 14 is refused and
        ' cleared.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "1" Then
            If Val(TextBox1.Text) > max_code() Then

                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Clearing here re-enters TextBox1_TextChanged with an empty code.
                TextBox1.Text = ""
            End If

        End If

        If Trim(TextBox1.Text) = "0" Then TextBox1.Clear()

    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' When the whole text is selected, a digit key starts the number afresh, and the clear
        ' itself releases the current document through TextChanged.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And ((e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9)) Then TextBox1.Clear()


        If e.KeyCode = Keys.Enter And (Trim(TextBox1.Text) <> "") Then


            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Shared by TextBox6, TextBox1 and TextBox8: only digits and backspace (Chr(8)) get through,
    ''' and any other key is blanked out before it reaches the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, TextBox1.KeyPress, TextBox8.KeyPress

        If Not (IsNumeric(e.KeyChar)) And Not (e.KeyChar = Chr(8)) Then
            e.KeyChar = ""
        End If

    End Sub



    ''' <summary>
    ''' Moves to the previous code, the largest stored code below the current one; when TextBox1 is
    ''' blank it searches below max_code instead, which gives the highest existing code. With codes
    ''' 3, 7 and 9, a current 7 yields 3 and a blank box yields 9. Setting TextBox1 runs
    ''' TextBox1_TextChanged, which releases the old lock and opens the new code.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        If (Val(TextBox10.Text) <> 0) Or (Trim(TextBox1.Text) = "") Or DataGridView1.Rows.Count < 1 Then


            Dim sqad1 As New SqlDataAdapter
            Dim dts1 As New DataSet

            sqad1.SelectCommand = New SqlCommand
            sqad1.SelectCommand.Connection = Form_voroda.con

            If Trim(TextBox1.Text) = "" Then
                sqad1.SelectCommand.CommandText = "SELECT max(code) FROM  entegal_anbar  where  code < '" & max_code() & "' and salmali=@salmali"
            Else
                sqad1.SelectCommand.CommandText = "SELECT max(code) FROM  entegal_anbar  where  code < @code and salmali=@salmali"
                sqad1.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            End If
            sqad1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            sqad1.SelectCommand.CommandType = CommandType.Text
            sqad1.Fill(dts1, "factor_b_kharid1")

            ' MAX returns NULL when no smaller code exists, so at the first code TextBox1 is left
            ' unchanged.
            If (IsDBNull(dts1.Tables("factor_b_kharid1").Rows(0)(0)) = False) Then

                TextBox1.Text = dts1.Tables("factor_b_kharid1").Rows(0)(0)
            End If
            dts1 = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If



    End Sub

    ''' <summary>
    ''' Moves to the next code, the smallest stored code above TextBox1, under the same guard as ne;
    ''' with codes 3, 7 and 9 a current 7 yields 9, and at the last code the NULL result leaves
    ''' TextBox1 as is.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If (Val(TextBox10.Text) <> 0) Or (Trim(TextBox1.Text) = "") Or DataGridView1.Rows.Count < 1 Then


            Dim sqad2 As New SqlDataAdapter
            Dim dts2 As New DataSet

            sqad2.SelectCommand = New SqlCommand
            sqad2.SelectCommand.Connection = Form_voroda.con
            sqad2.SelectCommand.CommandText = "SELECT min(code)  FROM  entegal_anbar  where  code > @code and salmali=@salmali"
            sqad2.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            sqad2.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            sqad2.SelectCommand.CommandType = CommandType.Text
            sqad2.Fill(dts2, "factor_b_kharid1")

            If (IsDBNull(dts2.Tables("factor_b_kharid1").Rows(0)(0)) = False) Then

                TextBox1.Text = dts2.Tables("factor_b_kharid1").Rows(0)(0)
            End If
            dts2 = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


    End Sub


    ''' <summary>
    ''' Strips slashes, reads the digits with Val and reinserts slashes as ####/##/##, so 12345678
    ''' shows as 1234/56/78; the caret then moves to the end so typing continues after the last
    ''' digit.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub


    ''' <summary>
    ''' Expects a 10-character yyyy/mm/dd string read as a Persian calendar date and returns the
    ''' matching Gregorian date as a short date string in the current culture. Non-numeric input,
    ''' any other length, or values the calendar rejects return "0", since the integer 0 is
    ''' converted to the String result.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not (IsNumeric(ShamsiDate.Replace("/", ""))) Then
            ShamsiToMiladi = 0
            Exit Function
        End If
        Try
            If ShamsiDate.Length <> 10 Then
                ShamsiToMiladi = 0
                Exit Function
            End If
            Dim pr As New PersianCalendar
            ' Year, month and day come from fixed positions 0-3, 5-6 and 8-9, so the separators
            ' must sit at positions 4 and 7; the substrings are converted to integers implicitly.
            Dim dt As DateTime = pr.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
            ShamsiToMiladi = dt.ToShortDateString()
        Catch ex As Exception
            ShamsiToMiladi = 0
            Exit Function
        End Try
    End Function

End Class
