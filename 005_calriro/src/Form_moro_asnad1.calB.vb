Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_moro_asnad1

    ''' <summary>The list of vouchers db_show fills; made on first use.</summary>
    Friend WithEvents GridAsnad As DataGridView

    ''' <summary>
    ''' Lists the fiscal year's vouchers (number, date, description, debit and credit totals, their
    ''' difference, line count, status) that meet the conditions of Form_filter_asnad1: the voucher
    ''' number range (RadioButton1, TextBox16 to TextBox15) or the date range (RadioButton2,
    ''' TextBox17 to TextBox3), the debit, credit and difference ranges (TextBox5/4, TextBox6/2,
    ''' TextBox8/7), balanced or not (ComboBox3), the status draft / temporary / final (ComboBox2),
    ''' a word of the description (TextBox1), and checked (ch1) / approved (Ch2). Empty conditions
    ''' are not applied.
    ''' </summary>
    Public Sub db_show()
        Dim f As Form_filter_asnad1 = Form_filter_asnad1
        Dim cmd As New SqlCommand
        Dim key As String = " d.salmali=s.salmali and d.code_s=s.code_s and d.code_a=s.code_a and d.code_sh=s.code_sh and d.code_b=s.code_b and d.code_da=s.code_da and d.code_dy=s.code_dy"
        Dim src As String = "select s.code_s, s.date_s, s.sharh, s.sabt_m, s.sabt_g, s.barasi, s.tayid," &
            " isnull((select sum(d.mab_bad) from sanad2 as d where" & key & "),0) as sum_bad," &
            " isnull((select sum(d.mab_bas) from sanad2 as d where" & key & "),0) as sum_bas," &
            " (select count(d.r) from sanad2 as d where" & key & ") as tedad" &
            " from sanad1 as s where s.salmali=@salmali and s.code_a=@code_a and s.code_sh=@code_sh and s.code_b=@code_b and s.code_da=@code_da and s.code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@salmali", CInt(Val(id_salmali)))
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")

        Dim w As String = " where 1=1 "
        If f.RadioButton1.Checked Then
            w &= Range(cmd, "code_s", f.TextBox16.Text, f.TextBox15.Text, "s")
        ElseIf f.RadioButton2.Checked Then
            If Trim(f.TextBox17.Text) <> "" Then w &= " and date_s>=@date1" : cmd.Parameters.AddWithValue("@date1", Trim(f.TextBox17.Text))
            If Trim(f.TextBox3.Text) <> "" Then w &= " and date_s<=@date2" : cmd.Parameters.AddWithValue("@date2", Trim(f.TextBox3.Text))
        End If
        w &= Range(cmd, "sum_bad", f.TextBox5.Text, f.TextBox4.Text, "bad")
        w &= Range(cmd, "sum_bas", f.TextBox6.Text, f.TextBox2.Text, "bas")
        w &= Range(cmd, "(sum_bad-sum_bas)", f.TextBox8.Text, f.TextBox7.Text, "ekh")
        Select Case f.ComboBox3.SelectedIndex
            Case 1 : w &= " and sum_bad=sum_bas"
            Case 2 : w &= " and sum_bad<>sum_bas"
        End Select
        Select Case f.ComboBox2.SelectedIndex
            Case 1 : w &= " and isnull(sabt_m,0)=0"
            Case 2 : w &= " and sabt_m=1 and isnull(sabt_g,0)=0"
            Case 3 : w &= " and sabt_m=1 and sabt_g=1"
        End Select
        If Trim(f.TextBox1.Text) <> "" Then w &= " and sharh like @sharh" : cmd.Parameters.AddWithValue("@sharh", "%" & Trim(f.TextBox1.Text) & "%")
        If f.ch1.Checked Then w &= " and barasi=1"
        If f.Ch2.Checked Then w &= " and tayid=1"

        cmd.CommandText = "select code_s, date_s, case when sabt_m=1 and sabt_g=1 then N'قطعی' when sabt_m=1 then N'موقت' else N'پیش نویس' end as vaziat," &
            " sharh, sum_bad, sum_bas, sum_bad-sum_bas as ekhtalaf1, tedad from (" & src & ") as a" & w & " order by code_s"
        Dim dt As New DataTable
        Try
            cmd.Connection = ClsFunction.setcon()
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As Exception
        End Try

        If GridAsnad Is Nothing Then
            GridAsnad = New DataGridView With {.Name = "GridAsnad", .Dock = DockStyle.Fill, .ReadOnly = True,
                .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RightToLeft = RightToLeft.Yes}
            Controls.Add(GridAsnad)
        End If
        GridAsnad.AutoGenerateColumns = True
        GridAsnad.DataSource = dt
        Dim headers() As String = {"شماره سند", "تاریخ", "وضعیت", "شرح", "بدهکار", "بستانکار", "اختلاف", "تعداد ردیف"}
        For i As Integer = 0 To Math.Min(headers.Length, GridAsnad.Columns.Count) - 1
            GridAsnad.Columns(i).HeaderText = headers(i)
        Next
    End Sub

    ''' <summary>
    ''' " and col between from and to" for two boxes of a range (grouping commas dropped); a blank
    ''' end is left open, and a blank range gives no condition.
    ''' </summary>
    Private Function Range(ByVal cmd As SqlCommand, ByVal col As String, ByVal az As String, ByVal ta As String, ByVal tag As String) As String
        Dim shart As String = ""
        az = Replace(Trim(az & ""), ",", "") : ta = Replace(Trim(ta & ""), ",", "")
        If az <> "" AndAlso IsNumeric(az) Then shart &= " and " & col & ">=@" & tag & "1" : cmd.Parameters.AddWithValue("@" & tag & "1", CDec(az))
        If ta <> "" AndAlso IsNumeric(ta) Then shart &= " and " & col & "<=@" & tag & "2" : cmd.Parameters.AddWithValue("@" & tag & "2", CDec(ta))
        Return shart
    End Function

End Class
