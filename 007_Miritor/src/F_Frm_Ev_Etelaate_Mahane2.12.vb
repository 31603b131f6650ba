' Records retroactive pay differences for one person across past months. sabt_moavageAll first
' calls personel_motabarM and then reads date_sodorM and date_ejraM, so those shared fields must
' be set by then. It stops early under several date and duplicate checks. It then loads matching
' orders ordered by olaviat. For each order it walks month by month from the execution month and,
' for months that already have a salary row, drives G_Frm_M_gozaresh_Hogog_M0A through
' frm_lode_aval, frm_lode and sabt_moavge in that order. The loop overwrites the form fields
' date_ejraM, date_sodorM, sh_hokmMoavage and olaviatM as it goes.
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Private Sub sabt_moavageAll(ByVal code_p As String, ByVal olaviat As String)


        ' When the checkbox is shown but not ticked, nothing is recorded at all.
        If CheckBox1.Checked = False And CheckBox1.Visible = True Then
            Exit Sub
        End If
        ' The order number is cleared before personel_motabarM runs, so a stale value from an
        ' earlier person cannot carry over.
        sh_hokmMoavage = ""
        personel_motabarM(Val(t3.Text), (c1.SelectedIndex + 1), Val(t1.Text), code_p)

        Dim sum_moavage_all_nafar As Double = 0
        sum_moavag = 0
        If CheckBox1.Visible Then
            ' Dates are fixed-width yyyy/mm/dd strings, so plain string comparison orders them.
            ' Example: t3=1402 and c1 index 9 give month 10, and an issue date of 1402/07/15
            ' passes the month test. The execution date must also fall before the issue date.
            If Trim(Mid(date_sodorM, 1, 4)) <> Trim(t3.Text) Or Val(Mid(date_sodorM, 6, 2)) > (c1.SelectedIndex + 1) Or date_ejraM >= date_sodorM Then Exit Sub

            If name_shercat = "شهرداری خامنه" And date_sodorM < "1397/09/01" Then Exit Sub
            ' For these three code_p values in year 1402, month 10, the issue date is forced to
            ' the first of month 2. The later queries then use that date.
            If name_shercat = "شهرداری ملکان" And (code_p = "0000000271" Or code_p = "0000000177" Or code_p = "0000000262") And t3.Text = "1402" And c1.SelectedIndex = 9 Then
                date_sodorM = "1402/02/01"
            End If

            dt = (objDbfunctions.FunQry("select code_p from  p_M_Mohasebe_Moavage  where sal_moaser=" & Val(Mid(date_sodorM, 1, 4)) & " and mah_moaser=" & Val(Mid(date_sodorM, 6, 2)) & "  and code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable))

            ' If a retroactive result already exists for the issue year and month, it is not
            ' recorded twice.
            If dt.Rows.Count > 0 Then Exit Sub

            ' This matches on the field olaviatM, not the olaviat parameter, or on -1.
            dt = (objDbfunctions.FunQry("select olaviatM from  p_Ev_Etelaate_Mahane  where (olaviatM='" & olaviatM & "' or olaviatM=-1) and code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable))

            If dt.Rows.Count > 0 Then

                ' If a row is found, the method exits, except in the same special case as above.
                If name_shercat = "شهرداری ملکان" And (code_p = "0000000271" Or code_p = "0000000177" Or code_p = "0000000262") And t3.Text = "1402" And c1.SelectedIndex = 9 Then
                Else

                    Exit Sub
                End If
            Else

                ' If no row is found, the selected month's row is stamped with olaviatM, so a
                ' later call for the same olaviatM exits at the check above.
                objDbfunctions.FunQry("update p_Ev_Etelaate_Mahane set olaviatM='" & olaviatM & "' where     sal_jari=" & Val(t3.Text) & " and mah_jari=" & (Val(c1.SelectedIndex) + 1) & "  and  code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If
        Else
            ' Without the checkbox, the issue month must equal the selected month exactly, not
            ' merely be no later than it.
            If Trim(Mid(date_sodorM, 1, 4)) <> Trim(t3.Text) Or (Val(Mid(date_sodorM, 6, 2)) <> (c1.SelectedIndex + 1)) Or date_ejraM >= date_sodorM Then Exit Sub
        End If

        Dim date_jari As String
        Dim i_max, fr As Integer

        Dim dt_hi As New DataTable

        ' The orders run from the first of the issue month up to day 31 of the selected month,
        ' which is passed as @p0.
        dt_hi = FillTable(" select  olaviat,sh_hokm,date_sodor,date_ejra    from p_Ev_Ahkam_Moshakhasat where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق') and   date_sodor>='" & date_sodorM.Substring(0, 7) & "/01'  and     date_sodor<=@p0 and   code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by olaviat  ", Trim(t3.Text) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1) & "/31")


        If name_shercat = "شهرداری ملکان" And (code_p = "0000000271" Or code_p = "0000000177" Or code_p = "0000000262") And t3.Text = "1402" And c1.SelectedIndex = 9 Then
            ' The special case replaces that date range with an exact match on the first of the
            ' month.
            dt_hi = objDbfunctions.FunQry(" select  olaviat,sh_hokm,date_sodor,date_ejra    from p_Ev_Ahkam_Moshakhasat where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق') and   date_sodor='" & date_sodorM.Substring(0, 7) & "/01'  and   code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by olaviat  ", ClsFunction.DataType.DataTable)
        End If


        Try
            If dt_hi.Rows.Count > 0 Then
                For istr = 0 To dt_hi.Rows.Count - 1
                    date_ejraM = dt_hi.Rows(istr).Item(3).ToString.Trim
                    sh_hokmMoavage = dt_hi.Rows(istr).Item(1).ToString.Trim
                    olaviatM = dt_hi.Rows(istr).Item(0).ToString.Trim
                    olaviat = dt_hi.Rows(istr).Item(0).ToString.Trim
                    date_sodorM = dt_hi.Rows(istr).Item(2).ToString.Trim
                    ' This counts Gregorian month boundaries from the first of the execution month
                    ' to the issue date. A zero or negative count skips the inner loop.
                    i_max = CInt(DateDiff(DateInterval.Month, CDate(shamsi_to_miliadi.tabdil(Mid(date_ejraM, 1, 7) & "/01")), CDate(shamsi_to_miliadi.tabdil(date_sodorM))))

                    date_jari = date_ejraM
                    fr = i_max
                    date_jari = date_ejraM
                    For i = 1 To fr Step 1


                        G_Frm_M_gozaresh_Hogog_M0A.olaviat_hokm = olaviat
                        Dim dtMag As New DataTable
                        dtMag = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where  sal_jari=" & Mid(date_jari, 1, 4) & " and mah_jari=" & Val(Mid(date_jari, 6, 2)) & " and code_p='" & Trim(code_p) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
                        ' Months with no row in p_M_Mohasebe_Hogog are skipped but still advance
                        ' date_jari.
                        If dtMag.Rows.Count < 1 Then
                        Else
                            G_Frm_M_gozaresh_Hogog_M0A.frm_lode_aval(Mid(date_jari, 1, 4), Val(Mid(date_jari, 6, 2)).ToString, Val(t1.Text), code_p)

                            G_Frm_M_gozaresh_Hogog_M0A.frm_lode(Trim(code_p), Trim(t7.Text), Mid(date_jari, 1, 4), Val(Mid(date_jari, 6, 2)).ToString, Val(t1.Text), olaviat)
                            G_Frm_M_gozaresh_Hogog_M0A.sabt_moavge()
                        End If
                        ' The day is pinned to 10, so adding one Gregorian month and converting
                        ' back lands within the next Shamsi month.
                        date_jari = Mid(date_jari, 1, 4) & "/" & Mid(date_jari, 6, 2) & "/10"

                        Dim newDate As Date = DateAdd(DateInterval.Month, 1, CDate(shamsi_to_miliadi.tabdil(date_jari)))


                        date_jari = MiladiToShamsi.tabdil(newDate.Year, newDate.Month, newDate.Day)
                    Next


                Next
            End If
        Catch ex As Exception
            ' Any failure stops the remaining months, and rows already written are kept.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' The splash form is shown modally with noe set to 3, then disposed once it closes.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        SplashScreen1.noe = 3
        SplashScreen1.ShowDialog()
        SplashScreen1.Dispose()
    End Sub
End Class
