Imports System.Data.SqlClient

Partial Public Class Form_kardaks_kalaa1

    ' Every stock movement of one item in one warehouse, as the kardaks_kala view gathers them;
    ' the kinds that take stock out of the warehouse.
    Private Shared ReadOnly NoeKhoroj As Integer() = {6, 7, 8, 9, 10, 16}

    ''' <summary>
    ''' The fiscal year whose card is built; empty for the year shown (codesalmali). Loading the
    ''' opening balances from last year (Form_mojode_aval_dorea_r1) builds last year's cards.
    ''' </summary>
    Public salmali As String = ""

    ''' <summary>Clears what the previous item left so the next card starts empty.</summary>
    Public Sub new1()
        TextBox1.Text = "" : TextBox4.Text = "" : TextBox6.Text = "" : TextBox7.Text = ""
        TextBox10.Text = "" : TextBox11.Text = "" : TextBox13.Text = ""
        c_g_k = "" : c_m_k = "" : t_m = 0 : m_v_m = 0 : m_k_m = 0
        st1 = "" : st2 = "" : st3 = "" : st4 = ""
        NoeKalaAsli = 0
        showprint = False
        salmali = ""
    End Sub

    ''' <summary>
    ''' Builds the stock card of item c_g_k/c_m_k in warehouse TextBox6 up to the date in TextBox13
    ''' (all dates when empty) into the kardaks table, valuing stock at its moving average, and leaves
    ''' the closing quantity, unit value and total in t_m, m_v_m and m_k_m.
    ''' </summary>
    Public Sub kardaks()
        Dim sal As String = If(salmali <> "", salmali, codesalmali)
        Dim tarikh As String = Trim(TextBox13.Text)
        If tarikh = "" Then tarikh = "9999/99/99"
        Dim cmd As New SqlCommand(" select code_f,r,Expr2,date,tadad,mablag_vahad from kardaks_kala where salmali=@salmali and code_a=@code_a and code_k_g=@code_k_g and code_k_k=@code_k_k and date<=@date order by date,Expr2,code_f,r", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Val(sal))
        cmd.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@code_k_g", Val(c_g_k))
        cmd.Parameters.AddWithValue("@code_k_k", Val(c_m_k))
        cmd.Parameters.AddWithValue("@date", tarikh)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)

        Dim hazf As New SqlCommand(" delete from kardaks", Form_voroda.con)
        If Form_voroda.con.State <> ConnectionState.Open Then Form_voroda.con.Open()
        hazf.ExecuteNonQuery()

        Dim mojodi As Double = 0, arzesh As Double = 0
        For Each row As DataRow In dt.Rows
            Dim noe As Integer = CInt(Val(row("Expr2").ToString))
            Dim tadad As Double = Val(row("tadad").ToString)
            Dim miyangin As Double = If(mojodi <> 0, arzesh / mojodi, 0)
            Dim t_v As Double = 0, g_v As Double = 0, t_s As Double = 0, g_s As Double = 0
            If Array.IndexOf(NoeKhoroj, noe) >= 0 Then
                t_s = tadad : g_s = miyangin
                mojodi -= tadad : arzesh -= tadad * miyangin
            Else
                ' A receipt by quantity only comes in at the value the stock already has.
                t_v = tadad : g_v = Val(row("mablag_vahad").ToString)
                If g_v = 0 Then g_v = miyangin
                mojodi += tadad : arzesh += tadad * g_v
            End If
            Dim sabt As New SqlCommand(" insert into kardaks (salmali,code_f,r,noe,date,code_a,code_k_g,code_k_k,t_v,g_v,g_v_k,t_s,g_s_v,g_s_k,t_m,g_m_v,g_m_k,Kala) values (@salmali,@code_f,@r,@noe,@date,@code_a,@code_k_g,@code_k_k,@t_v,@g_v,@g_v_k,@t_s,@g_s_v,@g_s_k,@t_m,@g_m_v,@g_m_k,@Kala)", Form_voroda.con)
            sabt.Parameters.AddWithValue("@salmali", Val(sal))
            sabt.Parameters.AddWithValue("@code_f", Val(row("code_f").ToString))
            sabt.Parameters.AddWithValue("@r", Val(row("r").ToString))
            sabt.Parameters.AddWithValue("@noe", noe.ToString)
            sabt.Parameters.AddWithValue("@date", Trim(row("date").ToString))
            sabt.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
            sabt.Parameters.AddWithValue("@code_k_g", Val(c_g_k))
            sabt.Parameters.AddWithValue("@code_k_k", Val(c_m_k))
            sabt.Parameters.AddWithValue("@t_v", t_v)
            sabt.Parameters.AddWithValue("@g_v", g_v)
            sabt.Parameters.AddWithValue("@g_v_k", t_v * g_v)
            sabt.Parameters.AddWithValue("@t_s", t_s)
            sabt.Parameters.AddWithValue("@g_s_v", g_s)
            sabt.Parameters.AddWithValue("@g_s_k", t_s * g_s)
            sabt.Parameters.AddWithValue("@t_m", mojodi)
            sabt.Parameters.AddWithValue("@g_m_v", If(mojodi <> 0, arzesh / mojodi, 0))
            sabt.Parameters.AddWithValue("@g_m_k", arzesh)
            sabt.Parameters.AddWithValue("@Kala", NoeKalaAsli = 0)
            sabt.ExecuteNonQuery()
        Next
        t_m = mojodi
        m_v_m = If(mojodi <> 0, arzesh / mojodi, 0)
        m_k_m = arzesh
    End Sub

    ''' <summary>Rebuilds the whole card of the chosen goods item before it is shown.</summary>
    Public Sub BazsaziKala()
        NoeKalaAsli = 0
        kardaks()
    End Sub

    ''' <summary>Rebuilds the whole card of the chosen asset before it is shown.</summary>
    Public Sub BazsaziAmval()
        NoeKalaAsli = 1
        kardaks()
    End Sub
