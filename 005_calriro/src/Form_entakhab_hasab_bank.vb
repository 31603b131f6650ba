Option Compare Text
''' <summary>
''' Form_entakhab_hasab_bank: the bank account of a cheque that the cashing and deposit window
''' (Form_Kh_Nagd, F1 in column 6 of a ticked cheque, noe 3) hands to a bank. It lists the cheque's
''' bank lines of that document (nagde_vagozari_bank, one per income share of the cheque, as the tick
''' wrote them; the cheque's own row when it has no share): bank account (0, 1), income account
''' (2, 3), share (4), the share's income codes (5-9), the cheque (10) and the bank codes (11-15).
''' F1 on a line opens the bank list (Form_entakhab_hasab_asli), which writes the chosen account into
''' the line and calls sabt; as its sibling for NoeMali 4 (asli's noe 12341), sabt books it in
''' nagde_vagozari_bank, which the document's voucher reads, and hands it back to the cheque's row.
''' </summary>
Partial Public Class Form_entakhab_hasab_bank
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Public noe As Integer

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        row.Controls.Add(New Label With {.Text = "F1: انتخاب حساب بانک", .AutoSize = True, .Margin = New Padding(3, 7, 3, 3)})
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_entakhab_hasab_bank"
        Text = "انتخاب حساب بانک"
    End Sub

    ''' <summary>The key of the cheque's lines: the document (t1), the cheque (cell 27) and its line (cell 45) on Form_Kh_Nagd.</summary>
    Private Function ChequeKey() As Object()
        Dim r As DataGridViewRow = Form_Kh_Nagd.DataGridView1.CurrentRow
        Return {"@code", Val(Form_Kh_Nagd.t1.Text), "@id", Val(r.Cells(27).Value & ""), "@id_r", Val(r.Cells(45).Value & "")}
    End Function

    Private Sub Form_entakhab_hasab_bank_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Form_Kh_Nagd.DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim dt As DataTable = ParamTable("select h.code_h as code_h_bank, h.name_m as name_h_bank, d.code_h as code_h_daramad, d.name_m as name_h_daramad, b.mablag_chek," &
            " b.code_g_daramad, b.code_k_daramad, b.code_m_daramad, b.code_t_daramad, b.code_t2_daramad, b.id, b.code_g_bankr, b.code_k_bankr, b.code_m_bankr, b.code_t_bankr, b.code_t2_bankr" &
            " from nagde_vagozari_bank_show as b" &
            " left join code_hasab as h on h.salmali=b.salmali and h.code_dy=b.code_dy and h.code_g=b.code_g_bankr and h.code_k=b.code_k_bankr and h.code_m=b.code_m_bankr and h.code_t=b.code_t_bankr and h.code_t2=b.code_t2_bankr" &
            " left join code_hasab as d on d.salmali=b.salmali and d.code_dy=b.code_dy and d.code_g=b.code_g_daramad and d.code_k=b.code_k_daramad and d.code_m=b.code_m_daramad and d.code_t=b.code_t_daramad and d.code_t2=b.code_t2_daramad" &
            " where b.salmali=@salmali and b.code=@code and b.id=@id and b.id_r=@id_r and b.noe_form=1 and b.code_a=@code_a and b.code_sh=@code_sh and b.code_b=@code_b and b.code_da=@code_da and b.code_dy=@code_dy", ChequeKey())
        If dt.Rows.Count = 0 Then
            Dim c As DataGridViewRow = Form_Kh_Nagd.DataGridView1.CurrentRow
            dt.Rows.Add(c.Cells(6).Value & "", c.Cells(7).Value & "", "", "", Val(c.Cells(1).Value & ""), 0, 0, 0, 0, 0, Val(c.Cells(27).Value & ""),
                        c.Cells(37).Value & "", c.Cells(38).Value & "", c.Cells(39).Value & "", c.Cells(40).Value & "", c.Cells(41).Value & "")
        End If
        FormParts.Show(DataGridView1, dt, "کد حساب بانک", "نام حساب بانک", "کد درآمد", "نام درآمد", "مبلغ")
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.F1 And DataGridView1.CurrentRow IsNot Nothing Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = noe
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
        End If
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then Close()
    End Sub

    ''' <summary>Books the line's bank account for its income share and gives it to the cheque's row, whose bank the caller then stores.</summary>
    Private Sub HandBack(ByVal r As DataGridViewRow)
        Dim key As New List(Of Object)(ChequeKey())
        Dim names() As String = {"@gb", "@kb", "@mb", "@tb", "@t2b", "@g", "@k", "@m", "@t", "@t2"}
        For i As Integer = 0 To 9
            key.Add(names(i))
            key.Add(CInt(Val(r.Cells(If(i < 5, 11 + i, i)).Value & "")))
        Next
        ParamExec("update nagde_vagozari_bank set code_g_bankr=@gb, code_k_bankr=@kb, code_m_bankr=@mb, code_t_bankr=@tb, code_t2_bankr=@t2b" &
            " where salmali=@salmali and code=@code and id=@id and id_r=@id_r and noe_form=1 and code_g_daramad=@g and code_k_daramad=@k and code_m_daramad=@m and code_t_daramad=@t and code_t2_daramad=@t2 and" & UnitWhere, key.ToArray())
        Dim c As DataGridViewRow = Form_Kh_Nagd.DataGridView1.CurrentRow
        c.Cells(6).Value = r.Cells(0).Value & ""
        c.Cells(7).Value = r.Cells(1).Value & ""
        For i As Integer = 0 To 4
            c.Cells(37 + i).Value = CInt(Val(r.Cells(11 + i).Value & ""))
        Next
    End Sub
End Class
