Imports System.Data.SqlClient

' The sales-return invoice's own routines on factor_b_forosh1/factor_b_forosh2, after its twin the
' purchase return (Form_factor_b_kharid_A): header and line saves, the grid, new invoice, register
' (a voucher through Form_sabt_sanada, whose number lands in TextBox9), unregister, delete, print,
' and the checks of a line's warehouse, stock and sales invoice. A return goes back against a
' registered sales invoice (factor_forosh1/factor_forosh2) of the year named in ComboBox1.
Partial Public Class Form_factor_b_forosh_a

    Private Function held() As Boolean
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

    Private Function cmd_f(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_f_b_f", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Return cmd
    End Function

    ''' <summary>The code of the fiscal year named in ComboBox1 (the sales invoice's year); the year shown when none.</summary>
    Private Function salmali_factor() As String
        Dim cmd As New SqlCommand("SELECT code FROM sal_mali where name=@name", Form_voroda.con)
        cmd.Parameters.AddWithValue("@name", Trim(ComboBox1.Text))
        Dim code As Object = cmd.ExecuteScalar()
        If code Is Nothing OrElse IsDBNull(code) Then Return If(codesalmali, "")
        Return Trim(code.ToString)
    End Function

    ''' <summary>Writes the header while this form holds the invoice; a cash return posts to the till (101, pish_farz).</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Trim(TextBox1.Text) = "" Then Exit Sub
        If Not ((Trim(TextBox8.Text) <> "" And Trim(TextBox7.Text) <> "") Or CheckBox1.Checked) Then Exit Sub
        Dim code_k As Integer = Val(TextBox6.Text), code_m As Integer = Val(TextBox7.Text)
        Dim name_m As String = Trim(TextBox8.Text)
        If CheckBox1.Checked Then
            code_k = 101
            Dim q As SqlCommand = cmd_f("SELECT code2 FROM pish_farz where code1=101 and salmali=@salmali")
            code_m = Val(q.ExecuteScalar() & "")
            q = cmd_f("SELECT name2 FROM hasab_moein where code1=101 and code2=@code2 and salmali=@salmali")
            q.Parameters.AddWithValue("@code2", code_m)
            name_m = Trim(q.ExecuteScalar() & "")
        End If
        Dim cmd As SqlCommand = cmd_f(" update factor_b_forosh1 set date=@date,nagde=@nagde,code_k=@code_k,code_m=@code_m,sharh=@sharh,darsad=@darsad,tachphiph=@tachphiph,name_m=@name_m where code_f_b_f=@code_f_b_f and salmali=@salmali")
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@nagde", CheckBox1.Checked)
        cmd.Parameters.AddWithValue("@code_k", code_k)
        cmd.Parameters.AddWithValue("@code_m", code_m)
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox17.Text))
        cmd.Parameters.AddWithValue("@darsad", Trim(TextBox12.Text))
        cmd.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
        cmd.Parameters.AddWithValue("@name_m", name_m)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Writes the grid's current line, found by its number r in cell 0.</summary>
    Private Sub sabt2()
        If DataGridView1.CurrentRow Is Nothing Or Val(TextBox9.Text) <> 0 Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        Dim cmd As SqlCommand = cmd_f(" update factor_b_forosh2 set code_f=@code_f,code_k=@code_k,name_k=@name_k,code_a=@code_a,name_a=@name_a,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k,salmali_f_f=@salmali_f_f where code_f_b_f=@code_f_b_f and salmali=@salmali and r=@r")
        cmd.Parameters.AddWithValue("@code_f", Val(c(1).Value & ""))
        cmd.Parameters.AddWithValue("@code_k", Val(c(2).Value & ""))
        cmd.Parameters.AddWithValue("@name_k", Trim(c(3).Value & ""))
        cmd.Parameters.AddWithValue("@code_a", Val(c(4).Value & ""))
        cmd.Parameters.AddWithValue("@name_a", Trim(c(5).Value & ""))
        cmd.Parameters.AddWithValue("@vahad", Trim(c(6).Value & ""))
        cmd.Parameters.AddWithValue("@tadad", Val(c(7).Value & ""))
        cmd.Parameters.AddWithValue("@mablag_v", Val(c(8).Value & ""))
        cmd.Parameters.AddWithValue("@mablag_k", Val(c(9).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_g", Val(c(10).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_k", Val(c(11).Value & ""))
        cmd.Parameters.AddWithValue("@salmali_f_f", Val(salmali_factor()))
        cmd.Parameters.AddWithValue("@r", Val(c(0).Value & ""))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Renumbers the invoice's lines 1..n, shows them and their quantity and amount totals.</summary>
    Public Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd_f("SELECT * FROM factor_b_forosh2 where code_f_b_f=@code_f_b_f and salmali=@salmali order by r"))
        da.Fill(dt)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim ren As SqlCommand = cmd_f(" update factor_b_forosh2 set r=@r where code_f_b_f=@code_f_b_f and salmali=@salmali and r=@r0")
            ren.Parameters.AddWithValue("@r", i + 1)
            ren.Parameters.AddWithValue("@r0", Val(dt.Rows(i)("r").ToString))
            ren.ExecuteNonQuery()
        Next
        dt = New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        Dim names As String() = {"r", "code_f", "code_k", "name_k", "code_a", "name_a", "vahad", "tadad", "mablag_v", "mablag_k", "code_k_g", "code_k_k"}
        For i As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(i).DataPropertyName = names(i)
        Next
        DataGridView1.DataSource = dt
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Cells(0).Selected = False
        Dim tadad As Double = 0, mablag As Double = 0
        For Each row As DataRow In dt.Rows
            tadad += Val(row("tadad").ToString)
            mablag += Val(row("mablag_k").ToString)
        Next
        TextBox5.Text = tadad
        TextBox4.Text = mablag
    End Sub

    ''' <summary>Clears the form for a new return, unless the open one is unregistered and has lines.</summary>
    Private Sub ne()
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox2.Enabled = True
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox1.Clear()
            TextBox22.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox7.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
            TextBox17.Clear()
            TextBox25.Clear()
            CheckBox1.Checked = False
            TextBox6.Text = "105"
            ComboBox1.Text = Trim(Mid(Form_main.ToolStripTextBox5.Text, 11))
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            j = -1
            k = -1
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>Removes the lines without warehouse, item or amount.</summary>
    Private Sub del_k()
        cmd_f(" delete from factor_b_forosh2 where code_f_b_f=@code_f_b_f and salmali=@salmali and ((code_a=0 or code_a is null) or (code_k=0 or code_k is null) or (mablag_k=0 or mablag_k is null))").ExecuteNonQuery()
    End Sub

    ''' <summary>Registers the return: saves it, drops empty lines and posts its voucher through Form_sabt_sanada.</summary>
    Private Sub sabt_a()
        If Not held() Then Exit Sub
        If Trim(TextBox9.Text) <> "" Then
            Pmsgbox.ShowMessage(1, " فاکتور برگشت از فروش شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        sabt1()
        del_k()
        db_show()
        If (Not CheckBox1.Checked And (Trim(TextBox8.Text) = "" Or Trim(TextBox7.Text) = "")) Or Val(Replace(TextBox4.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, " لطفااطلاعات را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The voucher (Form_sabt_sanada.ne4) reads the defaults 602, 603, 803 and 101.
        Dim dt As New DataTable
        Dim pa As New SqlDataAdapter(cmd_f("SELECT code2 FROM pish_farz where code1 in (602,603,803,101) and salmali=@salmali and code2 is not null and code2<>''"))
        pa.Fill(dt)
        If dt.Rows.Count < 4 Then
            Pmsgbox.ShowMessage(1, " مقادیر پیش فرض تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_sabt_sanada.ShowDialog()
    End Sub

    ''' <summary>Unregisters the return: takes its lines out of its unposted voucher and clears sh_sanad.</summary>
    Private Sub b_sabt()
        If Not held() Then Exit Sub
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim sanad As SqlCommand = cmd_f("SELECT sabt,falag FROM sanad1 where code_s=@code_s and salmali=@salmali")
        sanad.Parameters.AddWithValue("@code_s", Val(TextBox9.Text))
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(sanad)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)("falag").ToString = "1" Then
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & " توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If dt.Rows(0)("sabt").ToString = "True" Or dt.Rows(0)("sabt").ToString = "1" Then
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & "ثبت شده است لطفا سند فوق را برگشت دهید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim del_lines As SqlCommand = cmd_f(" delete from sanad2 where code_s=@code_s and sh_atf=@code_f_b_f and noe_atf=@noe_atf and salmali=@salmali")
        del_lines.Parameters.AddWithValue("@code_s", Val(TextBox9.Text))
        del_lines.Parameters.AddWithValue("@noe_atf", "بر فروش")
        del_lines.ExecuteNonQuery()
        cmd_f(" update factor_b_forosh1 set sh_sanad='' where code_f_b_f=@code_f_b_f and salmali=@salmali").ExecuteNonQuery()
        TextBox9.Text = ""
    End Sub

    ''' <summary>Deletes an unregistered return; receipts that pointed at it lose the link.</summary>
    Private Sub del()
        If Not held() Then Exit Sub
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره فاکتور را وارد نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox9.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(cmd_f("SELECT count(*) FROM factor_b_forosh1 where code_f_b_f=@code_f_b_f and salmali=@salmali").ExecuteScalar() & "") = 0 Then
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور برگشت از فروش شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_f(" delete from factor_b_forosh1 where code_f_b_f=@code_f_b_f and salmali=@salmali").ExecuteNonQuery()
        cmd_f(" delete from factor_b_forosh2 where code_f_b_f=@code_f_b_f and salmali=@salmali").ExecuteNonQuery()
        TextBox1.Text = ""
        TextBox22.Clear()
        ne()
    End Sub

    ''' <summary>Prints the registered return (report\factor_b_forosh.rpt over factor_b_forosh2).</summary>
    Private Sub print()
        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable("factor_b_forosh2")
        Dim da As New SqlDataAdapter(cmd_f("SELECT * FROM factor_b_forosh2 where code_f_b_f=@code_f_b_f and salmali=@salmali order by r"))
        da.Fill(dt)
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        report.Load(Form_voroda.directory & "\report\factor_b_forosh.rpt")
        rep_set.seting(report, "", "", "", "")
        report.SetDataSource(dt)
        report.RecordSelectionFormula = "{factor_b_forosh2.salmali}=" & Val(codesalmali) & " and {factor_b_forosh2.code_f_b_f}=" & Val(TextBox1.Text)
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>Resolves the warehouse code in cell 4 and writes its name into cell 5.</summary>
    Private Function test_code_anbar() As Boolean
        Dim cmd As New SqlCommand("SELECT name FROM anbar where code=@code and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", Val(DataGridView1.CurrentRow.Cells(4).Value & ""))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim name As Object = cmd.ExecuteScalar()
        If name Is Nothing OrElse IsDBNull(name) Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(4).Value = 0
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "انبار موجود نمی باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        DataGridView1.CurrentRow.Cells(5).Value = Trim(name.ToString)
        Return True
    End Function

    ''' <summary>Shows in TextBox25 the stock of the current line's item in its warehouse (stock card).</summary>
    Private Function check_tadad() As Boolean
        Try
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Form_kardaks_kalaa1.kardaks()
            TextBox25.Text = Form_kardaks_kalaa1.t_m
            Form_kardaks_kalaa1.new1()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the sales invoice number typed in cell 1: a registered invoice of this customer (or a
    ''' cash one when CheckBox1 is set) dated up to the return. Its lines are then copied onto the
    ''' return with quantity 0, for the user to enter what comes back.
    ''' </summary>
    Private Function cheke_factor() As Boolean
        If Not held() Or Trim(TextBox1.Text) = "" Then Return False
        If Val(DataGridView1.CurrentRow.Cells(9).Value & "") <> 0 Then Return False
        Dim salmali_f As String = salmali_factor()
        Dim sql As String = "SELECT code_f_f, darsad FROM factor_forosh1 where code_f_f=@code_f and salmali=@salmali_f and date<=@date and sanad is not null and sanad<>'' and sanad<>'0'"
        If CheckBox1.Checked Then
            sql &= " and nagde='true'"
        Else
            sql &= " and nagde='false' and code1=@code1 and code2=@code2"
        End If
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_f", Val(DataGridView1.CurrentRow.Cells(1).Value & ""))
        cmd.Parameters.AddWithValue("@salmali_f", Val(salmali_f))
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
        Dim head As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(head)
        If head.Rows.Count = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "فاکتور مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.Rows(j).Cells(k).Value = 0
            Return False
        End If
        Dim lines As New DataTable
        Dim la As New SqlDataAdapter(New SqlCommand("SELECT * FROM factor_forosh2 where code_f_f=@code_f and salmali=@salmali_f order by r", Form_voroda.con))
        la.SelectCommand.Parameters.AddWithValue("@code_f", Val(head.Rows(0)("code_f_f").ToString))
        la.SelectCommand.Parameters.AddWithValue("@salmali_f", Val(salmali_f))
        la.Fill(lines)
        ' Empty lines and lines copied from an earlier invoice go first, so a second check does not
        ' leave two copies.
        cmd_f(" delete from factor_b_forosh2 where code_f_b_f=@code_f_b_f and salmali=@salmali and (mablag_k=0 or mablag_k is null or code_f<>0)").ExecuteNonQuery()
        Dim r0 As Integer = Val(cmd_f("SELECT max(r) FROM factor_b_forosh2 where code_f_b_f=@code_f_b_f and salmali=@salmali").ExecuteScalar() & "")
        For i As Integer = 0 To lines.Rows.Count - 1
            Dim l As DataRow = lines.Rows(i)
            Dim ins As SqlCommand = cmd_f("insert into factor_b_forosh2 (salmali,code_f_b_f,r,code_f,code_k,name_k,code_a,name_a,vahad,tadad,mablag_v,mablag_k,code_k_g,code_k_k,salmali_f_f) values (@salmali,@code_f_b_f,@r,@code_f,@code_k,@name_k,@code_a,@name_a,@vahad,0,@mablag_v,0,@code_k_g,@code_k_k,@salmali_f_f)")
            ins.Parameters.AddWithValue("@r", r0 + i + 1)
            ins.Parameters.AddWithValue("@code_f", Val(l("code_f_f").ToString))
            ins.Parameters.AddWithValue("@code_k", Val(l("code_k").ToString))
            ins.Parameters.AddWithValue("@name_k", l("name_k").ToString)
            ins.Parameters.AddWithValue("@code_a", Val(l("code_a").ToString))
            ins.Parameters.AddWithValue("@name_a", l("name_a").ToString)
            ins.Parameters.AddWithValue("@vahad", l("vahad").ToString)
            ins.Parameters.AddWithValue("@mablag_v", Val(l("mablag_v").ToString))
            ins.Parameters.AddWithValue("@code_k_g", Val(l("code_k_g").ToString))
            ins.Parameters.AddWithValue("@code_k_k", Val(l("code_k_k").ToString))
            ins.Parameters.AddWithValue("@salmali_f_f", Val(salmali_f))
            ins.ExecuteNonQuery()
        Next
        If Val(TextBox12.Text) = 0 Then TextBox12.Text = Trim(head.Rows(0)("darsad").ToString)
        db_show()
        If lines.Rows.Count > 0 And DataGridView1.Rows.Count >= lines.Rows.Count Then
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - lines.Rows.Count).Cells(7)
        End If
        Return True
    End Function
End Class