End Class

Partial Public Class Form_kardaks_kalaa1

    ''' <summary>A card a document built and asked to show (showprint) is shown as it stands.</summary>
    Private Sub Form_kardaks_kalaa1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If showprint Then db_show()
    End Sub

    ''' <summary>Names the warehouse typed in TextBox6.</summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim cmd As New SqlCommand("SELECT name FROM anbar where code=@code and salmali=@salmali", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code", Val(TextBox6.Text))
        cmd.Parameters.AddWithValue("@salmali", Val(codesalmali))
        TextBox11.Text = Trim(cmd.ExecuteScalar() & "")
    End Sub

    ''' <summary>Takes the item typed in TextBox7 (code1 followed by code2): its codes and name.</summary>
    Private Sub TextBox7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        Dim da As New SqlDataAdapter("SELECT code1,code2,name2 FROM kala where salmali=@salmali and ltrim(rtrim(code1))+ltrim(rtrim(code2))=@code", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@salmali", Val(codesalmali))
        da.SelectCommand.Parameters.AddWithValue("@code", Trim(TextBox7.Text))
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 1 Then Exit Sub
        c_g_k = Trim(dt.Rows(0)("code1").ToString)
        c_m_k = Trim(dt.Rows(0)("code2").ToString)
        TextBox10.Text = Trim(dt.Rows(0)("name2").ToString)
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F1 Then Form_entakhab_anbar_a1.ShowDialog()
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F1 Then Form_select_kalaa.ShowDialog()
    End Sub

    ''' <summary>Show: builds the chosen item's card and shows it.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        NoeKalaAsli = ComboBox5.SelectedIndex
        kardaks()
        db_show()
    End Sub

    ''' <summary>The card's lines (table kardaks) in the grid.</summary>
    Private Function db_show() As DataTable
        Dim da As New SqlDataAdapter("SELECT noe,date,code_f,t_v,g_v,g_v_k,t_s,g_s_v,g_s_k,t_m,g_m_v,g_m_k,code_a,code_k_g,code_k_k FROM kardaks where code_a=@code_a and code_k_g=@code_k_g and code_k_k=@code_k_k order by IdRadif", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@code_a", Val(TextBox6.Text))
        da.SelectCommand.Parameters.AddWithValue("@code_k_g", Val(c_g_k))
        da.SelectCommand.Parameters.AddWithValue("@code_k_k", Val(c_m_k))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
        Return dt
    End Function

    ''' <summary>Print: the card as the report kardekes_kala, with the warehouse, item and dates.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim report As New kardekes_kala
        rep_set.seting(report, "", "", "", "")
        report.SetDataSource(db_show())
        report.SetParameterValue("code_a", Trim(TextBox6.Text))
        report.SetParameterValue("name_a", Trim(TextBox11.Text))
        report.SetParameterValue("code_k", Trim(TextBox7.Text))
        report.SetParameterValue("name_k", Trim(TextBox10.Text))
        report.SetParameterValue("date_as", "")
        report.SetParameterValue("date_ta", Trim(TextBox13.Text))
        report.SetParameterValue("code", Trim(TextBox4.Text))
        report.SetParameterValue("name", Trim(TextBox1.Text))
        report.SetParameterValue("NoeK", NoeKalaAsli)
        report.RecordSelectionFormula = "{kardaks.code_a}=" & Val(TextBox6.Text) & " and {kardaks.code_k_g}=" & Val(c_g_k) & " and {kardaks.code_k_k}=" & Val(c_m_k)
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
    End Sub
End Class
