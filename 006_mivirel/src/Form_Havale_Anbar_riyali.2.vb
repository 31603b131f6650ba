' Drives a Windows Forms screen for records kept in havale_a1 (headers with a falag column) and
' havale_a2 (their rows), filtered by noe='a', the code_a in TextBox7 and the year value
' codesalmali. Typing a code into TextBox1 is the main path. TextBox1_TextChanged first releases
' the record remembered in TextBox22 by clearing its falag, pruning incomplete rows and an emptied
' header, and deleting its FrmFlag lock row. It then refuses a code another user holds, loads an
' existing code and writes a lock row, or resets the fields for a new one. Closing writes "-1"
' into TextBox1 so the same handler releases the lock, and the Shown handler later treats "-1" as
' a signal to reset through ne.
Imports System.Data.SqlClient
Imports System.Data
Imports System
Imports System.Globalization

Partial Public Class Form_Havale_Anbar_riyali
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    ''' <summary>
    ''' Name of the other user holding a lock on the typed code, taken from the first column of
    ''' FrmFlagShow; emptied on every TextBox1 change.
    ''' </summary>
    Dim namekarbar As String
    ''' <summary>
    ''' Both are set to -1 whenever the screen is reset for a new or empty code.
    ''' </summary>
    Dim j, k As Integer
    ''' <summary>
    ''' True when any sabt_asnad row has CopyTMH='1'; recomputed on each Shown event.
    ''' </summary>
    Dim CopyTMH As Boolean
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the code last loaded and locked by TextBox1_TextChanged, so the next change knows
    ''' which record to release.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' An empty TextBox9 together with a non-empty TextBox1 and at least one grid row is what ne
    ''' and FormClosing treat as an unsaved form.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs on every edit of the code, so each keystroke can release the previous record and check,
    ''' load or reset for the new one; the labels m1, m2 and m0 decide which of the message, reset
    ''' and range check run.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox9.Clear()

        Try
        Catch
        End Try


        Dim dt12 As New DataTable


        ' Release happens only when the code really changed; an empty TextBox22 gives Val 0, so
        ' the statements then target code_h=0.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

            Dim cmd As New SqlCommand()
            cmd.Connection = Form_voroda.con

            ' Clears falag on the previously opened header.
            cmd.CommandText = " update havale_a1 set falag='0' where  noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and  code_h='" + Val(TextBox22.Text).ToString + "' and salmali=@salmali"
            cmd.Parameters.AddWithValue("@salmali", codesalmali)
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()


            Dim cmd_a2 As New SqlCommand()
            cmd_a2.Connection = Form_voroda.con
            cmd_a2.Parameters.AddWithValue("@salmali", codesalmali)
            ' The first sabt_asnad row sets the pruning rule; when it is false, or the table is
            ' empty, rows whose mab_v is '0' or null are deleted as well.
            dt12 = DirectCast(objDbfunctions.FunQry("SELECT forosh_ba_mojode_manfi FROM sabt_asnad ", ClsFunction.DataType.DataTable), DataTable)

            Dim forosh_ba_mojode_manfi As Boolean
            forosh_ba_mojode_manfi = False

            If dt12.Rows.Count > 0 Then

                If dt12.Rows(0).Item(0) = True Then
                    forosh_ba_mojode_manfi = True
                End If
            End If

            If forosh_ba_mojode_manfi = False Then
                cmd_a2.CommandText = " delete from  havale_a2 where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and  code_h=" + Val(TextBox22.Text).ToString + " and   ( mab_v='0' or mab_v is null  or code_h_k=0 or code_h_k is null or tadad=0 or tadad is null) and salmali=@salmali"

            Else
                cmd_a2.CommandText = " delete from  havale_a2 where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and  code_h=" + Val(TextBox22.Text).ToString + " and   (  code_h_k=0 or code_h_k is null or tadad=0 or tadad is null) and salmali=@salmali"

            End If

            cmd_a2.CommandType = CommandType.Text
            cmd_a2.ExecuteNonQuery()
            Dim cmd_a1 As New SqlCommand()
            cmd_a1.Connection = Form_voroda.con

            ' Runs after the row delete, so a header whose rows were all pruned is removed too,
            ' while a header that still has rows stays.
            cmd_a1.CommandText = " delete from  havale_a1 where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and  code_h=" + Val(TextBox22.Text).ToString + " and    code_h not in (select code_h from havale_a2 where noe='a' and code_a=" + Val(TextBox7.Text).ToString + " and  code_h=" + Val(TextBox22.Text).ToString + "and  salmali=@salmali) and salmali=@salmali"
            cmd_a1.Parameters.AddWithValue("@salmali", codesalmali)

            cmd_a1.CommandType = CommandType.Text

            cmd_a1.ExecuteNonQuery()

            Dim cmd_flag As New SqlCommand()
            cmd_flag.Connection = Form_voroda.con
            ' Removes this user's lock on the previous code for this form, with the year taken
            ' from Form_main.TextBox5.
            cmd_flag.CommandText = " delete  from FrmFlag where FrmName=@FrmName   and CodeKarbar =@CodeKarbar  and code =" + Val(TextBox22.Text).ToString + " and salmali=" + Val(Form_main.TextBox5.Text).ToString + "  "
            cmd_flag.Parameters.AddWithValue("@FrmName", Me.Name.Trim)
            cmd_flag.Parameters.AddWithValue("@CodeKarbar", Form_voroda.TextBox3.Text)
            cmd_flag.CommandType = CommandType.Text
            cmd_flag.ExecuteNonQuery()


            ' Emptied so the released code is not treated as still held.
            TextBox22.Clear()
        End If

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        Dim dt As New DataTable
        Dim da_flag As New SqlDataAdapter
        da_flag.SelectCommand = New SqlCommand
        da_flag.SelectCommand.Connection = Form_voroda.con
        ' Looks for a lock on the new code by another user; CodeKarbar <> skips the current user's
        ' own rows.
        da_flag.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName=@FrmName  and CodeKarbar <>@CodeKarbar and code =" + Val(TextBox1.Text).ToString + " and salmali=" + Val(Form_main.TextBox5.Text).ToString + "  "
        da_flag.SelectCommand.Parameters.AddWithValue("@FrmName", Me.Name.Trim)
        da_flag.SelectCommand.Parameters.AddWithValue("@CodeKarbar", Form_voroda.TextBox3.Text)
        da_flag.SelectCommand.CommandType = CommandType.Text
        da_flag.Fill(dt)

        namekarbar = ""
        If dt.Rows.Count > 0 Then

            namekarbar = Trim(dt.Rows(0).Item(0).ToString)
            ' m1 shows the message and then falls through m2 (reset) and m0 (range check), so a
            ' code held elsewhere ends with blank fields instead of being loaded.
            GoTo m1

        End If

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        ' Only the existence of a header matters for load versus new; the falag value read here is
        ' not examined.
        da.SelectCommand.CommandText = "SELECT falag  FROM  havale_a1  where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and code_h=@code_h and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_h", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "sanad_f")

        If ds.Tables("sanad_f").Rows.Count <= 0 Then
            ' No header means a new code, so loading is skipped and the fields are reset.
            GoTo m2

        End If

        If ds.Tables("sanad_f").Rows.Count > 0 Then

            ' Loads the existing record into the form, clears its falag and takes the lock;
            ' TextBox22 remembers the code for the next release.
            Call factor_b_kharid1_show()
            Call db_show()
            Dim cmd_f As New SqlCommand()
            cmd_f.Connection = Form_voroda.con


            cmd_f.CommandText = " update havale_a1 set falag='0' where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and code_h=@code_h and salmali=@salmali"
            cmd_f.Parameters.AddWithValue("@code_h", TextBox1.Text)
            cmd_f.Parameters.AddWithValue("@salmali", codesalmali)
            cmd_f.CommandType = CommandType.Text
            cmd_f.ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)

            Dim cmd_ins As New SqlCommand()
            cmd_ins.Connection = Form_voroda.con
            ' The lock row is what FrmFlagShow reports to other users who type the same code.
            cmd_ins.CommandText = " insert into FrmFlag (  CodeKarbar, FrmName, code, salmali)" + _
                    "values(@CodeKarbar,@FrmName,@code,@salmali)"
            cmd_ins.Parameters.AddWithValue("@CodeKarbar", Form_voroda.TextBox3.Text)
            cmd_ins.Parameters.AddWithValue("@FrmName", Me.Name.Trim)
            cmd_ins.Parameters.AddWithValue("@code", TextBox1.Text.Trim)
            cmd_ins.Parameters.AddWithValue("@salmali", codesalmali)
            cmd_ins.CommandType = CommandType.Text
            cmd_ins.ExecuteNonQuery()
            ' Jumps past the message and the reset so the loaded data stays on screen.
            GoTo m0
        End If

