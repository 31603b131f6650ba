' Builds one filtered list of voucher lines and shows it as a report. print turns each filter into
' an SQL fragment that either starts with " and " or is empty. The filters come from the controls
' on Form_search_sanad_kol and from the code_* account bounds. The fragments are appended to one
' SELECT over sanad1 joined with sanad2show, limited by the code_a, code_sh, code_b, code_da and
' code_dy values in set_data. The resulting DataTable feeds a gozareshe_asnade_hesabdari report,
' which is shown modally in Form_gozaresh. Option Compare Text makes the string comparisons below,
' such as matching a combo box's text to its items, ignore case.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form_yafte_sanad_kol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the filters from Form_search_sanad_kol and the account bounds held in the code_*
    ''' fields. It runs one query for the matching voucher lines and shows them in a report dialog.
    ''' Any exception in building, querying or filling the report ends print with a message and no report.
    ''' </summary>
    Sub print()
        Try
            '------------------tamamazbeatdavomValbaste----------------------

            If code_k1 > 0 And code_m1 > 0 And code_t1 > 0 And code_t12 > 0 Then
                ' Lower bound on the tuple (code_g, code_k, code_m, code_t, code_t2), compared
                ' level by level. For example, with bounds 1,2,3,4,5: a row 1,2,3,4,5 passes
                ' through the last branch, 1,2,3,4,4 fails, 1,2,3,5,0 passes through the code_t >
                ' branch, and 2,0,0,0,0 passes through code_g >. Only the deepest given level uses
                ' >=, so the bound itself is included.
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >" & code_k1 & ") or  ( sanad2.code_g  >" & code_g1 & ") or ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  = " & code_m1 & " and  sanad2.code_t > " & code_t1 & " ) or ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  > " & code_m1 & "  )or ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  = " & code_m1 & " and  sanad2.code_t = " & code_t1 & " and  sanad2.code_t2 >= " & code_t12 & " )  ) "

            ElseIf code_k1 > 0 And code_m1 > 0 And code_t1 > 0 Then
                ' The branch is chosen by testing the levels as a chain from code_k downward. A
                ' zero at one level drops that level and every deeper one. With code_k1=2,
                ' code_m1=0 and code_t1=4, the code_k-only branch is chosen and code_t1 is
                ' ignored. Here code_t is the deepest level, so it takes the >= test.
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >" & code_k1 & ") or  ( sanad2.code_g  >" & code_g1 & ") or ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  = " & code_m1 & " and  sanad2.code_t >= " & code_t1 & " ) or ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  > " & code_m1 & "  )) "
            ElseIf code_k1 > 0 And code_m1 > 0 Then
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >" & code_k1 & ") or   ( sanad2.code_g  >" & code_g1 & ") or ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  >= " & code_m1 & "  )) "
            ElseIf code_k1 > 0 Then
                ' code_g1 is never tested for zero. Only code_k1 decides whether any lower bound
                ' is written.
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >=" & code_k1 & ") or   ( sanad2.code_g  >" & code_g1 & ")  ) "
            Else
                ' With code_k1 at 0 there is no lower account bound, even when code_g1 or deeper
                ' levels hold values.
                s1 = ""
            End If
            If code_k2 > 0 And code_m2 > 0 And code_t2 > 0 And code_t22 > 0 Then
                ' Upper bound that mirrors the lower one, using < and <= on the same tuple. With
                ' bounds 5,1,2,3,4: a row 5,1,2,3,4 passes, 5,1,2,3,5 fails, 4,9,9,9,9 passes
                ' through code_g <, and 5,1,2,2,9 passes through code_t <.
                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ") or ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  = " & code_m2 & " and  sanad2.code_t < " & code_t2 & " )or ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  < " & code_m2 & "  )or ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  = " & code_m2 & " and  sanad2.code_t = " & code_t2 & " and  sanad2.code_t2 <= " & code_t22 & ")) "
            ElseIf code_k2 > 0 And code_m2 > 0 And code_t2 > 0 Then
                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ") or ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  = " & code_m2 & " and  sanad2.code_t <= " & code_t2 & " )or ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  < " & code_m2 & "  )) "
            ElseIf code_k2 > 0 And code_m2 > 0 Then
                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ") or ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  <= " & code_m2 & "  )) "
            ElseIf code_k2 > 0 Then
                ' Only code_k2 is checked for zero. If it is 0, no upper bound is applied,
                ' whatever code_g2 holds.
                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <=" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ")  ) "
            Else
                s2 = ""
            End If
            '--------------------vabaste1-----------------------------

            Try
                ' The same chained lower-bound logic, applied to the tuple (code_goroh,
                ' code_zirgoroh, code_m1, code_m2, code_m3). The values are read straight from the
                ' search form through Val, so a blank box counts as 0 and ends the chain. Text
                ' such as "12x" reads as 12. If anything in this block raises an exception, it is
                ' swallowed, and print continues with whatever s_vabaste1 and s_vabaste2 already
                ' hold.
                If Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 And Val(Form_search_sanad_kol.t1.Text) > 0 And Val(Form_search_sanad_kol.t2.Text) > 0 And Val(Form_search_sanad_kol.t3.Text) > 0 Then
                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ") or  ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & ") or ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t1.Text) & " and  sanad2.code_m2 > " & Val(Form_search_sanad_kol.t2.Text) & " ) or ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 > " & Val(Form_search_sanad_kol.t1.Text) & "  )or ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t1.Text) & " and  sanad2.code_m2 = " & Val(Form_search_sanad_kol.t2.Text) & " and  sanad2.code_m3 >= " & Val(Form_search_sanad_kol.t3.Text) & " )  ) "
                ElseIf Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 And Val(Form_search_sanad_kol.t1.Text) > 0 And Val(Form_search_sanad_kol.t2.Text) > 0 Then
                    ' This branch is reached when t3 is 0, so code_m2 is the deepest level and
                    ' takes >=.
                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ") OR ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 >" & Val(Form_search_sanad_kol.t1.Text) & ")  OR ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 =" & Val(Form_search_sanad_kol.t1.Text) & " and  sanad2.code_m2 >=" & Val(Form_search_sanad_kol.t2.Text) & " ) OR  ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & "))"
                ElseIf Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 And Val(Form_search_sanad_kol.t1.Text) > 0 Then
                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ") OR ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 >=" & Val(Form_search_sanad_kol.t1.Text) & ")  or   ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & "))"
                ElseIf Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 Then
                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ")  or  ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & "))"
                Else
                    ' With TextBoxX3 at 0 or blank, only code_goroh is bounded, and only when
                    ' TextBox9 is above 0. Otherwise the fragment is empty.
                    If Val(Val(Form_search_sanad_kol.TextBox9.Text)) > 0 Then s_vabaste1 = " and ( sanad2.code_goroh >=" & Val(Val(Form_search_sanad_kol.TextBox9.Text)) & ") " Else s_vabaste1 = ""
                End If
                '------------------vabaste2------------------------

                If Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 And Val(Form_search_sanad_kol.t4.Text) > 0 And Val(Form_search_sanad_kol.t5.Text) > 0 And Val(Form_search_sanad_kol.t6.Text) > 0 Then
                    ' Upper bound that mirrors vabaste1 on the same tuple, read from TextBox11,
                    ' TextBoxX4 and t4 to t6, with < for the outer levels and <= at the deepest
                    ' level given.
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") or  ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & ") or ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t4.Text) & " and  sanad2.code_m2 < " & Val(Form_search_sanad_kol.t5.Text) & " )or ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 < " & Val(Form_search_sanad_kol.t4.Text) & "  )or ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t4.Text) & " and  sanad2.code_m2 = " & Val(Form_search_sanad_kol.t5.Text) & " and  sanad2.code_m3 <= " & Val(Form_search_sanad_kol.t6.Text) & ")) "
                ElseIf Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 And Val(Form_search_sanad_kol.t4.Text) > 0 And Val(Form_search_sanad_kol.t5.Text) > 0 Then
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") OR ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 <" & Val(Form_search_sanad_kol.t4.Text) & ") OR   ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 =" & Val(Form_search_sanad_kol.t4.Text) & " and  sanad2.code_m2 <=" & Val(Form_search_sanad_kol.t5.Text) & " ) OR ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & "))"
                ElseIf Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 And Val(Form_search_sanad_kol.t4.Text) > 0 Then
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") OR ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 <=" & Val(Form_search_sanad_kol.t4.Text) & ") or  ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & "))"
                ElseIf Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 Then
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") or  ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & "))"
                Else
                    ' Falls back to a code_goroh <= bound alone, or no bound when TextBox11 is
                    ' blank or 0.
                    If Val(Val(Form_search_sanad_kol.TextBox11.Text)) > 0 Then s_vabaste2 = " and ( sanad2.code_goroh<=" & Val(Val(Form_search_sanad_kol.TextBox11.Text)) & ") " Else s_vabaste2 = ""
                End If
                ' ----------------end vabaste2 ------------
            Catch ex As Exception

            End Try
            If code_mh1 > 0 Then
                s3 = ""
            Else
                s3 = ""
            End If
            If code_mh2 > 0 Then
                s4 = " "
            Else
                s4 = ""
            End If
            If code_mh1 > 0 Then
                s3 = ""
            Else
                s3 = ""
            End If
            If code_mh2 > 0 Then
                s4 = ""
            Else
                s4 = ""
            End If

            '-----------------------------------
            If Trim(Form_search_sanad_kol.TextBox17.Text) <> "" And Trim(Form_search_sanad_kol.TextBox18.Text) <> "" Then
                ' Amount range, applied only when both boxes have text. Thousands separators are
                ' removed before CDec, so "1,250,000" becomes 1250000. A row matches when either
                ' mab_bad or mab_bas lies within the range, ends included. Text that CDec cannot
                ' convert raises an exception, which the outer Catch turns into a message, and no
                ' report is shown.
                s5 = " and (( sanad2.mab_bad BETWEEN " & CDec(Replace(Form_search_sanad_kol.TextBox17.Text, ",", "")) & " and " & CDec(Replace(Form_search_sanad_kol.TextBox18.Text, ",", "")) & ") or (mab_bas BETWEEN " & CDec(Replace(Form_search_sanad_kol.TextBox17.Text, ",", "")) & " and " & CDec(Replace(Form_search_sanad_kol.TextBox18.Text, ",", "")) & " ))"
            Else
                s5 = ""
            End If
            '----------------------------
            If Trim(Form_search_sanad_kol.ComboBox1.Text) = Trim(Form_search_sanad_kol.ComboBox1.Items(1)) Then
                s12 = " and sanad2.mab_bad > 0 "
            ElseIf Trim(Form_search_sanad_kol.ComboBox1.Text) = Trim(Form_search_sanad_kol.ComboBox1.Items(2)) Then
                s12 = " and sanad2.mab_bas > 0 "
            Else
                s12 = ""
            End If

            ' ------------------------------
            If Trim(Form_search_sanad_kol.TextBox20.Text) <> "" Then
                ' Single quotes in the typed text are doubled so that it stays inside the N'...'
                ' literal. The % on both sides makes this a substring match. The whole condition
                ' passes through ClsFunction.toPersianSQL before it is appended.
                s7 = " and " & ClsFunction.toPersianSQL(" sanad2.sharh_articl like N'%" & Replace(Trim(Form_search_sanad_kol.TextBox20.Text), "'", "''") & "%'")
            Else
                s7 = ""
            End If
            '------------------------------
            If Trim(Form_search_sanad_kol.TextBox19.Text) <> "" Then
                ' The same substring match as the article text above, but on sanad1.sharh from
                ' TextBox19.
                s6 = " and " & ClsFunction.toPersianSQL(" sanad1.sharh like N'%" & Replace(Trim(Form_search_sanad_kol.TextBox19.Text), "'", "''") & "%'")
            Else
                s6 = ""
            End If
            '---------------------------
            If Trim(Form_search_sanad_kol.ComboBox3.Text) = Trim(Form_search_sanad_kol.ComboBox3.Items(1)) Then

                ' The second entry of ComboBox3 keeps rows with taraz equal to 1, and the third
                ' keeps every other value.
                s8 = " and sanad1.taraz =1 "

            ElseIf Trim(Form_search_sanad_kol.ComboBox3.Text) = Trim(Form_search_sanad_kol.ComboBox3.Items(2)) Then
                s8 = " and sanad1.taraz <> 1 "
            Else
                s8 = ""
            End If
            '--------------------------
            If Trim(Form_search_sanad_kol.ComboBox2.Text) = Trim(Form_search_sanad_kol.ComboBox2.Items(1)) Then

                ' The three status choices line up with the noesanad column of the query. Item 1
                ' is neither set, item 2 is sabt_m set without sabt_g, and item 3 is sabt_g set.
                s9 = " and sanad1.sabt_m <> 1  and sanad1.sabt_g<>1 "

            ElseIf Trim(Form_search_sanad_kol.ComboBox2.Text) = Trim(Form_search_sanad_kol.ComboBox2.Items(2)) Then
                s9 = " and sanad1.sabt_m = 1  and sanad1.sabt_g<>1"
            ElseIf Trim(Form_search_sanad_kol.ComboBox2.Text) = Trim(Form_search_sanad_kol.ComboBox2.Items(3)) Then
                s9 = " and sanad1.sabt_g=1  "
            Else
                s9 = ""

            End If
            '------------------------
            Try

                ' Voucher number range on code_s, used only when both boxes are non-blank. Val
                ' reads each box's leading number, so "12a" becomes 12. The Catch clears the
                ' fragment rather than ending print.
                If Trim(Form_search_sanad_kol.TextBox1.Text) <> "" And Trim(Form_search_sanad_kol.TextBox2.Text) <> "" Then
                    s10 = " and sanad1.code_s between " & Val(Form_search_sanad_kol.TextBox1.Text) & " and  " & Val(Form_search_sanad_kol.TextBox2.Text) & ""
                Else
                    s10 = ""
                End If
            Catch ex As Exception
                s10 = ""
            End Try
            '------------------------------
            '-----------------tarikh az ta--------------
            Try

                ' ShamsiToMiladi is used only to check that both texts are valid dates. The query
                ' compares date_s with the original trimmed text in quotes, so the comparison
                ' follows the stored string form. If either date is invalid or the conversion
                ' throws, no date filter is applied.
                If IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_search_sanad_kol.TextBox3.Text))) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_search_sanad_kol.TextBox4.Text))) Then
                    s11 = " and sanad1.date_s between '" & Replace(Trim(Form_search_sanad_kol.TextBox3.Text), "'", "''") & "' and  '" & Replace(Trim(Form_search_sanad_kol.TextBox4.Text), "'", "''") & "'"
                Else
                    s11 = ""
                End If
            Catch ex As Exception
                s11 = ""
            End Try
            '----------------------
            If Trim(Form_search_sanad_kol.TextBox22.Text) <> "" And Trim(Form_search_sanad_kol.TextBox23.Text) <> "" Then
                ' Range on sanad2.shomare, ends included, built only when both boxes have text.
                ' Each end goes through Val.
                s13 = " and ( sanad2.shomare BETWEEN " & Val(Trim(Form_search_sanad_kol.TextBox22.Text)) & " and " & Val(Trim(Form_search_sanad_kol.TextBox23.Text)) & ")"
            Else
                s13 = ""
            End If
            '---------------------
            If Trim(Form_search_sanad_kol.TextBox24.Text) <> "" Then
                ' Substring match on sh_fish, with quotes doubled. Unlike the two description
                ' filters, it is written without N and without toPersianSQL.
                s14 = " and sanad2.sh_fish like '%" & Replace(Trim(Form_search_sanad_kol.TextBox24.Text), "'", "''") & "%'"
            Else
                s14 = ""
            End If
            '------------------------------
            Dim shart_salmali As String = ""

            Try
                ' With RadioButton1 checked, rows are limited to set_data.id_salmali. Otherwise
                ' rows from every salmali value appear. Errors reading the control are ignored,
                ' and the query then runs without this limit.
                If Form_search_sanad_kol.RadioButton1.Checked = True Then
                    shart_salmali = " and  sanad1.salmali='" & set_data.id_salmali & "' "
                End If
            Catch ex As Exception

            End Try


            '----------------------
            Dim dt As New DataTable
            ' Every fragment either is empty or begins with " and ", so the fragments can be
            ' chained in any order after the code_a test without breaking the WHERE clause. sanad1
            ' and sanad2show are joined on seven key columns. noesanad checks sabt_g before
            ' sabt_m, so a row with both set gets the first label. code_h_m adds the code from
            ' code_hasabvabaste when code_goroh is above 0. shomareA shows shomare when chek is
            ' '1', and sh_fish otherwise.
            dt = objDbfunctions.FunQry(" SELECT   case when sabt_g='1' then N'قطعی' else case when sabt_m='1' then N'موقت' else  N'پیش نویس' end end as noesanad , sanad1.code_s,sanad1.date_s,sanad2.r, case when  sanad2.code_goroh>0 then ltrim(rtrim(sanad2.code_h)) + (select top(1)  ltrim(rtrim( code_h)) as a  from  code_hasabvabaste where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and   sanad2.code_m1=code_m1 and   sanad2.code_m2=code_m2  and   sanad2.code_m3=code_m3)  else   sanad2.code_h end  as  code_h_m,case when  sanad2.code_goroh>0 then (select top(1) name_m from  zirgroh_vabaste where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m and sanad2.code_m1=code_m1 and sanad2.code_m2=code_m2  and sanad2.code_m3=code_m3) else   (select name_m from  code_hasab where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_g=code_g and sanad2.code_k=code_k and sanad2.code_m=code_m  and sanad2.code_t=code_t  and sanad2.code_t2=code_t2) end  as  name_h_m,sanad1.sharh,sanad2.sharh_articl,sanad2.mab_bad,sanad2.mab_bas,sanad1.taraz,case when sanad2.chek='1' then cast(sanad2.shomare as nvarchar(50)) else sanad2.sh_fish end as shomareA,sanad2.salmali   FROM   sanad1 INNER JOIN  sanad2show as  sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_dy = sanad2.code_dy AND sanad1.code_da = sanad2.code_da AND   sanad1.code_b = sanad2.code_b AND sanad1.code_sh = sanad2.code_sh AND sanad1.code_a = sanad2.code_a  where  sanad1.code_a='" & set_data.code_a & "' " & shart_salmali & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14 & s_vabaste1 & s_vabaste2 & "   and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            Dim objReport As New gozareshe_asnade_hesabdari
            ' The report reads its rows from this table, so the column names chosen in the SELECT
            ' must match what the report expects.
            objReport.SetDataSource(dt) 'this is ur data table

            ' rep_set.seting is called after the data source is set and before any parameter is
            ' assigned.
            rep_set.seting(objReport)

            ' The four header names are joined into one parameter, one per line.
            objReport.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            ' These parameters echo the raw inputs, not the filters that were applied. With
            ' TextBox1 at 5 and TextBox2 blank, s10 stays empty and the whole range is listed, yet
            ' sanad_az shows 5 and sanad_ta shows 0.
            objReport.SetParameterValue("sanad_az", Val(Form_search_sanad_kol.TextBox1.Text))
            objReport.SetParameterValue("sanad_ta", Val(Form_search_sanad_kol.TextBox2.Text))
            objReport.SetParameterValue("tarikh_az", Trim(Form_search_sanad_kol.TextBox3.Text))
            objReport.SetParameterValue("tarikh_ta", Trim(Form_search_sanad_kol.TextBox4.Text))
            ' az_hesab takes the first non-blank of TextBox5, TextBox6 and TextBox7. If all three
            ' are blank, it takes the empty text of TextBox7.
            If Trim(Form_search_sanad_kol.TextBox5.Text) <> "" Then
                objReport.SetParameterValue("az_hesab", Trim(Form_search_sanad_kol.TextBox5.Text))
            ElseIf Trim(Form_search_sanad_kol.TextBox6.Text) <> "" Then
                objReport.SetParameterValue("az_hesab", Trim(Form_search_sanad_kol.TextBox6.Text))
            Else
                objReport.SetParameterValue("az_hesab", Trim(Form_search_sanad_kol.TextBox7.Text))
            End If
            ' ta_hesab follows the same order over TextBox13, TextBox14 and TextBox15.
            If Trim(Form_search_sanad_kol.TextBox13.Text) <> "" Then
                objReport.SetParameterValue("ta_hesab", Trim(Form_search_sanad_kol.TextBox13.Text))
            ElseIf Trim(Form_search_sanad_kol.TextBox14.Text) <> "" Then
                objReport.SetParameterValue("ta_hesab", Trim(Form_search_sanad_kol.TextBox14.Text))
            Else
                objReport.SetParameterValue("ta_hesab", Trim(Form_search_sanad_kol.TextBox15.Text))
            End If
            objReport.SetParameterValue("name_hesab_az", Trim(Form_search_sanad_kol.TextBox8.Text))
            objReport.SetParameterValue("name_hesab_ta", Trim(Form_search_sanad_kol.TextBox16.Text))
            objReport.SetParameterValue("noe_sanad", Trim(Form_search_sanad_kol.ComboBox2.Text))
            ' The amount parameters keep the text as typed, separators included, while the query
            ' used the converted numbers.
            objReport.SetParameterValue("mablag_az", Trim(Form_search_sanad_kol.TextBox17.Text))
            objReport.SetParameterValue("mablag_ta", Trim(Form_search_sanad_kol.TextBox18.Text))
            objReport.SetParameterValue("name_sh", set_data.name_shercat)


            Form_gozaresh.CrystalReportViewer1.ReportSource = objReport
            ' ShowDialog blocks until the viewer form is closed, so print returns only after the
            ' user dismisses the report.
            Form_gozaresh.ShowDialog()

        Catch ex As Exception
            ' Any exception from building the fragments, running the query or filling the report
            ' lands here. The message is shown, and no report is displayed.
            MsgBox(ex.Message)
        End Try

    End Sub


End Class
