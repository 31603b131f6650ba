Option Compare Text
Imports System.Data.SqlClient
' Routines of Form_Kh_Daryaft2 whose bodies were missing, written after their twins on
' Form_Kh_Daramad1 (max_id_daryaft, chek_in_sandog) and Form_Kh_Darkhast1 (date1).
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the highest id in daryaft2, used to reseed the identity after a delete.
    ''' </summary>
    Public Function max_id_daryaft() As Double
        max_id_daryaft = 1
        Dim dt As DataTable = objDbfunctions.FunQry("select max(id) from daryaft2 ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then max_id_daryaft = Val(dt.Rows(0).Item(0).ToString)
    End Function

    ''' <summary>
    ''' As on Form_Kh_Daramad1: a received row is never held by a cashbox operation, so it is free.
    ''' </summary>
    Private Function chek_in_sandog(ByVal r As Integer, ByVal ralrator As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' True when t2 holds a valid date inside the current fiscal year; otherwise shows why and
    ''' returns False.
    ''' </summary>
    Private Function date1() As Boolean
        If Not IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim cmd As New SqlCommand("SELECT * FROM sal_mali where code=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        If dt.Rows.Count > 0 AndAlso Trim(t2.Text) >= Trim(dt.Rows(0)(2).ToString()) AndAlso Trim(t2.Text) <= Trim(dt.Rows(0)(3).ToString()) Then Return True
        Pmsgbox.ShowMessage(1, "تاریخ خارج از سال مالی است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return False
    End Function

    ''' <summary>
    ''' As set_sabt on Form_Kh_Pardakht1: a voucher with a document number (t4) is read-only with Save
    ''' off; an unsaved one with a positive total (t17) keeps New, print and t1 off until it is saved.
    ''' </summary>
    Private Sub set_sabt()
        Dim saved As Boolean = Val(t4.Text) <> 0
        Dim pending As Boolean = Not saved AndAlso Val(Replace(t17.Text, ",", "")) > 0
        DataGridView1.ReadOnly = saved
        DataGridView3.ReadOnly = saved
        t2.Enabled = Not saved
        ch1.Enabled = Not saved
        t15.Enabled = Not saved
        t1.Enabled = Not pending
        ToolStripButton5.Enabled = Not pending
        ToolStripButton6.Enabled = Not pending
        ToolStripButton7.Enabled = Not pending
        ToolStripButton8.Enabled = Not pending
        SaveToolStripButton.Enabled = Not saved
        ToolStripButton3.Enabled = saved
        ToolStripButton1.Enabled = Not saved
        NewToolStripButton.Enabled = Not pending
        PrintToolStripButton.Enabled = saved
        ToolStripButton4.Enabled = saved
    End Sub

    ''' <summary>
    ''' Saves the receipt, as sabt on Form_Kh_Odat: refused while Save is off or once the year's
    ''' books are closed (a noe 1 or 2 voucher); then sabt_ereor checks the entry, sabt1 writes the
    ''' header, and the voucher dialog (Form_sabt_sanad_d) posts it.
    ''' </summary>
    Private Sub sabt()
        If SaveToolStripButton.Enabled = False Then Exit Sub
        Dim cmd As New SqlCommand("select top(1) noe from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If sabt_ereor() = False Then Exit Sub
        sabt1()
        Form_sabt_sanad_d.ShowDialog()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    ''' <summary>
    ''' Reloads the cash rows (daryaft3) of receipt t1 into DataGridView3 and shows their total in tf.
    ''' </summary>
    Private Sub db_show3()
        Try
            DataGridView3.EndEdit()
        Catch ex As Exception
        End Try
        Dim cmd As New SqlCommand("SELECT r, mablag_nagd, sh_phish, date_fish, babat, id FROM daryaft3 where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by r", ClsFunction.setcon())
        AddReceiptKeys(cmd)
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        DataGridView3.DataSource = Nothing
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = New DataView(dt)
        Dim names() As String = {"r", "mablag_nagd", "sh_phish", "date_fish", "babat", "id"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView3.Columns.Count) - 1
            DataGridView3.Columns(c).DataPropertyName = names(c)
        Next
        Dim total As Decimal = 0
        For Each row As DataRow In dt.Rows
            total += Val(row("mablag_nagd").ToString)
        Next
        tf.Text = total
    End Sub

    Private Sub AddReceiptKeys(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_d", Val(t1.Text))
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' Creates the daryaft1 header of receipt t1 when it does not exist yet (numbered one past the
    ''' highest receipt when t1 is empty) and marks it open (falag 1) in TextBox22.
    ''' </summary>
    Private Sub insert()
        Dim cmd As New SqlCommand("SELECT count(*) FROM daryaft1 where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddReceiptKeys(cmd)
        If Trim(t1.Text) <> "" AndAlso Val(cmd.ExecuteScalar().ToString) > 0 Then Exit Sub
        If Trim(t1.Text) = "" Then
            cmd.CommandText = "SELECT max(code_d) FROM daryaft1 where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Dim v As Object = cmd.ExecuteScalar()
            cmd.Parameters("@code_d").Value = CInt(Val(If(v Is Nothing OrElse IsDBNull(v), "0", v.ToString))) + 1
        End If
        cmd.CommandText = "insert into daryaft1(salmali, code_d, date, sharh, sanad, falag, nagde, mablag_nagd, code_a, code_sh, code_b, code_da, code_dy) values(@salmali, @code_d, @date, @sharh, '0', '1', @nagde, @mablag_nagd, @code_a, @code_sh, @code_b, @code_da, @code_dy)"
        cmd.Parameters.AddWithValue("@date", Trim(t2.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(t15.Text))
        cmd.Parameters.AddWithValue("@nagde", Val(ch1.Checked))
        cmd.Parameters.AddWithValue("@mablag_nagd", Val(Replace(t13.Text, ",", "")))
        Try
            cmd.ExecuteNonQuery()
            If Trim(t1.Text) = "" Then t1.Text = cmd.Parameters("@code_d").Value
            TextBox22.Text = t1.Text
            ' The new receipt is held, as one that t1_TextChanged loads is.
            ClsFunction.FlagQuery("insert into FrmFlag(CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy) values(@karbar, @frm, @code, @salmali, @code_a, @code_sh, @code_b, @code_da, @code_dy)", Me.Name.Trim, t1.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As set_ch on Form_Kh_Pardakht1: with the cash option (ch1) off the payer and income fields
    ''' are cleared and locked (NoeMali 4 keeps them open); with it on they are open while the
    ''' receipt has no voucher (t4). The header is saved afterwards.
    ''' </summary>
    Private Sub set_ch()
        If Not ch1.Checked Then
            For Each t As Control In New Control() {t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t24}
                t.Text = ""
            Next
            code_g_daryaftkonande = 0 : code_k_daryaftkonande = 0 : code_m_daryaftkonande = 0 : code_t_daryaftkonande = 0
            code_t2_daryaftkonande = 0 : code_gv_daryaftkonande = 0 : code_zv_daryaftkonande = 0
            code_g_daramad = 0 : code_k_daramad = 0 : code_m_daramad = 0 : code_t_daramad = 0
            code_t2_daramad = 0 : code_gv_daramad = 0 : code_zv_daramad = 0
            Dim open As Boolean = set_narmafzar.NoeMali = 4
            t5.Enabled = open : t9.Enabled = open : t13.Enabled = open : t14.Enabled = open : t24.Enabled = open
            t7.Enabled = False
            t11.Enabled = False
        Else
            Dim open As Boolean = Val(t4.Text) = 0
            t5.Enabled = open : t9.Enabled = open : t13.Enabled = open : t14.Enabled = open : t24.Enabled = open : t7.Enabled = open : t11.Enabled = open
        End If
        sabt1()
    End Sub

End Class