m1:

        Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

m2:

        ' Reset for a new code: TextBox2 gets the right-trimmed Form_main.data1, the other fields
        ' and the grid are emptied.
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox2.Enabled = True

        TextBox6.Text = ""
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox9.Clear()
        TextBox21.Clear()

        TextBox21.BackColor = Color.White
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        TextBox3.BackColor = Color.White
        j = -1
        k = -1
m0:

        ' Example: with a highest code_h of 57, max_code returns 58, so 58 is accepted as a new
        ' code and 59 is rejected.
        If Trim(TextBox1.Text) <> "" Then

            If Val(TextBox1.Text) > max_code() Then

                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                ' Clearing TextBox1 raises TextChanged again with empty text.
                TextBox1.Text = ""

            End If

        End If

        ' A code of 0 is never kept.
        If Trim(TextBox1.Text) = "0" Then

            TextBox1.Clear()

        End If

    End Sub
    ''' <summary>
    ''' Returns the highest code_h for this code_a and year plus one, the next free code, or 1 when
    ''' none exists.
    ''' </summary>
    Function max_code() As Integer
        Dim da61 As New SqlDataAdapter
        Dim ds61 As New DataSet
        da61.SelectCommand = New SqlCommand
        da61.SelectCommand.Connection = Form_voroda.con

        da61.SelectCommand.CommandText = "SELECT max(code_h) as [max] FROM  havale_a1  where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and salmali=@salmali"
        da61.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da61.SelectCommand.CommandType = CommandType.Text

        da61.Fill(ds61, "factor_b_kharid1")

        ' MAX over no rows still gives one row holding NULL, so Rows(0) exists and the NULL case
        ' yields 1.
        If Not IsDBNull(ds61.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
            max_code = ds61.Tables("factor_b_kharid1").Rows(0).Item(0) + 1

        Else
            max_code = 1
        End If
        ds61 = Nothing

    End Function
    ''' <summary>
    ''' Returns the highest r among havale_a2 rows of the current code plus one, or 1 when the code
    ''' has no rows.
    ''' </summary>
    Function max_coder() As Integer
        Dim da61 As New SqlDataAdapter
        Dim ds61 As New DataSet
        da61.SelectCommand = New SqlCommand
        da61.SelectCommand.Connection = Form_voroda.con

        da61.SelectCommand.CommandText = "SELECT max(r) as [max] FROM  havale_a2  where noe='a' and code_h=" + Val(TextBox1.Text).ToString + " and  code_a=" + Val(TextBox7.Text).ToString + " and salmali=@salmali"
        da61.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

        da61.SelectCommand.CommandType = CommandType.Text
        da61.Fill(ds61, "factor_b_kharid1")


        If Not IsDBNull(ds61.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
            max_coder = ds61.Tables("factor_b_kharid1").Rows(0).Item(0) + 1

        Else
            max_coder = 1


        End If

        ds61 = Nothing

    End Function
    ''' <summary>
    ''' Refuses to reset while the form looks unsaved; otherwise empties all fields and re-enables
    ''' tt1 to tt3 for a new entry.
    ''' </summary>
    Private Sub ne()

        If Trim(TextBox9.Text) = "" And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count >= 1 Then

            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        Else

            ' Clearing TextBox1 raises TextChanged, which releases the previously opened record
            ' before the fields below are reset.
            TextBox1.Clear()

            TextBox2.Text = RTrim(Form_main.data1)

            TextBox2.Enabled = True
            Me.ActiveControl = TextBox2
            TextBox2.SelectionStart = Len(TextBox2.Text)

            TextBox6.Text = ""
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox9.Clear()
            TextBox21.Clear()
            tt1.Enabled = True
            tt2.Enabled = True
            tt3.Enabled = True

            tt1.Clear()
            tt2.Clear()
            tt3.Clear()
            TextBox21.BackColor = Color.White
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            TextBox3.BackColor = Color.White
            j = -1
            k = -1
            TextBox2.SelectAll()

        End If

        ' Focus goes to TextBox2 in both branches.
        TextBox2.Focus()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    ''' <summary>
    ''' Uses the same unsaved test as ne and cancels closing when it holds.
    ''' </summary>
    Private Sub Form_Havale_Anbar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Trim(TextBox9.Text) = "" And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count >= 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            e.Cancel() = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the alternating row colour, resets the form when it was empty or last closed, and reads
    ''' CopyTMH.
    ''' </summary>
    Private Sub Form25havala_masraf_dakhali_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dgvCellStyle As New DataGridViewCellStyle()
        dgvCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dgvAlternatingCellStyle As New DataGridViewCellStyle()
        dgvAlternatingCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvAlternatingCellStyle
        Dim cellStyle1 As New DataGridViewCellStyle()
        cellStyle1.Format = "c"
        cellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight

        ' "-1" is what FormClosed leaves in TextBox1, so a reopened form resets; the reset is
        ' skipped while Form_Gabz_Anbar_riyali1 is visible.
        If (Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1") And Form_Gabz_Anbar_riyali1.Visible = False Then

            ne()

        End If
        Try
            DataGridView1.CurrentCell = Nothing
        Catch
        End Try


        TextBox2.Focus()
        Dim dt As New DataTable
        CopyTMH = False
        ' Any sabt_asnad row with CopyTMH='1' is enough to set the flag.
        dt = DirectCast(objDbfunctions.FunQry("select CopyTMH from sabt_asnad where CopyTMH='1'  ", ClsFunction.DataType.DataTable), DataTable)

        If dt.Rows.Count > 0 Then

            CopyTMH = True


        End If

    End Sub

    ''' <summary>
    ''' Prunes incomplete rows of the code in TextBox1 and then removes its header if no rows
    ''' remain.
    ''' </summary>
    Private Sub del_k()
        Dim dt56 As New DataTable
        dt56 = DirectCast(objDbfunctions.FunQry("SELECT forosh_ba_mojode_manfi FROM sabt_asnad ", ClsFunction.DataType.DataTable), DataTable)

        Dim forosh_ba_mojode_manfi As Boolean
        forosh_ba_mojode_manfi = False

        If dt56.Rows.Count > 0 Then

            If dt56.Rows(0).Item(0) = True Then
                forosh_ba_mojode_manfi = True
            End If
        End If
        Dim cmd_a2 As New SqlCommand()
        cmd_a2.Connection = Form_voroda.con
        cmd_a2.Parameters.AddWithValue("@salmali", codesalmali)
        If forosh_ba_mojode_manfi = False Then

            ' Under either setting a row goes when code_h_k or tadad is 0 or null, or code_m_m or
            ' code_m_t is 0.
            cmd_a2.CommandText = " delete from  havale_a2 where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and code_h=" + Val(TextBox1.Text).ToString + " and    (  code_h_k=0 or code_h_k is null or tadad=0 or tadad is null or code_m_m=0 or code_m_t=0) and salmali=@salmali"
        Else
            cmd_a2.CommandText = " delete from  havale_a2 where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and code_h=" + Val(TextBox1.Text).ToString + " and    ( code_h_k=0 or code_h_k is null or tadad=0 or tadad is null or code_m_m=0 or code_m_t=0) and salmali=@salmali"

        End If

        cmd_a2.CommandType = CommandType.Text
        cmd_a2.ExecuteNonQuery()

        Dim cmd_a1 As New SqlCommand()
        cmd_a1.Connection = Form_voroda.con

        ' Runs after the row delete so a header left without rows is removed.
        cmd_a1.CommandText = " delete from  havale_a1 where noe='a' and  code_a=" + Val(TextBox7.Text).ToString + " and  code_h=" + Val(TextBox1.Text).ToString + " and    code_h not in (select code_h from havale_a2 where noe='a' and code_a=" + Val(TextBox7.Text).ToString + " and  code_h=" + Val(TextBox1.Text).ToString + "and  salmali=@salmali) and salmali=@salmali"
        cmd_a1.Parameters.AddWithValue("@salmali", codesalmali)
        cmd_a1.CommandType = CommandType.Text
        cmd_a1.ExecuteNonQuery()


    End Sub
    ''' <summary>
    ''' Writing "-1" raises TextChanged, which releases the open record and its lock and leaves the
    ''' marker Shown checks.
    ''' </summary>
    Private Sub Form25havala_masraf_dakhali_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.TextBox1.Text = "-1"

    End Sub

    ''' <summary>
    ''' Converts a Persian calendar date in the fixed yyyy/MM/dd form to a Gregorian short date
    ''' string, returning "0" on any failure.
    ''' </summary>
    Public Function ShamsiToMiladi(ShamsiDate As String) As String
        ' Return 0 in a String function yields "0", the failure value used by every check here.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0
        Dim Miladi As DateTime
        Try
            If ShamsiDate.Length <> 10 Then Return 0
            Dim Shamsi As PersianCalendar = New PersianCalendar()
            ' Year, month and day are cut at fixed positions and converted implicitly to Integer;
            ' an out-of-range part throws and is turned into "0" by the Catch.
            Miladi = Shamsi.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
            ' ToShortDateString formats with the current culture, so the text depends on the
            ' machine's settings.
            ShamsiToMiladi = Miladi.ToShortDateString
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Class
