' Builds a filter for accounting document lines from shared bound fields and the search form's
' controls, then runs it against sanad1 joined with sanad2show. Each filter piece is a field (s1
' to s14, s_vabaste1, s_vabaste2) that holds either an empty string or a condition starting with "
' and ", so the pieces can be joined in any order after the fixed code_a test. With exil set, one
' of two export layouts with display headers is loaded into dtexicl. Otherwise a row query fills
' DataGridView1 and a second query with the same filter fills the debit and credit totals. Option
' Compare Text makes the combo-box text comparisons below case-insensitive.
Option Compare Text
Partial Class Form_yafte_sanad_kol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' exil chooses between the export table (True) and the grid with totals (False). noe matters
    ''' only when exil is True: 1 and 2 pick a layout, and any other value runs no query and leaves
    ''' dtexicl as it was.
    ''' </summary>
    Public Sub data_show(ByVal exil As Boolean, ByVal noe As Integer)

        ' Any exception raised here, including CDec on a non-numeric amount or Items.Item on a
        ' combo with too few entries, ends the method with a message showing the error, so the
        ' grid and totals keep their previous contents.
        Try
            ' s1 is a lower bound on the account tuple (code_g, code_k, code_m, code_t, code_t2),
            ' compared level by level. Depth is chosen by how many of code_k1, code_m1, code_t1
            ' and code_t12 are positive, testing the deepest case first. code_g1 itself is never
            ' tested. Example with start 1-2-3-4-5: a row 1-2-3-5-0 passes through code_t > 4, a
            ' row 1-2-3-4-6 passes through code_t2 >= 5, and a row 1-2-3-4-4 fails.
            If code_k1 > 0 And code_m1 > 0 And code_t1 > 0 And code_t12 > 0 Then

                ' Only the last term uses >=. This keeps the starting account itself in the range
                ' while the higher levels need strictly greater values.
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >" & code_k1 & ") or  ( sanad2.code_g  >" & code_g1 & ") or" & " ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  = " & code_m1 & " and  sanad2.code_t > " & code_t1 & " ) or" & " ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  > " & code_m1 & "  )or" & " ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  = " & code_m1 & " and  sanad2.code_t = " & code_t1 & " and  sanad2.code_t2 >= " & code_t12 & " )  ) "

            ElseIf code_k1 > 0 And code_m1 > 0 And code_t1 > 0 Then

                ' Without a second-level tafsili start, the last level is code_t >= code_t1, so
                ' every code_t2 under the starting code_t is included.
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >" & code_k1 & ") or  ( sanad2.code_g  >" & code_g1 & ") or" & " ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  = " & code_m1 & " and  sanad2.code_t >= " & code_t1 & " ) or" & " ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  > " & code_m1 & "  )) "

            ElseIf code_k1 > 0 And code_m1 > 0 Then

                ' With only kol and moein starts, all tafsili codes under a moein at or after
                ' code_m1 match.
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >" & code_k1 & ") or   ( sanad2.code_g  >" & code_g1 & ") or" & " ( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  =" & code_k1 & " and  sanad2.code_m  >= " & code_m1 & "  )) "

            ElseIf code_k1 > 0 Then


                ' With only a kol start, the range begins at the first moein of that kol.
                s1 = " and (( sanad2.code_g  =" & code_g1 & " and  sanad2.code_k  >=" & code_k1 & ") or   ( sanad2.code_g  >" & code_g1 & ")  ) "
            Else
                ' When code_k1 is 0 or less, no lower bound is set, even if code_g1 holds a value.
                s1 = ""
            End If

            ' s2 is the matching upper bound, with < in place of > and <= on the deepest term.
            ' Example with end 1-2-3-4-5: a row 1-2-3-4-5 is kept, a row 1-2-3-4-6 is dropped, and
            ' a row 1-2-2-9-9 is kept through code_m < 3.
            If code_k2 > 0 And code_m2 > 0 And code_t2 > 0 And code_t22 > 0 Then

                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ") or" & " ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  = " & code_m2 & " and  sanad2.code_t < " & code_t2 & " )or" & " ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  < " & code_m2 & "  )or" & " ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  = " & code_m2 & " and  sanad2.code_t = " & code_t2 & " and  sanad2.code_t2 <= " & code_t22 & ")) "
            ElseIf code_k2 > 0 And code_m2 > 0 And code_t2 > 0 Then

                ' Without a second-level tafsili end, every code_t2 under the ending code_t is
                ' included.
                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ") or" & " ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  = " & code_m2 & " and  sanad2.code_t <= " & code_t2 & " )or" & " ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  < " & code_m2 & "  )) "
            ElseIf code_k2 > 0 And code_m2 > 0 Then

                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ") or" & " ( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  =" & code_k2 & " and  sanad2.code_m  <= " & code_m2 & "  )) "
            ElseIf code_k2 > 0 Then


                s2 = " and (( sanad2.code_g  =" & code_g2 & " and  sanad2.code_k  <=" & code_k2 & ") or  ( sanad2.code_g  <" & code_g2 & ")  ) "
            Else
                ' With code_k2 at 0 or less there is no upper bound, so the range runs open-ended
                ' from s1.
                s2 = ""
            End If

            ' The Catch here is empty. If reading a control or building a string throws, the field
            ' being assigned keeps the value it had from before, and the method goes on.
            Try
                ' This deepest branch is chosen only with TextBox9, TextBoxX3, t1, t2 and t3 all above 0.
                If Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 And Val(Form_search_sanad_kol.t1.Text) > 0 And Val(Form_search_sanad_kol.t2.Text) > 0 And Val(Form_search_sanad_kol.t3.Text) > 0 Then
                    ' Lower bound on the linked-account tuple (code_goroh, code_zirgoroh, code_m1,
                    ' code_m2, code_m3). Val turns each box into a number: blank or non-numeric
                    ' text gives 0, which fails the > 0 tests, and "12abc" gives 12. Example
                    ' 5-1-2-3-4: a row 5-1-2-4-0 passes through code_m2 > 3, and a row 5-1-2-3-4
                    ' passes through code_m3 >= 4.
                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ") or " & " ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & ") or" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t1.Text) & " and  sanad2.code_m2 > " & Val(Form_search_sanad_kol.t2.Text) & " ) or" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 > " & Val(Form_search_sanad_kol.t1.Text) & "  )or" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t1.Text) & " and  sanad2.code_m2 = " & Val(Form_search_sanad_kol.t2.Text) & " and  sanad2.code_m3 >= " & Val(Form_search_sanad_kol.t3.Text) & " )  ) "

                ElseIf Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 And Val(Form_search_sanad_kol.t1.Text) > 0 And Val(Form_search_sanad_kol.t2.Text) > 0 Then

                    ' The OR terms are written in a different order from the deepest branch, but
                    ' they describe the same kind of range, ending at code_m2 >= t2.
                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ") OR" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 >" & Val(Form_search_sanad_kol.t1.Text) & ")  OR" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 =" & Val(Form_search_sanad_kol.t1.Text) & " and  sanad2.code_m2 >=" & Val(Form_search_sanad_kol.t2.Text) & " ) OR " & " ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & "))"

                ElseIf Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 And Val(Form_search_sanad_kol.t1.Text) > 0 Then

                    ' With three levels filled, any code_m2 and code_m3 under a code_m1 at or
                    ' after t1 is accepted.
                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ") OR" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & " and  sanad2.code_m1 >=" & Val(Form_search_sanad_kol.t1.Text) & ")  or  " & " ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & "))"

                ElseIf Val(Form_search_sanad_kol.TextBox9.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX3.Text) > 0 Then

                    s_vabaste1 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox9.Text) & " and  sanad2.code_zirgoroh >=" & Val(Form_search_sanad_kol.TextBoxX3.Text) & ")  or " & " ( sanad2.code_goroh >" & Val(Form_search_sanad_kol.TextBox9.Text) & "))"

                ElseIf Val(Val(Form_search_sanad_kol.TextBox9.Text)) > 0 Then

                    ' With only the group box filled, the bound is on code_goroh alone, inclusive.
                    s_vabaste1 = " and ( sanad2.code_goroh >=" & Val(Val(Form_search_sanad_kol.TextBox9.Text)) & ") "
                Else
                    ' If TextBox9 is blank, 0 or not a number, there is no lower linked bound, and
                    ' TextBoxX3 and t1 to t3 are ignored even when filled.
                    s_vabaste1 = ""
                End If
                ' Upper sub-account bound, the mirror of s_vabaste1. Its deepest branch is
                ' chosen from TextBox11, TextBoxX4, t4, t5 and t6.
                If Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 And Val(Form_search_sanad_kol.t4.Text) > 0 And Val(Form_search_sanad_kol.t5.Text) > 0 And Val(Form_search_sanad_kol.t6.Text) > 0 Then
                    ' The deepest level uses <=, so an ending account entered in full stays in the
                    ' result.
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") or " & " ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & ") or" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t4.Text) & " and  sanad2.code_m2 < " & Val(Form_search_sanad_kol.t5.Text) & " )or" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 < " & Val(Form_search_sanad_kol.t4.Text) & "  )or" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh =" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 = " & Val(Form_search_sanad_kol.t4.Text) & " and  sanad2.code_m2 = " & Val(Form_search_sanad_kol.t5.Text) & " and  sanad2.code_m3 <= " & Val(Form_search_sanad_kol.t6.Text) & ")) "

                ElseIf Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 And Val(Form_search_sanad_kol.t4.Text) > 0 And Val(Form_search_sanad_kol.t5.Text) > 0 Then

                    ' With four levels filled, the range ends at code_m2 <= t5 under the same
                    ' group, subgroup and code_m1.
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") OR" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 <" & Val(Form_search_sanad_kol.t4.Text) & ") OR " & "  ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 =" & Val(Form_search_sanad_kol.t4.Text) & " and  sanad2.code_m2 <=" & Val(Form_search_sanad_kol.t5.Text) & " ) OR" & " ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & "))"

                ElseIf Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 And Val(Form_search_sanad_kol.t4.Text) > 0 Then
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") OR" & " ( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & " and  sanad2.code_m1 <=" & Val(Form_search_sanad_kol.t4.Text) & ") or " & " ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & "))"

                ElseIf Val(Form_search_sanad_kol.TextBox11.Text) > 0 And Val(Form_search_sanad_kol.TextBoxX4.Text) > 0 Then
                    ' With group and subgroup only, every line in subgroups up to TextBoxX4 of
                    ' that group is kept, plus all lower groups.
                    s_vabaste2 = " and (( sanad2.code_goroh =" & Val(Form_search_sanad_kol.TextBox11.Text) & " and  sanad2.code_zirgoroh <=" & Val(Form_search_sanad_kol.TextBoxX4.Text) & ") or " & " ( sanad2.code_goroh <" & Val(Form_search_sanad_kol.TextBox11.Text) & "))"

                ElseIf Val(Val(Form_search_sanad_kol.TextBox11.Text)) > 0 Then
                    s_vabaste2 = " and ( sanad2.code_goroh<=" & Val(Val(Form_search_sanad_kol.TextBox11.Text)) & ") "

                Else
                    ' If TextBox11 is blank, 0 or not a number, there is no upper linked bound, so
                    ' the range from s_vabaste1 stays open-ended.
                    s_vabaste2 = ""

                End If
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
            ' Both amount boxes must be filled. Commas are removed before CDec, so "1,000" and
            ' "5,000" give BETWEEN 1000 and 5000. A line matches when either its debit or its
            ' credit falls in that range: a line with mab_bad 0 and mab_bas 2500 is kept.
            If Trim(Form_search_sanad_kol.TextBox17.Text) <> "" And Trim(Form_search_sanad_kol.TextBox18.Text) <> "" Then
                s5 = " and (( sanad2.mab_bad BETWEEN " & CDec(Replace(Form_search_sanad_kol.TextBox17.Text, ",", "")) & " and " & CDec(Replace(Form_search_sanad_kol.TextBox18.Text, ",", "")) & ") or (mab_bas BETWEEN " & CDec(Replace(Form_search_sanad_kol.TextBox17.Text, ",", "")) & " and " & CDec(Replace(Form_search_sanad_kol.TextBox18.Text, ",", "")) & " ))"
            Else
                s5 = ""
            End If
            ' Item 0, or any text that matches neither item 1 nor item 2, leaves the debit/credit
            ' side unfiltered. Item 1 keeps lines with a debit, and item 2 keeps lines with a
            ' credit.
            If Trim(Form_search_sanad_kol.ComboBox1.Text) = Trim(Form_search_sanad_kol.ComboBox1.Items.Item(1)) Then
                s12 = " and sanad2.mab_bad > 0 "

            ElseIf Trim(Form_search_sanad_kol.ComboBox1.Text) = Trim(Form_search_sanad_kol.ComboBox1.Items.Item(2)) Then
                s12 = " and sanad2.mab_bas > 0 "
            Else
                s12 = ""
            End If
            If Trim(Form_search_sanad_kol.TextBox20.Text) <> "" Then
                ' Single quotes in the search text are doubled so that it stays inside the N'…'
                ' literal, and the wildcards on both sides make it a contains match on the line
                ' description.
                s7 = " and " & ClsFunction.toPersianSQL(" sanad2.sharh_articl like N'%" + Replace(Trim(Form_search_sanad_kol.TextBox20.Text), "'", "''") + "%'")
            Else
                s7 = ""
            End If
            If Trim(Form_search_sanad_kol.TextBox19.Text) <> "" Then
                ' Same contains match, but on the document header description in sanad1.
                s6 = " and " & ClsFunction.toPersianSQL(" sanad1.sharh like N'%" + Replace(Trim(Form_search_sanad_kol.TextBox19.Text), "'", "''") + "%'")
            Else
                s6 = ""
            End If

            ' Item 1 keeps documents with taraz = 1, and item 2 keeps all others, which includes
            ' any taraz value other than 1.
            If Trim(Form_search_sanad_kol.ComboBox3.Text) = Trim(Form_search_sanad_kol.ComboBox3.Items.Item(1)) Then
                s8 = " and sanad1.taraz =1 "
            ElseIf Trim(Form_search_sanad_kol.ComboBox3.Text) = Trim(Form_search_sanad_kol.ComboBox3.Items.Item(2)) Then
                s8 = " and sanad1.taraz <> 1 "
            Else
                s8 = ""
            End If

            ' These three choices do not overlap. Item 1 needs neither flag, item 2 needs sabt_m
            ' without sabt_g, and item 3 needs sabt_g whatever sabt_m holds. This matches the
            ' order the queries use to label the document state.
            If Trim(Form_search_sanad_kol.ComboBox2.Text) = Trim(Form_search_sanad_kol.ComboBox2.Items.Item(1)) Then
                s9 = " and sanad1.sabt_m <> 1  and sanad1.sabt_g<>1 "
            ElseIf Trim(Form_search_sanad_kol.ComboBox2.Text) = Trim(Form_search_sanad_kol.ComboBox2.Items.Item(2)) Then
                s9 = " and sanad1.sabt_m = 1  and sanad1.sabt_g<>1"
            ElseIf Trim(Form_search_sanad_kol.ComboBox2.Text) = Trim(Form_search_sanad_kol.ComboBox2.Items.Item(3)) Then
                s9 = " and sanad1.sabt_g=1  "
            Else
                s9 = ""
            End If
            Try
                If Trim(Form_search_sanad_kol.TextBox1.Text) <> "" And Trim(Form_search_sanad_kol.TextBox2.Text) <> "" Then
                    ' Both boxes must be non-blank. Val gives 0 for non-numeric text, so for
                    ' example "abc" to "20" turns into BETWEEN 0 and 20.
                    s10 = " and sanad1.code_s between " & Val(Form_search_sanad_kol.TextBox1.Text) & " and  " & Val(Form_search_sanad_kol.TextBox2.Text) & ""
                Else
                    s10 = ""
                End If
            Catch ex As Exception
                ' Any failure while reading the boxes drops the document-number filter instead of
                ' ending the method.
                s10 = ""
            End Try
            Try
                ' Each box is accepted only when ShamsiToMiladi's result passes IsDate. The SQL,
                ' however, compares date_s with the original Shamsi texts as quoted strings, not
                ' with the converted values.
                If IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_search_sanad_kol.TextBox3.Text))) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(Trim(Form_search_sanad_kol.TextBox4.Text))) Then
                    s11 = " and sanad1.date_s between '" & Replace(Trim(Form_search_sanad_kol.TextBox3.Text), "'", "''") & "' and  '" & Replace(Trim(Form_search_sanad_kol.TextBox4.Text), "'", "''") & "'"
                Else
                    s11 = ""
                End If
            Catch ex As Exception
                ' A failed conversion drops the date filter, and the search still runs.
                s11 = ""
            End Try

            If Trim(Form_search_sanad_kol.TextBox22.Text) <> "" And Trim(Form_search_sanad_kol.TextBox23.Text) <> "" Then
                ' The number range applies to sanad2.shomare, and Val gives 0 for blank or
                ' non-numeric text. The check column in the results shows shomare only when chek
                ' is '1'.
                s13 = " and ( sanad2.shomare BETWEEN " & Val(Trim(Form_search_sanad_kol.TextBox22.Text)) & " and " & Val(Trim(Form_search_sanad_kol.TextBox23.Text)) & ")"
            Else
                s13 = ""
            End If


            If Trim(Form_search_sanad_kol.TextBox24.Text) <> "" Then
                ' This is a contains match on sh_fish with quotes doubled. It uses a plain '…'
                ' literal, not the N'…' form used for the description searches.
                s14 = " and sanad2.sh_fish like '%" & Replace(Trim(Form_search_sanad_kol.TextBox24.Text), "'", "''") & "%'"
            Else
                s14 = ""

            End If
            ' By default every fiscal year is searched. RadioButton1 limits the search to the year
            ' in set_data.id_salmali, and if reading it fails, the search stays unrestricted.
            Dim shart_salmali As String = ""

            Try
                If (Form_search_sanad_kol.RadioButton1.Checked) Then
                    shart_salmali = " and  sanad1.salmali='" & set_data.id_salmali & "' "
                End If
            Catch ex As Exception
            End Try
            ' All queries below append the same filter pieces between the code_a test and the
            ' fixed tests on code_sh, code_b, code_da and code_dy, so the export, the grid and the
            ' totals cover the same lines.
            If exil = True Then

                If noe = 1 Then
                    ' Layout 1 matches the grid query, but with display headers. For a line with
                    ' code_goroh > 0, the account code is code_h followed by the linked code. The
                    ' name lookup takes top(1) of the matching zirgroh_vabaste rows, as the grid
                    ' query does.
                    dtexicl = objDbfunctions.FunQry(" SELECT   case when sabt_g='1' then N'قطعی' else case when sabt_m='1' then N'موقت' else  N'پیش نویس' " + _
                   "end end as 'نوع سند' , sanad1.code_s as 'شماره سند' ,sanad1.date_s  as 'تاریخ چک' ,sanad2.r  as 'ردیف' , " + _
                   "case when  sanad2.code_goroh>0 then ltrim(rtrim(sanad2.code_h)) + " + _
                   "(select top(1)  ltrim(rtrim( code_h)) as a  from  code_hasabvabaste where sanad2.salmali=salmali and sanad2.code_dy=code_dy " + _
                   "and  sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and   sanad2.code_m1=code_m1 and   " + _
                   "sanad2.code_m2=code_m2  and   sanad2.code_m3=code_m3) else   sanad2.code_h end    as 'کد حساب' ," + _
                   "case when  sanad2.code_goroh>0 then (select top(1) name_m from  zirgroh_vabaste where sanad2.salmali=salmali and " + _
                   "sanad2.code_dy=code_dy and  sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and   " + _
                   "sanad2.code_m1=code_m1 and   sanad2.code_m2=code_m2  and   sanad2.code_m3=code_m3) else   (select name_m" + _
                   " from  code_hasab where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_g=code_g and " + _
                   "sanad2.code_k=code_k and sanad2.code_m=code_m  and sanad2.code_t=code_t  and sanad2.code_t2=code_t2) end" + _
                   "  as 'نام حساب' ,sanad1.sharh  as 'شرح کل' ,sanad2.sharh_articl  as 'شرح آرتیکل' " + _
                   ",sanad2.mab_bad as 'مبلغ بد' ,sanad2.mab_bas as 'مبلغ بس' ,sanad1.taraz  as 'تراز' " + _
                   ",case when sanad2.chek='1' then cast(sanad2.shomare as nvarchar(50)) " + _
   "else sanad2.sh_fish end  as 'شماره'    FROM   sanad1 INNER JOIN   sanad2show as  sanad2 " + _
   "ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_dy = " + _
   "sanad2.code_dy AND sanad1.code_da = sanad2.code_da AND   sanad1.code_b = sanad2.code_b AND " + _
   "sanad1.code_sh = sanad2.code_sh AND sanad1.code_a = sanad2.code_a  " + _
   "where  sanad1.code_a='" & set_data.code_a & "' " & shart_salmali & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14 & s_vabaste1 & s_vabaste2 & "   and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' " + _
    "and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "' order by sanad1.salmali,sanad1.code_s,sanad2.r", ClsFunction.DataType.DataTable)

                End If

                If noe = 2 Then
                    ' Layout 2 gives one name column per account level through separate lookups. A
                    ' noe of '0' is shown as 6 and every other noe passes through as stored.
                    ' Tafsili columns 3 to 5 are always empty strings.
                    dtexicl = objDbfunctions.FunQry(" SELECT sanad1.date_s  as 'تاریخ سند'  ,case when sanad1.noe='0' then 6 else sanad1.noe  " + _
                   "end as 'نوع سند'  ,sanad1.sharh  as 'شرح'  , " + _
                    "  (select name_m from  moein_hasab where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_g=code_g and " + _
                   "sanad2.code_k=code_k and sanad2.code_m=code_m )   as 'معین', " + _
                   "  (select name_t from  tafsili_hasab where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_g=code_g and " + _
                   "sanad2.code_k=code_k and sanad2.code_m=code_m  and sanad2.code_t=code_t)   as 'تفصیل 1', " + _
                   "  (select name_t2 from  tafsili_hasab2 where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_g=code_g and " + _
                   "sanad2.code_k=code_k and sanad2.code_m=code_m  and sanad2.code_t=code_t and sanad2.code_t2=code_t2)   as 'تفصیل 2' ," + _
                   "'' as 'تفصیل 3' ," + _
                   "'' as 'تفصیل 4' ," + _
                   "'' as 'تفصیل 5' ," + _
                   "sanad2.mab_bad as 'بدهکار' ,sanad2.mab_bas as 'بستانکار',sanad2.sharh_articl  as 'توضیحات قلم'  " + _
                   " FROM   sanad1 INNER JOIN " + _
                   "  sanad2show as  sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_dy = " + _
                    "sanad2.code_dy AND sanad1.code_da = sanad2.code_da AND   sanad1.code_b = sanad2.code_b AND sanad1.code_sh = sanad2.code_sh AND " + _
                     "sanad1.code_a = sanad2.code_a  " + _
                      "where  sanad1.code_a='" & set_data.code_a & "' " & shart_salmali & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14 & s_vabaste1 & s_vabaste2 & "   and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' " + _
    "and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "' order by sanad1.salmali,sanad1.code_s,sanad2.r", ClsFunction.DataType.DataTable)
                End If
            Else
                ' The grid path uses its own adapter on the connection from ClsFunction.setcon.
                ' Fill opens that connection when it is closed and closes it again afterwards.
                Dim sda As New SqlClient.SqlDataAdapter()
                Dim ds As New DataSet
                sda.SelectCommand = New SqlClient.SqlCommand
                sda.SelectCommand.Connection = ClsFunction.setcon()
                With sda.SelectCommand
                    ' These column aliases are the names bound to DataGridView1 below, so renaming
                    ' one means changing its DataPropertyName as well. The state label checks
                    ' sabt_g before sabt_m, so a document with both flags set gets the sabt_g
                    ' label. salmali is selected so the DataView can sort on it.
                    .CommandText = " SELECT   case when sabt_g='1' then N'قطعی' else case when sabt_m='1' then N'موقت' else  N'پیش نویس' " + _
                    "end end as noesanad , sanad1.code_s,sanad1.date_s,sanad2.r, " + _
                    "case when  sanad2.code_goroh>0 then  ltrim(rtrim(sanad2.code_h)) + " + _
                    "(select top(1)  ltrim(rtrim( code_h)) as a  from  code_hasabvabaste where sanad2.salmali=salmali and sanad2.code_dy=code_dy " + _
                    "and  sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and   sanad2.code_m1=code_m1 and   " + _
                    "sanad2.code_m2=code_m2  and   sanad2.code_m3=code_m3) else   sanad2.code_h end " + _
                    " as  code_h_m,case when  sanad2.code_goroh>0 then (select top(1) name_m from  zirgroh_vabaste where sanad2.salmali=salmali and " + _
                    "sanad2.code_dy=code_dy and  sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and   " + _
                    "sanad2.code_m1=code_m1 and   sanad2.code_m2=code_m2  and   sanad2.code_m3=code_m3) else   (select name_m " + _
                    "from  code_hasab where sanad2.salmali=salmali and sanad2.code_dy=code_dy and  sanad2.code_g=code_g and " + _
                    "sanad2.code_k=code_k and sanad2.code_m=code_m  and sanad2.code_t=code_t  and sanad2.code_t2=code_t2) end" + _
                    "  as  name_h_m,sanad1.sharh,sanad2.sharh_articl,sanad2.mab_bad," + _
                    "sanad2.mab_bas,sanad1.taraz,case when sanad2.chek='1' then cast(sanad2.shomare as nvarchar(50)) " + _
    "else sanad2.sh_fish end as shomareA,sanad2.salmali   FROM   sanad1 INNER JOIN  sanad2show as  sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s " + _
    "AND sanad1.code_dy = sanad2.code_dy AND sanad1.code_da = sanad2.code_da AND   sanad1.code_b = sanad2.code_b AND sanad1.code_sh = sanad2.code_sh AND sanad1.code_a = sanad2.code_a  where  sanad1.code_a='" & set_data.code_a & "' " & shart_salmali & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14 & s_vabaste1 & s_vabaste2 & "   and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' " + _
    "and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "' order by sanad1.salmali,sanad1.code_s,sanad2.r"
                    .CommandType = CommandType.Text
                    ' CommandTimeout is measured in seconds, so 10000000 lets the query run for
                    ' well over a hundred days before ADO.NET gives up.
                    .CommandTimeout = 10000000
                End With
                ' If the fill fails, the error is passed on to the outer handler, and nothing
                ' below runs.
                sda.Fill(ds, "yaft_sanad_kol")
                With sda.SelectCommand
                    ' The same adapter, with the same filter but no ORDER BY or name lookups,
                    ' returns a single row of debit and credit sums. When no lines match, both
                    ' sums are NULL.
                    .CommandText = " SELECT sum(mab_bad),sum(mab_bas)    FROM   sanad1 INNER JOIN  sanad2show as  sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s " + _
                    "AND sanad1.code_dy = sanad2.code_dy AND sanad1.code_da = sanad2.code_da AND   sanad1.code_b = sanad2.code_b AND sanad1.code_sh = sanad2.code_sh AND sanad1.code_a = sanad2.code_a  where  sanad1.code_a='" & set_data.code_a & "' " & shart_salmali & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14 & s_vabaste1 & s_vabaste2 & "   and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' " + _
    "and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "' "
                    .CommandType = CommandType.Text
                End With
                ' The Catch is empty. If this fill fails, the table is missing from ds, and the
                ' row-count check below raises an error that the outer handler reports after the
                ' grid has already been bound.
                Try
                    sda.Fill(ds, "yaft_sanad_kol1")
                Catch ex As Exception
                End Try
                ' With AutoGenerateColumns off, only the designer's columns appear, each bound by
                ' the names set below.
                DataGridView1.AutoGenerateColumns = False
                Dim dv As DataView = New DataView(ds.Tables("yaft_sanad_kol"))
                ' The sort repeats the SQL ORDER BY: fiscal year, then document number, then line
                ' number.
                dv.Sort = "salmali,code_s,r"
                DataGridView1.DataSource = dv

                ' The columns are addressed by index, so DataGridView1 must have at least 13
                ' columns. Index 12 shows salmali.
                DataGridView1.Columns(0).DataPropertyName = "code_s"
                DataGridView1.Columns(1).DataPropertyName = "date_s"
                DataGridView1.Columns(2).DataPropertyName = "r"
                DataGridView1.Columns(3).DataPropertyName = "code_h_m"
                DataGridView1.Columns(4).DataPropertyName = "name_h_m"
                DataGridView1.Columns(5).DataPropertyName = "sharh"
                DataGridView1.Columns(6).DataPropertyName = "sharh_articl"
                DataGridView1.Columns(7).DataPropertyName = "mab_bad"
                DataGridView1.Columns(8).DataPropertyName = "mab_bas"
                DataGridView1.Columns(9).DataPropertyName = "noesanad"
                DataGridView1.Columns(10).DataPropertyName = "taraz"
                DataGridView1.Columns(11).DataPropertyName = "shomareA"
                DataGridView1.Columns(12).DataPropertyName = "salmali"


                If ds.Tables("yaft_sanad_kol1").Rows.Count > 0 Then
                    ' Val turns a NULL sum (empty text) into 0, and a decimal such as 1234.50 into
                    ' 1234.5, before it is shown. TextBox4 here belongs to this form, not to the
                    ' search form's date box.
                    TextBox5.Text = Val(ds.Tables("yaft_sanad_kol1").Rows(0).Item(0).ToString())
                    TextBox4.Text = Val(ds.Tables("yaft_sanad_kol1").Rows(0).Item(1).ToString())
                End If
                ' This only clears the local reference. The DataView still holds the row table, so
                ' the grid keeps its data.
                ds = Nothing
                Dim abc1 As New DataGridViewCellStyle
                abc1.Alignment = DataGridViewContentAlignment.BottomRight

                Dim abc As New DataGridViewCellStyle
                abc.BackColor = Color.WhiteSmoke
                ' Every other row gets a WhiteSmoke background.
                DataGridView1.AlternatingRowsDefaultCellStyle = abc

                Dim abc2 As New DataGridViewCellStyle
            End If

        Catch ex As Exception
            ' Errors not handled by the inner Try blocks end up here, where only the message text
            ' is shown.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
