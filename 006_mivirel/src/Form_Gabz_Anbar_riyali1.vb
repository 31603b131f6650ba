' Manages one stock document per code typed into TextBox1, with rows in g_anbar1 (header) and
' g_anbar2 (lines) filtered by code_a from TextBox7, year code codesalmali and noe='a', over the
' shared connection Form_voroda.con. When the code changes, TextChanged first releases the code
' held in TextBox22. It then checks FrmFlagShow for another user's lock, loads the record through
' db_show1 and writes its own FrmFlag lock. The previous and next toolbar buttons only rewrite
' TextBox1, so every navigation goes through that same handler. TextBox22 and karbar carry the
' open code and the loaded-or-new state between events.
Imports System.Data.SqlClient

Partial Public Class Form_Gabz_Anbar_riyali1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents t4 As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents t7 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Set to 0 when the typed code has a header row and is loaded, and to 1 when it has none; the
    ''' lock-conflict path leaves it unchanged.
    ''' </summary>
    Public karbar As Integer
    ''' <summary>
    ''' Both are reset to -1 on every path that moves TextBox1 to a different code.
    ''' </summary>
    Public i, j As Integer
    ''' <summary>
    ''' Takes the first column of another user's FrmFlagShow row for the typed code, and is shown in
    ''' the conflict message.
    ''' </summary>
    Dim namekarbar As String

    ''' <summary>
    ''' Runs on every edit of TextBox1, including edits the code makes itself, so clearing TextBox1
    ''' below re-enters this handler with empty text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim dta As DataTable
        ' TextBox22 holds the code opened earlier; when nothing is open it is empty and Val makes
        ' the cleanup statements target code 0.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim cmw As New SqlCommand

            cmw.Connection = Form_voroda.con
            cmw.CommandText = " update g_anbar1 set falag='0' where code_g='" & Val(TextBox22.Text) & "'and code_a='" & Val(TextBox7.Text) & "'  and salmali='" & codesalmali & "'and  noe='a' "
            cmw.CommandType = CommandType.Text
            cmw.ExecuteNonQuery()


            Dim cmw2 As New SqlCommand

            cmw2.Connection = Form_voroda.con
            ' Drops the old document's unfinished lines: any line with zero or null mab_v, empty
            ' or null code_k, or zero or null tadad.
            cmw2.CommandText = " delete from  g_anbar2  where code_g=" & Val(TextBox22.Text) & "and   noe='a' and code_a='" & Val(TextBox7.Text) & "' and  (mab_v=0 or mab_v is null or code_k='' or code_k is null or tadad=0 or tadad  is null) and salmali='" & codesalmali & "'"
            cmw2.CommandType = CommandType.Text
            cmw2.ExecuteNonQuery()

            Dim cmwx As New SqlCommand

            cmwx.Connection = Form_voroda.con
            ' The header is removed only when none of its lines survived, so a document left
            ' without a complete line disappears.
            cmwx.CommandText = " delete from  g_anbar1 where code_a=" & Val(TextBox7.Text) & " and  noe='a' and  code_g=" & Val(TextBox22.Text) & " and    code_g not in (select code_g from g_anbar2 where code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox22.Text) & "and  salmali='" & codesalmali & "' and  noe='a') and salmali='" & codesalmali & "'"
            cmwx.CommandType = CommandType.Text
            cmwx.ExecuteNonQuery()
            ' Removes this user's lock row for the old code before TextBox22 is cleared.
            objDbfunctions.FunQry(" delete  from FrmFlag where FrmName='" & Name.Trim & "'   and CodeKarbar =" & Val(Form_voroda.TextBox3.Text) & "  and code =" & Val(TextBox22.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "  ", ClsFunction.DataType.DataTable)
            TextBox22.Clear()
        End If

        dta = New DataTable
        ' Only locks held by other users count, because of CodeKarbar <> the current user, so
        ' reopening your own code is not blocked.
        dta = objDbfunctions.FunQry(" select * from FrmFlagShow where FrmName='" & Name.Trim & "'  and CodeKarbar <>" & Val(Form_voroda.TextBox3.Text) & " and code =" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text) & "  ", ClsFunction.DataType.DataTable)
        namekarbar = ""

        If dta.Rows.Count > 0 Then
            namekarbar = Trim(dta.Rows(0)(0).ToString)
        Else

            Dim dtadr As New SqlDataAdapter
            Dim dtsdr As New DataSet
            dtadr.SelectCommand = New SqlCommand
            dtadr.SelectCommand.Connection = Form_voroda.con
            dtadr.SelectCommand.CommandText = "SELECT falag  FROM  g_anbar1  where code_g=@code_g and code_a='" & Val(TextBox7.Text) & "' and salmali='" & codesalmali & "' and  noe='a'"
            dtadr.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)

            dtadr.SelectCommand.CommandType = CommandType.Text
            dtadr.Fill(dtsdr, "sanad_f")
            If dtsdr.Tables("sanad_f").Rows.Count > 0 Then
            Else
                ' No header row exists for this code, so control goes to the label-21 reset, which
                ' sets karbar to 1.
                GoTo 21
            End If
            ' Always true here, because an empty result already jumped away above.
            If dtsdr.Tables("sanad_f").Rows.Count > 0 Then



                db_show1()
                Dim cmw As New SqlCommand

                cmw.Connection = Form_voroda.con
                cmw.CommandText = " update g_anbar1 set falag='0' where code_g=@code_g and code_a='" & Val(TextBox7.Text) & "' and salmali='" & codesalmali & "' and  noe='a'"
                cmw.Parameters.AddWithValue("@code_g", TextBox1.Text)
                cmw.CommandType = CommandType.Text
                cmw.ExecuteNonQuery()

                karbar = 0
                TextBox22.Text = Trim(TextBox1.Text)
                ' Writes the lock that the FrmFlagShow lookup of other users will see; single
                ' quotes are doubled so the values stay inside the SQL literals.
                objDbfunctions.FunQry(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali)values('" & Form_voroda.TextBox3.Text.Replace("'", "''") & "','" & Name.Trim & "','" & TextBox1.Text.Trim.Replace("'", "''") & "','" & codesalmali & "')", ClsFunction.DataType.DataTable)

                Dim dta33 As New DataTable
                dta33 = objDbfunctions.FunQry("select code_h from g_anbar where code_g='" & TextBox1.Text.Replace("'", "''") & "'and code_a='" & Val(TextBox7.Text) & "' and salmali='" & codesalmali & "' and  noe='a' ", ClsFunction.DataType.DataTable)
                If dta33.Rows.Count > 0 Then
                    ' Val strips the text to a number, so "0012" shows as 12.
                    TextBox6.Text = Val(dta33.Rows(0)(0).ToString)
                Else
                    TextBox6.Clear()
                End If

                ' Skips both reset blocks and goes straight to the range checks at label 22.
                GoTo 20
            End If
        End If


        ' Reached only when another user holds the code, since both other branches jump past this
        ' block, and namekarbar fills the message.
        Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است" _
         , "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        TextBox2.Enabled = True
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox15.Clear()
        TextBox22.Clear()
        Me.ActiveControl = TextBox2
        TextBox10.Text = "0"
        DataGridView1.DataSource = Nothing
        TextBox2.SelectAll()
        i = -1
        TextBox6.Clear()
        j = -1
        t1.Text = ""
        t2.Text = ""
        t3.Text = ""
        t4.Text = ""
        t5.Text = ""
        t6.Text = ""
        t7.Text = ""
