Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada

    ''' <summary>
    ''' The voucher new lines go into, as the other sabt_Form_* routines choose it: with sabt_new
    ''' a new voucher (next number, dated date_s) is created; otherwise the voucher selected in
    ''' DataGridView2, which must carry the same date. Returns False, with a message, when there is
    ''' none to use; sanad and r then hold the voucher number and its next line number.
    ''' </summary>
    Private Function OpenVoucher(ByVal date_s As String, ByVal sharh As String, ByRef sanad As Integer, ByRef r As Integer) As Boolean
        If sabt_new = False Then
            If DataGridView2.Rows.Count < 1 OrElse DataGridView2.CurrentRow Is Nothing Then
                dg_show()
                Return False
            End If
            sanad = CInt(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            If test_sand(sanad, "") = False Then Return False
            Dim h As DataTable = QueryTable("select date_s from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", sanad)
            If h.Rows.Count < 1 OrElse Trim(h.Rows(0)(0).ToString) <> Trim(date_s) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Return False
            End If
            Dim mr As DataTable = QueryTable("select max(r) from sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", sanad)
            r = CInt(Val(mr.Rows(0)(0).ToString)) + 1
            Return True
        End If
        Dim last As DataTable = QueryTable("select max(date_s), max(code_s) from sanad1 where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        If date_s < last.Rows(0)(0).ToString And Form_sanad_ha1a.TestControlDate() = True Then
            Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg_show()
            Return False
        End If
        sanad = CInt(Val(last.Rows(0)(1).ToString)) + 1
        Using cmd As New SqlCommand("insert into sanad1(salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy) values(@salmali,@code_s,@Atf,@date_s,@sharh,1,@sabt_m,0,@code_a,@code_sh,@code_b,@code_da,@code_dy)", ClsFunction.setcon())
            AddScopeParameters(cmd)
            cmd.Parameters.AddWithValue("@code_s", sanad)
            cmd.Parameters.AddWithValue("@Atf", sanad.ToString)
            cmd.Parameters.AddWithValue("@date_s", Trim(date_s))
            cmd.Parameters.AddWithValue("@sharh", If(sharh, ""))
            cmd.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            cmd.ExecuteNonQuery()
        End Using
        r = 1
        Return True
    End Function

    ''' <summary>
    ''' Writes one voucher line; the account code is built from the levels (Form_tarif_hasab.code_hasab)
    ''' and the dependent code is joined to it, as the other routines store code_h_m.
    ''' </summary>
    Private Sub InsertLine(ByVal sanad As Integer, ByVal r As Integer, ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal t2 As Integer,
                           ByVal goroh As Integer, ByVal zirgoroh As Integer, ByVal m1 As Integer, ByVal m2 As Integer, ByVal m3 As Integer,
                           ByVal sharh As String, ByVal bad As Decimal, ByVal bas As Decimal, ByVal shomare As String, ByVal sh_atf As Double, ByVal noe_atf As String)
        Dim code_h As String = Trim(Form_tarif_hasab.code_hasab(g, k, m, t, t2))
        Dim code_mh As String = IIf(zirgoroh > 0, goroh.ToString & zirgoroh.ToString, "0")
        Using cmd As New SqlCommand("insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)" &
                                    " values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)", ClsFunction.setcon())
            AddScopeParameters(cmd)
            cmd.Parameters.AddWithValue("@code_s", sanad)
            cmd.Parameters.AddWithValue("@r", r)
            cmd.Parameters.AddWithValue("@code_h", code_h)
            cmd.Parameters.AddWithValue("@code_g", g)
            cmd.Parameters.AddWithValue("@code_k", k)
            cmd.Parameters.AddWithValue("@code_m", m)
            cmd.Parameters.AddWithValue("@code_t", t)
            cmd.Parameters.AddWithValue("@code_mh", Val(code_mh))
            cmd.Parameters.AddWithValue("@sharh_articl", If(sharh, ""))
            cmd.Parameters.AddWithValue("@mab_bad", bad)
            cmd.Parameters.AddWithValue("@mab_bas", bas)
            cmd.Parameters.AddWithValue("@code_h_m", code_h & IIf(zirgoroh > 0, code_mh, ""))
            cmd.Parameters.AddWithValue("@sh_fish", If(shomare, ""))
            cmd.Parameters.AddWithValue("@code_t2", t2)
            cmd.Parameters.AddWithValue("@code_goroh", goroh)
            cmd.Parameters.AddWithValue("@code_zirgoroh", zirgoroh)
            cmd.Parameters.AddWithValue("@sh_atf", sh_atf)
            cmd.Parameters.AddWithValue("@noe_atf", noe_atf)
            cmd.Parameters.AddWithValue("@code_m1", m1)
            cmd.Parameters.AddWithValue("@code_m2", m2)
            cmd.Parameters.AddWithValue("@code_m3", m3)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Num(ByVal row As DataRow, ByVal column As String) As Integer
        If Not row.Table.Columns.Contains(column) OrElse IsDBNull(row(column)) Then Return 0
        Return CInt(Val(row(column).ToString))
    End Function

    ''' <summary>
    ''' Posts allocation t1 of Form_Kh_Takhsis1 as its twin sabt_Form_Kh_Darkhast posts a request:
    ''' each allocation line (Takhsis2, cash mab1 plus non-cash mab2) is a debit on its account, and
    ''' the total is credited to the same funding account (6-10-1) the request credits. Lines are
    ''' marked noe_atf تخصیص and sh_atf = t1, which is what Form_Kh_Takhsis1 deletes when the posting
    ''' is undone; the allocation then stores the voucher number (Takhsis1.sanad, t4).
    ''' </summary>
    Function sabt_Form_Kh_Takhsis() As Boolean
        Dim code_d As Integer = CInt(Val(Form_Kh_Takhsis1.t1.Text))
        Dim lines As DataTable = QueryTable("select * from Takhsis2 where code_d=@code_d and (isnull(mab1,0)+isnull(mab2,0))>0 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by r", "@code_d", code_d)
        If lines.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        For Each l As DataRow In lines.Rows
            If Not test_hasab(Num(l, "code_g"), Num(l, "code_k"), Num(l, "code_m"), Num(l, "code_t"), Num(l, "code_t2"), "") Then Return False
        Next
        Dim sanad, r As Integer
        Dim sharh As String = "تخصیص" & Trim(Form_Kh_Takhsis1.t1.Text) & " - " & Trim(Form_Kh_Takhsis1.t2.Text)
        If Trim(Form_Kh_Takhsis1.t3.Text) <> "" Then sharh = sharh & " - " & Trim(Form_Kh_Takhsis1.t3.Text)
        If Not OpenVoucher(Trim(Form_Kh_Takhsis1.t2.Text), Trim(Form_Kh_Takhsis1.t3.Text), sanad, r) Then Return False
        Dim total As Decimal = 0
        For Each l As DataRow In lines.Rows
            Dim amount As Decimal = CDec(Val(l("mab1").ToString)) + CDec(Val(l("mab2").ToString))
            InsertLine(sanad, r, Num(l, "code_g"), Num(l, "code_k"), Num(l, "code_m"), Num(l, "code_t"), Num(l, "code_t2"),
                       Num(l, "code_goroh"), Num(l, "code_zirgoroh"), Num(l, "code_m1"), Num(l, "code_m2"), Num(l, "code_m3"),
                       sharh, amount, 0, "", code_d, "تخصیص")
            total += amount
            r += 1
        Next
        InsertLine(sanad, r, 6, 10, 1, 0, 0, 0, 0, 0, 0, 0, sharh, 0, total, "", code_d, "تخصیص")
        QueryTable("update Takhsis1 set sanad=@sanad where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@sanad", sanad.ToString, "@code_d", code_d)
        Form_Kh_Takhsis1.t4.Text = sanad
        Form_Kh_Takhsis1.set_sabt()
        set_data.code_s = sanad
        Return True
    End Function

    ''' <summary>
    ''' Posts payment t1 of Form_Kh_Pardakht1: its cash amount (pardakht1.mablag_nagd) is a debit on
    ''' the recipient (code_*_daramad, t9) and a credit on the payer (code_*_daryaftkonande, t5), the
    ''' receipt's cash lines reversed; each of its cheques (pardakht2 of this payment and
    ''' kind) is a debit on its recipient (code_*_t_a, or the paying bank account when none is set)
    ''' and a credit on "اسناد پرداختنی" (pish_farz r 33), which its pass (sabt_Form_Kh_PardakhtAmaliyat)
    ''' debits against the paying account (code_*_h_a), carrying the cheque number. Lines
    ''' are marked noe_atf پرداخت and sh_atf = t1, what Form_Kh_Pardakht1 deletes when the posting is
    ''' undone; the payment then stores the voucher number (pardakht1.sanad, t4).
    ''' </summary>
    Function sabt_Form_Kh_Pardakht() As Boolean
        Dim code_d As Integer = CInt(Val(Form_Kh_Pardakht1.t1.Text))
        Dim lines As DataTable = QueryTable("select * from pardakht2 where code_d=@code_d and noe=@noe and isnull(mablag_chek,0)>0 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by r",
                                            "@code_d", code_d, "@noe", Form_Kh_Pardakht1.noepay)
        Dim head As DataTable = QueryTable("select * from pardakht1 where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_d", code_d)
        Dim cash As Decimal = 0
        If head.Rows.Count > 0 AndAlso Num(head.Rows(0), "code_g_daramad") <> 0 Then cash = CDec(Val(head.Rows(0)("mablag_nagd").ToString))
        If lines.Rows.Count < 1 And cash <= 0 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim counter = Function(l As DataRow, level As String) As Integer
                          If Num(l, "code_g_t_a") <> 0 Then Return Num(l, "code_" & level & "_t_a")
                          Return Num(l, "code_" & level & "_bank")
                      End Function
        Dim pf As DataTable = QueryTable("select * from pish_farz where r=33 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        Dim payable As DataRow = If(pf.Rows.Count > 0, pf.Rows(0), pf.NewRow())
        For Each l As DataRow In lines.Rows
            If Not test_hasab(Num(payable, "code_g"), Num(payable, "code_k"), Num(payable, "code_m"), Num(payable, "code_t"), Num(payable, "code_t2"), "اسناد پرداختنی") Then Return False
            If Not test_hasab(counter(l, "g"), counter(l, "k"), counter(l, "m"), counter(l, "t"), counter(l, "t2"), "") Then Return False
        Next
        Dim sanad, r As Integer
        If cash > 0 Then
            Dim h As DataRow = head.Rows(0)
            If Not test_hasab(Num(h, "code_g_daramad"), Num(h, "code_k_daramad"), Num(h, "code_m_daramad"), Num(h, "code_t_daramad"), Num(h, "code_t2_daramad"), "حساب دریافت کننده") Then Return False
            If Not test_hasab(Num(h, "code_g_daryaftkonande"), Num(h, "code_k_daryaftkonande"), Num(h, "code_m_daryaftkonande"), Num(h, "code_t_daryaftkonande"), Num(h, "code_t2_daryaftkonande"), "حساب پرداخت کننده") Then Return False
        End If
        If Not OpenVoucher(Trim(Form_Kh_Pardakht1.t2.Text), IIf(head.Rows.Count > 0, Trim(head.Rows(0)("sharh").ToString), ""), sanad, r) Then Return False
        If cash > 0 Then
            Dim h As DataRow = head.Rows(0)
            Dim sharh As String = "پرداخت" & Trim(Form_Kh_Pardakht1.t1.Text) & " - " & Trim(h("sharh").ToString)
            InsertLine(sanad, r, Num(h, "code_g_daramad"), Num(h, "code_k_daramad"), Num(h, "code_m_daramad"), Num(h, "code_t_daramad"), Num(h, "code_t2_daramad"),
                       Num(h, "code_gv_daramad"), Num(h, "code_zv_daramad"), 0, 0, 0, sharh, cash, 0, Trim(h("sh_phish").ToString), code_d, "پرداخت")
            r += 1
            InsertLine(sanad, r, Num(h, "code_g_daryaftkonande"), Num(h, "code_k_daryaftkonande"), Num(h, "code_m_daryaftkonande"), Num(h, "code_t_daryaftkonande"), Num(h, "code_t2_daryaftkonande"),
                       Num(h, "code_gv_daryaftkonande"), Num(h, "code_zv_daryaftkonande"), 0, 0, 0, sharh, 0, cash, Trim(h("sh_phish").ToString), code_d, "پرداخت")
            r += 1
        End If
        For Each l As DataRow In lines.Rows
            Dim amount As Decimal = CDec(Val(l("mablag_chek").ToString))
            Dim sharh As String = "پرداخت" & Trim(Form_Kh_Pardakht1.t1.Text) & " - چک " & Trim(l("sh_chek").ToString)
            If Trim(l("SharhChek").ToString) <> "" Then sharh = sharh & " - " & Trim(l("SharhChek").ToString)
            Dim hasCounter As Boolean = Num(l, "code_g_t_a") <> 0
            InsertLine(sanad, r, counter(l, "g"), counter(l, "k"), counter(l, "m"), counter(l, "t"), counter(l, "t2"),
                       IIf(hasCounter, Num(l, "code_gv_t_a"), 0), IIf(hasCounter, Num(l, "code_zv_t_a"), 0),
                       IIf(hasCounter, Num(l, "code_m1_t_a"), 0), IIf(hasCounter, Num(l, "code_m2_t_a"), 0), IIf(hasCounter, Num(l, "code_m3_t_a"), 0),
                       sharh, amount, 0, Trim(l("sh_chek").ToString), code_d, "پرداخت")
            r += 1
            InsertLine(sanad, r, Num(payable, "code_g"), Num(payable, "code_k"), Num(payable, "code_m"), Num(payable, "code_t"), Num(payable, "code_t2"),
                       0, 0, 0, 0, 0, sharh, 0, amount, Trim(l("sh_chek").ToString), code_d, "پرداخت")
            r += 1
        Next
        QueryTable("update pardakht1 set sanad=@sanad where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@sanad", sanad.ToString, "@code_d", code_d)
        Form_Kh_Pardakht1.t4.Text = sanad
        set_data.code_s = sanad
        Return True
    End Function

    ''' <summary>
    ''' Posts the goods receipts 006_mivirel selected (set_data.code_s -2): set_data.Qury lists the
    ''' receipt lines with the purchase-request accounts; the first account set (g1..) is debited
    ''' and the second (g2..) credited with each line's amount (Mab), as sabt_Form_GabzAmval does for
    ''' asset receipts. Lines carry the receipt number (sh_atf) and noe_atf قبض انبار / قبض اموال with
    ''' the warehouse code, the text the undo in Form_SabtRisidDarSanad deletes by. set_data.code_s
    ''' ends with the voucher number, which tells the caller the receipts were posted.
    ''' </summary>
    Function sabt_Form_GabzAmvalResed() As Boolean
        Dim dr1 As New DataTable, dr2 As New DataTable
        Dim con As SqlConnection = Fensaro.set_data.con
        Try
            con.ChangeDatabase("mivirel")
            Using a1 As New SqlDataAdapter(set_data.Qury, con)
                a1.Fill(dr1)
            End Using
            Using a2 As New SqlDataAdapter(If(set_data.Qurybas, set_data.Qury), con)
                a2.Fill(dr2)
            End Using
        Finally
            con.ChangeDatabase(Fensaro.set_data.databaseName)
        End Try
        If dr1.Rows.Count < 1 Or dr2.Rows.Count < 1 Then Me.Close() : Return False
        Dim sanad, r As Integer
        If Not OpenVoucher(set_data.date_s, set_data.Shart, sanad, r) Then Return False
        Dim sides() As DataTable = {dr1, dr2}
        For s As Integer = 1 To 2
            For Each l As DataRow In sides(s - 1).Rows
                Dim amount As Decimal = Math.Round(CDec(Val(l("Mab").ToString)))
                Dim noe_atf As String = IIf(Trim(l("noe").ToString) = "a", "قبض انبار", "قبض اموال") & Trim(l("code_a").ToString)
                InsertLine(sanad, r, Num(l, "g" & s), Num(l, "k" & s), Num(l, "m" & s), Num(l, "t1" & s), Num(l, "t2" & s),
                           Num(l, "v1" & s), Num(l, "v2" & s), Num(l, "m1" & s), Num(l, "m2" & s), Num(l, "m3" & s),
                           set_data.Shart, IIf(s = 1, amount, 0D), IIf(s = 2, amount, 0D), "0", Val(l("code_g").ToString), noe_atf)
                r += 1
            Next
        Next
        set_data.code_s = sanad
        Return True
    End Function
End Class
