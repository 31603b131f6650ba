' Works out back pay for one employee when their ruling took effect before the month it was issued
' in. personel_motabarM looks up the employee's ruling for the selected year and month and stores
' its priority, issue date and effective date in the fields olaviatM, date_sodorM and date_ejraM.
' sabt_moavage calls it first and then reads those fields, so the lookup must run before they are
' used. For each month from the effective month up to the issue date, sabt_moavage reloads the
' salary form G_Frm_M_gozaresh_Hogog_M0A and calls its save step.
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the employee has a ruling row for the given month. It copies olaviat,
    ''' date_sodor and date_ejra from the first row into the shared fields, or resets them to "0",
    ''' "" and "" when there is no row.
    ''' </summary>
    Public Function personel_motabarM(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer, ByVal code_p As String) As Boolean
        olaviatM = "0"
        set_mah()
        ' Pads single-digit months so the built dates always read yyyy/mm/dd and compare correctly
        ' as strings.
        If Val(mah) < 10 Then
            mah = "0" & mah
        End If
        Dim akharMah As String
        Dim avalMah As String = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/01")
        ' Months 1–6 end on day 31 and months 7–11 on day 30. Month 12 takes its last day from
        ' DateFunction.date_rooz. For example, year 1400 and month 3 give the range "1400/03/01"
        ' to "1400/03/31".
        Select Case mah
            Case Is < 7
                akharMah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/31")
            Case 12
                akharMah = DateFunction.date_rooz(Trim(sal.ToString), Trim(mah.ToString), "")
            Case Else
                akharMah = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/30")
        End Select
        Dim bool As Boolean
        bool = False
        dt_p.Rows.Clear()
        Dim str1 As String
        str1 = ""
        ' When TDeh has text, the rows are limited to the unit currently stored in set_data, down
        ' to code_dy.
        If TDeh.Text.Trim <> "" Then
            str1 = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If

        Dim dt11 As New DataTable
        ' The user's highest Sath above zero sets how far the rows are narrowed. Level 5 filters
        ' down to code_dy, 4 to code_da, 3 to code_b, 2 to code_sh and 1 to code_a, using the
        ' units listed for the user in UserD.
        dt11 = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
        If dt11.Rows.Count > 0 Then
            If Val(dt11.Rows(0)(0).ToString) = 5 Then
                str1 += " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy  ) "
            End If
            If Val(dt11.Rows(0)(0).ToString) = 4 Then
                str1 += " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da   ) "
            End If
            If Val(dt11.Rows(0)(0).ToString) = 3 Then
                str1 += " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b    ) "
            End If
            If Val(dt11.Rows(0)(0).ToString) = 2 Then
                str1 += " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh   ) "
            End If
            If Val(dt11.Rows(0)(0).ToString) = 1 Then
                str1 += " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a   ) "
            End If
        End If
        ' The unit filter is kept only when NoeMali is 3. Otherwise every unit under
        ' set_data.code_a is searched.
        If set_narmafzar.NoeMali <> 3 Then
            str1 = ""
        End If
        Dim sql_salgash As String = ""
        ' Takes rows from personel_motabar_mahane for the month range, matching this employment
        ' code, organisation and employee. It drops employees marked g_fal='1' whose DateG_fal is
        ' on or before the field akhar_mah. The extra filters s_code_p, s_name and NoeMohasebe are
        ' appended as they stand.
        sql_salgash = " select code_p,name_k,olaviat,code_estekhdam,sh_hokm,date_sodor,date_ejra,(select name_dy from dehyari where personel_motabar_mahane.code_dy=code_dy and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_a=code_a) as name_dy,  code_a, code_sh, code_b, code_da, code_dy from personel_motabar_mahane('" & avalMah & "','" & akharMah & "') where code_estekhdam=" & code_estekhdam & " and code_a='" & set_data.code_a & "'   " & str1 & "  and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & akhar_mah & "'   and personel_motabar_mahane.code_a=code_a   and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy     " & str1 & "  ) and code_p='" & code_p & "'  " & s_code_p & s_name & NoeMohasebe & "  order by family_p  "

        ' For one organisation name, the same query is unioned with
        ' personel_motabar_mahaneMorakhsi. str2 is str1 with its table prefix rewritten, so the
        ' correlated subqueries point at the second source.
        If set_data.name_shercat = "سازمان نمونه یک" Then
            Dim str2 As String = Replace(str1, "personel_motabar_mahane.", "personel_motabar_mahaneMorakhsi.")
            sql_salgash = " select code_p,name_k,olaviat,code_estekhdam,sh_hokm,date_sodor,date_ejra,(select name_dy from dehyari where personel_motabar_mahane.code_dy=code_dy and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_a=code_a) as name_dy,  code_a, code_sh, code_b, code_da, code_dy from personel_motabar_mahane('" & avalMah & "','" & akharMah & "') where code_estekhdam=" & code_estekhdam & " and code_a='" & set_data.code_a & "'   " & str1 & "  and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & akhar_mah & "'   and personel_motabar_mahane.code_a=code_a   and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy     " & str1 & "  ) and code_p='" & code_p & "'  " & s_code_p & s_name & NoeMohasebe & " " _
                  & " union  select code_p,name_k,olaviat,code_estekhdam,sh_hokm,date_sodor,date_ejra,(select name_dy from dehyari where personel_motabar_mahaneMorakhsi.code_dy=code_dy and personel_motabar_mahaneMorakhsi.code_da=code_da and personel_motabar_mahaneMorakhsi.code_sh=code_sh and personel_motabar_mahaneMorakhsi.code_b=code_b and personel_motabar_mahaneMorakhsi.code_a=code_a) as name_dy,  code_a, code_sh, code_b, code_da, code_dy from personel_motabar_mahaneMorakhsi('" & avalMah & "','" & akharMah & "') where code_estekhdam=" & code_estekhdam & " and code_a='" & set_data.code_a & "'   " & str2 & "  and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & akhar_mah & "'   and personel_motabar_mahaneMorakhsi.code_a=code_a   and personel_motabar_mahaneMorakhsi.code_sh=code_sh and personel_motabar_mahaneMorakhsi.code_b=code_b and personel_motabar_mahaneMorakhsi.code_da=code_da and personel_motabar_mahaneMorakhsi.code_dy=code_dy     " & str2 & "  ) and code_p='" & code_p & "'  " & s_code_p & s_name & NoeMohasebe & " "
        End If
        dt_p = objDbfunctions.FunQry(sql_salgash, ClsFunction.DataType.DataTable)
        ' Only the first row is read, so if there are several matches, the ordering decides which
        ' ruling is used.
        If dt_p.Rows.Count > 0 Then
            bool = True
            olaviatM = Trim(dt_p.Rows(0)("olaviat").ToString)
            date_sodorM = Trim(dt_p.Rows(0)("date_sodor").ToString)
            date_ejraM = Trim(dt_p.Rows(0)("date_ejra").ToString)
        Else
            olaviatM = "0"
            date_sodorM = ""
            date_ejraM = ""
        End If
        Return bool

    End Function
    ''' <summary>
    ''' Computes back pay for one employee when CheckBox1 is hidden, or when it is visible and
    ''' checked. The ruling dates from personel_motabarM decide whether any months need
    ''' recalculating.
    ''' </summary>
    Private Sub sabt_moavage(ByVal code_p As String, ByVal olaviat As String)

        If CheckBox1.Checked = False And CheckBox1.Visible = True Then
            Exit Sub
        End If
        sh_hokmMoavage = ""
        ' c1 is zero-based, so adding 1 turns index 0 into month 1.
        personel_motabarM(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text), code_p)
        Dim tar As Date
        Dim tafavot As Integer
        Dim tarikh_ejra As String
        Dim sumMoavag As Double = 0
        Dim dtH As DataTable

        sum_moavag = 0
        If CheckBox1.Visible = True Then
            ' With the checkbox shown, the ruling must have been issued in the year typed in t3,
            ' in the selected month or earlier. It must also have an effective date earlier than
            ' its issue date.
            If Trim(Mid(date_sodorM, 1, 4)) <> Trim(t3.Text) Or Val(Mid(date_sodorM, 6, 2)) > c1.SelectedIndex + 1 Or date_ejraM >= date_sodorM Then
                Exit Sub
            End If
            ' For one organisation name, rulings issued before a fixed cutoff are skipped.
            If set_data.name_shercat = "سازمان نمونه دو" And date_sodorM < "1397/09/01" Then
                Exit Sub
            End If

            ' If back pay for the ruling's issue month already exists in p_M_Mohasebe_Moavage,
            ' nothing is recomputed.
            dt = objDbfunctions.FunQry("select code_p from  p_M_Mohasebe_Moavage  where sal_moaser=" & Val(Mid(date_sodorM, 1, 4)) & " and mah_moaser=" & Val(Mid(date_sodorM, 6, 2)) & "  and code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Exit Sub
            End If
            ' A row already marked with this priority, or with -1, means this ruling was handled
            ' before.
            dt = objDbfunctions.FunQry("select olaviatM from  p_Ev_Etelaate_Mahane  where (olaviatM='" & olaviatM & "' or olaviatM=-1) and code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Exit Sub
            End If

            ' Marks the selected month's row with the ruling's priority. A later run for the same
            ' ruling then stops at the check above.
            objDbfunctions.FunQry("update p_Ev_Etelaate_Mahane set olaviatM='" & olaviatM & "' where     sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  and  code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Else
            ' With the checkbox hidden, the ruling must have been issued in exactly the selected
            ' month.
            If Trim(Mid(date_sodorM, 1, 4)) <> Trim(t3.Text) Or Val(Mid(date_sodorM, 6, 2)) <> c1.SelectedIndex + 1 Or date_ejraM >= date_sodorM Then
                Exit Sub
            End If
        End If

        ' Months are counted between the first day of the effective month and the issue date,
        ' after converting both to Gregorian. DateDiff counts Gregorian month boundaries. So if
        ' the converted dates fall in May and August, tafavot is 3 and the loop below runs three
        ' times.
        tafavot = DateDiff(DateInterval.Month, CDate(shamsi_to_miliadi.tabdil(Mid(date_ejraM, 1, 7) & "/01")), CDate(shamsi_to_miliadi.tabdil(date_sodorM)))

        tarikh_ejra = date_ejraM
        tarikh_ejra = date_ejraM
        ' Each pass handles one month, starting at the effective month. The olaviat parameter, not
        ' olaviatM, is passed to the salary form.
        For i = 1 To tafavot
            G_Frm_M_gozaresh_Hogog_M0A.olaviat_hokm = olaviat
            dtH = New DataTable

            dtH = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where  sal_jari=" & Mid(tarikh_ejra, 1, 4) & " and mah_jari=" & Val(Mid(tarikh_ejra, 6, 2)) & " and code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' Months with no row in p_M_Mohasebe_Hogog are skipped, but the date still moves
            ' forward.
            If dtH.Rows.Count < 1 Then
            Else
                ' If the salary form fails to load, the whole back-pay run stops and the remaining
                ' months are left unprocessed.
                Try
                    G_Frm_M_gozaresh_Hogog_M0A.frm_lode_aval(Mid(tarikh_ejra, 1, 4), Val(Mid(tarikh_ejra, 6, 2)).ToString, Val(t1.Text), code_p)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                G_Frm_M_gozaresh_Hogog_M0A.frm_lode(Trim(code_p), Trim(t7.Text), Mid(tarikh_ejra, 1, 4), Val(Mid(tarikh_ejra, 6, 2)).ToString, Val(t1.Text), olaviat)
                G_Frm_M_gozaresh_Hogog_M0A.sabt_moavge()
            End If
            ' Sets the day to 10 before converting to Gregorian, adding one month and converting
            ' back. This way each step starts from the same mid-month point instead of carrying
            ' the original effective day forward.
            tarikh_ejra = Mid(tarikh_ejra, 1, 4) & "/" & Mid(tarikh_ejra, 6, 2) & "/10"
            tar = DateAdd(DateInterval.Month, 1, CDate(shamsi_to_miliadi.tabdil((tarikh_ejra))))
            tarikh_ejra = MiladiToShamsi.tabdil(tar.Year, tar.Month, tar.Day)

        Next i

    End Sub

End Class
