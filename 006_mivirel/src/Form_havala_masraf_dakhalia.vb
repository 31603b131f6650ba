' Edits one header row in havala_masraf_dakhali1 and its numbered line rows in
' havala_masraf_dakhali2, all keyed by code_h together with the salmali value from codesalmali,
' over the shared connection Form_voroda.con. Typing a code into TextBox1 drives everything: the
' TextChanged handler releases and tidies the code held before (kept in TextBox22), claims the new
' code by setting its falag to '1', and then loads the header through factor_b_kharid1_show and
' the lines through db_show. ne and FormClosing block leaving a code that has lines but an empty
' TextBox9. FormClosed writes "-1" into TextBox1, so the same handler releases the held code
' before Shown resets the form on reuse. ShamsiToMiladi is a standalone date converter.
Imports System.data.sqlclient
Imports System.Globalization

Partial Public Class Form_havala_masraf_dakhalia
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox22 holds the code whose header this form has marked with falag '1'. The TextChanged
    ''' handler compares it with TextBox1 to know when that mark must be released.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    Dim con As SqlConnection
    Dim j, k As Integer


    ''' <summary>
    ''' The two pairs of hover handlers show TextBox13 while the pointer is over ButtonX3 and
    ''' TextBox14 while it is over ButtonX1, and hide each box again on leave.
    ''' </summary>
    Private Sub Button1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ButtonX3.MouseLeave
        TextBox13.Visible = False
    End Sub

    Private Sub Button1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ButtonX3.MouseEnter
        TextBox13.Visible = True
    End Sub

    Private Sub Button2_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ButtonX1.MouseEnter

        TextBox14.Visible = True

    End Sub

    Private Sub Button2_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ButtonX1.MouseLeave
        TextBox14.Visible = False

    End Sub


    ''' <summary>
    ''' Loads the lines of the current code twice. The first pass binds only column 0, because the
    ''' renumbering step reads only that column. The second pass binds all eleven columns to the
    ''' freshly renumbered rows.
    ''' </summary>
    Sub db_show()

        ' Commits any pending cell edit before the grid is unbound. If the commit throws, the
        ' pending edit is discarded and the lines are still reloaded.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            DataGridView1.CancelEdit()
        End Try
        ' Unbinding first stops the grid from showing the previous code's rows while the new query
        ' runs.
        DataGridView1.DataSource = Nothing
        Dim con_adapter_c_r As New SqlDataAdapter
        Dim ds_sh2 As New DataSet
        con_adapter_c_r.SelectCommand = New SqlCommand
        con_adapter_c_r.SelectCommand.Connection = Form_voroda.con
        con_adapter_c_r.SelectCommand.CommandText = "SELECT * FROM  havala_masraf_dakhali2 where code_h=@code_h and salmali=@salmali"
        con_adapter_c_r.SelectCommand.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
        con_adapter_c_r.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        con_adapter_c_r.SelectCommand.CommandType = CommandType.Text
        con_adapter_c_r.Fill(ds_sh2, "factor_kh22")
        Dim DataView1_f_show As DataView
        DataGridView1.AutoGenerateColumns = False
        DataView1_f_show = New DataView(ds_sh2.Tables("factor_kh22"))
        ' Sorting by r puts the grid rows in ascending r order, and the renumbering loop below
        ' depends on that order.
        DataView1_f_show.Sort = "r"
        DataGridView1.DataSource = DataView1_f_show
        DataGridView1.Columns(0).DataPropertyName = "r"


        If DataGridView1.Rows.Count > 0 Then

            ' Compacts the line numbers to 1..n in sorted order. For example, rows with r values
            ' 2, 5 and 9 become 1, 2 and 3. Because the values are ascending, each new value i+1
            ' is never above the old one, so a row is never moved onto a number still held by a
            ' row not yet renumbered.
            For i = 0 To DataGridView1.Rows.Count - 1

                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update havala_masraf_dakhali2 set r=@r  where code_h=@code_h and salmali=@salmali and r=@r_old"
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@r", i + 1)
                cmd.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
                cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd.Parameters.AddWithValue("@r_old", Val(DataGridView1.Rows(i).Cells(0).Value.ToString))
                cmd.ExecuteNonQuery()
            Next

        End If


        ' The adapter keeps its connection and both parameters, so this refill reads the
        ' renumbered rows. It stores them under a second table name in the same DataSet, and that
        ' table becomes the final grid source.
        con_adapter_c_r.SelectCommand.CommandText = "SELECT * FROM  havala_masraf_dakhali2 where code_h=@code_h and salmali=@salmali"

        con_adapter_c_r.SelectCommand.CommandType = CommandType.Text
        con_adapter_c_r.Fill(ds_sh2, "factor_b_kharid2")
        Dim DataView1_f_show2 As DataView
        DataGridView1.AutoGenerateColumns = False
        DataView1_f_show2 = New DataView(ds_sh2.Tables("factor_b_kharid2"))
        DataView1_f_show2.Sort = "r"
        DataGridView1.DataSource = DataView1_f_show2
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_a"
        DataGridView1.Columns(2).DataPropertyName = "name_a"
        DataGridView1.Columns(3).DataPropertyName = "code_k"
        DataGridView1.Columns(4).DataPropertyName = "name_k"
        DataGridView1.Columns(5).DataPropertyName = "vahad"
        DataGridView1.Columns(6).DataPropertyName = "tadad"
        DataGridView1.Columns(7).DataPropertyName = "mablag_v"
        DataGridView1.Columns(8).DataPropertyName = "mablag_k"
        DataGridView1.Columns(9).DataPropertyName = "code_k_g"
        DataGridView1.Columns(10).DataPropertyName = "code_k_k"
        ' Clears the default selection of the first cell after binding.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If
        ds_sh2 = Nothing
    End Sub

    ''' <summary>
    ''' Fills the header fields from the first matching header row by column position: items 2 to 5
    ''' go to TextBox2, TextBox6, TextBox3 and TextBox9. When no header exists, it resets the fields
    ''' and puts the default text from Form_main.data1 into TextBox2.
    ''' </summary>
    Private Sub factor_b_kharid1_show()

        Dim con_adapter_c_r As New SqlDataAdapter
        Dim da_sh As New DataSet
        con_adapter_c_r.SelectCommand = New SqlCommand
        con_adapter_c_r.SelectCommand.Connection = Form_voroda.con
        con_adapter_c_r.SelectCommand.CommandText = "SELECT * FROM  havala_masraf_dakhali1 where code_h=@code_h and salmali=@salmali"
        con_adapter_c_r.SelectCommand.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
        con_adapter_c_r.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        con_adapter_c_r.SelectCommand.CommandType = CommandType.Text
        con_adapter_c_r.Fill(da_sh, "factor_b_kharid1")

        If da_sh.Tables("factor_b_kharid1").Rows.Count > 0 Then
            TextBox2.Text = Trim(da_sh.Tables("factor_b_kharid1").Rows(0).Item(2).ToString)

            TextBox6.Text = Trim(da_sh.Tables("factor_b_kharid1").Rows(0).Item(3).ToString)
            TextBox3.Text = Trim(da_sh.Tables("factor_b_kharid1").Rows(0).Item(4).ToString)
            TextBox9.Text = Trim(da_sh.Tables("factor_b_kharid1").Rows(0).Item(5).ToString)

        Else

            TextBox2.Text = RTrim(Form_main.data1)
            ' Places the caret after the default text so typing continues it.
            TextBox2.SelectionStart = Len(TextBox2.Text)
            TextBox6.Text = ""
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            DataGridView1.DataSource = Nothing
        End If
        da_sh = Nothing

    End Sub


    ''' <summary>
    ''' Runs on every edit of TextBox1. Assigning TextBox1.Text inside this handler (clearing "0",
    ''' or clearing a code that is too large) fires it again with the new text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' TextBox9 is cleared before any loading, so it stays empty unless a header row is found
        ' and loaded.
        TextBox9.Clear()

        ' A different code means the previously held one (TextBox22) must be let go. Its falag
        ' goes back to '0', lines missing mablag_k, code_a or code_k are deleted, and its header
        ' is deleted only when no line rows for that code_h remain in the same salmali.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

            Dim cmd3 As New SqlCommand
            cmd3.Connection = Form_voroda.con
            cmd3.CommandText = " update havala_masraf_dakhali1 set falag='0' where code_h=@code_h and salmali=@salmali"
            cmd3.Parameters.AddWithValue("@code_h", CStr(Val(TextBox22.Text)))
            cmd3.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd3.CommandType = CommandType.Text
            cmd3.ExecuteNonQuery()

            Dim cmd2 As New SqlCommand
            cmd2.Connection = Form_voroda.con
            cmd2.CommandText = " delete from  havala_masraf_dakhali2 where code_h=@code_h and   ( mablag_k='0' or mablag_k is null or code_a='0' or code_a is null or code_k=0 or code_k is null) and salmali=@salmali"
            cmd2.Parameters.AddWithValue("@code_h", Val(TextBox22.Text))
            cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()

            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " delete from  havala_masraf_dakhali1 where code_h=@code_h and  code_h not in (select code_h from havala_masraf_dakhali2 where  salmali=@salmali) and salmali=@salmali "
            cmd.Parameters.AddWithValue("@code_h", Val(TextBox22.Text))
            cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
            ' Clearing TextBox22 records that no code is held, so a later edit does not repeat
            ' this cleanup.
            TextBox22.Clear()

        End If

        Dim con_adapter_c_r As New SqlDataAdapter
        Dim da As New DataSet
        con_adapter_c_r.SelectCommand = New SqlCommand
        con_adapter_c_r.SelectCommand.Connection = Form_voroda.con
        con_adapter_c_r.SelectCommand.CommandText = "SELECT falag  FROM  havala_masraf_dakhali1  where code_h=@code_h and salmali=@salmali"
        con_adapter_c_r.SelectCommand.Parameters.AddWithValue("@code_h", TextBox1.Text)
        con_adapter_c_r.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        con_adapter_c_r.SelectCommand.CommandType = CommandType.Text
        con_adapter_c_r.Fill(da, "sanad_f")
        ' A header row is claimed only when its falag is not '1'. A '1' means another open form
        ' already holds the code, so the fields are reset instead of loaded.
        If da.Tables("sanad_f").Rows.Count > 0 Then


            If Trim(da.Tables("sanad_f").Rows(0).Item(0).ToString) <> "1" Then
                factor_b_kharid1_show()
                db_show()


                ' Setting falag to '1' after loading marks the code as held until this form moves
                ' to another code or is closed.
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update havala_masraf_dakhali1 set falag='1' where code_h=@code_h and salmali=@salmali"
                cmd.Parameters.AddWithValue("@code_h", TextBox1.Text)
                cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

                TextBox22.Text = Trim(TextBox1.Text)
            Else
                Pmsgbox.ShowMessage(1, "کد" & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Text = RTrim(Form_main.data1)
                TextBox2.Enabled = True
                Me.ActiveControl = TextBox1
                TextBox1.SelectionStart = Len(TextBox1.Text)
                TextBox6.Text = ""
                TextBox3.Clear()
                TextBox4.Clear()
                TextBox5.Clear()
                TextBox8.Clear()
                TextBox9.Clear()
                TextBox21.Clear()
                TextBox21.BackColor = Color.White
                DataGridView1.DataSource = Nothing
                DataGridView1.Rows.Clear()
                TextBox3.BackColor = Color.White
                ' j and k go back to -1 on every reset in this file.
                j = -1
                k = -1
            End If

        Else

            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.Enabled = True
            TextBox6.Text = ""
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox21.Clear()
            TextBox21.BackColor = Color.White
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            TextBox3.BackColor = Color.White
            j = -1
            k = -1
        End If

        ' A code of "0" is treated as empty.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If

        If Trim(TextBox1.Text) <> "" Then
            ' max_code returns one more than the largest stored code. If the largest code is 41,
            ' then 42 is accepted as a new code and 43 is rejected and cleared.
            If Val(TextBox1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""
            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns max(code_h)+1 within the current salmali, or 1 when the table has no rows for it.
    ''' The MAX aggregate always yields one row, so Rows(0) exists even when the result is NULL.
    ''' </summary>
    Private Function max_code() As Integer
        Dim con_adapter_c_r As New SqlDataAdapter
        Dim ds_sh As New DataSet
        con_adapter_c_r.SelectCommand = New SqlCommand
        con_adapter_c_r.SelectCommand.Connection = Form_voroda.con
        con_adapter_c_r.SelectCommand.CommandText = "SELECT max(code_h) as [max] FROM  havala_masraf_dakhali1  where salmali=@salmali"
        con_adapter_c_r.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        con_adapter_c_r.SelectCommand.CommandType = CommandType.Text
        con_adapter_c_r.Fill(ds_sh, "factor_b_kharid1")
        If IsDBNull(ds_sh.Tables("factor_b_kharid1").Rows(0).Item(0)) = False Then
            max_code = ds_sh.Tables("factor_b_kharid1").Rows(0).Item(0) + 1
        Else
            max_code = 1
        End If
        ds_sh = Nothing
        Return max_code
    End Function
    ''' <summary>
    ''' Starts a new form only when leaving is allowed: TextBox9 is filled, no code is entered, or
    ''' the grid has no rows. Otherwise it shows a message with the code number and changes nothing.
    ''' </summary>
    Private Sub ne()
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            ' Clearing TextBox1 fires its TextChanged handler, which releases any held code before
            ' the remaining fields are reset.
            TextBox1.Clear()
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.Enabled = True
            Me.ActiveControl = TextBox2
            TextBox2.SelectionStart = Len(TextBox2.Text)
            TextBox6.Text = ""
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox21.Clear()
            TextBox21.BackColor = Color.White
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            TextBox3.BackColor = Color.White
            j = -1
            k = -1
            TextBox2.SelectAll()
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub
    Private Sub Form_havala_masraf_dakhali_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Uses the same leave condition as ne. When it fails, the close is cancelled after the
        ' message.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Only the WhiteSmoke alternating-row style is applied to the grid here. Afterwards, an empty
    ''' code or the "-1" left by FormClosed makes a reshown form start blank through ne.
    ''' </summary>
    Private Sub Form25havala_masraf_dakhali_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Dim dataGridViewCellStyle1 As New DataGridViewCellStyle
        dataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dataGridViewCellStyle11 As New DataGridViewCellStyle
        dataGridViewCellStyle11.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle11
        Dim datagridviewcellstyle14 As New DataGridViewCellStyle
        datagridviewcellstyle14.Format = "c"
        datagridviewcellstyle14.Alignment = DataGridViewContentAlignment.MiddleRight

        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then
            ne()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current code's lines that have a zero or null mablag_k, code_a or code_k. The
    ''' predicate is the same one used when a held code is released.
    ''' </summary>
    Private Sub del_k()
        Dim cmd2 As New SqlCommand
        cmd2.Connection = Form_voroda.con
        cmd2.CommandText = " delete from  havala_masraf_dakhali2 where code_h=@code_h and   ( mablag_k='0' or mablag_k is null or code_a='0' or code_a is null or code_k=0 or code_k is null) and salmali=@salmali"
        cmd2.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
        cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Writing "-1" fires TextChanged. Because "-1" differs from TextBox22, the held code is
    ''' released and tidied. Shown later recognises "-1" and resets the form.
    ''' </summary>
    Private Sub Form25havala_masraf_dakhali_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TextBox1.Text = "-1"
    End Sub

    ''' <summary>
    ''' Expects a 10-character Persian date in the form yyyy/MM/dd. It reads the year from
    ''' characters 0–3, the month from 5–6 and the day from 8–9, and returns the Gregorian date as a
    ''' short date string in the current culture.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' The function returns the text "0" (the 0 is converted to a string) when the input is not
        ' digits once the slashes are removed. It also returns "0" when the length is not 10, or
        ' when PersianCalendar rejects the date and throws, for example a month of 13.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0
        Try
            If Not ShamsiDate.Length = 10 Then Return 0
            Dim PDate As New PersianCalendar
            Dim AsDate As DateTime
            Dim Year As Integer = ShamsiDate.Substring(0, 4)
            Dim Month As Integer = ShamsiDate.Substring(5, 2)
            Dim Day As Integer = ShamsiDate.Substring(8, 2)
            AsDate = PDate.ToDateTime(Year, Month, Day, 0, 0, 0, 0, PersianCalendar.PersianEra)
            Return AsDate.ToShortDateString
        Catch ex As Exception
            Return 0
        End Try
    End Function
End Class