20:     GoTo 22
21:

        ' New-code path: it keeps TextBox1 so a document can be entered under that code and marks
        ' karbar as 1. Unlike the conflict path, it neither moves focus nor clears t7.
        TextBox2.Enabled = True
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox15.Clear()
        TextBox22.Clear()

        TextBox10.Text = "0"
        DataGridView1.DataSource = Nothing
        TextBox2.SelectAll()

        TextBox6.Clear()
        karbar = 1
        i = -1
        j = -1
        t1.Text = ""
        t2.Text = ""
        t3.Text = ""
        t4.Text = ""
        t5.Text = ""
        t6.Text = ""
22:

        ' A code above max_code() is refused, except "1". For example, with max_code() at 40,
        ' typing 55 shows the message and clears TextBox1.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "1" Then
            If Val(TextBox1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد" _
                 , "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBox1.Text = ""
            End If
        End If

        ' Codes above 999999 and a lone "0" are cleared as well, and each clear re-enters this
        ' handler with empty text.
        If Val(TextBox1.Text) > 999999 Then
            TextBox1.Clear()
        End If
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Enter moves on to the date box.
            TextBox2.Focus()

        End If

    End Sub


    Private Sub TextBox8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        ' Digits and backspace pass; any other key is swallowed by replacing it with ChrW(0).
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' When the whole code is selected and a digit is typed, the box is emptied first so the
        ' digit replaces it. That empty text releases the open document through TextChanged.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And IsNumeric(e.KeyChar) Then
            TextBox1.Clear()
        End If
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Steps to the nearest lower code.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If TextBox1.Enabled = False Then
            Exit Sub
        End If

        ' Moving is allowed when TextBox10 is nonzero, TextBox1 is empty or the grid has no rows;
        ' otherwise the "not registered" message appears and TextBox1 stays.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

            Dim dtadr As New SqlDataAdapter
            Dim dtsdr As New DataSet
            dtadr.SelectCommand = New SqlCommand
            dtadr.SelectCommand.Connection = Form_voroda.con
            If Trim(TextBox1.Text) = "" Then
                ' With TextBox1 empty the search starts from max_code(), so the first press lands
                ' on the highest code below it.
                dtadr.SelectCommand.CommandText = "SELECT max(code_g) FROM  g_anbar  where  code_g < '" & max_code() & "'and code_a='" & Val(TextBox7.Text) & "' and salmali='" & codesalmali & "' and  noe='a'"
            Else
                dtadr.SelectCommand.CommandText = "SELECT max(code_g) FROM  g_anbar  where  code_g < @code_g and code_a='" & Val(TextBox7.Text) & "' and salmali='" & codesalmali & "' and  noe='a'"
                dtadr.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)
            End If

            dtadr.SelectCommand.CommandType = CommandType.Text
            dtadr.Fill(dtsdr, "factor_b_kharid1")
            ' MAX with no matching rows still returns one row holding NULL, so Rows(0) exists;
            ' NULL means there is no lower code and TextBox1 is left as is.
            If IsDBNull(dtsdr.Tables("factor_b_kharid1").Rows(0)(0)) = False Then

                ' Assigning TextBox1 raises TextChanged, which releases the current code and opens
                ' this one.
                TextBox1.Text = Trim(dtsdr.Tables("factor_b_kharid1").Rows(0)(0).ToString)

            End If
            dtsdr = Nothing
            Exit Sub

        End If

        Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

    End Sub

    ''' <summary>
    ''' Steps to the nearest higher code under the same guard as the previous button.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If TextBox1.Enabled = False Then
            Exit Sub
        End If

        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

            Dim dtadr As New SqlDataAdapter
            Dim dtsdr As New DataSet
            dtadr.SelectCommand = New SqlCommand
            dtadr.SelectCommand.Connection = Form_voroda.con
            ' For example, with codes 3, 7 and 9 and TextBox1 at 7, MIN returns 9; at 9 it returns
            ' NULL and nothing changes.
            dtadr.SelectCommand.CommandText = "SELECT min(code_g)  FROM  g_anbar  where  code_g > @code_g and code_a='" & Val(TextBox7.Text) & "' and salmali='" & codesalmali & "' and  noe='a'"
            dtadr.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)

            dtadr.SelectCommand.CommandType = CommandType.Text
            dtadr.Fill(dtsdr, "factor_b_kharid1")
            If IsDBNull(dtsdr.Tables("factor_b_kharid1").Rows(0)(0)) = False Then

                TextBox1.Text = Trim(dtsdr.Tables("factor_b_kharid1").Rows(0)(0).ToString)

            End If
            dtsdr = Nothing
            Exit Sub

        End If

        Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Strips slashes, reads the digits as a number and lays them out from the right, so typing
        ' 12345678 shows 1234/56/78. The caret is then moved to the end.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Splits the text into a 4-digit year and 2-digit month and day by fixed positions and
    ''' converts them through PersianCalendar to a Gregorian DateTime.
    ''' </summary>
    Public Function ShamsiToMiladi(ShamsiDate As String) As String
        'shamsi To Miladi
        'format shamsi = 1384/08/04
        If IsNumeric(ShamsiDate.Replace("/", "")) = False Then Return 0
        Try
            ' Positions 0-3, 5-6 and 8-9 are read, so the separators must sit at positions 4 and
            ' 7. The length check ensures the substrings exist, but their characters are not
            ' checked.
            If ShamsiDate.Length <> 10 Then Return 0

            Dim cal As New System.Globalization.PersianCalendar
            Dim dt As Date = cal.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            ' The result follows the current culture's short date pattern.
            Return dt.ToShortDateString
        Catch ex As Exception
            ' Out-of-range parts such as month 13 throw inside ToDateTime and end here, returning
            ' "0" like the other rejects.
            Return 0
        End Try
    End Function

End Class
