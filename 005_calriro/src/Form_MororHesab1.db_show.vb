Option Compare Text
Imports System.Data.SqlClient

' The account review's load routine and the handlers that act on what it shows. The review is a
' trial balance built as Form_Show_Taraz2 builds its own (sanad_kol, the voucher lines of the open
' year and unit), with this form's choices: c1 the kind (kol, moein, tafsili 1, tafsili 2, linked),
' c2 the linked level (group, one to four), c3 the range by date or voucher number (t1 to t2),
' c6 the columns (two, four, six, eight), c7 the voucher state (all, draft, temporary, final), c8
' which balances (non-zero, zero, all), ch1 to ch4 the opening, temporary-closing, closing and
' budget-closing vouchers (left out unless ticked, as in the ledgers that copy these boxes). The
' grid's columns are in the order the ledgers read from Form_MororHesabM: row, code, name, the
' eight amounts, code_g to code_t2, group, subgroup, level, code_m1 to code_m3.
Partial Public Class Form_MororHesab1

    ' "تراز زیر مجموعه" narrows the review to the accounts under one row (ShartZirk, its values here).
    Private zirk_param As New Dictionary(Of String, Object)
    Private zirk_vabaste As Boolean

    Private Shared ReadOnly Sotoon() As String = {"radif", "code_h", "name_h", "mab_bada", "mab_basa", "mab_bad", "mab_bas", "jam_bad", "jam_bas", "mande_bad", "mande_bas",
                                                  "code_g", "code_k", "code_m", "code_t", "code_t2", "code_goroh", "code_zirgoroh", "sath", "code_m1", "code_m2", "code_m3"}
    Private Shared ReadOnly Onvan() As String = {"ردیف", "کد حساب", "نام حساب", "بدهکار ابتدای دوره", "بستانکار ابتدای دوره", "بدهکار طی دوره", "بستانکار طی دوره",
                                                 "جمع بدهکار", "جمع بستانکار", "مانده بدهکار", "مانده بستانکار"}

    ''' <summary>"بارگذاری": lists the review for the chosen conditions.</summary>
    Public Sub db_show()
        Dim cmd As New SqlCommand
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        Dim vabaste As Boolean = c1.SelectedIndex = 4
        ' A narrowing made for the other kind of review (accounts or linked) does not apply.
        Dim zirk As String = If(zirk_vabaste = vabaste, ShartZirk, "")
        For Each kv As KeyValuePair(Of String, Object) In zirk_param
            If zirk <> "" Then cmd.Parameters.AddWithValue(kv.Key, kv.Value)
        Next
        ' The linked review reads the lines with their voucher (h) for code_m1 to code_m3, which
        ' sanad_kol does not carry.
        Dim h As String = If(vabaste, "h.", ""), s As String = If(vabaste, "s.", "")

        ' In range (dar) and before it (gabl), by date or by voucher number.
        Dim dar As String = "1=1", gabl As String = "1=0"
        If Trim(t1.Text) <> "" And Trim(t2.Text) <> "" Then
            If c3.SelectedIndex = 1 Then
                dar = s & "code_s between @az and @ta" : gabl = s & "code_s < @az"
                cmd.Parameters.AddWithValue("@az", Val(t1.Text))
                cmd.Parameters.AddWithValue("@ta", Val(t2.Text))
            Else
                dar = h & "date_s between @az and @ta" : gabl = h & "date_s < @az"
                cmd.Parameters.AddWithValue("@az", Trim(t1.Text))
                cmd.Parameters.AddWithValue("@ta", Trim(t2.Text))
            End If
        End If
        Dim w As String = ""
        Select Case c7.SelectedIndex
            Case 1 : w &= " and " & h & "sabt_m=0 "
            Case 2 : w &= " and " & h & "sabt_m=1 and " & h & "sabt_g=0 "
            Case 3 : w &= " and " & h & "sabt_m=1 and " & h & "sabt_g=1 "
        End Select
        If Not ch1.Checked Then w &= " and (" & s & "noe_atf<>N'سند افتتاحیه' or " & s & "noe_atf is null) and (" & s & "noe_atf<>N'سند افتتاحيه' or " & s & "noe_atf is null) "
        If Not ch2.Checked Then w &= " and (" & h & "noe<>1 or " & h & "noe is null) "
        If Not ch3.Checked Then w &= " and (" & h & "noe<>2 or " & h & "noe is null) "
        ' Budget closing lines are marked so by Form_bastan_hasabKhB.
        If Not ch4.Checked Then w &= " and (" & s & "noe_atf<>N'بستن بودجه ای' or " & s & "noe_atf is null) "
        w &= zirk

        Dim kod As String, nam As String, goroh As String, sotoonha As String, az As String
        If vabaste Then
            ' c2: 0 the group, 1 to 4 the subgroup and its levels code_m1 to code_m3.
            Dim sath As Integer = Math.Max(0, c2.SelectedIndex)
            Dim zir As String = If(sath >= 1, "s.code_zirgoroh", "0")
            Dim m() As String = {If(sath >= 2, "s.code_m1", "0"), If(sath >= 3, "s.code_m2", "0"), If(sath >= 4, "s.code_m3", "0")}
            goroh = "s.code_goroh" & If(sath >= 1, ", s.code_zirgoroh", "") & If(sath >= 2, ", s.code_m1", "") & If(sath >= 3, ", s.code_m2", "") & If(sath >= 4, ", s.code_m3", "")
            kod = "cast(s.code_goroh as nvarchar(10))" & If(sath >= 1, "+cast(s.code_zirgoroh as nvarchar(10))", "")
            nam = "max(n.name_m)"
            sotoonha = "0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, 0 as code_t2, s.code_goroh as code_goroh, " & zir & " as code_zirgoroh, " & sath & " as sath, " &
                       m(0) & " as code_m1, " & m(1) & " as code_m2, " & m(2) & " as code_m3"
            Dim kilid As String = " n.salmali=s.salmali and n.code_a=s.code_a and n.code_sh=s.code_sh and n.code_b=s.code_b and n.code_da=s.code_da and n.code_dy=s.code_dy "
            az = " sanad2 s inner join sanad1 h on h.salmali=s.salmali and h.code_s=s.code_s and h.code_a=s.code_a and h.code_sh=s.code_sh and h.code_b=s.code_b and h.code_da=s.code_da and h.code_dy=s.code_dy "
            If sath = 0 Then
                az &= " left join groh_vabaste n on" & kilid & " and n.code_m=s.code_goroh "
            Else
                az &= " left join zirgroh_vabaste n on" & kilid & " and n.code_groh=s.code_goroh and n.code_m=s.code_zirgoroh and n.code_m1=" & m(0) & " and n.code_m2=" & m(1) & " and n.code_m3=" & m(2)
            End If
            w &= " and s.code_goroh>0 " & If(sath >= 1, " and s.code_zirgoroh>0 ", "")
        Else
            az = " sanad_kol "
            Select Case c1.SelectedIndex
                Case 1 : goroh = "code_g, code_k, code_m" : kod = "max(code_hm)" : nam = "max(name_mh)"
                Case 2 : goroh = "code_g, code_k, code_m, code_t" : kod = "max(code_ht)" : nam = "max(name_ht)"
                Case 3 : goroh = "code_g, code_k, code_m, code_t, code_t2" : kod = "max(code_h)" : nam = "max(name_h)"
                Case Else : goroh = "code_g, code_k" : kod = "max(code_hk)" : nam = "max(name_k)"
            End Select
            Dim f() As String = goroh.Replace(" ", "").Split(","c)
            sotoonha = ""
            For Each c As String In {"code_g", "code_k", "code_m", "code_t", "code_t2"}
                sotoonha &= If(Array.IndexOf(f, c) >= 0, c, "0") & " as " & c & ", "
            Next
            sotoonha &= "0 as code_goroh, 0 as code_zirgoroh, 0 as sath, 0 as code_m1, 0 as code_m2, 0 as code_m3"
        End If

        Dim bad As String = "isnull(" & s & "mab_bad,0)", bas As String = "isnull(" & s & "mab_bas,0)"
        Dim mande As String = "sum(" & bad & ")-sum(" & bas & ")"
        Dim having As String = " having (sum(" & bad & ")<>0 or sum(" & bas & ")<>0) "
        If c8.SelectedIndex = 0 Then having &= " and " & mande & "<>0 "
        If c8.SelectedIndex = 1 Then having &= " and " & mande & "=0 "
        cmd.CommandText = "select 0 as radif, " & kod & " as code_h, " & nam & " as name_h, " &
            " sum(case when " & gabl & " then " & bad & " else 0 end) as mab_bada, sum(case when " & gabl & " then " & bas & " else 0 end) as mab_basa, " &
            " sum(case when " & dar & " then " & bad & " else 0 end) as mab_bad, sum(case when " & dar & " then " & bas & " else 0 end) as mab_bas, " &
            " sum(" & bad & ") as jam_bad, sum(" & bas & ") as jam_bas, " &
            " case when " & mande & ">0 then " & mande & " else 0 end as mande_bad, case when " & mande & "<0 then -(" & mande & ") else 0 end as mande_bas, " &
            sotoonha &
            " from " & az & " where " & s & "salmali=@salmali and " & s & "code_a=@code_a and " & s & "code_sh=@code_sh and " & s & "code_b=@code_b and " & s & "code_da=@code_da and " & s & "code_dy=@code_dy " &
            " and (" & dar & " or " & gabl & ") " & w &
            " group by " & goroh & having & " order by 2"
        cmd.Connection = ClsFunction.setcon()
        Dim dt As New DataTable("taraz")
        Try
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("radif") = i + 1
        Next
        GridEX1.DataSource = dt
        ' The columns shown follow the format: two the balance, four the period and the balance,
        ' six the opening, the period and the balance, eight all of them; the codes stay hidden.
        Dim shown() As Integer
        Select Case c6.SelectedIndex
            Case 0 : shown = {9, 10}
            Case 1 : shown = {5, 6, 9, 10}
            Case 2 : shown = {3, 4, 5, 6, 9, 10}
            Case Else : shown = {3, 4, 5, 6, 7, 8, 9, 10}
        End Select
        For i As Integer = 0 To GridEX1.RootTable.Columns.Count - 1
            If i < Onvan.Length Then GridEX1.RootTable.Columns(i).Caption = Onvan(i)
            GridEX1.RootTable.Columns(i).Visible = i <= 2 Or Array.IndexOf(shown, i) >= 0
        Next
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        db_show()
    End Sub

    ''' <summary>A changed choice shows at once in a review already loaded.</summary>
    Private Sub Sharayet_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged, c2.SelectedIndexChanged, c6.SelectedIndexChanged, c7.SelectedIndexChanged, c8.SelectedIndexChanged, ch1.CheckedChanged, ch2.CheckedChanged, ch3.CheckedChanged, ch4.CheckedChanged
        ' The level applies to the linked review only.
        c2.Enabled = c1.SelectedIndex = 4
        If GridEX1.DataSource IsNot Nothing Then db_show()
    End Sub

    ''' <summary>The range holds dates or voucher numbers, so a change of c3 empties it.</summary>
    Private Sub c3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.SelectedIndexChanged
        t1.Text = ""
        t2.Text = ""
    End Sub

    ''' <summary>
    ''' "دفتر حساب" (and a double click): the ledger of the current row. The account and linked
    ''' ledgers take the row, the range, the state and the voucher kinds from this form
    ''' (Form_MororHesabM); the moein and tafsili ledgers open for the user to pick, as they do from
    ''' the trial balances.
    ''' </summary>
    Private Sub دفترحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دفترحسابToolStripMenuItem.Click
        If GridEX1.RowCount < 1 OrElse GridEX1.CurrentRow Is Nothing Then Exit Sub
        Form_MororHesabM = Me
        Select Case c1.SelectedIndex
            Case 1 : Form_Daftare_Moen.ShowDialog()
            Case 2, 3 : Form_Daftare_Tafsili.ShowDialog()
            Case 4 : Form_Daftare_Vabaste1.ShowDialog()
            Case Else : Form_Daftare_Kol11.ShowDialog()
        End Select
    End Sub

    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles GridEX1.RowDoubleClick
        دفترحسابToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' "تراز زیر مجموعه": the review of the accounts under the current row, one level down (kol to
    ''' moein to tafsili 1 to tafsili 2; a linked level to the next), shown as the level changes;
    ''' "خذف فیلتر" clears it.
    ''' </summary>
    Private Sub تراززیرمجموعهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تراززیرمجموعهToolStripMenuItem.Click
        If GridEX1.RowCount < 1 OrElse GridEX1.CurrentRow Is Nothing Then Exit Sub
        Dim row As Janus.Windows.GridEX.GridEXRow = GridEX1.CurrentRow
        Dim vabaste As Boolean = c1.SelectedIndex = 4
        Dim cols() As String
        If vabaste Then
            If c2.SelectedIndex >= 4 Then Exit Sub
            cols = {"code_goroh", "code_zirgoroh", "code_m1", "code_m2", "code_m3"}
            ReDim Preserve cols(Math.Max(0, c2.SelectedIndex))
        Else
            If c1.SelectedIndex >= 3 Then Exit Sub
            cols = {"code_g", "code_k", "code_m", "code_t"}
            ReDim Preserve cols(Math.Max(0, c1.SelectedIndex) + 1)
        End If
        ShartZirk = ""
        zirk_param.Clear()
        zirk_vabaste = vabaste
        For Each c As String In cols
            ShartZirk &= " and " & If(vabaste, "s.", "") & c & "=@z" & c
            zirk_param("@z" & c) = Val(row.Cells(Array.IndexOf(Sotoon, c)).Value & "")
        Next
        If vabaste Then
            c2.SelectedIndex = Math.Max(0, c2.SelectedIndex) + 1
        Else
            c1.SelectedIndex = Math.Max(0, c1.SelectedIndex) + 1
        End If
    End Sub

End Class
