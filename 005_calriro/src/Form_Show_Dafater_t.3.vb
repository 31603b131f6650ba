' Builds the window title for the detailed ledger view and, in filter, turns the controls of
' Form_Daftare_Tafsili into SQL condition fragments. These fragments are stored in the shared
' variables s1 to s8, s_m_code and s_m_date, with the datefilter flag set alongside them. Each
' fragment starts with " and ", so the code that reads them can append them to an existing WHERE
' or HAVING clause. Option Compare Text makes the combo box text comparisons below
' case-insensitive.
Option Compare Text
Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The title joins the numeric value of TextBox5, the trimmed TextBox6 and salmali. When
    ''' NoeMali is 3, the name_dy segment is added. For example, TextBox5 "0123" becomes 123 through
    ''' Val.
    ''' </summary>
    Private Sub Form_Show_Dafater_t_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If NoeMali = 3 Then
            Me.Text = "دفتر تفصیلی_" & Val(Form_Daftare_Tafsili.TextBox5.Text) & "_" & Trim(Form_Daftare_Tafsili.TextBox6.Text) & "_دهیاری " & name_dy & "_سال" & salmali
        Else
            Me.Text = "دفتر تفصیلی_" & Val(Form_Daftare_Tafsili.TextBox5.Text) & "_" & Trim(Form_Daftare_Tafsili.TextBox6.Text) & "_سال" & salmali
        End If
    End Sub


    Private Sub Form_Show_Dafater_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load, so reset runs once the title is already set.
        reset()
        If Form_Show_Taraz2.Visible Or Form_Show_Taraz4.Visible Or Form_Show_Taraz6.Visible Or Form_Show_Taraz8.Visible Then
        End If
    End Sub

    Public Sub filter()
        ' Every fragment is cleared first, so conditions from an earlier call cannot leak into
        ' this one.
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s8 = ""

        s_m_code = ""
        s_m_date = ""

        ' datefilter stays False unless both dates below convert.
        datefilter = False

        If Form_Daftare_Tafsili.Visible Then
            ' Item 0 filters on code_s, and any other selection filters on Atf.
            If Form_Daftare_Tafsili.ComboBox7.SelectedIndex = 0 Then
                NameCode_s = " code_s "
            Else
                NameCode_s = " Atf "
            End If
            ' Val returns 0 for empty or non-numeric text, so the range applies only when both
            ' bounds are positive. Example: bounds 100 and 200 give s1 " and ( code_s between 100
            ' and 200)" and s_m_code " and code_s < 100", which selects rows before the range
            ' start.
            If Val(Form_Daftare_Tafsili.TextBox1.Text) > 0 And Val(Form_Daftare_Tafsili.TextBox2.Text) > 0 Then
                s1 = " and (" & NameCode_s & "  between " & Val(Form_Daftare_Tafsili.TextBox1.Text) & " and " & Val(Form_Daftare_Tafsili.TextBox2.Text) & ")"
                s_m_code = " and  " & NameCode_s & "  < " & Val(Form_Daftare_Tafsili.TextBox1.Text) & ""
            Else
                s_m_code = ""
                s1 = ""
            End If
            ' An unchecked box excludes those rows. The "or ... is null" part keeps rows whose
            ' column is NULL, because a <> test on NULL is never true.
            If Form_Daftare_Tafsili.ch1.Checked = False Then
                s1 = s1 & " and (noe_atf <>N'سند افتتاحيه'   or noe_atf is null)  "
                s_m_code = s_m_code & " and (noe_atf <>N'سند افتتاحيه'   or noe_atf is null)  "
            End If
            If Form_Daftare_Tafsili.ch2.Checked = False Then
                s1 = s1 & " and (noe <>'1'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'1'   or  noe  is null)  "
            End If
            If Form_Daftare_Tafsili.ch3.Checked = False Then
                s1 = s1 & " and (noe <>'2'   or  noe  is null)  "
                s_m_code = s_m_code & " and (noe <>'2'   or  noe  is null)  "
            End If
            ' Both entries must convert through ShamsiToMiladi to valid dates. The SQL still
            ' compares the entered Shamsi text as strings, so its ordering depends on the stored
            ' text having the same layout.
            If IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox3.Text))) And IsDate(SFrm_salmali.ShamsiToMiladi(Trim(Form_Daftare_Tafsili.TextBox4.Text))) Then
                datefilter = True
                s2 = " and (date_s  between '" & Replace(Trim(Form_Daftare_Tafsili.TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(Form_Daftare_Tafsili.TextBox4.Text), "'", "''") & "')"
                s_m_date = " and date_s  < '" & Replace(Trim(Form_Daftare_Tafsili.TextBox3.Text), "'", "''") & "'"
            Else
                s_m_date = ""
                s2 = ""

            End If
            If Trim(Form_Daftare_Tafsili.TextBox9.Text) <> "" Then
                ' ComboBox3 item 0 also switches s5 and s6 to their SUM forms. SUM conditions fit
                ' only a HAVING clause of a grouped query, while the other forms fit a row-level
                ' WHERE.
                If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items.Item(0)) Then
                    ' Single quotes are doubled before the text is embedded in the N'' literal.
                    s3 = " and " & (toPersianSQL(" sharh like N'%" & Replace(Trim(Form_Daftare_Tafsili.TextBox9.Text), "'", "''") & "%'"))
                Else
                    s3 = " and " & (toPersianSQL(" sharh_articl like N'%" & Replace(Trim(Form_Daftare_Tafsili.TextBox9.Text), "'", "''") & "%'"))
                End If
            Else
                s3 = ""
            End If
            ' Items 0, 1 and 2 map to sabt_m and sabt_g combinations. Any other text leaves s4
            ' empty.
            If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items.Item(0)) Then
                s4 = " and   sabt_m = 1  and sabt_g = 0 "
            Else
                If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items.Item(1)) Then
                    s4 = " and   sabt_m = 0 "
                Else
                    If Trim(Form_Daftare_Tafsili.ComboBox1.Text) = Trim(Form_Daftare_Tafsili.ComboBox1.Items.Item(2)) Then
                        s4 = " and  sabt_m = 1  and sabt_g = 1 "
                    Else
                        s4 = ""
                    End If
                End If
            End If
            ' Commas are stripped before CDec, so "1,500,000" becomes 1500000. A row or group
            ' matches when its debit or its credit falls inside the range.
            If CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) > 0 Then

                If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items.Item(0)) Then
                    s5 = " AND (( SUM(mab_bad) between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( SUM(mab_baS) between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
                Else
                    s5 = " AND (( mab_bad between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & ") OR ( mab_baS between " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox7.Text), ",", "")) & " and " & CDec(Replace(Trim(Form_Daftare_Tafsili.TextBox8.Text), ",", "")) & "))"
                End If
            Else
                s5 = ""
            End If
            ' Item 1 keeps only positive debits and item 2 only positive credits. Any other choice
            ' adds no condition.
            If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items.Item(1)) Then
                If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items.Item(0)) Then
                    s6 = " AND SUM(mab_bad)> 0 "
                Else
                    s6 = " AND mab_bad > 0 "
                End If
            Else
                If Trim(Form_Daftare_Tafsili.ComboBox2.Text) = Trim(Form_Daftare_Tafsili.ComboBox2.Items.Item(2)) Then
                    If Trim(Form_Daftare_Tafsili.ComboBox3.Text) = Trim(Form_Daftare_Tafsili.ComboBox3.Items.Item(0)) Then
                        s6 = " AND SUM(mab_bas)> 0 "
                    Else
                        s6 = " AND mab_bas > 0 "
                    End If
                Else
                    s6 = ""
                End If
            End If
        End If
        ' This block and the next sit outside the Visible check, so s7 and s8 are built even when
        ' Form_Daftare_Tafsili is hidden. The shomare range is used only when both boxes are
        ' non-empty.
        If Trim(Form_Daftare_Tafsili.TextBox10.Text) <> "" And Trim(Form_Daftare_Tafsili.TextBox11.Text) <> "" Then
            s7 = " and (shomare  between " & CDec(Form_Daftare_Tafsili.TextBox10.Text) & " and " & CDec(Form_Daftare_Tafsili.TextBox11.Text) & ")"
        Else
            s7 = ""
        End If

        If Trim(Form_Daftare_Tafsili.TextBox12.Text) <> "" Then
            ' Unlike s3, this LIKE literal has no N prefix, and it matches the text anywhere in
            ' sh_fish.
            s8 = " and sh_fish like '%" & Replace(Trim(Form_Daftare_Tafsili.TextBox12.Text), "'", "''") & "%'"
        Else
            s8 = ""
        End If

    End Sub

End Class
