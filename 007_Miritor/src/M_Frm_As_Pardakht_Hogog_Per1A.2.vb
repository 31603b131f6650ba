' Fills DataGridView1 with the personnel who can be added to a payment for the year and month
' chosen on M_Frm_As_Pardakht_Hogog1A, and formats the amount typed into t7. The year comes from
' t6, the month is c1.SelectedIndex + 1, and anyone already recorded in p_As_Pardakht_Hogog under
' the code in t1 for the current fiscal year is left out. dg1_show first finds the employment
' codes that have matching sanad2 entries. It then builds one person list from salary, bonus,
' all-personnel and mission queries, choosing by c3, and merges them by code_p. The unit codes
' come from set_data, the extra filter strings s1, s2 and s are appended to every query, and
' code_estekhdam is rewritten on each call.
Option Explicit On
Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form. The form itself gets this key only when KeyPreview is on or no child
    ''' control takes the keystroke.
    ''' </summary>
    Private Sub Form_As_Pardakht_Hogog_Per_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reformats the amount on every edit so it always shows thousands separators.
    ''' </summary>
    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged

        ' A lone "0" is cleared, so the field shows blank instead of a zero.
        If Trim(t7.Text) = "0" Then
            t7.Clear()
        End If

        ' Commas from the previous pass are removed before CDec so the text parses. For example,
        ' "1,2345" becomes 12345 and then "12,345". Setting Text raises this handler again, but
        ' reformatting an already formatted value gives the same string.
        t7.Text = Format(CDec(Replace(t7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Assigning Text moves the caret to the start, so it is put back at the end for continued
        ' typing.
        t7.SelectionStart = Len(t7.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid of candidate personnel. The steps run in this order: find employment codes
    ''' with posted documents, build the main list, add bonus and mission persons without
    ''' duplicating any code_p, then copy the rows into the grid.
    ''' </summary>
    Private Sub dg1_show()
        Dim i As Integer = 0
        Dim t_estekhdam As String
        Dim t As New DataTable
        Dim bimari As New DataTable, salari As New DataTable, tbimari As New DataTable
        ' If the grid cannot be unbound, the refresh is abandoned and the grid keeps its old rows.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        bimari = New DataTable
        tbimari = New DataTable
        ' Gets the employment codes that have salary computations for the chosen year and month in
        ' the current unit. The union adds codes from the bonus header table, and that part is
        ' filtered only by year and month. Month index 0 in c1 means month 1.
        bimari = objDbfunctions.FunQry("select distinct code_estakhdam from p_M_Mohasebe_HogogShowKoliFuShow where  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "' and mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' union select distinct code_estakhdam from p_M_Mohasebe_EydiSarbarg where  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "' and mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "'   ", ClsFunction.DataType.DataTable)
        t_estekhdam = ""
        ' code_estekhdam is rebuilt from scratch, so it holds only codes found during this call.
        code_estekhdam = ""
        If bimari.Rows.Count > 0 Then
            For i = 0 To bimari.Rows.Count - 1
                ' Builds the salary document prefix "shr_" + year + "_" +
                ' DateFunction.set_mah(month) + "_" + employment code. noe_atf values in sanad2
                ' are matched against this prefix.
                Dim kol_shr As String = Trim("shr_" & Trim(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "_" & DateFunction.set_mah(CStr(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1)) & "_" & Trim(bimari.Rows(i)(0).ToString))
                ' The same year_month_code key without the prefix, with single quotes doubled so
                ' it can sit inside the LIKE literals below.
                Dim sal_mah_code As String = (Trim(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "_" & DateFunction.set_mah(CStr(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1)) & "_" & Trim(bimari.Rows(i)(0).ToString)).Replace("'", "''")
                ' A code qualifies when any sanad2 row in the unit has a noe_atf that starts with
                ' the salary, "shrEidi_" or "shrMat_" form of this key.
                t = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (noe_atf like '" & kol_shr.Replace("'", "''") & "%'  or noe_atf like 'shrEidi_" & sal_mah_code & "%'   or noe_atf like 'shrMat_" & sal_mah_code & "%') ", ClsFunction.DataType.DataTable)
                If t.Rows.Count > 0 Then

                    ' Builds the list used inside SQL IN (...) clauses. For example, codes 3 and 7
                    ' give " 3 , 7". The list stays empty when no code qualifies.
                    If t_estekhdam = "" Then
                        t_estekhdam = " " & Trim(bimari.Rows(i)(0).ToString)
                    Else
                        t_estekhdam = t_estekhdam & " , " & Trim(bimari.Rows(i)(0).ToString)
                    End If
                End If
                ' A second lookup on the salary prefix alone decides whether the code goes into
                ' code_estekhdam. That list therefore holds only codes with a salary document,
                ' while t_estekhdam also counts bonus and shrMat entries.
                salari = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_atf like '" & kol_shr.Replace("'", "''") & "%'  ", ClsFunction.DataType.DataTable)
                If salari.Rows.Count > 0 Then

                    If code_estekhdam = "" Then
                        code_estekhdam = " " & Trim(bimari.Rows(i)(0).ToString)
                    Else
                        code_estekhdam = code_estekhdam & " , " & Trim(bimari.Rows(i)(0).ToString)
                    End If
                End If

            Next
        End If

        Dim tmamkar As New DataTable

        ' c3 index 0 builds the list from salary and bonus computations. Any other index lists
        ' every person in the unit.
        If M_Frm_As_Pardakht_Hogog1A.c3.SelectedIndex = 0 Then
            ' One row per person and account set from the salary computation for the year and
            ' month, limited to the qualifying employment codes. The extra filters s1, s2 and s
            ' come right after the year/month condition, before GROUP BY.
            tmamkar = objDbfunctions.FunQry("SELECT        p_M_Mohasebe_HogogShowKoliFuShow.code_p, p_etlate_persnel.name_p, p_etlate_persnel.family_p, p_ep_hasab.code_ghp, p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp   FROM            p_M_Mohasebe_HogogShowKoliFuShow INNER JOIN   p_etlate_persnel ON p_M_Mohasebe_HogogShowKoliFuShow.code_p = p_etlate_persnel.code_p AND p_M_Mohasebe_HogogShowKoliFuShow.code_a = p_etlate_persnel.code_a AND   p_M_Mohasebe_HogogShowKoliFuShow.code_sh = p_etlate_persnel.code_sh AND p_M_Mohasebe_HogogShowKoliFuShow.code_b = p_etlate_persnel.code_b AND    p_M_Mohasebe_HogogShowKoliFuShow.code_da = p_etlate_persnel.code_da AND p_M_Mohasebe_HogogShowKoliFuShow.code_dy = p_etlate_persnel.code_dy INNER JOIN   p_ep_hasab ON p_etlate_persnel.code_p = p_ep_hasab.code_p AND p_etlate_persnel.code_a = p_ep_hasab.code_a AND p_etlate_persnel.code_sh = p_ep_hasab.code_sh AND   p_etlate_persnel.code_b = p_ep_hasab.code_b AND p_etlate_persnel.code_da = p_ep_hasab.code_da AND p_etlate_persnel.code_dy = p_ep_hasab.code_dy  and  p_M_Mohasebe_HogogShowKoliFuShow.code_estakhdam in (" & t_estekhdam & ")    and p_M_Mohasebe_HogogShowKoliFuShow.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_HogogShowKoliFuShow.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_b='" & set_data.code_b & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_da='" & set_data.code_da & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_dy='" & set_data.code_dy & "'    and  p_M_Mohasebe_HogogShowKoliFuShow.code_p  not in (select code_p from p_As_Pardakht_Hogog where code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ) where  p_M_Mohasebe_HogogShowKoliFuShow.sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "' and p_M_Mohasebe_HogogShowKoliFuShow.mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "' " & s1 & s2 & s & "  GROUP BY  p_M_Mohasebe_HogogShowKoliFuShow.code_p,p_etlate_persnel.name_p,p_etlate_persnel.family_p, p_ep_hasab.code_ghp,  p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp order by p_M_Mohasebe_HogogShowKoliFuShow.code_p ", ClsFunction.DataType.DataTable)
            ' Bonus persons whose p_M_Mohasebe_Eydi rows belong to a bonus header of the same
            ' year, month and qualifying employment codes. These rows have the same seven columns
            ' so they can be merged.
            tbimari = objDbfunctions.FunQry("SELECT        p_M_Mohasebe_Eydi.code_p, p_etlate_persnel.name_p, p_etlate_persnel.family_p, p_ep_hasab.code_ghp, p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp   FROM            p_M_Mohasebe_Eydi INNER JOIN   p_etlate_persnel ON p_M_Mohasebe_Eydi.code_p = p_etlate_persnel.code_p  INNER JOIN   p_ep_hasab ON p_etlate_persnel.code_p = p_ep_hasab.code_p AND p_etlate_persnel.code_a = p_ep_hasab.code_a AND p_etlate_persnel.code_sh = p_ep_hasab.code_sh AND   p_etlate_persnel.code_b = p_ep_hasab.code_b AND p_etlate_persnel.code_da = p_ep_hasab.code_da AND p_etlate_persnel.code_dy = p_ep_hasab.code_dy      and  p_M_Mohasebe_Eydi.code_p  not in (select code_p from p_As_Pardakht_Hogog where code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ) where p_M_Mohasebe_Eydi.Id in( select Id from p_M_Mohasebe_EydiSarbarg  where   sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "' and  code_estakhdam in (" & t_estekhdam & ")    and mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "') " & s1 & s2 & s & "  GROUP BY  p_M_Mohasebe_Eydi.code_p,p_etlate_persnel.name_p,p_etlate_persnel.family_p, p_ep_hasab.code_ghp,  p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp order by p_M_Mohasebe_Eydi.code_p ", ClsFunction.DataType.DataTable)

            If tbimari.Rows.Count > 0 Then
                For i = 0 To tbimari.Rows.Count - 1
                    ' RowFilter on code_p is used as a lookup: a zero DefaultView count means the
                    ' person is not yet in tmamkar.
                    tmamkar.DefaultView.RowFilter = "code_p ='" + tbimari.Rows(i)(0).ToString.Trim + "' "
                    If tmamkar.DefaultView.Count = 0 Then
                        ' Rows are added by position, which works only because both queries select
                        ' the same seven columns in the same order.
                        tmamkar.Rows.Add(tbimari.Rows(i)(0).ToString, tbimari.Rows(i)(1).ToString, tbimari.Rows(i)(2).ToString, tbimari.Rows(i)(3).ToString, tbimari.Rows(i)(4).ToString, tbimari.Rows(i)(5).ToString, tbimari.Rows(i)(6).ToString)
                    End If
                Next
            End If
        Else
            ' Every person of the unit with account codes, minus those already entered under the
            ' payment code in t1.
            tmamkar = objDbfunctions.FunQry("SELECT        p_etlate_persnel.code_p, p_etlate_persnel.name_p, p_etlate_persnel.family_p, p_ep_hasab.code_ghp, p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp   FROM    p_etlate_persnel   INNER JOIN   p_ep_hasab ON p_etlate_persnel.code_p = p_ep_hasab.code_p AND p_etlate_persnel.code_a = p_ep_hasab.code_a AND p_etlate_persnel.code_sh = p_ep_hasab.code_sh AND   p_etlate_persnel.code_b = p_ep_hasab.code_b AND p_etlate_persnel.code_da = p_ep_hasab.code_da AND p_etlate_persnel.code_dy = p_ep_hasab.code_dy  and  p_etlate_persnel.code_a='" & set_data.code_a & "'  and p_etlate_persnel.code_sh='" & set_data.code_sh & "' and p_etlate_persnel.code_b='" & set_data.code_b & "' and p_etlate_persnel.code_da='" & set_data.code_da & "' and p_etlate_persnel.code_dy='" & set_data.code_dy & "'    where p_etlate_persnel.code_dy='" & set_data.code_dy & "'  and  p_etlate_persnel.code_p  not in (select code_p from p_As_Pardakht_Hogog where code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )   " & s1 & s2 & s & "  order by p_etlate_persnel.code_p ", ClsFunction.DataType.DataTable)
        End If
        ' A non-empty list is extended with mission persons for the same year, month and
        ' employment codes, skipping any code_p already present.
        If tmamkar.Rows.Count > 0 Then
            Dim tmamkar_mamoriat As New DataTable
            tmamkar_mamoriat = objDbfunctions.FunQry("SELECT        p_M_Mamoriyat.code_p, p_etlate_persnel.name_p, p_etlate_persnel.family_p, p_ep_hasab.code_ghp, p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp   FROM            p_M_Mamoriyat INNER JOIN   p_etlate_persnel ON p_M_Mamoriyat.code_p = p_etlate_persnel.code_p  INNER JOIN   p_ep_hasab ON p_etlate_persnel.code_p = p_ep_hasab.code_p     and  p_M_Mamoriyat.code_p  not in (select code_p from p_As_Pardakht_Hogog where code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali='" & set_data.id_salmali & "'       ) and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "' and  code_estakhdam in (" & t_estekhdam & ")    and mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "' " & s1 & s2 & s & "  GROUP BY  p_M_Mamoriyat.code_p,p_etlate_persnel.name_p,p_etlate_persnel.family_p, p_ep_hasab.code_ghp,  p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp order by p_M_Mamoriyat.code_p ", ClsFunction.DataType.DataTable)
            If tmamkar_mamoriat.Rows.Count > 0 Then
                For i = 0 To tmamkar_mamoriat.Rows.Count - 1
                    tmamkar.DefaultView.RowFilter = "code_p ='" + tmamkar_mamoriat.Rows(i)(0).ToString.Trim + "' "
                    If tmamkar.DefaultView.Count = 0 Then
                        tmamkar.Rows.Add(tmamkar_mamoriat.Rows(i)(0).ToString, tmamkar_mamoriat.Rows(i)(1).ToString, tmamkar_mamoriat.Rows(i)(2).ToString, tmamkar_mamoriat.Rows(i)(3).ToString, tmamkar_mamoriat.Rows(i)(4).ToString, tmamkar_mamoriat.Rows(i)(5).ToString, tmamkar_mamoriat.Rows(i)(6).ToString)
                    End If
                Next
            End If
        Else
            ' With no persons found, the list becomes the mission persons alone, without the
            ' employment code filter. Filter s is rewritten to name p_M_Mamoriyat so its table
            ' references stay valid in this query.
            tmamkar = objDbfunctions.FunQry("SELECT        p_M_Mamoriyat.code_p, p_etlate_persnel.name_p, p_etlate_persnel.family_p, p_ep_hasab.code_ghp, p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp   FROM            p_M_Mamoriyat INNER JOIN   p_etlate_persnel ON p_M_Mamoriyat.code_p = p_etlate_persnel.code_p  INNER JOIN   p_ep_hasab ON p_etlate_persnel.code_p = p_ep_hasab.code_p     and  p_M_Mamoriyat.code_p  not in (select code_p from p_As_Pardakht_Hogog where code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali='" & set_data.id_salmali & "'       ) and  sal_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "'    and mah_jari='" & Val(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "' " & s1 & s2 & s.Replace("p_M_Mohasebe_HogogShowKoliFuShow", "p_M_Mamoriyat") & "  GROUP BY  p_M_Mamoriyat.code_p,p_etlate_persnel.name_p,p_etlate_persnel.family_p, p_ep_hasab.code_ghp,  p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp order by p_M_Mamoriyat.code_p ", ClsFunction.DataType.DataTable)

        End If
        ' Columns are not generated from data; rows go into the designer's columns in order:
        ' code_p, name, family, code_ghp, code_khp, code_mhp, code_thp.
        DataGridView1.AutoGenerateColumns = False

        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try
        ' Rows.Clear and Rows.Add work only on an unbound grid, which is why DataSource is set to
        ' Nothing first. The copy loop below reads tmamkar.Rows, not DefaultView, so the RowFilter
        ' left over from merging hides no rows.
        DataGridView1.Rows.Clear()
        If tmamkar.Rows.Count > 0 Then
            For i = 0 To tmamkar.Rows.Count - 1
                DataGridView1.Rows.Add(tmamkar.Rows(i)(0).ToString, tmamkar.Rows(i)(1).ToString, tmamkar.Rows(i)(2).ToString, tmamkar.Rows(i)(3).ToString, tmamkar.Rows(i)(4).ToString, tmamkar.Rows(i)(5).ToString, tmamkar.Rows(i)(6).ToString)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Returns the first day of the chosen month as "year/MM/01" with a zero-padded month. For
    ''' example, year 1402 with c1 index 3 gives "1402/04/01", and index 10 gives "1402/11/01".
    ''' </summary>
    Private Function set_aval_mah() As String
        If (M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) < 10 Then
            Return Trim(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "/" & "0" & Trim(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "/" & "01"
        Else
            Return Trim(M_Frm_As_Pardakht_Hogog1A.t6.Text) & "/" & Trim(M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex + 1) & "/" & "01"
        End If
    End Function

End Class
