' Computes debit and credit totals for whichever ledger report form is active, by summing mab_bad
' and mab_bas in sanad_kol or sanad for the current company codes and a chosen fiscal year. mande
' first clears and refilters the form's table. It then appends user-access exclusions to the
' shared s_m_code filter and walks six report cases in a fixed order. Each case can swap the
' fiscal year for the year typed in that form's TextBox3, and each case that applies overwrites
' sum_m_bad and sum_m_bas, so when several apply the last one wins. Option Compare Text makes the
' ComboBox4 item comparisons ignore case.
Option Compare Text

Imports mivirel.modPublic
Imports mivirel.modPrint
Imports System.Windows.Forms
Imports mivirel.ClsFunction
Imports System.Data.OleDb

Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    ''------------------------- s--------------------
    Private Sub mande()
        ' Rows are dropped before filter and reset_tabal run, so the table is rebuilt from an
        ' empty state. The sums computed below never read the table's contents.
        table.Rows.Clear()
        filter()
        Call reset_tabal()

        ' Both pairs start at zero. If none of the cases below applies, sum_m_bad and sum_m_bas
        ' stay zero. sum_bad and sum_bas are only reset here and are not filled by this method.
        sum_m_bad = 0
        sum_m_bas = 0
        sum_bad = 0
        sum_bas = 0

        ' Defaults to the session's fiscal year. A case below replaces it only when datefilter is
        ' set and a matching sal_mali row exists, and that replacement carries into any later case
        ' whose own lookup finds no row.
        Dim salmali_gozaresh As Integer = set_data.id_salmali

        ' These clauses are appended to s_m_code and exclude rows whose account path is listed in
        ' DatstrasiHesab for the current user (IdKarbar = set_data.code). Each subquery correlates
        ' on the alias aa, so every query that concatenates s_m_code must name its table "as aa".
        ' An entry with code_m=0 hides a whole code_k, one with code_t=0 hides a code_m, one with
        ' code_t>0 and code_t2=0 hides a code_t, and one with code_t2>0 hides that code_t2.
        s_m_code += " and code_k not in(select code_k from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  aa.code_g=code_g and aa.code_k=code_k and code_m=0 ) "
        s_m_code += " and code_m not in(select code_m from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  aa.code_g=code_g and aa.code_k=code_k  and aa.code_m=code_m and code_t=0 ) "
        s_m_code += " and code_t not in(select code_t from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  aa.code_g=code_g and aa.code_k=code_k  and aa.code_m=code_m and aa.code_t=code_t and code_t>0   and code_t2=0) "
        s_m_code += " and code_t2 not in(select code_t2 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  aa.code_g=code_g and aa.code_k=code_k  and aa.code_m=code_m and aa.code_t=code_t  and code_t2>0  and aa.code_t2=code_t2) "
        ' Same pattern on the group axis: an entry with code_v2=0 hides a whole code_goroh, and an
        ' entry with a matching code_v2 hides just that code_zirgoroh. Rows whose code_goroh is 0
        ' or less leave both subqueries empty, so these two clauses never exclude them.
        s_m_code += " and code_goroh not in(select code_v1 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and    aa.code_goroh=code_v1 and  aa.code_goroh>0   and code_v2=0 ) "
        s_m_code += " and code_zirgoroh not in(select code_v2 from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and    aa.code_goroh=code_v1 and  aa.code_goroh>0   and aa.code_zirgoroh=code_v2 ) "
        'sanad kol

        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.CheckBoxX1.Checked = True Then ''kol
            '----------------------vaziat mali modat
            If datefilter = True Then
                ' Year lookup: the first four characters of TextBox3 are taken as a year, and
                ' single quotes are doubled before quoting. For text starting NNNN, the query asks
                ' for a sal_mali row with shoro >= 'NNNN/01/01' and payan <= 'NNNN/12/30', so only
                ' a fiscal year lying inside that span matches.
                Dim dt_mali As New DataTable

                dt_mali = objDbfunctions.FunQry("select code from  sal_mali where  code_a='" & set_data.code_a _
                         & "'  and code_sh='" & set_data.code_sh _
                         & "' and code_b='" & set_data.code_b _
                         & "' and code_da='" & set_data.code_da _
                         & "' and code_dy='" & set_data.code_dy _
                         & "' and (shoro  >='" & Replace(Mid(Trim(Form_Daftare_Kol11.TextBox3.Text), 1, 4), "'", "''") _
                         & "/01/01' and  payan<='" & Replace(Mid(Trim(Form_Daftare_Kol11.TextBox3.Text), 1, 4), "'", "''") & "/12/30')", DataType.DataTable)

                ' With no match, the default or earlier year is kept. With several matches, the
                ' first row returned is used, and Val turns its code text into a number.
                If dt_mali.Rows.Count > 0 Then
                    salmali_gozaresh = Val(dt_mali.Rows(0).Item(0).ToString)
                End If
            End If
            '--------------------------------

            sum_m_bad = Val(Trim(objDbfunctions.FunQry(" SELECT sum(mab_bad) as a   FROM sanad_kol as aa  where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                           "'  and code_sh='" & set_data.code_sh & _
                                           "' and code_b='" & set_data.code_b & _
                                           "' and code_da='" & set_data.code_da & _
                                           "' and code_dy='" & set_data.code_dy & _
                                           "' " & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Kol11.g & _
                                           "  and code_k = " & Form_Daftare_Kol11.k & _
                                           "", DataType.Desimal).ToString))

            ' Debit (above) and credit share one WHERE clause: fiscal year, the five company
            ' codes, the access exclusions, s_m_date, and the account fixed to code_g and code_k
            ' from the general ledger form. Val yields 0 when the sum comes back empty or
            ' non-numeric.
            sum_m_bas = Val(Trim(objDbfunctions.FunQry(" SELECT sum(mab_bas) as a    FROM sanad_kol as aa where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                  "'  and code_sh='" & set_data.code_sh & _
                                  "' and code_b='" & set_data.code_b & _
                                  "' and code_da='" & set_data.code_da & _
                                  "' and code_dy='" & set_data.code_dy & _
                                  "'" & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Kol11.g & _
                                  "  and code_k = " & Form_Daftare_Kol11.k & _
                                  "", DataType.Desimal).ToString))

        End If
        '-------------------------------------------

        '-------moen
        If Form_Daftare_Moen.Visible And Form_Daftare_Moen.CheckBoxX1.Checked = True Then '  ''moen
            ' Same year lookup, driven by the subsidiary ledger form's TextBox3 when that form is
            ' visible and checked.
            If datefilter = True Then
                Dim dt_mali As New DataTable

                dt_mali = objDbfunctions.FunQry("select code from  sal_mali where  code_a='" & set_data.code_a _
                         & "'  and code_sh='" & set_data.code_sh _
                         & "' and code_b='" & set_data.code_b _
                         & "' and code_da='" & set_data.code_da _
                         & "' and code_dy='" & set_data.code_dy _
                         & "' and (shoro  >='" & Replace(Mid(Trim(Form_Daftare_Moen.TextBox3.Text), 1, 4), "'", "''") _
                         & "/01/01' and  payan<='" & Replace(Mid(Trim(Form_Daftare_Moen.TextBox3.Text), 1, 4), "'", "''") & "/12/30')", DataType.DataTable)
                If dt_mali.Rows.Count > 0 Then
                    salmali_gozaresh = Val(dt_mali.Rows(0).Item(0).ToString)
                End If
            End If
            ' Narrows the account one level further with code_m. The result is not trimmed before
            ' Val here, which does no harm because Val skips spaces itself.
            sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM (mab_bad)   FROM sanad_kol as aa  where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                           "'  and code_sh='" & set_data.code_sh & _
                                           "' and code_b='" & set_data.code_b & _
                                           "' and code_da='" & set_data.code_da & _
                                           "' and code_dy='" & set_data.code_dy & _
                                           "' " & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Moen.g & _
                                           "  and code_k = " & Form_Daftare_Moen.k & _
                                           " and code_m = " & Form_Daftare_Moen.m & _
                                           "", DataType.Desimal).ToString)


            sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM (mab_bas)   FROM sanad_kol as aa where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                  "'  and code_sh='" & set_data.code_sh & _
                                  "' and code_b='" & set_data.code_b & _
                                  "' and code_da='" & set_data.code_da & _
                                  "' and code_dy='" & set_data.code_dy & _
                                  "'" & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Moen.g & _
                                  "  and code_k = " & Form_Daftare_Moen.k & _
                                  " and code_m = " & Form_Daftare_Moen.m & _
                                  " ", DataType.Desimal).ToString)

        End If
        '------------------------------------------------------------------------
        '----tafsili
        If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(0)) Then
            ' Items(0) of ComboBox4 selects the detail-level sum. The year lookup runs whenever
            ' that item is selected, even if the form is hidden, so it can change salmali_gozaresh
            ' for the cases after it.
            If datefilter = True Then
                Dim dt_mali As New DataTable

                dt_mali = objDbfunctions.FunQry("select code from  sal_mali where  code_a='" & set_data.code_a _
                         & "'  and code_sh='" & set_data.code_sh _
                         & "' and code_b='" & set_data.code_b _
                         & "' and code_da='" & set_data.code_da _
                         & "' and code_dy='" & set_data.code_dy _
                         & "' and (shoro  >='" & Replace(Mid(Trim(Form_Daftare_Tafsili.TextBox3.Text), 1, 4), "'", "''") _
                         & "/01/01' and  payan<='" & Replace(Mid(Trim(Form_Daftare_Tafsili.TextBox3.Text), 1, 4), "'", "''") & "/12/30')", DataType.DataTable)
                If dt_mali.Rows.Count > 0 Then
                    salmali_gozaresh = Val(dt_mali.Rows(0).Item(0).ToString)
                End If
            End If

            ' Only when the detail form is visible and checked are the sums taken, filtered on
            ' code_g, code_k, code_m and code_t.
            If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.CheckBoxX1.Checked = True Then '  ''Tafsili
                sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM ( mab_bad)   FROM sanad_kol as aa  where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                           "'  and code_sh='" & set_data.code_sh & _
                                           "' and code_b='" & set_data.code_b & _
                                           "' and code_da='" & set_data.code_da & _
                                           "' and code_dy='" & set_data.code_dy & _
                                           "'" & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Tafsili.g & _
                                           "  and code_k = " & Form_Daftare_Tafsili.k & _
                                           " and code_m = " & Form_Daftare_Tafsili.m & _
                                           " and code_t = " & Form_Daftare_Tafsili.t & _
                                           " ", DataType.Desimal).ToString)


                sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM(mab_bas)   FROM sanad_kol as aa where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                      "'  and code_sh='" & set_data.code_sh & _
                                      "' and code_b='" & set_data.code_b & _
                                      "' and code_da='" & set_data.code_da & _
                                      "' and code_dy='" & set_data.code_dy & _
                                      "'" & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Tafsili.g & _
                                      "  and code_k = " & Form_Daftare_Tafsili.k & _
                                      " and code_m = " & Form_Daftare_Tafsili.m & _
                                      " and code_t = " & Form_Daftare_Tafsili.t & _
                                      "", DataType.Desimal).ToString)

            End If
        End If
        '---------------------------------------------
        '----vabastan
        If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(1)) Then
            ' Items(1) selects the deeper level that also filters code_t2. ComboBox4 must hold at
            ' least two items, because Items(1) is read on every call even when Items(0) matched.
            ' As before, the year lookup precedes the visibility check.
            If datefilter = True Then
                Dim dt_mali As New DataTable

                dt_mali = objDbfunctions.FunQry("select code from  sal_mali where  code_a='" & set_data.code_a _
                         & "'  and code_sh='" & set_data.code_sh _
                         & "' and code_b='" & set_data.code_b _
                         & "' and code_da='" & set_data.code_da _
                         & "' and code_dy='" & set_data.code_dy _
                         & "' and (shoro  >='" & Replace(Mid(Trim(Form_Daftare_Tafsili.TextBox3.Text), 1, 4), "'", "''") _
                         & "/01/01' and  payan<='" & Replace(Mid(Trim(Form_Daftare_Tafsili.TextBox3.Text), 1, 4), "'", "''") & "/12/30')", DataType.DataTable)
                If dt_mali.Rows.Count > 0 Then
                    salmali_gozaresh = Val(dt_mali.Rows(0).Item(0).ToString)
                End If
            End If

            ' Same as the detail case plus a match on t2. Both ComboBox4 cases read g, k, m and t
            ' from the same form, so they differ only in the code_t2 condition.
            If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.CheckBoxX1.Checked = True Then '  ''Tafsili
                sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM ( mab_bad)   FROM sanad_kol as aa  where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                           "'  and code_sh='" & set_data.code_sh & _
                                           "' and code_b='" & set_data.code_b & _
                                           "' and code_da='" & set_data.code_da & _
                                           "' and code_dy='" & set_data.code_dy & _
                                           "'" & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Tafsili.g & _
                                           "  and code_k = " & Form_Daftare_Tafsili.k & _
                                           " and code_m = " & Form_Daftare_Tafsili.m & _
                                           " and code_t = " & Form_Daftare_Tafsili.t & _
                                           "and code_t2 = " & Form_Daftare_Tafsili.t2 & _
                                           "  ", DataType.Desimal).ToString)


                sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM(mab_bas)   FROM sanad_kol as aa where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                      "'  and code_sh='" & set_data.code_sh & _
                                      "' and code_b='" & set_data.code_b & _
                                      "' and code_da='" & set_data.code_da & _
                                      "' and code_dy='" & set_data.code_dy & _
                                      "'" & s_m_code & s_m_date & " and code_g = " & Form_Daftare_Tafsili.g & _
                                      "  and code_k = " & Form_Daftare_Tafsili.k & _
                                      " and code_m = " & Form_Daftare_Tafsili.m & _
                                      " and code_t = " & Form_Daftare_Tafsili.t & _
                                      " and code_t2 = " & Form_Daftare_Tafsili.t2 & _
                                      " ", DataType.Desimal).ToString)

            End If
        End If
        '------------------------------------------------------------------------
        '----Bodje - sangin - gaz
        If Form_Daftare_Vabaste1.Visible And Form_Daftare_Vabaste1.CheckBoxX1.Checked = True Then ''Vabasteha
            ' Linked-accounts case: it queries sanad rather than sanad_kol and appends s7 after
            ' s_m_code and before s_m_date.
            If datefilter = True Then
                Dim dtm As New DataTable
                dtm = objDbfunctions.FunQry("select code from  sal_mali where  code_a='" & set_data.code_a _
                         & "'  and code_sh='" & set_data.code_sh _
                         & "' and code_b='" & set_data.code_b _
                         & "' and code_da='" & set_data.code_da _
                         & "' and code_dy='" & set_data.code_dy _
                         & "' and (shoro  >='" & Replace(Mid(Trim(Form_Daftare_Vabaste1.TextBox3.Text), 1, 4), "'", "''") _
                         & "/01/01' and  payan<='" & Replace(Mid(Trim(Form_Daftare_Vabaste1.TextBox3.Text), 1, 4), "'", "''") & "/12/30')", DataType.DataTable)
                If dtm.Rows.Count > 0 Then
                    salmali_gozaresh = Val(dtm.Rows(0).Item(0).ToString)
                End If
            End If
            ' Filters by code_goroh and code_zirgoroh taken from Vabaste1 instead of the account
            ' path. code_mh > 0 keeps only rows with a positive code_mh.
            sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM (mab_bad)    FROM sanad  as aa   where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                               "'  and code_sh='" & set_data.code_sh & _
                                               "' and code_b='" & set_data.code_b & _
                                               "' and code_da='" & set_data.code_da & _
                                               "' and code_dy='" & set_data.code_dy & _
                                               "'" & s_m_code & s7 & s_m_date & " and code_goroh =" & Form_Daftare_Vabaste1.g & " and code_zirgoroh =" & Form_Daftare_Vabaste1.z & "  and code_mh > 0 ", DataType.Desimal).ToString)


            sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM (mab_bas)    FROM sanad  as aa   where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                  "'  and code_sh='" & set_data.code_sh & _
                                  "' and code_b='" & set_data.code_b & _
                                  "' and code_da='" & set_data.code_da & _
                                  "' and code_dy='" & set_data.code_dy & _
                                  "' " & s_m_code & s7 & s_m_date & "   and code_goroh =" & Form_Daftare_Vabaste1.g & " and code_zirgoroh =" & Form_Daftare_Vabaste1.z & " and code_mh > 0 ", DataType.Desimal).ToString)

        End If
        '-----------------------------------------------------------------
        '----sanad

        If Form_Daftare_Hesab.Visible And Form_Daftare_Hesab.CheckBoxX1.Checked = True Then ''

            ' Account form case. It is checked last, so when it applies, its sums replace any
            ' computed above.
            If datefilter = True Then
                Dim dt_sanad As New DataTable
                dt_sanad = objDbfunctions.FunQry("select code from  sal_mali where  code_a='" & set_data.code_a _
                         & "'  and code_sh='" & set_data.code_sh _
                         & "' and code_b='" & set_data.code_b _
                         & "' and code_da='" & set_data.code_da _
                         & "' and code_dy='" & set_data.code_dy _
                         & "' and (shoro  >='" & Replace(Mid(Trim(Form_Daftare_Hesab.TextBox3.Text), 1, 4), "'", "''") _
                         & "/01/01' and  payan<='" & Replace(Mid(Trim(Form_Daftare_Hesab.TextBox3.Text), 1, 4), "'", "''") & "/12/30')", DataType.DataTable)
                If dt_sanad.Rows.Count > 0 Then
                    salmali_gozaresh = Val(dt_sanad.Rows(0).Item(0).ToString)
                End If
            End If

            ' A positive g filters by group and subgroup, as the linked case does. A g of zero or
            ' less falls to the Else branch.
            If Form_Daftare_Hesab.g > 0 Then
                sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM (mab_bad)    FROM sanad  as aa   where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                               "'  and code_sh='" & set_data.code_sh & _
                                               "' and code_b='" & set_data.code_b & _
                                               "' and code_da='" & set_data.code_da & _
                                               "' and code_dy='" & set_data.code_dy & _
                                               "'" & s_m_code & s7 & s_m_date & " and code_goroh =" & Form_Daftare_Hesab.g & " and code_zirgoroh =" & Form_Daftare_Hesab.z & "  and code_mh > 0 ", DataType.Desimal).ToString)


                sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM (mab_bas)    FROM sanad  as aa   where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                      "'  and code_sh='" & set_data.code_sh & _
                                      "' and code_b='" & set_data.code_b & _
                                      "' and code_da='" & set_data.code_da & _
                                      "' and code_dy='" & set_data.code_dy & _
                                      "' " & s_m_code & s7 & s_m_date & "   and code_goroh =" & Form_Daftare_Hesab.g & " and code_zirgoroh =" & Form_Daftare_Hesab.z & " and code_mh > 0 ", DataType.Desimal).ToString)
            Else

                ' No group filter and no code_mh condition: totals every sanad row for the company
                ' and year that passes s_m_code, s7 and s_m_date.
                sum_m_bad = Val(objDbfunctions.FunQry("SELECT SUM (mab_bad)    FROM sanad  as aa   where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                                "'  and code_sh='" & set_data.code_sh & _
                                                "' and code_b='" & set_data.code_b & _
                                                "' and code_da='" & set_data.code_da & _
                                                "' and code_dy='" & set_data.code_dy & _
                                                "'" & s_m_code & s7 & s_m_date & " ", DataType.Desimal).ToString)


                sum_m_bas = Val(objDbfunctions.FunQry("SELECT SUM (mab_bas)    FROM sanad  as aa   where (salmali =" & salmali_gozaresh & ") and code_a='" & set_data.code_a & _
                                      "'  and code_sh='" & set_data.code_sh & _
                                      "' and code_b='" & set_data.code_b & _
                                      "' and code_da='" & set_data.code_da & _
                                      "' and code_dy='" & set_data.code_dy & _
                                      "' " & s_m_code & s7 & s_m_date & "   ", DataType.Desimal).ToString)
            End If
        End If

    End Sub

End Class
