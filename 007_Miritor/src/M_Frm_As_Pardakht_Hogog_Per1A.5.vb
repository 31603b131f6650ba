' Works out, for one code_p, how much of each computed amount is still unpaid, and leaves the
' results in form-level fields for callers to read. For each name_amalkar group it adds up
' computed rows (from dtmab, or from p_M_Mohasebe_HogogShowKoliFuShow), then subtracts what other
' vouchers (from dtmabp, or from p_As_Pardakht_Hogog_show) already carry.
' M_Frm_As_Pardakht_Hogog1A.c3 picks the mode. Index 0 reads one year/month (t6, c1) from the
' in-memory tables through RowFilter on their default views. Index 1 queries the database for
' every period from TextboxX_fensaroAll1/Combobox_fensaro1 up to t6/c1. A final step splits the
' remaining computed total into mabalg_joze_n and the other *_n shares, pushes any negative
' remainder onto azafekari_n, then mamoriat_n, then jime_n, and adds the shares into mab_pay and
' mab_gabl_pay.
Imports Fensaro
Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' code_p is compared as text in every filter and query. set_data supplies the code_a, code_sh,
    ''' code_b, code_da and code_dy keys added to most of them. The numeric value of t1 names the
    ''' voucher whose own rows are left out of the paid totals.
    ''' </summary>
    Private Sub mohasebe(ByVal code_p As String)
        ' Doubling single quotes keeps code_p a single literal both in the SQL text sent through
        ' objDbfunctions and in the DataView RowFilter expressions, since both syntaxes escape a
        ' quote by doubling it. Because the parameter is ByVal, the caller's variable is not
        ' changed.
        code_p = Replace(code_p, "'", "''")
        ' Every result field is reset here because most blocks below only add to a field, or
        ' assign it inside a branch. Without the reset, a field left untouched by the chosen mode
        ' or by a failed condition would keep the value computed for the previous person.
        mabmaliyat = 0
        mabbime = 0
        sum_daryafti = 0
        sum_daryafti_k = 0
        mabalg_joze = 0
        azafekari = 0
        sepordeBarhogog = 0
        sepordeBarhogogpy = 0
        sepordeBarhogogn = 0
        azafekari_k = 0
        mamoriat = 0
        mamoriat_k = 0
        jime = 0
        jime_k = 0
        eidi = 0
        eidi_k = 0
        refahi = 0
        refahi_k = 0
        sum_daryafti_pay = 0
        sum_daryafti_pay_k = 0
        mabalg_joze_pay = 0
        azafekari_pay = 0
        azafekari_pay_k = 0
        mamoriat_pay = 0
        mamoriat_pay_k = 0
        jime_pay = 0
        jime_pay_k = 0
        refahi_pay = 0
        refahi_pay_k = 0
        payankar = 0
        payankar_k = 0
        payankar_n = 0
        payankar_pay = 0
        payankar_pay_k = 0
        eidi_pay = 0
        eidi_pay_k = 0
        bime = 0
        bime_k = 0
        maliyat = 0
        maliyat_k = 0
        azafekari_n = 0
        mamoriat_n = 0
        jime_n = 0
        refahi_n = 0
        eidi_n = 0
        mabalg_joze_n = 0
        mab_pay = 0
        mab_gabl_pay = 0
        eidiM = 0
        eidi_kM = 0
        bime_pay = 0
        bime_pay_k = 0
        maliyat_pay = 0
        maliyat_pay_k = 0
        ' The shared views may still carry a filter from an earlier call or from elsewhere in the
        ' form. Clearing it lets each block below start from the full table before it sets its own
        ' RowFilter.
        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""

        Dim dtfe As DataTable
        dtfe = New DataTable
        ' sum_shift holds the computed mamoriat amount: from dtmab rows in mode 0, from the
        ' cumulative query in mode 1. When it is positive, mamoriat_n is one of the shares
        ' deducted from the remainder and is included in mab_pay.
        Dim sum_shift As Double = 0
        ' Starts at 0 like any Double local, so the seporde loop below can add to it without an
        ' explicit reset.
        Dim seporde_pay As Double
        Dim i As Double
        Dim k, l As String
        ' sbm becomes True once computed sum_daryafti data is found for the person. Most blocks
        ' that subtract paid amounts, and several that read computed amounts, check it. As a
        ' result, nothing is counted against a person who has no computed total.
        Dim sbm As Boolean = False
        ' q records whether any other voucher of the month has a positive value in column 16 of
        ' dtmabp. Only in mode 0 with set_narmafzar.NoeMali equal to 1 does it cause mamoriyat
        ' amounts to be taken back out of sum_daryafti_pay.
        Dim q As Boolean
        k = ""
        l = ""

        ' dtfe has a row only when the shercat row for id_shercat has paysaljari equal to '1'. In
        ' mode 0 that decides whether eidi is read from p_M_Mohasebe_Eydi at all.
        dtfe = objDbfunctions.FunQry_sys("select paysaljari from  shercat where paysaljari='1' and  id ='" & id_shercat & "'", ClsFunction.DataType.DataTable)
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' k and l are built only in cumulative mode. They set the lower bound of the period
            ' from TextboxX_fensaroAll1 (year) and Combobox_fensaro1 (month, index + 1). k
            ' applies to the computed-pay tables (sal_jari/mah_jari). l applies to the voucher
            ' table (sal/mah) and also carries the upper bound. Example: a start of year 1401,
            ' month 7 keeps 1401/7 to 1401/12 and every later year.
            k &= "   and  (  sal_jari>'" & Val(M_Frm_As_Pardakht_Hogog1A.TextboxX_fensaroAll1.Text) & " ' or (  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.TextboxX_fensaroAll1.Text) & " '  and   mah_jari>='" & Val(M_Frm_As_Pardakht_Hogog1A.Combobox_fensaro1.SelectedIndex) + 1 & " '))  "
            l &= " and    (  sal<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or (  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " '  and   mah<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  and    (  sal>'" & Val(M_Frm_As_Pardakht_Hogog1A.TextboxX_fensaroAll1.Text) & " ' or (  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.TextboxX_fensaroAll1.Text) & " '  and   mah>='" & Val(M_Frm_As_Pardakht_Hogog1A.Combobox_fensaro1.SelectedIndex) + 1 & " '))  "
        End If
        q = False
        ' Mode 0 takes its totals for the single year t6 and month c1.SelectedIndex + 1 from the
        ' already loaded dtmab (computed rows) and dtmabp (voucher rows), read through RowFilter
        ' on their default views.
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' Column 6 of dtmab holds the amount summed in every mode-0 block; here only rows
            ' whose noe_amalkar is 'sum_daryafti' count. Example: two matching rows of 4000 and
            ' 1500 give sum_daryafti 5500 and set sbm.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  noe_amalkar ='sum_daryafti' and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    sum_daryafti = sum_daryafti + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
                sbm = True
            End If

            ' These are voucher rows of the same year and month, minus the one whose code equals
            ' the numeric value of t1. That keeps the voucher named in t1 from counting as paid
            ' against itself.
            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '   "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    ' The paid total adds columns 15, 16, 17 and 9 plus the refahi column of each
                    ' voucher row. A row holding 200, 0, 50, 100 and 30 in them adds 380.
                    sum_daryafti_pay = sum_daryafti_pay + Val(dtmabp.DefaultView.Item(j).Item(15).ToString) + Val(dtmabp.DefaultView.Item(j).Item(16).ToString) + Val(dtmabp.DefaultView.Item(j).Item(17).ToString) + Val(dtmabp.DefaultView.Item(j).Item(9).ToString) + Val(dtmabp.DefaultView.Item(j).Item("refahi").ToString)
                    If Val(dtmabp.DefaultView.Item(j).Item(16).ToString) > 0 Then
                        q = True
                    End If
                Next
            End If


        End If


        ' Mode 1 takes the same totals from the database as SUM queries over all periods up to
        ' t6/c1. The k fragment (computed tables) or l fragment (voucher table) adds the lower
        ' bound.
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  noe_amalkar ='sum_daryafti' and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ')) " & k & "", ClsFunction.DataType.DataTable)
            ' An aggregate with no GROUP BY returns one row even when nothing matches, with a NULL
            ' value. So, as long as FunQry returns the query's result, this test passes and sbm
            ' turns True in mode 1 even for a person without computed rows.
            If dt.Rows.Count > 0 Then
                sum_daryafti_k = Val(dt.Rows(0).Item(0).ToString)
                sbm = True
            End If
            ' Each voucher row contributes six columns, mamoriat among them, so sum_daryafti_pay_k
            ' counts paid mamoriat too. Branches below add mamoriat_pay_k back where mamoriat is
            ' kept out of the remainder. The current voucher is left out by comparing the text
            ' 'salmali/code' with id_salmali and the trimmed t1.
            dt = objDbfunctions.FunQry(" select sum(azafekari) + sum(mamoriat) + sum(jime) + sum(PayanKar) + sum(mabalg_joze)+ sum(refahi)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " ' " & l & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'  and(sal<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ')) " & l & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                sum_daryafti_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If
        End If
        ' Clears the views before the next group, so the sum_daryafti filters do not narrow the
        ' bime filters.
        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""
        Dim d As Double

        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' bime collects computed rows whose name_amalkar is any of the three listed names.
            ' They count only when sbm is set.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and ( name_amalkar='بیمه تامین اجتماعی سهم کارگر' or name_amalkar='بیمه بیکاری' or name_amalkar='بیمه تامین اجتماعی سهم کارفرما')   "
            If dtmab.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    bime = bime + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If


            ' This is the same voucher filter as for sum_daryafti, but only the bime column is
            ' read.
            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '  "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    bime_pay = bime_pay + Val(dtmabp.DefaultView.Item(j).Item("bime").ToString)
                Next
            End If
            ' mabbime is the unpaid part: the computed amount minus what other vouchers of the
            ' month already hold in their bime column. For example, 900 computed and 600 paid
            ' leave 300.
            mabbime = bime - bime_pay
        End If

        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' These are the same three names, but the literals carry the N prefix so SQL Server
            ' compares them as Unicode text. The RowFilter version in mode 0 needs no prefix.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  ( name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه بیکاری' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما') and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                bime_k = Val(dt.Rows(0).Item(0).ToString)
            End If
            ' Unlike the computed side, this voucher sum relies on l for both period bounds. l is
            ' built above under this same c3 index, so it always carries them here.
            dt = objDbfunctions.FunQry(" select sum(bime)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " '   " & l & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                bime_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If
            ' Cumulative counterpart of the mode-0 result: everything computed up to the selected
            ' month minus everything other vouchers of the range carry.
            mabbime = bime_k - bime_pay_k
        End If
        '----------------------------------------------


        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then
            d = 0
            ' d sums column 0 of dteidiA rows for this code_p only, with no period or set_data
            ' keys. The amount is added to maliyat below.
            dteidiA.DefaultView.RowFilter = " code_p='" & code_p & " '      "
            If dteidiA.DefaultView.Count > 0 Then
                For j As Integer = 0 To dteidiA.DefaultView.Count - 1
                    d = d + Val(dteidiA.DefaultView.Item(j).Item(0).ToString)
                Next

            End If

            ' maliyat collects computed rows under either of the two listed names. It is read
            ' without checking sbm, unlike the payment side.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and  (name_amalkar='مالیات' or name_amalkar='مالیات - معافیت کارکنان')   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    maliyat = maliyat + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If
            maliyat = maliyat + d

            ' Other vouchers of the month count here only with sbm, through their Maliyat column.
            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '   "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    maliyat_pay = maliyat_pay + Val(dtmabp.DefaultView.Item(j).Item("Maliyat").ToString)
                Next
            End If
            ' mabmaliyat is the computed maliyat plus d, minus the Maliyat already on other
            ' vouchers of the month. For example, 700 + 100 − 500 = 300.
            mabmaliyat = maliyat - maliyat_pay
        End If
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            Dim dt_eydi As DataTable
            dt_eydi = New DataTable

            ' m_eydi sums the Maliayat column of p_M_Mohasebe_Eydi rows whose header has sabt =
            ' '1' and lies in year t6 up to the selected month. Unlike the other cumulative
            ' queries, it does not use k or earlier years.
            dt_eydi = objDbfunctions.FunQry("select sum(Maliayat) from p_M_Mohasebe_Eydi  where code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       and  Id In (select Id from p_M_Mohasebe_EydiSarbarg where sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "' and mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & "' and sabt ='1')", ClsFunction.DataType.DataTable)

            Dim m_eydi As Double
            m_eydi = 0
            If dt_eydi.Rows.Count > 0 Then
                m_eydi = Val(dt_eydi.Rows(0).Item(0).ToString)
            End If

            ' Cumulative computed maliyat under the same two names, bounded below by k and above
            ' by t6/c1.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان') and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                maliyat_k = Val(dt.Rows(0).Item(0).ToString)
            End If
            ' m_eydi is added even when sbm is False, so maliyat_k can be positive for a person
            ' without computed rows.
            maliyat_k += m_eydi
            ' The cumulative Maliyat on other vouchers comes in through l's bounds and counts only
            ' with sbm.
            dt = objDbfunctions.FunQry(" select sum(Maliyat)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " '   " & l & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                maliyat_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If
            mabmaliyat = maliyat_k - maliyat_pay_k


        End If

        '---------------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------
        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""


        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' sepordeBarhogog is computed and netted in place. The field first holds the computed
            ' total of the two listed names, and then seporde_pay is subtracted from it.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and (name_amalkar='سپرده بر حقوق' or name_amalkar='پس انداز' )   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    sepordeBarhogog = sepordeBarhogog + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If



            ' This is the same voucher filter as the other groups, read through the
            ' sepordeBarhogog column.
            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '  "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    seporde_pay = seporde_pay + Val(dtmabp.DefaultView.Item(j).Item("sepordeBarhogog").ToString)
                Next
            End If

            ' For example, 1000 computed and 400 on other vouchers leave sepordeBarhogog at 600.
            ' The field is not part of mab_pay.
            sepordeBarhogog = sepordeBarhogog - seporde_pay
        End If
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' In mode 1 the field is overwritten with the cumulative computed sum, then reduced by
            ' the cumulative voucher sum. If sbm is False both steps are skipped, and it keeps the
            ' 0 set at the top.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and   (sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  and (name_amalkar=N'سپرده بر حقوق' or name_amalkar=N'پس انداز' )   " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                sepordeBarhogog = Val(dt.Rows(0).Item(0).ToString)
            End If
            ' The upper bound is written out here on top of the one l already carries, so both
            ' apply.
            dt = objDbfunctions.FunQry("select sum(sepordeBarhogog)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " '   " & l & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and(sal<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))    and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                sepordeBarhogog = sepordeBarhogog - Val(dt.Rows(0).Item(0).ToString)
            End If
        End If



        '---------------------------------------------- اضافه کاری

        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""

        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' azafekari starts as the computed sum of the two listed names. Then mal_aza, the rows
            ' under the separate name in the next filter, is deducted, so azafekari is kept net of
            ' that amount.
            dtmab.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and (name_amalkar='اضافه کاری' or name_amalkar='اضافه کار')   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    azafekari = azafekari + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If
            Dim mal_aza As Double
            mal_aza = 0
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and name_amalkar='مالیات اضافه کاری'  "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    mal_aza = mal_aza + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If
            ' Example: 2000 computed and 300 under the second name give azafekari 1700, before
            ' payments are compared.
            azafekari = azafekari - mal_aza
            ' azafekari_pay is kept apart here; azafekari_n = azafekari − azafekari_pay is formed
            ' only in the final reconciliation.
            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '  "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    azafekari_pay = azafekari_pay + Val(dtmabp.DefaultView.Item(j).Item("azafekari").ToString)
                Next
            End If
        End If
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' Mode 1 forms the same net over all periods: the cumulative computed amount, reduced
            ' by the cumulative sum under the second name.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (name_amalkar=N'اضافه کاری' or name_amalkar=N'اضافه کار') and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                azafekari_k = Val(dt.Rows(0).Item(0).ToString)
            End If
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and name_amalkar=N'مالیات اضافه کاری'  and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ')) " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                azafekari_k = azafekari_k - Val(dt.Rows(0).Item(0).ToString)
            End If
            '-----------------------
            dt = objDbfunctions.FunQry(" select sum(azafekari)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " '   " & l & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                azafekari_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If

        End If

        '------------------------------------------

        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""


        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' Computed mamoriat also goes into sum_shift. The later extra from dtp_M_Mamoriyat is
            ' added to mamoriat only, so sum_shift reflects computed rows alone.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and name_amalkar='حق ماموریت'   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    mamoriat = mamoriat + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                    sum_shift = sum_shift + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If

            ' dtp_M_Mamoriyat rows for code_p add their column 0 to mamoriat, with no period or
            ' set_data keys.
            dtp_M_Mamoriyat.DefaultView.RowFilter = " code_p='" & code_p & " ' "
            If dtp_M_Mamoriyat.DefaultView.Count > 0 Then

                For j As Integer = 0 To dtp_M_Mamoriyat.DefaultView.Count - 1

                    mamoriat = mamoriat + Val(dtp_M_Mamoriyat.DefaultView.Item(j).Item(0).ToString)
                    ' With q set and NoeMali equal to 1, each of these amounts is also subtracted
                    ' from sum_daryafti_pay. That lowers the paid total used for mabalg_joze_n; a
                    ' row of 250 cuts 250 from it.
                    If q = True And set_narmafzar.NoeMali = 1 Then
                        sum_daryafti_pay = sum_daryafti_pay - Val(dtp_M_Mamoriyat.DefaultView.Item(j).Item(0).ToString)
                    End If
                    If DataGridView2.Columns(4).Visible = False Then
                    End If
                Next

            End If

            If sum_shift > 0 Then
                ' Both branches set the same filter, so mamoriat_pay sums the mamoriat column of
                ' other vouchers of the month whatever sum_shift holds.
                dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '  "
            Else

                dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '  "
            End If
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    mamoriat_pay = mamoriat_pay + Val(dtmabp.DefaultView.Item(j).Item("mamoriat").ToString)
                Next
            End If
        End If
        i = 0
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and name_amalkar=N'حق ماموریت' and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                mamoriat_k = Val(dt.Rows(0).Item(0).ToString)
                ' sum_shift takes the cumulative computed mamoriat before the p_M_Mamoriyat total
                ' is added to mamoriat_k, so it again leaves those amounts out.
                sum_shift = Val(dt.Rows(0).Item(0).ToString)
            End If
            ' p_M_Mamoriyat is summed over three columns for year t6 up to the month, plus k. Its
            ' total goes both into mamoriat_k and into i, so later formulas can add that part
            ' back.
            dt = objDbfunctions.FunQry("select sum(HazineSafar+MabBaBeytote+MabBedonBeytote)  from p_M_Mamoriyat where code_p='" & code_p & " '          and( (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                mamoriat_k = mamoriat_k + Val(dt.Rows(0).Item(0).ToString)
                ' i is declared Double, so the total is kept with its fractional part and full
                ' range.
                i = i + Val(dt.Rows(0).Item(0).ToString)
            End If
            ' mamoriat_pay_k is read without the sbm check, so it is always available to the
            ' branches that add it back.
            dt = objDbfunctions.FunQry(" select sum(mamoriat)  from p_As_Pardakht_Hogog_show where code_p='" & code_p & " '  " & l & "        and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                mamoriat_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If

        End If


        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""


        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' jime follows the same pattern as the groups above: computed column-6 rows under the
            ' listed name, and the jime column of other vouchers of the month counted only with
            ' sbm.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and name_amalkar='جمعه و تعطیلات'   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    jime = jime + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If

            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '     "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    jime_pay = jime_pay + Val(dtmabp.DefaultView.Item(j).Item("jime").ToString)
                Next
            End If
        End If
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' Cumulative computed jime and cumulative jime on other vouchers are both taken only
            ' with sbm.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and name_amalkar=N'جمعه و تعطیلات' and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                jime_k = Val(dt.Rows(0).Item(0).ToString)
            End If

            dt = objDbfunctions.FunQry(" select sum(jime)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " '    " & l & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                jime_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If
        End If
        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' refahi is tracked alone here, and is also part of the per-row paid total in
            ' sum_daryafti_pay through the refahi column.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and name_amalkar='رفاهی'   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    refahi = refahi + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If

            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '     "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    refahi_pay = refahi_pay + Val(dtmabp.DefaultView.Item(j).Item("refahi").ToString)
                Next
            End If


        End If
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' Cumulative refahi mirrors the jime queries, using name_amalkar on the computed side
            ' and the refahi column on the voucher side.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and name_amalkar=N'رفاهی' and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                refahi_k = Val(dt.Rows(0).Item(0).ToString)
            End If

            dt = objDbfunctions.FunQry(" select sum(refahi)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " '    " & l & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                refahi_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If
        End If
        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then

            ' payankar uses the same computed-versus-paid pattern under its own listed name.
            dtmab.DefaultView.RowFilter = "code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and name_amalkar='پایان کار'   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    payankar = payankar + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If

            dtmabp.DefaultView.RowFilter = " code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " '     "
            If dtmabp.DefaultView.Count > 0 And sbm = True Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    payankar_pay = payankar_pay + Val(dtmabp.DefaultView.Item(j).Item("payankar").ToString)
                Next
            End If
        End If
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' Cumulative payankar and payankar_pay_k are read only with sbm, as for jime and
            ' refahi.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and name_amalkar=N'پایان کار' and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                payankar_k = Val(dt.Rows(0).Item(0).ToString)
            End If

            dt = objDbfunctions.FunQry(" select sum(payankar)  from p_As_Pardakht_Hogog_show where  code_p='" & code_p & " '    " & l & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                payankar_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If
        End If

        dtmab.DefaultView.RowFilter = ""
        dtmabp.DefaultView.RowFilter = ""
        '-------------------------------------------------------------------------------عیدی و پاداش

        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then


            ' eidi is read only when dtfe holds a row. Otherwise it stays 0, and eidi_n below
            ' becomes the negative of eidi_pay.
            If dtfe.Rows.Count > 0 Then
                ' This takes the KhalasPay of Eydi rows whose header Id lies in exactly the
                ' selected year and month; no set_data keys are applied.
                dt = objDbfunctions.FunQry("select sum(KhalasPay)  from p_M_Mohasebe_Eydi where code_p='" & code_p & " '     and Id in(select Id from p_M_Mohasebe_EydiSarbarg where   sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ')  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    eidi = Val(dt.Rows(0).Item(0).ToString)
                End If

            End If

            ' eidiM sums computed rows under the three listed names. It is moved out of
            ' mabalg_joze_n and into eidi_n at the end.
            dtmab.DefaultView.RowFilter = "  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ' and (name_amalkar='عیدی و پاداش' or name_amalkar='عیدی' or  name_amalkar='پاداش' )   "
            If dtmab.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmab.DefaultView.Count - 1
                    eidiM = eidiM + Val(dtmab.DefaultView.Item(j).Item(6).ToString)
                Next
            End If

            ' l is built only in mode 1, so inside this mode-0 block it adds nothing to the
            ' filter. eidi_pay is summed without the sbm check. The filters set on dtmab and
            ' dtmabp here stay in place after the method returns.
            dtmabp.DefaultView.RowFilter = "code_p='" & code_p & " '  " & l & "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  sal='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  and code <>'" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' "
            If dtmabp.DefaultView.Count > 0 Then
                For j As Integer = 0 To dtmabp.DefaultView.Count - 1
                    eidi_pay = eidi_pay + Val(dtmabp.DefaultView.Item(j).Item("eidi").ToString)
                Next
            End If


        End If

        '-------------------------------------------------------------------------------عیدی و پاداش
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            Dim dteidi As DataTable
            dteidi = New DataTable
            ' The sanad2 lookup gates eidi_k. Only if some row has noe_atf less than or equal to
            ' the key built from the trimmed t6 text and DateFunction.set_mah of the month is the
            ' cumulative KhalasPay summed.
            dteidi = objDbfunctions.FunQry("select code_s from sanad2 where noe_atf <= 'shrEidi_" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t6.Text), "'", "''") & "_" & DateFunction.set_mah(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1).ToString & "_' ", ClsFunction.DataType.DataTable)
            If dteidi.Rows.Count > 0 Then
                ' eidi_k covers Eydi headers from the k lower bound up to the selected period.
                dt = objDbfunctions.FunQry("select sum(KhalasPay)  from p_M_Mohasebe_Eydi where code_p='" & code_p & " '     and Id in(select Id from p_M_Mohasebe_EydiSarbarg where (  sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or ( sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '  )) " & k & " )  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    eidi_k = Val(dt.Rows(0).Item(0).ToString)
                End If
            End If
            ' eidi_kM, the cumulative computed amount under the three names, plays the role that
            ' eidiM has in mode 0.
            dt = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (name_amalkar=N'عیدی و پاداش'  or name_amalkar=N'عیدی' or  name_amalkar=N'پاداش' ) and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " '))  " & k & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 And sbm = True Then
                eidi_kM = Val(dt.Rows(0).Item(0).ToString)
            End If
            ' eidi_pay_k is read without the sbm check, like eidi_pay in mode 0.
            dt = objDbfunctions.FunQry(" select sum(eidi)  from p_As_Pardakht_Hogog_show where code_p='" & code_p & " '   " & l & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (cast(salmali as nvarchar(10))+'/' + cast(code as nvarchar(10)))<>'" & set_data.id_salmali.ToString & "/" & Replace(Trim(M_Frm_As_Pardakht_Hogog1A.t1.Text), "'", "''") & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                eidi_pay_k = Val(dt.Rows(0).Item(0).ToString)
            End If

        End If

        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then
            ' With no positive computed total, azafekari is dropped, so azafekari_n then equals
            ' minus azafekari_pay.
            If sum_daryafti <= 0 Then
                azafekari = 0
            End If
        End If
        ' The same rule applies to the cumulative totals of mode 1.
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            If sum_daryafti_k <= 0 Then
                azafekari_k = 0
            End If
        End If

        ' In mode 0 reconciliation, each *_n share is computed minus paid. mabalg_joze_n is what
        ' is left of sum_daryafti − sum_daryafti_pay after the deducted shares, so shares plus
        ' remainder add back up to that difference.
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then
            azafekari_n = azafekari - azafekari_pay
            mamoriat_n = mamoriat - mamoriat_pay
            jime_n = jime - jime_pay
            refahi_n = refahi - refahi_pay
            eidi_n = eidi - eidi_pay
            payankar_n = payankar - payankar_pay
            ' When computed mamoriat exists, mamoriat_n is one of the deducted shares. Example:
            ' sum_daryafti 10000, sum_daryafti_pay 6000, azafekari_n 500, jime_n 200, mamoriat_n
            ' 300, payankar_n 0 and refahi_n 100 give mabalg_joze_n 2900.
            If sum_shift > 0 Then
                mabalg_joze_n = sum_daryafti - sum_daryafti_pay - azafekari_n - jime_n - mamoriat_n - payankar_n - refahi_n
            ElseIf sum_daryafti <> 0 Then
                If sum_shift > 0 Then
                    mabalg_joze_n = sum_daryafti - sum_daryafti_pay - azafekari_n - jime_n + mamoriat_pay - payankar_n - refahi_n
                Else

                    mabalg_joze_n = sum_daryafti - sum_daryafti_pay - azafekari_n - jime_n - payankar_n - refahi_n
                End If

            End If
            ' A negative remainder with a positive computed total means the shares claim more than
            ' is left. The shortfall is pushed onto azafekari_n, then any further shortfall onto
            ' mamoriat_n and then jime_n, each floored at 0 before passing the rest on.
            If mabalg_joze_n < 0 And sum_daryafti > 0 Then

                If set_narmafzar.NoeMali = 3 Or (Not set_narmafzar.NoeMali = 3) Then
                    azafekari_n = azafekari_n + mabalg_joze_n
                    mabalg_joze_n = 0
                Else
                    mabalg_joze_n = 0
                    azafekari_n = azafekari_n

                End If
                ' Example: mabalg_joze_n −50 with azafekari_n 20 and mamoriat_n 80 first makes
                ' azafekari_n −30. Then mamoriat_n becomes 50 and azafekari_n 0, and jime_n is
                ' untouched.
                If azafekari_n < 0 Then
                    mamoriat_n = mamoriat_n + azafekari_n
                    azafekari_n = 0
                    If mamoriat_n < 0 Then
                        jime_n = jime_n + mamoriat_n
                        mamoriat_n = 0
                        ' Any shortfall left after jime_n is dropped rather than carried further.
                        If jime_n < 0 Then
                            jime_n = 0

                        End If

                    End If
                End If


                ' After the shares are lowered, the remainder is recomputed from them. Only the
                ' branch without computed mamoriat floors the recomputed value at 0.
                If sum_shift > 0 Then


                    mabalg_joze_n = sum_daryafti - sum_daryafti_pay - azafekari_n - jime_n - mamoriat_n - payankar_n - refahi_n
                Else
                    If sum_daryafti <> 0 Then
                        mabalg_joze_n = sum_daryafti - sum_daryafti_pay - azafekari_n - jime_n - payankar_n - refahi_n
                    End If
                    If mabalg_joze_n < 0 Then
                        mabalg_joze_n = 0
                    End If
                End If


            End If
        Else
            ' In mode 1 reconciliation, the cumulative totals are used, and i is the p_M_Mamoriyat
            ' part of mamoriat_k.
            azafekari_n = azafekari_k - azafekari_pay_k
            mamoriat_n = mamoriat_k - mamoriat_pay_k
            jime_n = jime_k - jime_pay_k
            refahi_n = refahi_k - refahi_pay_k
            eidi_n = eidi_k - eidi_pay_k
            payankar_n = payankar_k - payankar_pay_k
            If sum_shift > 0 And Not set_narmafzar.NoeMali = 3 Then

                ' mamoriat_n includes i, and adding i back leaves only computed minus paid
                ' mamoriat deducted. Example: computed 300, i 200 and mamoriat_pay_k 100 give
                ' mamoriat_n 400; −400 + 200 removes 200, which equals 300 − 100.
                mabalg_joze_n = sum_daryafti_k - sum_daryafti_pay_k - azafekari_n - jime_n - mamoriat_n - payankar_n - refahi_n + i

            ElseIf sum_daryafti_k <> 0 Then
                ' This branch is reached with computed mamoriat only when NoeMali is 3, because
                ' the branch above takes every other positive sum_shift.
                If sum_shift > 0 Then

                    ' If the remainder, with mamoriat_pay_k added back, would be negative, the
                    ' whole computed total goes to mabalg_joze_n. The deducted shares and paid
                    ' totals are zeroed, so before the eidi and dt_mab_shift steps the result
                    ' rests on sum_daryafti_k alone.
                    If (sum_daryafti_k - sum_daryafti_pay_k - azafekari_n - jime_n + mamoriat_pay_k - mamoriat_n - payankar_n - refahi_n) < 0 Then
                        mabalg_joze_n = sum_daryafti_k
                        sum_daryafti_pay_k = 0
                        azafekari_n = 0
                        jime_n = 0
                        mamoriat_pay_k = 0
                        mamoriat_n = 0
                        payankar_n = 0
                        refahi_n = 0

                    ElseIf (sum_daryafti_k - sum_daryafti_pay_k - azafekari_n - jime_n + mamoriat_pay_k - mamoriat_n - payankar_n - refahi_n) < 0 Then
                        mabalg_joze_n = sum_daryafti_k
                        sum_daryafti_pay_k = 0
                        azafekari_n = 0
                        jime_n = 0
                        mamoriat_pay_k = 0
                        mamoriat_n = 0
                        payankar_n = 0

                    Else

                        ' Otherwise the same formula as mode 0 with computed mamoriat applies,
                        ' without adding i back.
                        mabalg_joze_n = sum_daryafti_k - sum_daryafti_pay_k - azafekari_n - jime_n - mamoriat_n - payankar_n - refahi_n
                    End If

                Else

                    ' Without computed mamoriat, mamoriat_pay_k is added back because
                    ' sum_daryafti_pay_k includes the paid mamoriat column. A non-positive
                    ' azafekari_n is left out and zeroed. Example: 8000 − 5000 + 400 of paid
                    ' mamoriat = 3400, with other shares 0.
                    If azafekari_n > 0 Then
                        mabalg_joze_n = sum_daryafti_k - sum_daryafti_pay_k - azafekari_n - jime_n + mamoriat_pay_k - payankar_n - refahi_n
                    Else
                        mabalg_joze_n = sum_daryafti_k - sum_daryafti_pay_k - jime_n + mamoriat_pay_k - payankar_n - refahi_n
                        azafekari_n = 0
                    End If
                    ' With NoeMali 3, a negative remainder and a positive azafekari_n, azafekari_n
                    ' is dropped and the remainder recomputed, adding i instead of mamoriat_pay_k.
                    If set_narmafzar.NoeMali = 3 And mabalg_joze_n < 0 And azafekari_n > 0 Then
                        azafekari_n = 0
                        mabalg_joze_n = sum_daryafti_k - sum_daryafti_pay_k - jime_n + i - payankar_n - refahi_n
                    End If



                End If


            End If
            ' This is the same cascade as mode 0: the shortfall goes to azafekari_n, then
            ' mamoriat_n, then jime_n, each floored at 0, and the remainder is recomputed from the
            ' lowered shares.
            If mabalg_joze_n < 0 And sum_daryafti_k > 0 Then

                azafekari_n = azafekari_n + mabalg_joze_n
                If azafekari_n < 0 Then
                    mamoriat_n = mamoriat_n + azafekari_n
                    azafekari_n = 0
                    If mamoriat_n < 0 Then
                        jime_n = jime_n + mamoriat_n
                        mamoriat_n = 0
                        If jime_n < 0 Then
                            jime_n = 0

                        End If

                    End If
                End If
                ' The recomputation follows the branch shapes above: mamoriat_n is deducted when
                ' computed mamoriat exists, and mamoriat_pay_k is added back otherwise.
                If sum_shift > 0 Then

                    mabalg_joze_n = sum_daryafti_k - sum_daryafti_pay_k - azafekari_n - jime_n - mamoriat_n - payankar_n - refahi_n
                ElseIf sum_daryafti_k <> 0 Then
                    mabalg_joze_n = sum_daryafti_k - sum_daryafti_pay_k - azafekari_n - jime_n - payankar_n - refahi_n + mamoriat_pay_k

                End If
            End If
        End If
        ' Only one of eidiM and eidi_kM can be non-zero, since each is set only in its mode and
        ' both are zeroed at the top. The amount moves from the remainder into eidi_n below, so
        ' mab_pay does not change: eidiM 500 lowers mabalg_joze_n by 500 and raises eidi_n by 500.
        mabalg_joze_n = mabalg_joze_n - (eidiM + eidi_kM)
        Dim dt_mab_shift As DataTable
        dt_mab_shift = New DataTable
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then
            ' dt_mab_shift sums computed amounts whose name is defined in p_av_moarefi_mazaya with
            ' noe_pay other than '0' and is not among the excluded names. It leaves out names
            ' already recorded in p_As_Pardakht_mazaya for this voucher code and salmali. Mode 0
            ' uses the selected month only; k is empty here.
            dt_mab_shift = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow as a where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  name_amalkar in(select name_mazaya  FROM            p_av_moarefi_mazaya  where   name_mazaya<>N'اضافه کاری' and  name_mazaya<>N'عیدی و پاداش' and  name_mazaya<>N'ماموریت با بیتوته'   and  name_mazaya<>N'عیدی'   and  name_mazaya<>N'پاداش'  and  name_mazaya<>N'ماموریت بدون بیتوته' and  name_mazaya<>N'حق ماموریت' and  name_mazaya<>N'جمعه و تعطیلات' and  name_mazaya<>N'رفاهی'  and  noe_pay<>'0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )  and  name_amalkar not in(select name_mazaya  FROM                 p_As_Pardakht_mazaya  where    salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ) and(sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ') " & k & "", ClsFunction.DataType.DataTable)

        End If
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 1 Then
            ' Mode 1 covers all periods up to the selected one, bounded below by k.
            dt_mab_shift = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFuShow as a where  code_p='" & code_p & " '     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  name_amalkar in(select name_mazaya  FROM            p_av_moarefi_mazaya  where   name_mazaya<>N'اضافه کاری' and  name_mazaya<>N'عیدی و پاداش' and  name_mazaya<>N'ماموریت با بیتوته'   and  name_mazaya<>N'عیدی'   and  name_mazaya<>N'پاداش'  and  name_mazaya<>N'ماموریت بدون بیتوته' and  name_mazaya<>N'حق ماموریت' and  name_mazaya<>N'جمعه و تعطیلات'  and  name_mazaya<>N'رفاهی'  and noe_pay<>'0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )  and  name_amalkar not in(select name_mazaya  FROM                 p_As_Pardakht_mazaya  where    salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'  ) and(sal_jari<'" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' or  (sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & " ' and   mah_jari<='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex) + 1 & " ')) " & k & "", ClsFunction.DataType.DataTable)

        End If
        If dt_mab_shift.Rows.Count > 0 Then
            ' The amount is only subtracted from mabalg_joze_n and added to no other share, so it
            ' lowers mab_pay and mab_gabl_pay by the same amount.
            mabalg_joze_n = mabalg_joze_n - Val(dt_mab_shift.Rows(0).Item(0).ToString)
        End If
        eidi_n = eidi_n + (eidiM + eidi_kM)
        ' mab_pay and mab_gabl_pay are always set to the same sum. mamoriat_n is included only
        ' when sum_shift is positive; the other two branches give the same total without it,
        ' whatever its sign. sepordeBarhogog, mabbime and mabmaliyat stay outside these totals.
        If sum_shift > 0 Then
            mab_pay = mabalg_joze_n + azafekari_n + jime_n + eidi_n + mamoriat_n + payankar_n + refahi_n
            mab_gabl_pay = mabalg_joze_n + azafekari_n + jime_n + eidi_n + mamoriat_n + payankar_n + refahi_n
        ElseIf mamoriat_n > 0 Then
            mab_pay = mabalg_joze_n + azafekari_n + jime_n + eidi_n + payankar_n + refahi_n
            mab_gabl_pay = mabalg_joze_n + azafekari_n + jime_n + eidi_n + payankar_n + refahi_n
        Else
            mab_pay = mabalg_joze_n + azafekari_n + jime_n + eidi_n + payankar_n + refahi_n
            mab_gabl_pay = mabalg_joze_n + azafekari_n + jime_n + eidi_n + payankar_n + refahi_n
        End If


    End Sub

End Class
