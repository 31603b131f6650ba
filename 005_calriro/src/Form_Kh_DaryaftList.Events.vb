Option Compare Text
Imports System.Data.SqlClient
' Load, toolbar, print-menu and keyboard handlers of Form_Kh_DaryaftList. Its list has the columns
' its print routines read (1 name, 6-10 income account, 11-12 linked group/sub-group, 18 the
' tick that picks rows to print); 13-17 hold each person's receipts in the date range t1..t2.
Partial Public Class Form_Kh_DaryaftList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the people tied to the chosen income account (as Form_Kh_DaryaftListA.DbShow1), with
    ''' the receipts (daryaft1/daryaft2) booked to them between t1 and t2: 13 total amount, 14
    ''' number of cheques/lines, 15 first receipt number, 16-17 first and last receipt date.
    ''' </summary>
    Public Sub DbShow1()
        Dim cmd As New SqlCommand("SELECT 0 as r, z.name_m, ltrim(str(e.code_groh)) + ltrim(str(e.code_zirgroh)) as code_hv, e.code_v, e.code_h, e.DarsadMoharekat, e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_groh, e.code_zirgroh, " &
                                  "(select isnull(sum(d2.mablag_chek),0) from daryaft1 as d1 inner join daryaft2 as d2 on d2.code_d=d1.code_d and d2.salmali=d1.salmali and d2.code_a=d1.code_a and d2.code_sh=d1.code_sh and d2.code_b=d1.code_b and d2.code_da=d1.code_da and d2.code_dy=d1.code_dy " & ReceiptOfPerson("d1") & ") as mablag, " &
                                  "(select count(*) from daryaft1 as d1 inner join daryaft2 as d2 on d2.code_d=d1.code_d and d2.salmali=d1.salmali and d2.code_a=d1.code_a and d2.code_sh=d1.code_sh and d2.code_b=d1.code_b and d2.code_da=d1.code_da and d2.code_dy=d1.code_dy " & ReceiptOfPerson("d1") & ") as tedad, " &
                                  "(select min(d1.code_d) from daryaft1 as d1 " & ReceiptOfPerson("d1") & ") as code_d, " &
                                  "(select min(d1.date) from daryaft1 as d1 " & ReceiptOfPerson("d1") & ") as az_date, " &
                                  "(select max(d1.date) from daryaft1 as d1 " & ReceiptOfPerson("d1") & ") as ta_date, " &
                                  "cast(0 as bit) as En " &
                                  "FROM ertabat_zirgroh_vabaste as e LEFT OUTER JOIN zirgroh_vabaste as z ON z.salmali=e.salmali and z.code_groh=e.code_groh and z.code_m=e.code_zirgroh and z.code_a=e.code_a and z.code_sh=e.code_sh and z.code_b=e.code_b and z.code_da=e.code_da and z.code_dy=e.code_dy " &
                                  "where e.ertabat>0 and e.salmali=@salmali and e.code_g=@g and e.code_k=@k and e.code_m=@m and e.code_t=@t and e.code_t2=@t2 and e.code_a=@code_a and e.code_sh=@code_sh and e.code_b=@code_b and e.code_da=@code_da and e.code_dy=@code_dy " &
                                  "and (@name='' or z.name_m like '%' + @name + '%') order by e.code_groh, e.code_zirgroh", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@g", code_g_daramad)
        cmd.Parameters.AddWithValue("@k", code_k_daramad)
        cmd.Parameters.AddWithValue("@m", code_m_daramad)
        cmd.Parameters.AddWithValue("@t", code_t_daramad)
        cmd.Parameters.AddWithValue("@t2", code_t2_daramad)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@name", Trim(TextboxX_fensaro1.Text))
        cmd.Parameters.AddWithValue("@az", Trim(t1.Text))
        cmd.Parameters.AddWithValue("@ta", If(Trim(t2.Text) = "", "9999/99/99", Trim(t2.Text)))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("r") = i + 1
        Next
        GridEX1.DataSource = dt
    End Sub

    ''' <summary>
    ''' The where clause tying receipt header alias a to the list row e (same income account and
    ''' linked person, same company and year) and to the date range @az..@ta.
    ''' </summary>
    Private Shared Function ReceiptOfPerson(ByVal a As String) As String
        Return "where " & a & ".code_d>0 and " & a & ".salmali=e.salmali and " & a & ".code_a=e.code_a and " & a & ".code_sh=e.code_sh and " & a & ".code_b=e.code_b and " & a & ".code_da=e.code_da and " & a & ".code_dy=e.code_dy " &
               "and " & a & ".code_g_daramad=e.code_g and " & a & ".code_k_daramad=e.code_k and " & a & ".code_m_daramad=e.code_m and " & a & ".code_t_daramad=e.code_t and " & a & ".code_t2_daramad=e.code_t2 " &
               "and " & a & ".code_gv_daramad=e.code_groh and " & a & ".code_zv_daramad=e.code_zirgroh and " & a & ".date between @az and @ta"
    End Function

    ''' <summary>
    ''' The first receipt (daryaft1.code_d) of the current row's income account and person, 0 when
    ''' there is none; the contract prints of both list forms are for that receipt.
    ''' </summary>
    Public Shared Function ReceiptOf(ByVal grid As Janus.Windows.GridEX.GridEX) As Integer
        Dim row = grid.CurrentRow
        Dim cmd As New SqlCommand("select min(code_d) from daryaft1 where code_d>0 and salmali=@salmali and code_g_daramad=@g and code_k_daramad=@k and code_m_daramad=@m and code_t_daramad=@t and code_t2_daramad=@t2 and code_gv_daramad=@gv and code_zv_daramad=@zv", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        Dim names() As String = {"@g", "@k", "@m", "@t", "@t2", "@gv", "@zv"}
        For i As Integer = 0 To 6
            cmd.Parameters.AddWithValue(names(i), Val(row.Cells(6 + i).Value & ""))
        Next
        Dim v As Object = cmd.ExecuteScalar()
        Return If(v Is Nothing OrElse IsDBNull(v), 0, CInt(Val(v.ToString)))
    End Function

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        DbShow1()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        reset()
        GridEX1.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Print (F7) and "contract with penalty" print the current row's contract through
    ''' printsotodeh1, after the register dialog (number, date, name) that it reads.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click, چاپقراردادباجریمهToolStripMenuItem.Click
        If GridEX1.CurrentRow Is Nothing Then Exit Sub
        Form_Kh_Daryaft2PrintSotodeh.code_d = ReceiptOf(GridEX1)
        Form_Kh_Daryaft2PrintSotodeh.Noeprintsotodeh2 = 1
        Form_Kh_Daryaft2PrintSotodeh.ShowDialog()
        printsotodeh1()
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 1
            Form_entakhab_hasab_asli.ShowDialog()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If t11.Visible Then t11.Focus() Else If t1.Visible Then t1.Focus() Else DbShow1()
        End If
    End Sub

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        If e.KeyCode = Keys.Up Then t9.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If t1.Visible Then t1.Focus() Else DbShow1()
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then t9.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t2.Focus()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Enter Then DbShow1()
    End Sub

End Class
