' Builds SQL condition fragments from the search settings of whichever ledger-criteria form is
' visible, and leaves them in shared fields for callers to append to their queries.
' Form_Daftare_Kol11, Form_Daftare_Moen, Form_Daftare_Tafsili, Form_Daftare_Vabaste1 and
' Form_Daftare_Hesab are checked in that order. Each visible one rewrites s1 to s6, s_m_code and
' s_m_date, and may set datefilter; only the last two set s7. When several forms are visible, the
' later form's values win. Every fragment begins with " and ", so it can follow an existing WHERE
' or HAVING condition directly. Option Compare Text makes the = and <> comparisons of combo box
' texts against their items ignore case.
Option Compare Text

Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method returns nothing. Its output is the set of fields it assigns, so they must be read
    ''' after it finishes, and each call discards whatever the previous call produced.
    ''' </summary>
    Sub filter()
        ' Clearing everything first means a form that is not visible contributes nothing. It also
        ' keeps a clause from an earlier call from leaking into the next query. This matters most
        ' for s7, which only two of the five blocks reassign.
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s_m_code = ""
        s_m_date = ""
        ' datefilter stays False unless a visible form holds two dates that pass the IsDate check.
        ' Callers can use it to tell whether s2 and s_m_date carry a date range.
        datefilter = False
        NameCode_s = ""
        ' Kol11 is the only block that also reads CheckBox1, ComboBox4 and ComboBox6. ComboBox4
        ' can replace the date range with a selection by row kind.
        If Form_Daftare_Kol11.Visible = True Then
            ' ComboBox7 picks the numeric column that the number range applies to: index 0 uses
            ' code_s and any other index uses Atf. The surrounding spaces keep the column name
            ' separated from the text it is concatenated with.
            If Form_Daftare_Kol11.ComboBox7.SelectedIndex = 0 Then
                NameCode_s = " code_s "
            Else
                NameCode_s = " Atf "
            End If

            ' Val returns 0 for empty or non-numeric text, so the range applies only when both
            ' bounds parse to positive numbers; otherwise both code clauses are cleared. The
            ' parsed numbers, not the raw text, are what gets concatenated.
            If Val(Form_Daftare_Kol11.TextBox1.Text) > 0 And Val(Form_Daftare_Kol11.TextBox2.Text) > 0 Then
                ' Example: TextBox1 "10" and TextBox2 "25" with index 0 give " and ( code_s
                ' between 10 and 25)". BETWEEN includes both ends, and if the lower bound exceeds
                ' the upper one, no row matches.
                s1 = " and (" & NameCode_s & "  between " & Val(Form_Daftare_Kol11.TextBox1.Text) & " and " & Val(Form_Daftare_Kol11.TextBox2.Text) & ")"
                ' s_m_code selects the rows below the start of the range (code_s < 10 in the same
                ' example), which the between clause leaves out. The exclusions that follow are
                ' appended to both strings so that the two stay consistent.
                s_m_code = " and  " & NameCode_s & "  < " & Val(Form_Daftare_Kol11.TextBox1.Text) & ""

            Else
                s_m_code = ""
                s1 = ""
            End If
            ' Each unchecked box among ch1, ch2 and ch3 removes one kind of row from both s1 and
            ' s_m_code. The "or ... is null" half keeps rows whose column is NULL, because a <>
            ' comparison with NULL is never true in SQL and would otherwise drop them.
            If Form_Daftare_Kol11.ch1.Checked = False Then
                ' The two literals differ only in the form of one letter, so rows stored with
                ' either spelling are excluded. Both tests must hold for a row to remain.
                s1 = s1 & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)     "
                s_m_code = s_m_code & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)     and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
            End If
            ' noe is compared with the quoted text '1' here; the ch3 test does the same with '2'.
            If Form_Daftare_Kol11.ch2.Checked = False Then
                s1 = s1 & " and (noe <>'1'   or  noe  is null)     "
                s_m_code = s_m_code & " and (noe <>'1'   or  noe  is null)    "
            End If
            If Form_Daftare_Kol11.ch3.Checked = False Then
                s1 = s1 & " and (noe <>'2'   or  noe  is null)     "
                s_m_code = s_m_code & " and (noe <>'2'   or  noe  is null)    "
            End If
            ' This applies only while CheckBox1 is both checked and visible. It then excludes each
            ' kind of row that ComboBox4 does not name. For example, if ComboBox4 holds the label
            ' tested in the third condition, only the noe '2' exclusion is skipped, and the other
            ' two kinds are still removed. Conditions that repeat those added for the ch boxes are
            ' harmless, since everything is joined with AND.
            If Form_Daftare_Kol11.CheckBox1.Checked = True And Form_Daftare_Kol11.CheckBox1.Visible = True Then
                If Form_Daftare_Kol11.ComboBox4.Text.Trim <> "افتتاحیه" Then
                    s1 = s1 & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
                    s_m_code = s_m_code & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
                End If
                If Form_Daftare_Kol11.ComboBox4.Text.Trim <> "بستن حسابهای موقت" Then
                    s1 = s1 & " and (noe <>'1'   or  noe  is null)  "
                    s_m_code = s_m_code & " and (noe <>'1'   or  noe  is null)  "
                End If
                If Form_Daftare_Kol11.ComboBox4.Text.Trim <> "اختتامیه" Then
                    s1 = s1 & " and (noe <>'2'   or  noe  is null)  "
                    s_m_code = s_m_code & " and (noe <>'2'   or  noe  is null)  "
                End If

            End If
            s2 = ""
            ' Both date boxes must pass IsDate after SFrm_salmali.ShamsiToMiladi converts them; if
            ' either fails, s2 and s_m_date are cleared. The converted value is used only for this
            ' check. The clauses below embed the trimmed text exactly as typed, so date_s is
            ' compared with that text.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Kol11.TextBox3.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Kol11.TextBox4.Text))) Then
                datefilter = True
                ' For any ComboBox4 choice other than the four listed labels, the typed dates
                ' become an inclusive date_s range. Every single quote in the input is doubled so
                ' that an apostrophe stays inside the SQL literal instead of ending it.
                If Form_Daftare_Kol11.ComboBox4.Text.Trim <> "کل سال" And Form_Daftare_Kol11.ComboBox4.Text.Trim <> "اختتامیه" And Form_Daftare_Kol11.ComboBox4.Text.Trim <> "افتتاحیه" And Form_Daftare_Kol11.ComboBox4.Text.Trim <> "بستن حسابهای موقت" Then
                    s2 = " and (date_s  between '" & Replace(Trim(Form_Daftare_Kol11.TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(Form_Daftare_Kol11.TextBox4.Text), "'", "''") & "')"
                End If
                ' Three special choices replace the date range entirely. s2 then ignores TextBox3
                ' and TextBox4 and selects rows by noe_atf or noe, restricted to salmali =
                ' set_data.id_salmali. The labels are distinct, so at most one of these three
                ' blocks overwrites s2.
                If Form_Daftare_Kol11.ComboBox4.Text.Trim = "افتتاحیه" Then
                    s2 = " and " & toPersianSQL(" noe_atf=N'سند افتتاحیه' ") & " and (salmali =" & set_data.id_salmali & ")   "
                End If
                ' Example: with this choice and set_data.id_salmali equal to 3, s2 becomes "  and
                ' noe=1 and (salmali =3)  ". Here noe is compared with a bare number rather than a
                ' quoted one.
                If Form_Daftare_Kol11.ComboBox4.Text.Trim = "بستن حسابهای موقت" Then
                    s2 = "  and  noe=1 and (salmali =" & set_data.id_salmali & ")  "
                End If
                If Form_Daftare_Kol11.ComboBox4.Text.Trim = "اختتامیه" Then
                    s2 = "   and  noe=2 and (salmali =" & set_data.id_salmali & ")  "
                End If
                ' s_m_date is built from TextBox3 in every case, including the special ComboBox4
                ' choices. It selects rows dated before the start of the typed range, mirroring
                ' s_m_code for the number range.
                s_m_date = " and date_s  < '" & Replace(Trim(Form_Daftare_Kol11.TextBox3.Text), "'", "''") & "'"
            Else
                s_m_date = ""
                s2 = ""
            End If
            ' An empty search box leaves s3 empty. Otherwise, ComboBox3 at its first item searches
            ' sharh and any other choice searches sharh_articl. The %...% pattern matches the text
            ' anywhere in the column. Unlike the other blocks, this one passes the pattern through
            ' neither toPersianSQL nor an N prefix.
            If Trim(Form_Daftare_Kol11.TextBox9.Text) <> "" Then
                If Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) Then
                    s3 = " and sharh like '%" & Replace(Trim(Form_Daftare_Kol11.TextBox9.Text), "'", "''") & "%'"

                Else
                    s3 = " and sharh_articl like '%" & Replace(Trim(Form_Daftare_Kol11.TextBox9.Text), "'", "''") & "%'"
                End If
            Else
                s3 = ""
            End If
            ' ComboBox1 is compared by text, not by index, with its first three items. Text
            ' matching none of them leaves s4 empty, which applies no sabt_m or sabt_g filter at
            ' all.
            If Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(0)) Then
                s4 = " and   sabt_m = 1  and sabt_g = 0 "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(1)) Then
                s4 = " and   sabt_m = 0 "
            ElseIf Trim(Form_Daftare_Kol11.ComboBox1.Text) = Trim(Form_Daftare_Kol11.ComboBox1.Items(2)) Then
                s4 = " and  sabt_m = 1  and sabt_g = 1 "
            Else
                s4 = ""
            End If
            ' ComboBox6 appends to s4 rather than replacing it, so its condition combines with the
            ' ComboBox1 choice. Index 0, or any index other than 1 and 2, adds nothing.
            If Form_Daftare_Kol11.ComboBox6.SelectedIndex = 1 Then
                ' The subquery correlates on the alias a for salmali and every code column, so the
                ' outer query must name its table a. A row is kept only if tafsili_hasab2 holds a
                ' matching entry with NoeEtebar 0; index 2 below requires NoeEtebar 1 instead.
                s4 = s4 & " and  code_t2 in (select code_t2 from  tafsili_hasab2 where NoeEtebar=0 and  a.salmali=salmali and   a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and a.code_t=code_t  and a.code_t2=code_t2   and a.code_dy=code_dy      and a.code_da=code_da and a.code_b=code_b )  "
            End If
            If Form_Daftare_Kol11.ComboBox6.SelectedIndex = 2 Then
                s4 = s4 & " and  code_t2 in (select code_t2 from  tafsili_hasab2 where NoeEtebar=1 and  a.salmali=salmali and   a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and a.code_t=code_t  and a.code_t2=code_t2   and a.code_dy=code_dy     and a.code_da=code_da and a.code_b=code_b )  "
            End If

            ' Both amount boxes are parsed with CDec after their thousands commas are removed,
            ' e.g. "1,500,000" becomes 1500000. The filter applies only when both values are
            ' positive. CDec raises an exception on empty or non-numeric text, so both boxes must
            ' hold a number, such as 0, before this runs.
            If CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) > 0 Then
                ' ComboBox3 at its first item switches the amount tests to SUM(mab_bad) and
                ' SUM(mab_baS). Those aggregate conditions are valid only in a grouped query, such
                ' as in a HAVING clause. The other branch tests each row's own amounts. Either
                ' way, a row or group passes when either amount lies in the inclusive range.
                If Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) Then
                    s5 = " AND (( SUM(mab_bad) between " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & ") OR ( SUM(mab_baS) between " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & "))"
                Else
                    ' Example: bounds 100 and 500 give " AND (( mab_bad between 100 and 500) OR (
                    ' mab_baS between 100 and 500))". A row with mab_bad 0 and mab_baS 300
                    ' therefore passes.
                    s5 = " AND (( mab_bad between " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & ") OR ( mab_baS between " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Kol11.TextBox8.Text), ",", "")) & "))"
                End If
            Else
                s5 = ""
            End If
            ' ComboBox2 item 1 keeps rows or groups with a positive mab_bad, and item 2 keeps
            ' those with a positive mab_bas; any other text adds no condition. ComboBox3 again
            ' chooses between summed and per-row amounts, matching the choice made for s5.
            If Trim(Form_Daftare_Kol11.ComboBox2.Text) = Trim(Form_Daftare_Kol11.ComboBox2.Items(1)) Then
                If Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bad)> 0 "
                Else
                    s6 = " AND mab_bad > 0 "
                End If
            ElseIf Trim(Form_Daftare_Kol11.ComboBox2.Text) = Trim(Form_Daftare_Kol11.ComboBox2.Items(2)) Then
                If Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bas)> 0 "
                Else
                    s6 = " AND mab_bas > 0 "
                End If
            Else
                s6 = ""
            End If

        End If
        ' This block repeats the Kol11 steps without CheckBox1, ComboBox4 or ComboBox6. Its s2 is
        ' therefore always a plain date range whenever both dates are valid.
        If Form_Daftare_Moen.Visible = True Then
            If Form_Daftare_Moen.ComboBox7.SelectedIndex = 0 Then
                NameCode_s = " code_s "
            Else
                NameCode_s = " Atf "
            End If

            If Val(Form_Daftare_Moen.TextBox1.Text) > 0 And Val(Form_Daftare_Moen.TextBox2.Text) > 0 Then
                s1 = " and (" & NameCode_s & "  between " & Val(Form_Daftare_Moen.TextBox1.Text) & " and " & Val(Form_Daftare_Moen.TextBox2.Text) & ")"
                s_m_code = " and  " & NameCode_s & "  < " & Val(Form_Daftare_Moen.TextBox1.Text) & ""

            Else
                s_m_code = ""
                s1 = ""
            End If
            If Form_Daftare_Moen.ch1.Checked = False Then
                s1 = s1 & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)   and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null) "
                s_m_code = s_m_code & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
            End If
            If Form_Daftare_Moen.ch2.Checked = False Then
                s1 = s1 & " and (noe <>'1'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'1'   or  noe  is null)  "
            End If
            If Form_Daftare_Moen.ch3.Checked = False Then
                s1 = s1 & " and (noe <>'2'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'2'   or  noe  is null)  "
            End If
            ' datefilter is only ever set to True here, never reset to False. A valid range in an
            ' earlier visible form therefore stays reported even when this form's dates fail the
            ' check.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Moen.TextBox3.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Moen.TextBox4.Text))) Then
                datefilter = True
                s2 = " and (date_s  between '" & Replace(Trim(Form_Daftare_Moen.TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(Form_Daftare_Moen.TextBox4.Text), "'", "''") & "')"
                s_m_date = " and date_s  < '" & Replace(Trim(Form_Daftare_Moen.TextBox3.Text), "'", "''") & "'"
            Else
                s_m_date = ""
                s2 = ""
            End If
            If Trim(Form_Daftare_Moen.TextBox9.Text) <> "" Then
                If Trim(Form_Daftare_Moen.ComboBox3.Text) = Trim(Form_Daftare_Moen.ComboBox3.Items(0)) Then
                    ' The pattern is written as an N-prefixed literal, which marks it as a Unicode
                    ' string in SQL. The whole clause is then passed through toPersianSQL before
                    ' being appended.
                    s3 = " and " & toPersianSQL(" sharh like N'%" & Replace(Trim(Form_Daftare_Moen.TextBox9.Text), "'", "''") & "%'")
                Else
                    s3 = " and " & toPersianSQL(" sharh_articl like N'%" & Replace(Trim(Form_Daftare_Moen.TextBox9.Text), "'", "''") & "%'")
                End If
            Else
                s3 = ""
            End If
            If Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(0)) Then
                s4 = " and   sabt_m = 1  and sabt_g = 0 "
            ElseIf Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(1)) Then
                s4 = " and   sabt_m = 0 "
            ElseIf Trim(Form_Daftare_Moen.ComboBox1.Text) = Trim(Form_Daftare_Moen.ComboBox1.Items(2)) Then
                s4 = " and  sabt_m = 1  and sabt_g = 1 "
            Else
                s4 = ""
            End If

            ' The amount and s6 rules match the Kol11 block, including the requirement that both
            ' amount boxes hold text CDec can parse.
            If CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) > 0 Then
                If Trim(Form_Daftare_Moen.ComboBox3.Text) = Trim(Form_Daftare_Moen.ComboBox3.Items(0)) Then
                    s5 = " AND (( SUM(mab_bad) between " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & ") OR ( SUM(mab_baS) between " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & "))"
                Else
                    s5 = " AND (( mab_bad between " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & ") OR ( mab_baS between " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Moen.TextBox8.Text), ",", "")) & "))"
                End If
            Else
                s5 = ""
            End If
            If Trim(Form_Daftare_Moen.ComboBox2.Text) = Trim(Form_Daftare_Moen.ComboBox2.Items(1)) Then
                If Trim(Form_Daftare_Moen.ComboBox3.Text) = Trim(Form_Daftare_Moen.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bad)> 0 "
                Else
                    s6 = " AND mab_bad > 0 "
                End If
            ElseIf Trim(Form_Daftare_Moen.ComboBox2.Text) = Trim(Form_Daftare_Moen.ComboBox2.Items(2)) Then
                If Trim(Form_Daftare_Moen.ComboBox3.Text) = Trim(Form_Daftare_Moen.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bas)> 0 "
                Else
                    s6 = " AND mab_bas > 0 "
                End If
            Else
                s6 = ""
            End If

        End If
        ' This block follows the same steps as the Moen block, including the N-prefixed search
        ' patterns. Because it runs later, it overwrites every field that block set.
        If Form_Daftare_Tafsili.Visible = True Then
            If Form_Daftare_Tafsili.ComboBox7.SelectedIndex = 0 Then
                NameCode_s = " code_s "
            Else
                NameCode_s = " Atf "
            End If

            If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then
                s1 = " and (" & NameCode_s & "  between " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " and " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"
                s_m_code = " and  " & NameCode_s & "  < " & Val(Form_Daftare_Tafsili.TextBox1.Text) & ""

            Else
                s_m_code = ""
                s1 = ""
            End If
            If Form_Daftare_Tafsili.ch1.Checked = False Then
                s1 = s1 & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
                s_m_code = s_m_code & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
            End If
            If Form_Daftare_Tafsili.ch2.Checked = False Then
                s1 = s1 & " and (noe <>'1'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'1'   or  noe  is null)  "
            End If
            If Form_Daftare_Tafsili.ch3.Checked = False Then
                s1 = s1 & " and (noe <>'2'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'2'   or  noe  is null)  "
            End If
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) Then
                datefilter = True
                s2 = " and (date_s  between '" & Replace(Trim(Form_Daftare_Tafsili.TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(Form_Daftare_Tafsili.TextBox4.Text), "'", "''") & "')"
                s_m_date = " and date_s  < '" & Replace(Trim(Form_Daftare_Tafsili.TextBox3.Text), "'", "''") & "'"
            Else
                s_m_date = ""
                s2 = ""
            End If
            If Trim(Form_Daftare_Tafsili.TextBox9.Text) <> "" Then
                If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then
                    s3 = " and " & toPersianSQL(" sharh like N'%" & Replace(Trim(Form_Daftare_Tafsili.TextBox9.Text), "'", "''") & "%'")
                Else
                    s3 = " and " & toPersianSQL(" sharh_articl like N'%" & Replace(Trim(Form_Daftare_Tafsili.TextBox9.Text), "'", "''") & "%'")
                End If
            Else
                s3 = ""
            End If
            If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(0)) Then
                s4 = " and   sabt_m = 1  and sabt_g = 0 "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(1)) Then
                s4 = " and   sabt_m = 0 "
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items(2)) Then
                s4 = " and  sabt_m = 1  and sabt_g = 1 "
            Else
                s4 = ""
            End If

            ' Both amount boxes must parse with CDec here too. ComboBox3's first item again
            ' selects summed amounts, which only a grouped query can evaluate.
            If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then
                If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then
                    s5 = " AND (( SUM(mab_bad) between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( SUM(mab_baS) between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
                Else
                    s5 = " AND (( mab_bad between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( mab_baS between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
                End If
            Else
                s5 = ""
            End If
            If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(1)) Then
                If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bad)> 0 "
                Else
                    s6 = " AND mab_bad > 0 "
                End If
            ElseIf Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items(2)) Then
                If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bas)> 0 "
                Else
                    s6 = " AND mab_bas > 0 "
                End If
            Else
                s6 = ""
            End If

        End If
        ' This block follows the same steps as the Moen and Tafsili blocks. Its search patterns
        ' lack the N prefix, and it also sets s7.
        If Form_Daftare_Vabaste1.Visible = True Then
            If Form_Daftare_Vabaste1.ComboBox7.SelectedIndex = 0 Then
                NameCode_s = " code_s "
            Else
                NameCode_s = " Atf "
            End If

            If Val(Form_Daftare_Vabaste1.TextBox1.Text) > 0 And Val(Form_Daftare_Vabaste1.TextBox2.Text) > 0 Then
                s1 = " and (" & NameCode_s & "  between " & Val(Form_Daftare_Vabaste1.TextBox1.Text) & " and " & Val(Form_Daftare_Vabaste1.TextBox2.Text) & ")"
                s_m_code = " and  " & NameCode_s & "  < " & Val(Form_Daftare_Vabaste1.TextBox1.Text) & ""

            Else
                s_m_code = ""
                s1 = ""
            End If
            If Form_Daftare_Vabaste1.ch1.Checked = False Then
                s1 = s1 & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
                s_m_code = s_m_code & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)   and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null) "
            End If
            If Form_Daftare_Vabaste1.ch2.Checked = False Then
                s1 = s1 & " and (noe <>'1'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'1'   or  noe  is null)  "
            End If
            If Form_Daftare_Vabaste1.ch3.Checked = False Then
                s1 = s1 & " and (noe <>'2'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'2'   or  noe  is null)  "
            End If
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Vabaste1.TextBox3.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Vabaste1.TextBox4.Text))) Then
                datefilter = True
                s2 = " and (date_s  between '" & Replace(Trim(Form_Daftare_Vabaste1.TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(Form_Daftare_Vabaste1.TextBox4.Text), "'", "''") & "')"
                s_m_date = " and date_s  < '" & Replace(Trim(Form_Daftare_Vabaste1.TextBox3.Text), "'", "''") & "'"
            Else
                s_m_date = ""
                s2 = ""
            End If
            If Trim(Form_Daftare_Vabaste1.TextBox9.Text) <> "" Then
                If Trim(Form_Daftare_Vabaste1.ComboBox3.Text) = Trim(Form_Daftare_Vabaste1.ComboBox3.Items(0)) Then
                    ' The pattern is a plain literal, without the N prefix used by the Moen and
                    ' Tafsili blocks, but it still goes through toPersianSQL.
                    s3 = " and " & toPersianSQL(" sharh like '%" & Replace(Trim(Form_Daftare_Vabaste1.TextBox9.Text), "'", "''") & "%'")
                Else
                    s3 = " and " & toPersianSQL(" sharh_articl like '%" & Replace(Trim(Form_Daftare_Vabaste1.TextBox9.Text), "'", "''") & "%'")
                End If
            Else
                s3 = ""
            End If
            If Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(0)) Then
                s4 = " and   sabt_m = 1  and sabt_g = 0 "
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(1)) Then
                s4 = " and   sabt_m = 0 "
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox1.Text) = Trim(Form_Daftare_Vabaste1.ComboBox1.Items(2)) Then
                s4 = " and  sabt_m = 1  and sabt_g = 1 "
            Else
                s4 = ""
            End If

            If CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) > 0 Then
                If Trim(Form_Daftare_Vabaste1.ComboBox3.Text) = Trim(Form_Daftare_Vabaste1.ComboBox3.Items(0)) Then
                    s5 = " AND (( SUM(mab_bad) between " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & ") OR ( SUM(mab_baS) between " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & "))"
                Else
                    s5 = " AND (( mab_bad between " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & ") OR ( mab_baS between " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Vabaste1.TextBox8.Text), ",", "")) & "))"
                End If
            Else
                s5 = ""
            End If
            ' When Form_Daftare_Vabaste1.g1 is positive, s7 pins code_g, code_k, code_m, code_t
            ' and code_t2 to that form's g1, k1, m1, t1 and t12 values, each embedded as a quoted
            ' literal; otherwise s7 is cleared. Example: g1 = 1, k1 = 2, m1 = 3, t1 = 0 and t12 =
            ' 0 give " and (code_g='1' and code_k='2' and  code_m='3' and  code_t='0' and
            ' code_t2='0' )".
            If Form_Daftare_Vabaste1.g1 > 0 Then
                s7 = " and (code_g='" & Form_Daftare_Vabaste1.g1 & "' and code_k='" & Form_Daftare_Vabaste1.k1 & "' and  code_m='" & _
                                            Form_Daftare_Vabaste1.m1 & "' and  code_t='" & Form_Daftare_Vabaste1.t1 & "' and code_t2='" & Form_Daftare_Vabaste1.t12 & "' )"
            Else
                s7 = ""
            End If
            If Trim(Form_Daftare_Vabaste1.ComboBox2.Text) = Trim(Form_Daftare_Vabaste1.ComboBox2.Items(1)) Then
                If Trim(Form_Daftare_Vabaste1.ComboBox3.Text) = Trim(Form_Daftare_Vabaste1.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bad)> 0 "
                Else
                    s6 = " AND mab_bad > 0 "
                End If
            ElseIf Trim(Form_Daftare_Vabaste1.ComboBox2.Text) = Trim(Form_Daftare_Vabaste1.ComboBox2.Items(2)) Then
                If Trim(Form_Daftare_Vabaste1.ComboBox3.Text) = Trim(Form_Daftare_Vabaste1.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bas)> 0 "
                Else
                    s6 = " AND mab_bas > 0 "
                End If
            Else
                s6 = ""
            End If

        End If
        ' This block has no ComboBox7 and does not set NameCode_s. NameCode_s keeps the value from
        ' an earlier visible form, or the empty string from the reset.
        If Form_Daftare_Hesab.Visible = True Then

            If Val(Form_Daftare_Hesab.TextBox1.Text) > 0 And Val(Form_Daftare_Hesab.TextBox2.Text) > 0 Then
                ' The range always applies to code_s here. s1 qualifies it as a.code_s, so the
                ' outer query must alias its table a, while s_m_code uses the bare column name.
                s1 = " and (a.code_s  between " & Val(Form_Daftare_Hesab.TextBox1.Text) & " and " & Val(Form_Daftare_Hesab.TextBox2.Text) & ")"
                s_m_code = " and  code_s  < " & Val(Form_Daftare_Hesab.TextBox1.Text) & ""
            Else
                s_m_code = ""
                s1 = ""
            End If
            If Form_Daftare_Hesab.ch1.Checked = False Then
                s1 = s1 & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)  and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null)  "
                s_m_code = s_m_code & " and (noe_atf <>N'سند افتتاحیه'   or noe_atf is null)   and (noe_atf <>N'سند افتتاحيه'   or  noe_atf is null) "
            End If
            If Form_Daftare_Hesab.ch2.Checked = False Then
                s1 = s1 & " and (noe <>'1'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'1'   or  noe  is null)  "
            End If
            If Form_Daftare_Hesab.ch3.Checked = False Then
                s1 = s1 & " and (noe <>'2'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'2'   or  noe  is null)  "
            End If
            ' As in the other blocks, the converted dates only gate the clauses. The typed text is
            ' what gets embedded, and datefilter can only become True.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Hesab.TextBox3.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Hesab.TextBox4.Text))) Then
                datefilter = True
                s2 = " and (date_s  between '" & Replace(Trim(Form_Daftare_Hesab.TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(Form_Daftare_Hesab.TextBox4.Text), "'", "''") & "')"
                s_m_date = " and date_s  < '" & Replace(Trim(Form_Daftare_Hesab.TextBox3.Text), "'", "''") & "'"
            Else
                s_m_date = ""
                s2 = ""
            End If
            If Trim(Form_Daftare_Hesab.TextBox9.Text) <> "" Then
                If Trim(Form_Daftare_Hesab.ComboBox3.Text) = Trim(Form_Daftare_Hesab.ComboBox3.Items(0)) Then
                    ' The search pattern follows the Vabaste1 form: a plain literal passed through
                    ' toPersianSQL.
                    s3 = " and " & toPersianSQL(" sharh like '%" & Replace(Trim(Form_Daftare_Hesab.TextBox9.Text), "'", "''") & "%'")
                Else
                    s3 = " and " & toPersianSQL(" sharh_articl like '%" & Replace(Trim(Form_Daftare_Hesab.TextBox9.Text), "'", "''") & "%'")
                End If
            Else
                s3 = ""
            End If

            If Trim(Form_Daftare_Hesab.ComboBox1.Text) = Trim(Form_Daftare_Hesab.ComboBox1.Items(0)) Then
                s4 = " and   sabt_m = 1  and sabt_g = 0 "
            ElseIf Trim(Form_Daftare_Hesab.ComboBox1.Text) = Trim(Form_Daftare_Hesab.ComboBox1.Items(1)) Then
                s4 = " and   sabt_m = 0 "
            ElseIf Trim(Form_Daftare_Hesab.ComboBox1.Text) = Trim(Form_Daftare_Hesab.ComboBox1.Items(2)) Then
                s4 = " and  sabt_m = 1  and sabt_g = 1 "
            Else
                s4 = ""
            End If

            ' The amount filter follows the same rules as the other blocks. Empty or non-numeric
            ' amount text makes CDec raise an exception.
            If CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) > 0 Then
                If Trim(Form_Daftare_Hesab.ComboBox3.Text) = Trim(Form_Daftare_Hesab.ComboBox3.Items(0)) Then
                    s5 = " AND (( SUM(mab_bad) between " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) & ") OR ( SUM(mab_baS) between " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) & "))"
                Else
                    s5 = " AND (( mab_bad between " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) & ") OR ( mab_baS between " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Hesab.TextBox8.Text), ",", "")) & "))"
                End If
            Else
                s5 = ""
            End If
            ' This is the same s7 construction as in the Vabaste1 block. Because this block runs
            ' last, its s7 replaces the Vabaste1 one when both forms are visible, and a
            ' non-positive g1 clears s7 even if Vabaste1 had set it.
            If Form_Daftare_Hesab.g1 > 0 Then
                s7 = " and (code_g='" & Form_Daftare_Hesab.g1 & "' and code_k='" & Form_Daftare_Hesab.k1 & "' and  code_m='" & _
                                            Form_Daftare_Hesab.m1 & "' and  code_t='" & Form_Daftare_Hesab.t1 & "' and code_t2='" & Form_Daftare_Hesab.t12 & "' )"
            Else
                s7 = ""
            End If
            ' This is the last assignment in the method. When Form_Daftare_Hesab is visible, its
            ' s6 choice is the one callers receive.
            If Trim(Form_Daftare_Hesab.ComboBox2.Text) = Trim(Form_Daftare_Hesab.ComboBox2.Items(1)) Then
                If Trim(Form_Daftare_Hesab.ComboBox3.Text) = Trim(Form_Daftare_Hesab.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bad)> 0 "
                Else
                    s6 = " AND mab_bad > 0 "
                End If
            ElseIf Trim(Form_Daftare_Hesab.ComboBox2.Text) = Trim(Form_Daftare_Hesab.ComboBox2.Items(2)) Then
                If Trim(Form_Daftare_Hesab.ComboBox3.Text) = Trim(Form_Daftare_Hesab.ComboBox3.Items(0)) Then
                    s6 = " AND SUM(mab_bas)> 0 "
                Else
                    s6 = " AND mab_bas > 0 "
                End If
            Else
                s6 = ""
            End If
        End If
    End Sub

End Class
