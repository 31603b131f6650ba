Option Compare Text
Imports System.Data.SqlClient

' Handlers of the statement form that nothing joined, after the same menu items of this form
' (ToolStripMenuItem5, the warehouse receipt) and of its sibling Form_sorataglam2 (the purchase
' request, ToolStripMenuItem4 there), on this form's tables soratVazyat1 / soratVazyat2.
Partial Public Class Form_soratvazyat

    ''' <summary>
    ''' "برگ درخواست خرید کالا و خدمات": prints the purchase request of the statement in TextBox1 in
    ''' the layout formatDarkhastKharid names (the menu text says format 1 or 2, as Load sets it):
    ''' 0 Sanade_DarKhastKHaridTadad, else Sanade_DarKhastKHaridTadad2 with the budget notes p1 to
    ''' p4 of the first four lines (the ticked ones when any is ticked), as Form_sorataglam2 does.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
        Catch ex As Exception
        End Try
        Dim ds As New DataSetSoratRiz
        Dim w As String = " where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim tik As Boolean = False
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then tik = True : Exit For
        Next
        FillSorat(ds, "dehyari", "select * from dehyari where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        FillSorat(ds, "soratVazyat1", "select * from soratVazyat1" & w)
        FillSorat(ds, "soratVazyat2", "select * from soratVazyat2" & w & If(tik, " and Entekhab='1' ", ""))
        FillSorat(ds, "code_hasab", "select * from code_hasab where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

        Dim rp As CrystalDecisions.CrystalReports.Engine.ReportDocument
        If formatDarkhastKharid = 0 Then
            rp = New Sanade_DarKhastKHaridTadad
        Else
            rp = New Sanade_DarKhastKHaridTadad2
        End If
        rp.SetDataSource(ds)
        chap_samat = True
        rep_set.seting(rp)
        If formatDarkhastKharid <> 0 Then
            Dim p() As String = {"", "", "", ""}
            Dim q As Integer = 0
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If q > 3 Then Exit For
                If tik And Not DataGridView1.Rows(i).Cells(1).Value = True Then Continue For
                p(q) = BudjeNote(DataGridView1.Rows(i))
                q += 1
            Next
            For i As Integer = 0 To 3
                rp.SetParameterValue("p" & (i + 1), p(i))
            Next
        End If
        If set_narmafzar.NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")
        If set_narmafzar.NoeMali = 1 Then
            name_sh = ""
            rp.SetParameterValue("name_sh", Trim(set_data.name_shercat))
        Else
            rp.SetParameterValue("name_sh", "")
        End If
        rp.SetParameterValue("namesh", name_sh)
        rp.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        rp.SetParameterValue("namedy", name_dy)
        rp.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(set_data.id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(set_data.code_a) & "' and {soratVazyat1.code_sh}='" & Trim(set_data.code_sh) & "' and {soratVazyat1.code_b}='" & Trim(set_data.code_b) & "' and {soratVazyat1.code_da}='" & Trim(set_data.code_da) & "' and {soratVazyat1.code_dy}='" & Trim(set_data.code_dy) & "'"
        Try
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ' Fills one table of the statement's dataset; a failed query leaves it empty, as in ToolStripMenuItem5.
    Private Sub FillSorat(ByVal ds As DataSet, ByVal table As String, ByVal sql As String)
        Using da As New SqlDataAdapter(sql, Fensaro.set_data.con)
            With da.SelectCommand.Parameters
                .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                .AddWithValue("@salmali", CStr(set_data.id_salmali))
                .AddWithValue("@code_a", set_data.code_a)
                .AddWithValue("@code_sh", set_data.code_sh)
                .AddWithValue("@code_b", set_data.code_b)
                .AddWithValue("@code_da", set_data.code_da)
                .AddWithValue("@code_dy", set_data.code_dy)
            End With
            Try
                da.Fill(ds.Tables(table))
            Catch
            End Try
        End Using
    End Sub

    ' "Buying the items above from budget line X of year Y is allowed": the line's account (grid
    ' columns 14 to 18) looked up in tafsili_hasab2; empty when it is not a budget line.
    Private Function BudjeNote(ByVal row As DataGridViewRow) As String
        Dim dt As New DataTable
        Try
            Using cmd As New SqlCommand("select code_h,name_t2 from tafsili_hasab2 where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                For c As Integer = 0 To 4
                    cmd.Parameters.AddWithValue("@" & {"code_g", "code_k", "code_m", "code_t", "code_t2"}(c), Trim(row.Cells(14 + c).Value & ""))
                Next
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As Exception
        End Try
        If dt.Rows.Count < 1 Then Return ""
        Return "خرید اقلام بالا از محل " & dt.Rows(0).Item(1).ToString.Trim & " ردیف " & dt.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
    End Function

End Class
