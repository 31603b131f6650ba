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
End Class
