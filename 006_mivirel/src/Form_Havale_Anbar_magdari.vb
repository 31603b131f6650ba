' Loads, locks and tidies one stored document whose header lives in havale_a_m1 and whose lines
' live in havale_a_m2, keyed by TextBox7 (code_a), TextBox1 (code_h) and codesalmali. Typing a
' code into TextBox1 drives the flow: TextBox1_TextChanged releases the previously opened code and
' checks falag. It then calls factor_b_kharid1_show for the header and db_show for the lines, and
' sets falag to '1'. TextBox22 is the shared state that remembers the flagged code so a later
' change or the close can reset it. Queries run on Form_voroda.con.
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class Form_Havale_Anbar_magdari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextBox1 carries code_h, TextBox7 carries code_a and TextBox22 holds the code_h this form
    ''' last marked with falag='1'; most queries read them through Val, so non-numeric text becomes
    ''' 0.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' db_show binds grid columns by index (0 to 5 and 8), so reordering these columns changes
    ''' which field lands in which column.
    ''' </summary>
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Hovering over ButtonX3 shows TextBox13 and leaving hides it again, so TextBox13 works as a
    ''' hover hint for that button.
    ''' </summary>
    Private Sub Button1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.MouseLeave
        TextBox13.Visible = False
    End Sub

    Private Sub Button1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.MouseEnter
        TextBox13.Visible = True
    End Sub
    ''' <summary>
    ''' Reloads and renumbers the document lines. It reads havale_a_m2 sorted by r and rewrites r as
    ''' 1..n in that order, so rows with r = 2, 5, 9 become 1, 2, 3. If havale_a_m2 then has rows,
    ''' the grid is rebound to a grouped read of havale_a_m for display.
    ''' </summary>
    Public Sub db_show()
        ' If committing the pending cell edit throws, the method stops and the grid keeps its
        ' current contents.
        Try
            DataGridView1.EndEdit()
        Catch ex As System.Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Nothing
        Dim dt As DataTable
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  havale_a_m2 (nolock) where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "'"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh22")
        DataGridView1.AutoGenerateColumns = False
        Dim dv1 As New DataView(ds.Tables("factor_kh22"))
        dv1.Sort = "r"
        Me.DataGridView1.DataSource = dv1
        Me.DataGridView1.Columns(0).DataPropertyName = "r"

        If DataGridView1.Rows.Count > 0 Then

            ' One UPDATE runs per grid row, matching the stored row by the old r value still shown
            ' in column 0 and giving it its position plus one.
            For i As Int32 = 0 To DataGridView1.Rows.Count - 1
                Dim cmd1 As New SqlCommand
                cmd1.Connection = Form_voroda.con
                cmd1.CommandText = " update havale_a_m2 set r=@r  where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' and r=" & Val(DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString)
                cmd1.CommandType = CommandType.Text
                cmd1.Parameters.AddWithValue("@r", i + 1)
                cmd1.ExecuteNonQuery()
            Next
        End If
        dt = New DataTable
        ' This re-read only decides whether the document has any lines; its rows are then replaced
        ' by the grouped havale_a_m query.
        dt = objDbfunctions.FunQry("SELECT * FROM  havale_a_m2 (nolock) where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            dt = objDbfunctions.FunQry("SELECT r,code_h_k,name_k,tadad,code_k_k,code_m_k ,vahad FROM  havale_a_m (nolock) where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' group by  r,code_h_k,name_k,vahad,tadad,code_k_k,code_m_k  order by r", ClsFunction.DataType.DataTable)

            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dt
            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "code_h_k"
            DataGridView1.Columns(2).DataPropertyName = "name_k"
            DataGridView1.Columns(3).DataPropertyName = "vahad"
            ' The quantity column shows TadadAshar decimal places; with TadadAshar = 2 the format
            ' is N2, so 1234.5 displays with two decimals and group separators of the current
            ' culture.
            DataGridView1.Columns(4).DefaultCellStyle.Format = "N" & TadadAshar
            DataGridView1.Columns(4).DataPropertyName = "tadad"
            DataGridView1.Columns(5).DataPropertyName = "code_k_k"
            DataGridView1.Columns(8).DataPropertyName = "code_m_k"

        End If
        ' Removes the default selection from the first cell after binding.
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Cells(0).Selected = False
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Fills the header boxes from the first havale_a_m1 row by column position (6, 4, 7 and 9).
    ''' With no header row it puts the default text from Form_main.data1 in TextBox2, clears the
    ''' other boxes and unbinds the grid.
    ''' </summary>
    Private Sub factor_b_kharid1_show()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = " SELECT *  FROM  havale_a_m1 (nolock) where  code_a=" & Val(TextBox7.Text) & " and  code_h=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "'"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_b_kharid1")
        If ds.Tables("factor_b_kharid1").Rows.Count > 0 Then

            TextBox2.Text = Trim(ds.Tables("factor_b_kharid1").Rows(0).Item(6).ToString)
            TextBox6.Text = Trim(ds.Tables("factor_b_kharid1").Rows(0).Item(4).ToString)
            TextBox3.Text = Trim(ds.Tables("factor_b_kharid1").Rows(0).Item(7).ToString)
            TextBox9.Text = Trim(ds.Tables("factor_b_kharid1").Rows(0).Item(9).ToString)

        Else
            TextBox2.Text = RTrim(Form_main.data1)
            ' The caret goes after the default text so typing continues it.
            TextBox2.SelectionStart = Len(TextBox2.Text)
            TextBox6.Text = ""
            TextBox3.Clear()
            TextBox9.Clear()
            DataGridView1.DataSource = Nothing
        End If
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Runs on every change of TextBox1, including the changes this handler and FormClosed make.
    ''' Order matters: the previously opened code is released first, then the new code is checked
    ''' and flagged, and only then is the code range validated, which may clear TextBox1 and
    ''' re-enter this handler.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        TextBox9.Clear()

        Try

        Catch ex As System.Exception

        End Try
        ' When the code moves away from the one in TextBox22, that document's falag goes back to
        ' '0' and its header is deleted if it has no lines in havale_a_m2, so an abandoned empty
        ' header does not remain.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim cmd1 As New SqlCommand
            cmd1.Connection = Form_voroda.con
            cmd1.CommandText = " update havale_a_m1 set falag='0' where  code_a=" & Val(TextBox7.Text) & " and  code_h='" & Val(TextBox22.Text) & "' and salmali='" & codesalmali & "'"
            cmd1.CommandType = CommandType.Text
            cmd1.ExecuteNonQuery()
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Form_voroda.con
            cmd2.CommandText = " delete from  havale_a_m1 where code_a=" & Val(TextBox7.Text) & " and  code_h=" & Val(TextBox22.Text) & " and    code_h not in (select code_h from havale_a_m2 where code_a=" & Val(TextBox7.Text) & " and  code_h=" & Val(TextBox22.Text) & "and  salmali='" & codesalmali & "') and salmali='" & codesalmali & "'"
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
            TextBox22.Clear()
        End If

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' falag = '1' means the document is already open elsewhere; any other value lets this form
        ' load it and take the flag itself.
        da.SelectCommand.CommandText = "SELECT falag  FROM  havale_a_m1  where code_a=" & Val(TextBox7.Text) & " and code_h=@code_h and salmali='" & codesalmali & "'"
        da.SelectCommand.Parameters.AddWithValue("@code_h", TextBox1.Text)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad_f")
        If ds.Tables("sanad_f").Rows.Count > 0 Then
            If ds.Tables("sanad_f").Rows(0).Item(0) <> "1" Then
                factor_b_kharid1_show()
                db_show()
                Dim cmd1 As New SqlCommand
                cmd1.Connection = Form_voroda.con
                cmd1.CommandText = " update havale_a_m1 set falag='1' where code_a=" & Val(TextBox7.Text) & " and code_h=@code_h and salmali='" & codesalmali & "'"
                cmd1.Parameters.AddWithValue("@code_h", TextBox1.Text)
                cmd1.CommandType = CommandType.Text
                cmd1.ExecuteNonQuery()
                ' Storing the flagged code here is what lets the next code change or the form
                ' closing release it.
                TextBox22.Text = Trim(TextBox1.Text)

            Else

                ' Another session holds the flag, so the message is shown and the form resets to
                ' an empty entry without loading anything.
                Call Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Text = RTrim(Form_main.data1)
                TextBox2.Enabled = True
                TextBox6.Text = ""
                TextBox3.Clear()
                TextBox8.Clear()

                TextBox9.Clear()
                TextBox21.Clear()
                TextBox21.BackColor = System.Drawing.Color.White
                DataGridView1.DataSource = Nothing
                DataGridView1.Rows.Clear()
                TextBox3.BackColor = System.Drawing.Color.White
                j = -1
                k = -1
            End If
        Else
            ' No header exists for this code, so the form resets for a fresh entry.
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.Enabled = True
            TextBox6.Text = ""
            TextBox3.Clear()
            TextBox8.Clear()

            TextBox9.Clear()
            TextBox21.Clear()
            TextBox21.BackColor = System.Drawing.Color.White
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            TextBox3.BackColor = System.Drawing.Color.White
            j = -1
            k = -1
        End If

        ' max_code returns the highest stored code_h plus one, so with a stored maximum of 41 the
        ' value 42 is accepted as a new document, while 43 is rejected and TextBox1 is cleared.
        If Trim(TextBox1.Text) <> "" Then
            If Val(TextBox1.Text) > max_code() Then
                Call Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""
            End If
        End If
        ' A code of 0 is cleared as well.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If


    End Sub
    ''' <summary>
    ''' MAX over no rows still returns a single NULL row, so Rows(0) exists here and the first
    ''' document for a code_a and codesalmali gets 1.
    ''' </summary>
    Private Function max_code() As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT max(code_h) as [max] FROM  havale_a_m1  where code_a=" & Val(TextBox7.Text) & " and salmali='" & codesalmali & "'"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_b_kharid1")
        If (Not IsDBNull(ds.Tables("factor_b_kharid1").Rows(0).Item(0))) Then
            max_code = ds.Tables("factor_b_kharid1").Rows(0).Item(0) + 1
        Else
            max_code = 1
        End If
        ds = Nothing

    End Function
    ''' <summary>
    ''' Starts a new entry only when TextBox9 has text, TextBox1 is empty or the grid has no rows;
    ''' otherwise it tells the user the current document number is not registered and leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub ne()
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Clear()
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.Enabled = True
            Me.ActiveControl = TextBox2
            TextBox2.SelectionStart = Len(TextBox2.Text)
            TextBox6.Text = ""
            TextBox3.Clear()

            TextBox8.Clear()
            TextBox9.Clear()
            TextBox21.Clear()
            TextBox21.BackColor = System.Drawing.Color.White
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            TextBox3.BackColor = System.Drawing.Color.White
            ' j and k return to -1 together with the other reset fields.
            j = -1
            k = -1
            TextBox2.SelectAll()
        Else
            Call Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    ''' <summary>
    ''' Uses the same test as ne: while TextBox1 has a code, the grid has rows and TextBox9 is
    ''' empty, closing is cancelled with the same message.
    ''' </summary>
    Private Sub Form_havale_a_mnbar_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then Exit Sub
        Call Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        e.Cancel = True
    End Sub

    Private con As SqlClient.SqlConnection
    Private j, k As Integer

    ''' <summary>
    ''' On first display the form starts a new entry when TextBox1 is blank or holds -1.
    ''' </summary>
    Private Sub Form25havala_masraf_dakhali_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dataGridViewCellStyle1 As New System.Windows.Forms.DataGridViewCellStyle()
        dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight

        Dim dataGridViewCellStyle2 As New System.Windows.Forms.DataGridViewCellStyle()

        dataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke

        ' Only the alternating-row colour from these styles is applied to the grid.
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle2

        Dim dataGridViewCellStyle3 As New System.Windows.Forms.DataGridViewCellStyle()
        dataGridViewCellStyle3.Format = "c"
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then ne()

    End Sub

    ''' <summary>
    ''' Removes lines with no item code or a zero or null quantity, then deletes the header if no
    ''' lines remain; the header delete must run second because it depends on what the first delete
    ''' left.
    ''' </summary>
    Private Sub del_k()


        Dim cmd1 As New SqlCommand
        cmd1.Connection = Form_voroda.con
        cmd1.CommandText = " delete from  havale_a_m2 where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and    ( code_h_k=0 or code_h_k is null or tadad=0 or tadad is null) and salmali='" & codesalmali & "'"
        cmd1.CommandType = CommandType.Text
        cmd1.ExecuteNonQuery()
        Dim cmd2 As New SqlCommand
        cmd2.Connection = Form_voroda.con
        cmd2.CommandText = " delete from  havale_a_m1 where code_a=" & Val(TextBox7.Text) & " and  code_h=" & Val(TextBox1.Text) & " and    code_h not in (select code_h from havale_a_m2 where code_a=" & Val(TextBox7.Text) & " and  code_h=" & Val(TextBox1.Text) & "and  salmali='" & codesalmali & "') and salmali='" & codesalmali & "'"
        cmd2.CommandType = CommandType.Text
        cmd2.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' When TextBox1 did not already hold -1, this assignment fires TextBox1_TextChanged, which
    ''' resets falag for the code in TextBox22 and deletes its header if it has no lines.
    ''' </summary>
    Private Sub Form25havala_masraf_dakhali_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TextBox1.Text = "-1"

    End Sub

    ''' <summary>
    ''' Converts a yyyy/mm/dd Persian date to a Gregorian short date string formatted for the
    ''' current culture, returning "0" for any input it cannot convert.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        Dim miladiDate As DateTime
        Dim pc As PersianCalendar
        ' Removing the slashes must leave a number, and the full string must be exactly 10
        ' characters long.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return "0"
        Else
            Try
                If ShamsiDate.Length <> 10 Then
                    Return "0"
                End If
                pc = New PersianCalendar
                ' Fixed positions split the string: "1402/07/15" gives year 1402, month 07 and day
                ' 15. An out-of-range month or day makes ToDateTime throw, and the catch returns
                ' "0".
                miladiDate = pc.ToDateTime(CInt(ShamsiDate.Substring(0, 4)), CInt(ShamsiDate.Substring(5, 2)), CInt(ShamsiDate.Substring(8, 2)), 0, 0, 0, 0, PersianCalendar.PersianEra)
                Return miladiDate.ToShortDateString()
            Catch ex As System.Exception
                Return "0"
            End Try
        End If
    End Function
End Class
