''' <summary>
''' Form_Budget_M_Hazine_JariE99: the related sub-groups (zirgroh_vabaste, group 8) of the current
''' expense account that the approved or amendment window has on its current row (codes in its
''' columns 6 to 10), as Form_Budget_Pishnahadi_Hazine_JariE99_1 lists them for the proposal. Noe
''' names the stage typed: 1 approved (mosavab), 2 proposed amendment (motamem_p), 3 approved
''' amendment (motamem). Each line's count and amount are kept in budje_pishnahadi_hazinejariE as
''' they are typed; t2 is their total, which the caller reads back.
''' </summary>
Public Class Form_Budget_M_Hazine_JariE99
    Inherits System.Windows.Forms.Form

    Friend WithEvents t2 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Public OfficeFormAdorner1 As New Janus.Windows.Ribbon.OfficeFormAdorner
    Public Noe As Integer
    ' The caller's account codes: code_g, code_k, code_m, code_t, code_t2.
    Dim hesab(4) As Double

    Public Sub New()
        DataGridView1 = New DataGridView With {.Name = "DataGridView1", .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AutoGenerateColumns = False}
        For Each c As String() In {New String() {"code_h", "کد"}, New String() {"name_t2", "شرح"}, New String() {"tadad", "تعداد"}, New String() {"mab", "مبلغ"},
                                   New String() {"code_groh", ""}, New String() {"code_m", ""}, New String() {"code_m1", ""}, New String() {"code_m2", ""}, New String() {"code_m3", ""}}
            DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.Name = c(0), .DataPropertyName = c(0), .HeaderText = c(1), .Visible = c(1) <> "", .ReadOnly = c(0) <> "tadad" And c(0) <> "mab"})
        Next
        t2 = New TextBox With {.Name = "t2", .Dock = DockStyle.Bottom, .ReadOnly = True}
        Controls.Add(DataGridView1)
        Controls.Add(t2)
        Name = "Form_Budget_M_Hazine_JariE99"
        Text = "Form_Budget_M_Hazine_JariE99"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>The stage's columns: tadad_X and mab_X.</summary>
    Private Function Stage() As String
        Select Case Noe
            Case 2 : Return "motamem_p"
            Case 3 : Return "motamem"
            Case Else : Return "mosavab"
        End Select
    End Function

    Private Function Caller() As DataGridView
        Select Case Noe
            Case 2 : Return Form_Budget_Motamem_Hazine_Jari_p99.DataGridView1
            Case 3 : Return Form_Budget_Motamem_Hazine_Jari99.DataGridView1
            Case Else : Return Form_Budget_Mosavab_Hazine_Jari99.DataGridView1
        End Select
    End Function

    Private Function Command(ByVal sql As String) As SqlClient.SqlCommand
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        Dim codes() As String = {"@code_g", "@code_k", "@code_m", "@code_t", "@code_t2"}
        For k As Integer = 0 To 4
            cmd.Parameters.AddWithValue(codes(k), hesab(k))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' An account of code_k 1 lists its third-level sub-groups (code_boje's 4th digit 2 or more),
    ''' any other its fourth-level ones, as the proposal's breakdown does.
    ''' </summary>
    Private Sub dg_show()
        Dim s As String = Stage()
        Dim level As String = If(hesab(1) = 1, " and z.code_m2>0 and z.code_m3=0 and cast(substring(z.code_boje,4,1) as int)>=2 ", " and z.code_m3>0 and cast(substring(z.code_boje,4,1) as int)<2 ")
        Dim cmd As SqlClient.SqlCommand = Command("select z.code_boje as code_h, z.name_m as name_t2, e.tadad_" & s & " as tadad, e.mab_" & s & " as mab, z.code_groh, z.code_m, z.code_m1, z.code_m2, z.code_m3 " &
            " from zirgroh_vabaste z left outer join budje_pishnahadi_hazinejariE e on z.salmali=e.salmali and z.code_a=e.code_a and z.code_sh=e.code_sh and z.code_b=e.code_b and z.code_da=e.code_da and z.code_dy=e.code_dy " &
            " and z.code_groh=e.code_gv and z.code_m=e.code_zv and z.code_m1=e.code_m1 and z.code_m2=e.code_m2 and z.code_m3=e.code_m3 and e.code_g=@code_g and e.code_k=@code_k and e.code_m=@code_m and e.code_t=@code_t and e.code_t2=@code_t2 " &
            " where z.code_a=@code_a and z.code_sh=@code_sh and z.code_b=@code_b and z.code_da=@code_da and z.code_dy=@code_dy and z.salmali=@salmali and z.code_groh=8 " & level &
            " order by z.code_m, z.code_m1, z.code_m2, z.code_m3")
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        DataGridView1.DataSource = dt
        jam()
    End Sub

    Private Sub jam()
        Dim r As Double = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            r += Val(Replace(row.Cells(3).Value & "", ",", ""))
        Next
        t2.Text = r.ToString("N0")
    End Sub

    ''' <summary>Keeps line i's count and amount of the stage, inserting the line when the year has none.</summary>
    Private Sub sabt(ByVal i As Integer)
        If i < 0 Or i >= DataGridView1.Rows.Count Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(i)
        Dim s As String = Stage()
        Dim kelid As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 " &
            " and code_gv=@code_gv and code_zv=@code_zv and code_m1=@code_m1 and code_m2=@code_m2 and code_m3=@code_m3 "
        Dim cmd As SqlClient.SqlCommand = Command("if exists (select code_g from budje_pishnahadi_hazinejariE where " & kelid & ") " &
            " update budje_pishnahadi_hazinejariE set DateSabt=@DateSabt, tadad_" & s & "=@tadad, mab_" & s & "=@mab where " & kelid &
            " else insert into budje_pishnahadi_hazinejariE(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy,DateSabt,tadad_" & s & ",mab_" & s & ",code_gv,code_zv,code_m1,code_m2,code_m3) " &
            " values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt,@tadad,@mab,@code_gv,@code_zv,@code_m1,@code_m2,@code_m3)")
        cmd.Parameters.AddWithValue("@code_gv", Val(r.Cells(4).Value & ""))
        cmd.Parameters.AddWithValue("@code_zv", Val(r.Cells(5).Value & ""))
        cmd.Parameters.AddWithValue("@code_m1", Val(r.Cells(6).Value & ""))
        cmd.Parameters.AddWithValue("@code_m2", Val(r.Cells(7).Value & ""))
        cmd.Parameters.AddWithValue("@code_m3", Val(r.Cells(8).Value & ""))
        cmd.Parameters.AddWithValue("@DateSabt", If(set_data.date_roze, ""))
        cmd.Parameters.AddWithValue("@tadad", Val(Replace(r.Cells(2).Value & "", ",", "")))
        cmd.Parameters.AddWithValue("@mab", Val(Replace(r.Cells(3).Value & "", ",", "")))
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim row As DataGridViewRow = Caller().CurrentRow
        If row Is Nothing Then Exit Sub
        For k As Integer = 0 To 4
            hesab(k) = Val(row.Cells(6 + k).Value & "")
        Next
        dg_show()
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt(e.RowIndex)
        jam()
    End Sub
End Class
