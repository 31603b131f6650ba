Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_search_sanad

    ''' <summary>
    ''' Finds the lines of the voucher open in Form_sanad_ha1a (its TextBox1) that meet this form's
    ''' conditions and lists them in Form_yaft_sanad, whose rows point back at the voucher's lines
    ''' by their row number r. Conditions left empty are not applied: the account range (code_g1
    ''' ... code_t12 to code_g2 ... code_t22, in chart order), the linked group range (TextBox9,
    ''' TextBoxX3, t1 to t3 to TextBox11, TextBoxX4, t4 to t6), the amount range (TextBox13 to
    ''' TextBox14) on the side chosen in ComboBox1, the cheque number range (TextBox20 to
    ''' TextBox21), the line number (TextBox22) and a word of the line's description (TextBox15).
    ''' </summary>
    Public Sub db_show_k()
        Dim cmd As New SqlCommand
        Dim w As String = " where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_s=@code_s "
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        cmd.Parameters.AddWithValue("@code_s", CInt(Val(Form_sanad_ha1a.TextBox1.Text)))

        Dim hesab() As String = {"code_g", "code_k", "code_m", "code_t", "code_t2"}
        w &= Bound(cmd, hesab, {code_g1, code_k1, code_m1, code_t1, code_t12}, ">", "h1")
        w &= Bound(cmd, hesab, {code_g2, code_k2, code_m2, code_t2, code_t22}, "<", "h2")
        Dim vabaste() As String = {"code_goroh", "code_zirgoroh", "code_m1", "code_m2", "code_m3"}
        w &= Bound(cmd, vabaste, {TextBox9.Text, TextBoxX3.Text, t1.Text, t2.Text, t3.Text}, ">", "v1")
        w &= Bound(cmd, vabaste, {TextBox11.Text, TextBoxX4.Text, t4.Text, t5.Text, t6.Text}, "<", "v2")

        ' The side: 0 both, 1 debit, 2 credit.
        Dim mablag As String = "(mab_bad+mab_bas)"
        If ComboBox1.SelectedIndex = 1 Then mablag = "mab_bad"
        If ComboBox1.SelectedIndex = 2 Then mablag = "mab_bas"
        If ComboBox1.SelectedIndex = 1 Then w &= " and mab_bad>0 "
        If ComboBox1.SelectedIndex = 2 Then w &= " and mab_bas>0 "
        If Number(TextBox13.Text) <> "" Then w &= " and " & mablag & ">=@mab1" : cmd.Parameters.AddWithValue("@mab1", CDec(Number(TextBox13.Text)))
        If Number(TextBox14.Text) <> "" Then w &= " and " & mablag & "<=@mab2" : cmd.Parameters.AddWithValue("@mab2", CDec(Number(TextBox14.Text)))
        If Number(TextBox20.Text) <> "" Then w &= " and shomare>=@chek1" : cmd.Parameters.AddWithValue("@chek1", CDec(Number(TextBox20.Text)))
        If Number(TextBox21.Text) <> "" Then w &= " and shomare<=@chek2" : cmd.Parameters.AddWithValue("@chek2", CDec(Number(TextBox21.Text)))
        If Number(TextBox22.Text) <> "" Then w &= " and r=@r" : cmd.Parameters.AddWithValue("@r", CInt(Number(TextBox22.Text)))
        If Trim(TextBox15.Text) <> "" Then
            w &= " and sharh_articl like @sharh"
            cmd.Parameters.AddWithValue("@sharh", "%" & Trim(TextBox15.Text) & "%")
        End If

        cmd.CommandText = "select r, code_h, case when code_goroh>0 then rtrim(cast(code_goroh as nvarchar(10)))+rtrim(cast(code_zirgoroh as nvarchar(10))) else '' end as code_v," &
            " sharh_articl, mab_bad, mab_bas, code_g, code_k, code_m, code_t, shomare from sanad2" & w & " order by r"
        Dim dt As New DataTable
        Try
            cmd.Connection = ClsFunction.setcon()
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As Exception
        End Try

        Dim grid As DataGridView = Form_yaft_sanad.DataGridView1
        grid.DataSource = Nothing
        grid.AutoGenerateColumns = False
        grid.DataSource = dt
        Dim names() As String = {"r", "code_h", "code_v", "sharh_articl", "mab_bad", "mab_bas", "code_g", "code_k", "code_m", "code_t", "shomare"}
        For i As Integer = 0 To Math.Min(names.Length, grid.Columns.Count) - 1
            grid.Columns(i).DataPropertyName = names(i)
        Next
    End Sub

    ''' <summary>The digits of a box (grouping commas dropped), or "" when it holds no number.</summary>
    Private Function Number(ByVal s As String) As String
        s = Replace(Trim(s & ""), ",", "")
        If s = "" OrElse Not IsNumeric(s) Then Return ""
        Return s
    End Function

    ''' <summary>
    ''' One end of a range over a chain of levels, in chart order: with op "&gt;" the lines at or
    ''' after the given code, with "&lt;" at or before it. Only the levels given (from the first one
    ''' on, while they are filled and not 0) take part; none gives no condition.
    ''' </summary>
    Private Function Bound(ByVal cmd As SqlCommand, ByVal cols() As String, ByVal values() As String, ByVal op As String, ByVal tag As String) As String
        Dim n As Integer = 0
        While n < values.Length AndAlso Val(Number(values(n))) <> 0
            n += 1
        End While
        If n = 0 Then Return ""
        For i As Integer = 0 To n - 1
            cmd.Parameters.AddWithValue("@" & tag & i.ToString, CInt(Number(values(i))))
        Next
        ' (c0 op v0) or (c0 = v0 and ((c1 op v1) or (c1 = v1 and ... (c(n-1) op= v(n-1)))))
        Dim s As String = cols(n - 1) & op & "=@" & tag & (n - 1).ToString
        For i As Integer = n - 2 To 0 Step -1
            s = "(" & cols(i) & op & "@" & tag & i.ToString & " or (" & cols(i) & "=@" & tag & i.ToString & " and " & s & "))"
        Next
        Return " and " & s & " "
    End Function

End Class
