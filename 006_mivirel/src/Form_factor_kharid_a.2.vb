' Edits one invoice made of a header row in factor_kharid1 and line rows in factor_kharid2, both
' keyed by code_f (the number typed in TextBox1) and the fiscal-year value codesalmali, over the
' shared connection Form_voroda.con. Typing a number in TextBox1 releases the invoice held before
' (its number kept in TextBox22), claims the new one through the falag column, and loads it with
' t_ch, which also renumbers the lines' r values. ne1 and the Shown handler reset the form to a
' blank invoice with account code 302. Timer1 keeps a difference of totals current and locks
' TextBox1, and FormClosing refuses to close, while an invoice with lines and a blank TextBox9 is
' open. Clearing TextBox1 on FormClosed runs the release path one last time.
Imports System.Data.SqlClient
Partial Public Class Form_factor_kharid_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to -1 whenever the form falls back to a blank invoice (ne1, the Shown handler and both
    ''' reset branches of TextBox1_TextChanged).
    ''' </summary>
    Dim p, j, m As Integer
    Public tadad As Double

    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Holds the invoice number; every query here filters on it as code_f, and each change to it
    ''' runs TextBox1_TextChanged.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Filled from column 9 of the header row; a non-blank value is one of the three ways past the
    ''' guard in ne1, FormClosing and Timer1_Tick.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox


    ''' <summary>
    ''' Resets to a blank new invoice only when the shared guard holds; otherwise it shows a message
    ''' naming the invoice number and changes nothing. Example: number "15" with three grid rows and
    ''' TextBox9 blank fails the guard, so the message appears.
    ''' </summary>
    Private Sub ne1()

        If (Trim(TextBox9.Text) <> "") Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            j = -1
            m = -1
            p = -1
            TextBox1.Clear()
            ' Same default that t_ch puts in TextBox2 when no header row exists.
            TextBox2.Text = RTrim(Form_main.data1)
            Me.ActiveControl = TextBox2 : TextBox2.SelectAll()
            TextBox6.Text = "302"
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox7.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
            CheckBox1.Checked = False
            ' Unbinding empties the grid, so Rows.Count is 0 afterwards and the guard holds from
            ' now on.
            DataGridView1.DataSource = Nothing
            Dim rightAlign As New DataGridViewCellStyle
            rightAlign.Alignment = DataGridViewContentAlignment.BottomRight
            Dim sthAlign2 As New DataGridViewCellStyle
            sthAlign2.BackColor = Color.WhiteSmoke
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = sthAlign2
            Dim righ As New DataGridViewCellStyle
            TextBox21.BackColor = Color.White

            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' TextBox7 was cleared above, so Val gives 0 here and the hasab_kol query runs with
            ' code 302; rows with id=1 match whatever the fiscal year. Both branches fill a table
            ' named hasab_moein, so the read below serves either.
            If Val(TextBox7.Text) = 0 Then
                da.SelectCommand.CommandText = "SELECT name FROM hasab_kol where code=" & Val(TextBox6.Text) & "   and (salmali='" & codesalmali & "' or id=1 )"
            Else
                da.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1=" & Val(TextBox6.Text) & " and code2=@code2  and salmali='" & codesalmali & "'"
                da.SelectCommand.Parameters.AddWithValue("@code2", TextBox7.Text)
            End If
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "hasab_moein")
            If ds.Tables("hasab_moein").Rows.Count > 0 Then
                ' The first column of the first row becomes the account name; TextBox7_KeyDown
                ' only accepts a code when this box is non-blank.
                TextBox8.Text = ds.Tables("hasab_moein").Rows(0)(0)
            Else
                TextBox8.Text = ""
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    ''' <summary>
    ''' Applies the ne1 guard: an invoice with a number, at least one line and a blank TextBox9
    ''' cannot be closed; the message is shown and e.Cancel keeps the form open.
    ''' </summary>
    Private Sub Form_factor_kharid_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If (Trim(TextBox9.Text) <> "") Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Exit Sub
        End If
        Pmsgbox.ShowMessage(1, "فاکتور شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        e.Cancel = True
    End Sub

    Private Sub Form17_f_kharid_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
        Catch ex As Exception
        End Try
        ' Starts every showing with the counters at -1, as ne1 does.
        j = -1
        m = -1
        p = -1
        ' Val gives 0 for "", "0" or text without a leading number, so any of these resets the
        ' form first.
        If Val(TextBox1.Text) = 0 Then
            Call ne1()
        End If

        ' Runs even after ne1; with TextBox1 empty no header is found and the same defaults are
        ' applied again.
        Call t_ch()
    End Sub



    ''' <summary>
    ''' Runs on every tick. The totals are read with their commas removed, e.g. TextBox4 "1,500" and
    ''' TextBox10 "200" give 1300 in TextBox11.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
        ' When CheckBox1 is checked, TextBox23 stays blank instead of showing the difference.
        Select Case CheckBox1.Checked
            Case True
                TextBox23.Text = ""
            Case Else
                TextBox23.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
        End Select
        TextBox10.BackColor = Color.White
        ' A literal "0" is cleared so these boxes show empty rather than zero.
        If TextBox10.Text = "0" Then
            TextBox10.Clear()
        End If
        If TextBox6.Text = "0" Then
            TextBox6.Clear()
        End If
        ' Same guard as ne1: while an invoice with lines and a blank TextBox9 is open, TextBox1 is
        ' disabled, so the number cannot be switched away from it.
        If (Trim(TextBox9.Text) <> "") Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If

    End Sub


    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens the code list modally; this handler continues only after it closes.
            Form_code_moein_302_a.ShowDialog()

        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = CheckBox1
        End If
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox6 : TextBox6.SelectAll()
        End If
        ' Return or Down accepts the code only when TextBox8 already holds a name for it; focus
        ' moves to TextBox3 before sabt1 runs. Otherwise the code is wiped and an error is shown.
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Down) Then
            If (Trim(TextBox8.Text) <> "") And (Trim(TextBox7.Text) <> "") Then
                Me.ActiveControl = TextBox3 : TextBox3.SelectAll()
                Call sabt1()
            Else
                TextBox7.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the invoice in TextBox1: renumbers and binds its lines, fills the header fields and
    ''' the totals. The empty Catch ends loading silently on any error, leaving later fields as they
    ''' were.
    ''' </summary>
    Private Sub t_ch()
        Try
            DataGridView1.DataSource = Nothing
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT * FROM  factor_kharid2 where code_f=@code_f and salmali='" & codesalmali & "'"
            da.SelectCommand.Parameters.AddWithValue("@code_f", TextBox1.Text)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh22")
            ' With auto-generation off only the grid's own columns appear, each filled through its
            ' DataPropertyName.
            DataGridView1.AutoGenerateColumns = False
            Dim dv_kh As New DataView(ds.Tables("factor_kh22"))
            dv_kh.Sort = "r"
            DataGridView1.DataSource = dv_kh
            ' Column 0 is bound to r before renumbering so each row's Cells(0) holds its stored r
            ' in the sorted order that the loop below walks.
            Me.DataGridView1.Columns(0).DataPropertyName = "r"
            If DataGridView1.Rows.Count > 0 Then
                ' Renumbers r to 1..n in the current sort order, e.g. stored values 2, 5, 9 become
                ' 1, 2, 3. Every line first gets -1 - r (a missing r counts as 0), so no new number
                ' meets an old one; each grid row then renumbers one line still holding its old
                ' value, so equal, zero or missing values still end up distinct.
                ' Fill opens a closed connection itself, but ExecuteNonQuery needs
                ' Form_voroda.con to be open already.
                Dim cmd4 As New SqlClient.SqlCommand
                cmd4.Connection = Form_voroda.con
                cmd4.CommandText = " update factor_kharid2 set r=-1-isnull(r,0) where code_f=@code_f and salmali=@salmali"
                cmd4.CommandType = CommandType.Text
                cmd4.Parameters.AddWithValue("@code_f", TextBox1.Text)
                cmd4.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd4.ExecuteNonQuery()
                Dim t As Integer
                For t = 0 To DataGridView1.Rows.Count - 1
                    Dim cmd5 As New SqlClient.SqlCommand
                    cmd5.Connection = Form_voroda.con
                    cmd5.CommandText = " update top (1) factor_kharid2 set r=@r where code_f=@code_f and salmali=@salmali and r=@r_old"
                    cmd5.CommandType = CommandType.Text
                    cmd5.Parameters.AddWithValue("@r", t + 1)
                    cmd5.Parameters.AddWithValue("@code_f", TextBox1.Text)
                    cmd5.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd5.Parameters.AddWithValue("@r_old", -1 - Val(DataGridView1.Rows(t).Cells(0).Value.ToString()))
                    cmd5.ExecuteNonQuery()
                Next
            End If

            ' Reloads after renumbering, because the table filled above still holds the old r
            ' values. The @code_f parameter added earlier stays on this command and is reused by
            ' this and the following queries.
            da.SelectCommand.CommandText = "SELECT * FROM  factor_kharid2 where code_f=@code_f and salmali='" & codesalmali & "' "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh221")
            DataGridView1.AutoGenerateColumns = False
            Dim dv_moein As New DataView(ds.Tables("factor_kh221"))
            dv_moein.Sort = "r"
            DataGridView1.DataSource = dv_moein
            Me.DataGridView1.Columns(0).DataPropertyName = "r"
            ' Grid columns are mapped by position, so reordering the designer columns changes
            ' which field each one shows.
            Me.DataGridView1.Columns(1).DataPropertyName = "code_k"
            Me.DataGridView1.Columns(3).DataPropertyName = "code_a"
            Me.DataGridView1.Columns(4).DataPropertyName = "name_a"
            Me.DataGridView1.Columns(6).DataPropertyName = "tadad"
            Me.DataGridView1.Columns(7).DataPropertyName = "mablag_vahad"
            Me.DataGridView1.Columns(8).DataPropertyName = "mablag_kol"
            Me.DataGridView1.Columns(2).DataPropertyName = "name_k"
            Me.DataGridView1.Columns(5).DataPropertyName = "vahad_k"
            Me.DataGridView1.Columns(9).DataPropertyName = "code_k_g"
            Me.DataGridView1.Columns(10).DataPropertyName = "code_k_k"

            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.Rows(0).Cells(0).Selected = False
            End If

            da.SelectCommand.CommandText = "SELECT * FROM  factor_kharid1 where code_f=@code_f and salmali='" & codesalmali & "'"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh1")

            ' Header fields are read by column position: 3 to CheckBox1, 2 to TextBox2, 4 to
            ' TextBox6, 5 to TextBox7, 6 to TextBox3, 7 to TextBox12, 8 to TextBox10, 9 to
            ' TextBox9. A null in column 3 makes the Boolean conversion throw, and the Catch skips
            ' everything after it.
            If ds.Tables("factor_kh1").Rows.Count > 0 Then
                CheckBox1.Checked = ds.Tables("factor_kh1").Rows(0)(3)
                TextBox2.Text = Trim(ds.Tables("factor_kh1").Rows(0)(2).ToString)
                TextBox6.Text = Trim(ds.Tables("factor_kh1").Rows(0)(4).ToString)
                TextBox7.Text = Trim(ds.Tables("factor_kh1").Rows(0)(5).ToString)
                TextBox3.Text = Trim(ds.Tables("factor_kh1").Rows(0)(6).ToString)
                TextBox12.Text = Trim(ds.Tables("factor_kh1").Rows(0)(7).ToString)
                TextBox10.Text = Trim(ds.Tables("factor_kh1").Rows(0)(8).ToString)
                TextBox9.Text = Trim(ds.Tables("factor_kh1").Rows(0)(9).ToString)
            Else
                ' No header row: the fields get the same defaults as a new invoice, account code
                ' 302 included.
                CheckBox1.Checked = False
                TextBox2.Text = RTrim(Form_main.data1)
                TextBox7.Text = ""
                TextBox5.Text = ""
                TextBox4.Text = ""
                TextBox3.Text = ""
                TextBox11.Text = ""
                TextBox10.Text = ""
                TextBox12.Text = ""
                TextBox21.Text = ""
                TextBox9.Text = ""
                TextBox6.Text = "302"
            End If

            ' A checked box means no account, so the account code and name are cleared even when
            ' the header holds them.
            If CheckBox1.Checked = True Then
                TextBox6.Clear()
                TextBox7.Clear()
                TextBox8.Clear()
            End If
            ' An aggregate without GROUP BY returns one row even for no lines; the null sums give
            ' "" from ToString and 0 from Val. Example: lines with tadad 2 and 3 and mablag_kol
            ' 100 and 250 give 5 in TextBox5 and 350 in TextBox4.
            da.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_kol) FROM  factor_kharid2 where code_f=@code_f and salmali='" & codesalmali & "'"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh92")
            If ds.Tables("factor_kh92").Rows.Count > 0 Then
                TextBox5.Text = Val(ds.Tables("factor_kh92").Rows(0)(0).ToString)
                TextBox4.Text = Val(ds.Tables("factor_kh92").Rows(0)(1).ToString)
            End If
            ds = Nothing
            ' Leaves no cell current, so no line looks selected after loading.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the lines of the invoice in TextBox1 and refreshes the two totals, without
    ''' renumbering and without touching the header fields. Its queries are not inside a Try, so a
    ''' database error reaches the caller.
    ''' </summary>
    Public Sub db_show()
        Try
            ' Commits a pending cell edit before the grid is unbound; an error here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        DataGridView1.DataSource = Nothing
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Both filters are built as numbers: code_f from Val(TextBox1.Text), e.g. "12a" gives 12,
        ' and the year from Form_main.TextBox5, while the totals below filter on codesalmali.
        da.SelectCommand.CommandText = "SELECT * FROM  factor_kharid2 where code_f=" & Val(TextBox1.Text) & " and salmali=" & Val(Trim(Form_main.TextBox5.Text))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh221")
        DataGridView1.AutoGenerateColumns = False
        Dim dv_moein As New DataView(ds.Tables("factor_kh221"))
        dv_moein.Sort = "r"
        DataGridView1.DataSource = dv_moein
        Me.DataGridView1.Columns(0).DataPropertyName = "r"
        Me.DataGridView1.Columns(1).DataPropertyName = "code_k"
        Me.DataGridView1.Columns(3).DataPropertyName = "code_a"
        Me.DataGridView1.Columns(4).DataPropertyName = "name_a"
        Me.DataGridView1.Columns(6).DataPropertyName = "tadad"
        Me.DataGridView1.Columns(7).DataPropertyName = "mablag_vahad"
        Me.DataGridView1.Columns(8).DataPropertyName = "mablag_kol"
        Me.DataGridView1.Columns(2).DataPropertyName = "name_k"
        Me.DataGridView1.Columns(5).DataPropertyName = "vahad_k"
        Me.DataGridView1.Columns(9).DataPropertyName = "code_k_g"
        Me.DataGridView1.Columns(10).DataPropertyName = "code_k_k"
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If
        ' This command had no parameters yet, so @code_f is added here before the totals query
        ' runs.
        da.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_kol) FROM  factor_kharid2 where code_f=@code_f and salmali='" & codesalmali & "'"
        da.SelectCommand.Parameters.AddWithValue("@code_f", TextBox1.Text)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh92")
        If ds.Tables("factor_kh92").Rows.Count > 0 Then
            TextBox5.Text = Val(ds.Tables("factor_kh92").Rows(0)(0).ToString)
            TextBox4.Text = Val(ds.Tables("factor_kh92").Rows(0)(1).ToString)
        End If
        ds = Nothing

        Me.Focus()
    End Sub

    ''' <summary>
    ''' Returns True only when the UPDATE changed a row. It returns False when no header exists for
    ''' the number and year, or when falag is already '1', whichever form set it.
    ''' </summary>
    Private Function claim_lock(ByVal code As String) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update factor_kharid1 set falag='1' where code_f=@code and salmali=@salmali and (falag<>'1' or falag is null)"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code", code)
        cmd.Parameters.AddWithValue("@salmali", codesalmali)
        Return cmd.ExecuteNonQuery() > 0
    End Function

    ''' <summary>
    ''' Runs on every change to TextBox1, including those made in code (the resets below and Clear
    ''' in FormClosed). Typing "12" first claims invoice 1, then the "12" change releases 1 and
    ''' claims 12.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' TextBox9 is cleared before anything else, so the guard no longer sees the old invoice's
        ' value.
        TextBox9.Clear()

        Try

        Catch ex As Exception
        End Try
        ' TextBox22 holds the number this form last claimed. When the new number differs, that
        ' invoice is released: falag back to '0', incomplete lines deleted, header deleted if no
        ' lines remain, TextBox22 cleared.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then


            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = Form_voroda.con
            cmd1.CommandText = " update factor_kharid1 set falag='0' where code_f=@code_f and salmali='" & codesalmali & "'"
            cmd1.Parameters.AddWithValue("@code_f", TextBox22.Text)
            cmd1.CommandType = CommandType.Text
            cmd1.ExecuteNonQuery()
            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = Form_voroda.con
            ' A line counts as incomplete when code_a, code_k or mablag_kol is zero or null. With
            ' TextBox22 empty, Val gives 0, so the deletes target invoice 0.
            cmd2.CommandText = " delete from  factor_kharid2  where code_f=" & Val(TextBox22.Text) & " and   ((code_a=0 or code_a is null)  or (code_k=0 or code_k is null)  or   (mablag_kol = 0 or mablag_kol is null)) and salmali='" & codesalmali & "'"
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
            Dim cmd3 As New SqlClient.SqlCommand
            cmd3.Connection = Form_voroda.con
            ' The header goes only when no factor_kharid2 row of this year still carries its
            ' code_f, so an invoice left with no lines after the delete above disappears.
            cmd3.CommandText = " delete from  factor_kharid1 where code_f=" & Val(TextBox22.Text) & " and  code_f not in (select code_f from factor_kharid2 where  salmali='" & codesalmali & "') and salmali='" & codesalmali & "'"
            cmd3.CommandType = CommandType.Text
            cmd3.ExecuteNonQuery()
            TextBox22.Clear()
        End If

        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Only whether a header row exists is used here; the falag value itself is tested inside
        ' claim_lock.
        da.SelectCommand.CommandText = "SELECT falag  FROM  factor_kharid1  where code_f=@code_f and salmali='" & codesalmali & "'"
        da.SelectCommand.Parameters.AddWithValue("@code_f", TextBox1.Text)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad_f")


        If ds.Tables("sanad_f").Rows.Count > 0 Then
            ' falag '1' means another form has the invoice open. Any other value lets this form
            ' set falag to '1' itself (only where it is not '1' already, so of two forms opening
            ' the invoice at once only one gets it) and then load it with t_ch.
            If claim_lock(TextBox1.Text) Then

                Call t_ch()
                ' Records the claimed number so the next change to TextBox1 releases this invoice.
                TextBox22.Text = Trim(TextBox1.Text)
            Else
                Pmsgbox.ShowMessage(1, " فاکتور شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                ' Closes this form when Form_moro_anbarmval is visible; the reset below still
                ' runs.
                If Form_moro_anbarmval.Visible Then Me.Close()
                j = -1
                m = -1
                p = -1
                TextBox2.Text = RTrim(Form_main.data1)
                TextBox3.Clear()
                TextBox4.Clear()
                TextBox6.Clear()
                TextBox5.Clear()
                TextBox7.Clear()
                TextBox8.Clear()
                TextBox9.Clear()
                TextBox10.Clear()
                TextBox11.Clear()
                TextBox12.Clear()
                CheckBox1.Checked = False
                DataGridView1.DataSource = Nothing
                TextBox6.Clear()
                TextBox6.Text = "302"
                TextBox18.Clear()

            End If
        Else
            ' No header for this number: the form is reset to a blank invoice, and since nothing
            ' is claimed TextBox22 stays empty.
            j = -1
            m = -1
            p = -1
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox7.Clear()
            TextBox6.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
            CheckBox1.Checked = False
            DataGridView1.DataSource = Nothing
            TextBox6.Text = "302"
            TextBox18.Clear()
        End If
        If Trim(TextBox1.Text) <> "" Then
            ' Numbers above max_code() are rejected, except "1". With a maximum of 40, "41" is
            ' cleared. Setting Text raises TextChanged again, so the whole handler reruns for the
            ' empty number.
            If Val(TextBox1.Text) > max_code() And Trim(TextBox1.Text) <> "1" Then
                Pmsgbox.ShowMessage(1, "شماره فاکتور مورد نظر بزرگتر از آخرین فاکتور می باشد", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""
            End If
        End If
        ' Negative numbers such as "-3" are cleared the same way.
        If Val(TextBox1.Text) < 0 And Trim(TextBox1.Text) <> "" Then
            TextBox1.Text = ""
            Pmsgbox.ShowMessage(1, "شماره فاکتور کوچکتر از یک مورد قبول نمی باشد", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        Me.ActiveControl = TextBox1
        ' Puts the caret at the end so typing continues after the text was changed in code.
        TextBox1.SelectionStart = Len(TextBox1.Text)
        ' A lone "0" is cleared, which again reruns this handler.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If

        Me.Focus()
    End Sub


    ''' <summary>
    ''' Same cleanup as the release step in TextBox1_TextChanged, but for the number now in TextBox1
    ''' and leaving falag as it is.
    ''' </summary>
    Private Sub del_k()
        Dim cmd2 As New SqlClient.SqlCommand
        cmd2.Connection = Form_voroda.con
        cmd2.CommandText = " delete from  factor_kharid2  where code_f=" & Val(TextBox1.Text) & " and   ((code_a=0 or code_a is null)  or (code_k=0 or code_k is null)    or   (mablag_kol = 0 or mablag_kol is null)) and salmali='" & codesalmali & "'"
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()
        Dim cmd3 As New SqlClient.SqlCommand
        cmd3.Connection = Form_voroda.con
        cmd3.CommandText = " delete from  factor_kharid1 where code_f=" & Val(TextBox1.Text) & " and  code_f not in (select code_f from factor_kharid2 where  salmali='" & codesalmali & "') and salmali='" & codesalmali & "'"
        cmd3.CommandType = CommandType.Text
        cmd3.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Clearing TextBox1 raises TextChanged. With a number held in TextBox22, "" differs from it,
    ''' so that invoice's falag is reset to '0' and its incomplete lines and empty header are
    ''' deleted.
    ''' </summary>
    Private Sub Form17_f_kharid_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TextBox1.Clear()
    End Sub

End Class
