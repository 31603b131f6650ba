' Opens forms kept as a header row in SoratjalaseTahvil1 with detail rows in SoratjalaseTahvil2,
' every query filtered to noe='b', the code_a in TextBox7 and the condition in shartsalmalideh.
' Changing TextBox1 triggers its TextChanged handler. That handler releases the code held in
' TextBox22 and checks FrmFlagShow for another user holding the new code. It then either loads the
' form and writes a FrmFlag row or resets the fields. The previous and next buttons only write
' TextBox1.Text and leave the loading to that handler, and every command runs on the shared
' connection Form_voroda.con.
Imports System.Data.SqlClient
Imports System
Imports System.Data
Imports Janus.Windows.GridEX.EditControls
Imports Janus
Imports Janus.Windows
Imports Janus.Data
Imports System.Globalization
Imports Microsoft.Office.Interop


Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' karbar becomes 0 when an existing code is loaded and 1 when the code has no header row; i
    ''' and j are set to -1 whenever the fields are reset.
    ''' </summary>
    Public karbar, i, j As Integer
    ''' <summary>
    ''' shartsalmalideh is pasted directly before "code_a=" in every query, so it must be empty or a
    ''' condition ending in "and" for the SQL to parse; namekarbar holds the other user's name read
    ''' from FrmFlagShow.
    ''' </summary>
    Dim namekarbar, shartsalmalideh As String

    Friend WithEvents TextBox7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox22 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox15 As fensaro.TextboxX_fensaroAll

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            ' Any error from switching databases is swallowed, so the commands below then run on
            ' whatever database the connection already had.
            Form_voroda.con.ChangeDatabase(Fensaro.set_data.DatabaseNameAnbar)
        Catch ex As Exception
        End Try
        ' TextBox22 still holds the previously opened code, so this block runs only when the user
        ' moves from that code to a different one and releases the old one first.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

            Dim cmd_up3 As New SqlCommand
            cmd_up3.Connection = Form_voroda.con
            ' The old header's falag is reset to '0' before any cleanup.
            cmd_up3.CommandText = " update SoratjalaseTahvil1 set falag='0' where code_g='" & Val(TextBox22.Text) & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b' "
            cmd_up3.CommandType = CommandType.Text
            cmd_up3.ExecuteNonQuery()

            Dim cmd_up As New SqlCommand
            cmd_up.Connection = Form_voroda.con
            ' Detail rows with a zero or missing mab_v, code_k or tadad are treated as incomplete
            ' and deleted.
            cmd_up.CommandText = " delete from  SoratjalaseTahvil2  where code_g=" & Val(TextBox22.Text) & "and   noe='b' and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "' and  (mab_v=0 or mab_v is null or code_k='' or code_k is null or tadad=0 or tadad  is null) "
            cmd_up.CommandType = CommandType.Text
            cmd_up.ExecuteNonQuery()

            Dim cmd_up2 As New SqlCommand
            cmd_up2.Connection = Form_voroda.con
            ' The header is deleted only when the previous delete left it with no detail rows, so
            ' an opened but never-filled form does not remain.
            cmd_up2.CommandText = " delete from  SoratjalaseTahvil1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  noe='b' and  code_g=" & Val(TextBox22.Text) & " and    code_g not in (select code_g from SoratjalaseTahvil2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox22.Text) & " and  noe='b') "
            cmd_up2.CommandType = CommandType.Text
            cmd_up2.ExecuteNonQuery()
            ' Removes this user's FrmFlag row for the old code and the year in Form_main.TextBox5,
            ' so other users can open it again.
            objDbfunctions.FunQry(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar ='" & Form_voroda.TextBox3.Text.Replace("'", "''") & "'  and code =" & Val(TextBox22.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "  ", ClsFunction.DataType.DataTable)
            TextBox22.Clear()

        End If
        Dim dt As New DataTable
        ' Looks for a FrmFlagShow row for the same form, code and year under any other user code;
        ' the first column of the first match is shown as the holder's name.
        dt = objDbfunctions.FunQry(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>'" & Form_voroda.TextBox3.Text.Replace("'", "''") & "' and code =" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "  ", ClsFunction.DataType.DataTable)
        namekarbar = ""
        If dt.Rows.Count > 0 Then
            namekarbar = Trim(dt.Rows(0).Item(0).ToString)

            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Enabled = True
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox15.Clear()
            TextBox22.Clear()
            Me.ActiveControl = TextBox2
            TextBox10.Text = "0"
            TextBox6.Clear()
            t1.Text = ""
            t2.Text = ""
            t3.Text = ""
            t4.Text = ""
            t5.Text = ""
            t6.Text = ""
            t7.Text = ""
            Try
                DataGridView1.DataSource = Nothing
            Catch ex As Exception
            End Try
            TextBox2.SelectAll()
            i = -1
            j = -1

        Else
            Dim da3 As New SqlDataAdapter

            Dim ds3 As New DataSet
            da3.SelectCommand = New SqlCommand
            da3.SelectCommand.Connection = Form_voroda.con
            ' A header row for the typed code decides between loading the form and resetting the
            ' fields.
            da3.SelectCommand.CommandText = "SELECT falag  FROM  SoratjalaseTahvil1  where code_g=@code_g and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
            da3.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)
            da3.SelectCommand.CommandType = CommandType.Text
            da3.Fill(ds3, "sanad_f")
            If ds3.Tables("sanad_f").Rows.Count > 0 Then
                If ds3.Tables("sanad_f").Rows.Count > 0 Then


                    ' db_show1 is called before falag is reset and before TextBox22 takes the new
                    ' code.
                    db_show1()
                    Dim cmd_up As New SqlCommand
                    cmd_up.Connection = Form_voroda.con
                    cmd_up.CommandText = " update SoratjalaseTahvil1 set falag='0' where code_g=@code_g and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
                    cmd_up.Parameters.AddWithValue("@code_g", TextBox1.Text)
                    cmd_up.CommandType = CommandType.Text
                    cmd_up.ExecuteNonQuery()

                    karbar = 0
                    ' Remembering the opened code here is what lets the next change of TextBox1
                    ' release it in the block above.
                    TextBox22.Text = Trim(TextBox1.Text)
                    ' Writes this user's FrmFlag row for the code, and the lookup at the top of
                    ' this handler reports this row to other users.
                    objDbfunctions.FunQry(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali)values('" & Form_voroda.TextBox3.Text.Replace("'", "''") & "','" & Me.Name.Trim & "','" & TextBox1.Text.Trim.Replace("'", "''") & "','" & codesalmali & "')", ClsFunction.DataType.DataTable)
                    Dim dt2 As New DataTable
                    ' The code_h read from SoratjalaseTahvil goes to TextBox6 through Val, so a
                    ' non-numeric value shows as 0.
                    dt2 = objDbfunctions.FunQry("select code_h from SoratjalaseTahvil where code_g='" & TextBox1.Text.Replace("'", "''") & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b' ", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        TextBox6.Text = Val(dt2.Rows(0).Item(0).ToString)
                    Else
                        TextBox6.Clear()
                    End If
                End If
            Else
                TextBox2.Enabled = True
                TextBox2.Text = RTrim(Form_main.data1)
                TextBox3.Clear()
                TextBox4.Clear()
                TextBox5.Clear()
                TextBox15.Clear()
                TextBox22.Clear()

                TextBox6.Clear()
                t1.Text = ""
                t2.Text = ""
                t3.Text = ""
                t4.Text = ""
                t5.Text = ""
                t6.Text = ""
                t7.Text = ""
                TextBox10.Text = "0"
                Try
                    DataGridView1.DataSource = Nothing
                Catch ex As Exception
                End Try
                TextBox2.SelectAll()
                ' No header exists for this code, so the fields are cleared with the date preset
                ' from Form_main.data1 and karbar is set to 1.
                karbar = 1
                i = -1
                j = -1
            End If

        End If

        ' Codes other than blank and "1" must not exceed max_code(); clearing TextBox1 raises this
        ' handler again with empty text.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "1" Then
            If Val(TextBox1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""
            End If
        End If
        ' Codes above 999999 and the code "0" are cleared as well.
        If Val(TextBox1.Text) > 999999 Then
            TextBox1.Clear()
        End If

        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any keystroke that is neither a digit nor Backspace is swallowed by replacing it with
    ''' Chr(0).
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress

        If Not IsNumeric(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' When the whole text is selected, typing a digit first clears the box, which raises
        ' TextChanged with empty text and so releases the held code.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And IsNumeric(e.KeyChar) Then
            TextBox1.Clear()
        End If
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If TextBox1.Enabled = False Then
            Exit Sub
        End If

        ' Moving is allowed only when TextBox10 is non-zero, the code box is blank, or the grid
        ' has no rows; otherwise a message says the current form number is not saved.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

            Dim da3 As New SqlDataAdapter
            Dim ds3 As New DataSet
            da3.SelectCommand = New SqlCommand
            da3.SelectCommand.Connection = Form_voroda.con
            If Trim(TextBox1.Text) = "" Then
                ' With a blank code this finds the largest code below max_code(); otherwise it
                ' finds the largest code below the current one, e.g. codes 3, 5, 8 with 8 shown
                ' gives 5.
                da3.SelectCommand.CommandText = "SELECT max(code_g) FROM  SoratjalaseTahvil  where  code_g < '" & max_code() & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
            Else
                da3.SelectCommand.CommandText = "SELECT max(code_g) FROM  SoratjalaseTahvil  where  code_g < @code_g and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
                da3.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)
            End If

            da3.SelectCommand.CommandType = CommandType.Text
            da3.Fill(ds3, "factor_b_kharid1")
            ' MAX over no rows still returns one row holding NULL, so Rows(0) exists and the NULL
            ' check keeps the current code; writing TextBox1.Text loads the found code through
            ' TextChanged.
            If Not IsDBNull(ds3.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
                TextBox1.Text = Trim(ds3.Tables("factor_b_kharid1").Rows(0).Item(0).ToString)
            End If
            ds3 = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click


        If TextBox1.Enabled = False Then
            Exit Sub
        End If


        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then


            Dim da3 As New SqlDataAdapter
            Dim ds3 As New DataSet
            da3.SelectCommand = New SqlCommand
            da3.SelectCommand.Connection = Form_voroda.con
            ' Finds the smallest code above the current one, e.g. codes 3, 5, 8 with 5 shown gives
            ' 8; when none is found the NULL check below leaves TextBox1 unchanged.
            da3.SelectCommand.CommandText = "SELECT min(code_g)  FROM  SoratjalaseTahvil  where  code_g > @code_g and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b'"
            da3.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)
            da3.SelectCommand.CommandType = CommandType.Text
            da3.Fill(ds3, "factor_b_kharid1")
            If Not IsDBNull(ds3.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
                TextBox1.Text = Trim(ds3.Tables("factor_b_kharid1").Rows(0).Item(0).ToString)
            End If
            ds3 = Nothing

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

    End Sub


    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Removes slashes and reformats the number as ####/##/##, so typing 12345678 shows
        ' "1234/56/78"; the handler fires once more for its own change, and the text then stays
        ' the same.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        ' Writing Text moves the caret, so it is put back at the end to let typing continue.
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' A non-numeric value, a length other than 10, or a failed conversion all return 0, which
        ' the String return type turns into "0".
        If IsNumeric(ShamsiDate.Replace("/", "")) = False Then
            Return 0
        End If

        Try
            If ShamsiDate.Length <> 10 Then
                Return 0
            End If

            Dim objShamsi As New System.Globalization.PersianCalendar()

            ' The year, month and day are read from fixed positions 0–3, 5–6 and 8–9, so the input
            ' must be in yyyy/mm/dd form; the result is formatted by ToShortDateString in the
            ' current culture.
            Dim miladi As Date = objShamsi.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            ShamsiToMiladi = miladi.ToShortDateString()

        Catch ex As Exception
            Return 0

        End Try
    End Function
End Class
