' Saves a loan record for one person from the form and rebuilds its month-by-month installment
' schedule. The button handler runs in a fixed order. It checks the year, then the payroll state,
' then the remaining fields and accounts, and asks for confirmation. It then inserts or updates
' the p_av_vam_fardiA row, resets a linked cheque when needed, and rewrites the rows in
' p_av_vam_fardiATakhsis. Every query is limited to the scope values in set_data (code_a, code_sh,
' code_b, code_da, code_dy). The form is reset through newToolStripButton_Click whether the save
' succeeds or fails.
Imports DevComponents.DotNetBar.Controls
Imports Fensaro.ClsFunction

Partial Public Class D_Frm_Av_Vam_Fardi
    Inherits System.Windows.Forms.Form

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' Returns at once while the button is disabled, so a direct call to this handler does
        ' nothing then.
        If SaveToolStripButton.Enabled = False Then Exit Sub


        ' The year must be non-empty and at least four characters long. This check runs before any
        ' database access, because later queries use Val(t8.Text) as the year.
        If t8.Text.Trim = "" Or t8.Text.Length < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا سال را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t8.Focus() : Exit Sub
        Else


            Dim dt As New DataTable
            ' Looks for payroll rows for the person in t4.Tag with magdar>0 at or after the chosen
            ' start month. For example, year 1402 with c1 at index 5 gives month 6. That matches
            ' rows for 1402 with mah_jari 6 or later, and any row with a later year.
            dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_p='" & Convert.ToString(t4.Tag).Trim.Replace("'", "''") & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  magdar>0 AND((sal_jari='" & Val(t8.Text) & "' and mah_jari>='" & (Val(c1.SelectedIndex + 1)).ToString & "')or sal_jari>'" & Val(t8.Text) & "') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ' If payroll already covers that period, the loan itself cannot be changed. Only the
            ' geyre_faal flag of record t1 is written, from ch1 ("1" or "0"), and the form is
            ' reset.
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Dim ghyr_faal As String = "0" : If ch1.Checked Then ghyr_faal = "1"

                objDbfunctions.FunQry(" update p_av_vam_fardiA  set   geyre_faal=" & ghyr_faal & "  where  shomare ='" & Val(t1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", DataType.DataTable)
                newToolStripButton_Click(Nothing, Nothing)
                Exit Sub
            End If
            ' The entered date is converted with shamsi_to_miliadi.tabdil, and the result is
            ' tested with IsDate. An input that does not convert to a valid date stops the save.
            If Not IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus() : Exit Sub
            ElseIf t3.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا وام مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t3.Focus() : Exit Sub
            ElseIf t4.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شخص مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t4.Focus() : Exit Sub
            ElseIf t5.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ وام را وارد  نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t5.Focus() : Exit Sub
            ElseIf t6.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ قسط را وارد  نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Focus() : Exit Sub
            ElseIf t8.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا سال شروع قسط را وارد  نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t8.Focus() : Exit Sub
            End If
            ' The cheque fields are checked only when control_shomare_chek is set and g2, k2, m2
            ' and set_narmafzar.NoeMali match one of these two exact combinations.
            If control_shomare_chek And ((g2 = 1 And k2 = 11 And m2 = 2 And set_narmafzar.NoeMali = 1) Or (g2 = 1 And k2 = 12 And set_narmafzar.NoeMali = 3)) Then 'همراه چک
                ' test_sh_chek returning False stops the save before the cheque date and payee
                ' fields are read.
                If test_sh_chek() = False Then Exit Sub


                If Not IsDate(shamsi_to_miliadi.tabdil(Trim(tt12.Text))) Then
                    Pmsgbox.ShowMessage(1, "لطفا تاریخ چک را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.tt12.Focus() : Exit Sub
                ElseIf Trim(tt15.Text) = "" And control_shomare_chek Then
                    Pmsgbox.ShowMessage(1, "لطفا در وجه را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.tt15.Focus() : Exit Sub
                End If
            End If

            ' Both the ASCII comma and the Arabic comma are removed before Val. Val stops at the
            ' first separator, so "1,500,000" would otherwise read as 1 and not 1500000.
            If Val(t6.Text.Replace(",", "").Replace("،", "")) > Val(t5.Text.Replace(",", "").Replace("،", "")) Then
                Pmsgbox.ShowMessage(1, "مبلغ قسط بیشتر از مبلغ وام می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Focus() : Exit Sub
            ElseIf C2.SelectedIndex = 0 Then


                If g1 = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا حساب دریافت کننده را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t9.Focus() : Exit Sub
                ElseIf g2 = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا حساب محل پرداخت را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t10.Focus() : Exit Sub
                End If
            Else


                If g1 = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا حساب را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t9.Focus() : Exit Sub
                End If
            End If

            ' A return value of 7 is the No answer, which cancels the save with nothing written.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = 7 Then Exit Sub
            ' Whether the record already exists decides between insert and update. dt is reused
            ' here. Columns 1 and 2 (sale_geste, mah_geste) and shomarechek are read later from
            ' this result.
            dt = objDbfunctions.FunQry("SELECT shomare ,sale_geste,mah_geste,shomarechek  from  p_av_vam_fardiA where shomare ='" & Val(t1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", DataType.DataTable)
            ' An empty or non-numeric t1 gives 0, which marks a new record that needs a number.
            Dim mshomare As Integer = Val(t1.Text)
            Dim cm1 As New SqlClient.SqlCommand
            cm1.Connection = setcon()
            If dt.Rows.Count < 1 Then
                Dim dt2 As New DataTable
                ' A new number is the highest shomare in the current scope plus one. With no rows,
                ' MAX gives NULL, which becomes "", then 0, so the first record gets number 1. A
                ' non-zero t1 that is not in the table is inserted under that number as it stands.
                If mshomare = 0 Then
                    dt2 = objDbfunctions.FunQry("SELECT max(shomare)   from  p_av_vam_fardiA where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", DataType.DataTable)
                    mshomare = Val(dt2.Rows(0)(0).ToString) + 1
                End If
                ' The insert is built in one branch and the update in the other. Both use the same
                ' parameter names, so the shared values added after this If fill either statement.
                cm1.CommandText = "insert into p_av_vam_fardiA(shomare, tarikh, name_vam, code_p, code_g, code_k, code_m, code_t, code_t2, gv1, zv1, m11, m21, m31, mablage_vam, mablage_gest, tedad_gest, sale_geste,mah_geste, geyre_faal, sabt, flag,       code_g2, code_k2, code_m2, code_t12, code_t22, gv21, zv22, m12, m22, m32,Noe, code_a, code_sh, code_b, code_da, code_dy,shomarechek,datechek,darvach)" & _
                    "values(@shomare, @tarikh, @name_vam, @code_p, @code_g, @code_k, @code_m, @code_t, @code_t2, @gv1, @zv1, @m11, @m21, @m31, @mablage_vam, @mablage_gest, @tedad_gest, @sale_geste,@mah_geste, @geyre_faal, @sabt, @flag, @code_g2, @code_k2, @code_m2, @code_t12, @code_t22, @gv21, @zv22, @m12, @m22, @m32,@Noe, @code_a, @code_sh, @code_b, @code_da, @code_dy,@shomarechek,@datechek,@darvach)"
                ' Only the insert takes shomare and the scope values as parameters. The update
                ' puts them as literal text in its WHERE clause and leaves them unchanged.
                cm1.Parameters.AddWithValue("@shomare", mshomare)
                cm1.Parameters.AddWithValue("@code_a", set_data.code_a)
                cm1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cm1.Parameters.AddWithValue("@code_b", set_data.code_b)
                cm1.Parameters.AddWithValue("@code_da", set_data.code_da)
                cm1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' In this update, flag is set from @sabt, so an updated record gets flag 1. A new
                ' insert gets @flag 0. The @flag parameter is still added, but this statement does
                ' not use it.
                cm1.CommandText = " update p_av_vam_fardiA set " & _
                    " tarikh=@tarikh, name_vam=@name_vam, code_p=@code_p, code_g=@code_g, code_k=@code_k, code_m=@code_m, code_t=@code_t, code_t2=@code_t2, gv1=@gv1, zv1=@zv1, m11=@m11, " & _
                    "m21=@m21, m31=@m31 , mablage_vam=@mablage_vam, mablage_gest=@mablage_gest, tedad_gest=@tedad_gest, sale_geste=@sale_geste,mah_geste=@mah_geste, geyre_faal=@geyre_faal, sabt=@sabt, flag=@sabt,       code_g2=@code_g2, code_k2=@code_k2, code_m2=@code_m2, code_t12=@code_t12, code_t22=@code_t22, gv21=@gv21, zv22=@zv22, m12=@m12, " & _
                    "m22=@m22, m32=@m32 ,Noe=@Noe,shomarechek=@shomarechek,datechek=@datechek,darvach=@darvach where  shomare ='" & Val(t1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "
                ''''کنترل پاس بودن حقوق
                Dim dt1 As New DataTable
                ' Repeats the payroll check against the start that is already stored, not the one
                ' just entered. Stored mah_geste is the zero-based c1 index, so +1 turns it into a
                ' 1-based month. For example, a stored 4 is checked as month 5.
                dt1 = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_p='" & t4.Tag.ToString.Trim.Replace("'", "''") & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  magdar>0 AND((sal_jari='" & Val(dt.Rows(0)(1).ToString) & "' and mah_jari>='" & (Val(dt.Rows(0)(2).ToString) + 1).ToString & "')or sal_jari>'" & Val(dt.Rows(0)(1).ToString) & "') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
                If dt1.Rows.Count > 0 Then
                    ' Unlike the check at the top, this case saves nothing, not even the
                    ' geyre_faal flag.
                    Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' The update is blocked when voucher number tt10 is already posted (sabt_m='1') in
                ' the current fiscal year id_salmali.
                dt1 = objDbfunctions.FunQry("select code_s from sanad1 where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(tt10.Text) & "' and sabt_m='1'", DataType.DataTable)
                If dt1.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "سند فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If

            ' These parameters are shared by both statements. They must be added after the If,
            ' because the If has already chosen CommandText.
            cm1.Parameters.AddWithValue("@tarikh", t2.Text)
            cm1.Parameters.AddWithValue("@name_vam", t3.Text)
            cm1.Parameters.AddWithValue("@code_p", t4.Tag)
            cm1.Parameters.AddWithValue("@code_g", g1)
            cm1.Parameters.AddWithValue("@code_k", k1)
            cm1.Parameters.AddWithValue("@code_m", m1)
            cm1.Parameters.AddWithValue("@code_t", t11)
            cm1.Parameters.AddWithValue("@code_t2", t21)

            cm1.Parameters.AddWithValue("@gv1", gv1)
            cm1.Parameters.AddWithValue("@zv1", zv1)
            cm1.Parameters.AddWithValue("@m11", m11)
            cm1.Parameters.AddWithValue("@m21", m21)
            cm1.Parameters.AddWithValue("@m31", m31)

            cm1.Parameters.AddWithValue("@mablage_vam", Val(t5.Text.Replace(",", "").Replace("،", "")))
            cm1.Parameters.AddWithValue("@mablage_gest", Val(t6.Text.Replace(",", "").Replace("،", "")))
            cm1.Parameters.AddWithValue("@tedad_gest", Val(t7.Text.Replace(",", "").Replace("،", "")))
            cm1.Parameters.AddWithValue("@sale_geste", Val(t8.Text.Replace(",", "").Replace("،", "")))
            ' mah_geste is stored as the zero-based c1 index. The schedule below uses
            ' c1.SelectedIndex + 1, so the header and the installment rows count months
            ' differently.
            cm1.Parameters.AddWithValue("@mah_geste", c1.SelectedIndex)
            ' ch1.Checked is passed as a Boolean here. The early branch above writes the same
            ' column as the literal 0 or 1.
            cm1.Parameters.AddWithValue("@geyre_faal", ch1.Checked)
            cm1.Parameters.AddWithValue("@sabt", 1)
            cm1.Parameters.AddWithValue("@flag", 0)
            cm1.Parameters.AddWithValue("@code_g2", g2)
            cm1.Parameters.AddWithValue("@code_k2", k2)
            cm1.Parameters.AddWithValue("@code_m2", m2)
            cm1.Parameters.AddWithValue("@code_t12", t12)
            cm1.Parameters.AddWithValue("@code_t22", t22)

            cm1.Parameters.AddWithValue("@gv21", gv2)
            cm1.Parameters.AddWithValue("@zv22", zv2)
            cm1.Parameters.AddWithValue("@m12", m12)
            cm1.Parameters.AddWithValue("@m22", m22)
            cm1.Parameters.AddWithValue("@m32", m32)
            ' Noe stores the C2 index. This is the same index that decides which accounts are
            ' required and whether the voucher dialog opens.
            cm1.Parameters.AddWithValue("@Noe", C2.SelectedIndex)
            cm1.Parameters.AddWithValue("@shomarechek", tt11.Text)
            cm1.Parameters.AddWithValue("@datechek", tt12.Text)
            cm1.Parameters.AddWithValue("@darvach", tt15.Text)

            Try

                ' The header row is written before its installments. If a later statement throws,
                ' the header stays written, and the schedule may be only partly rebuilt.
                cm1.ExecuteNonQuery()
                ' Only an update of a record that already had a cheque number (read into dt before
                ' this write) clears that cheque.
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0).Item("shomarechek").ToString) > 0 Then
                        Dim dtc As New DataTable
                        ' The cheque is looked up with the current g2, k2, m2, t12 and t22 values
                        ' and the old cheque number.
                        dtc = objDbfunctions.FunQry(" select mablag from moror_dasta_chek    where code_gb ='" & Val(g2) & "'  and  code_kb ='" & Val(k2) & "'and code_mb ='" & Val(m2) & "' and  code_tb ='" & Val(t12) & "'and  code_t2b ='" & Val(t22) & "'   and sh_chek='" & Val(dt.Rows(0).Item("shomarechek").ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
                        If dtc.Rows.Count > 0 Then
                            Dim cm4c As New SqlClient.SqlCommand
                            cm4c.Connection = setcon()
                            With cm4c
                                ' Resets the cheque row: amount 0, blank date and payee name, zero
                                ' account and group codes, and vazeat "0".
                                .CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat ,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d  where code_gb ='" & g2 & "'  and  code_kb ='" & k2 & "'and code_mb ='" & m2 & "' and  code_tb ='" & t12 & "' and  code_t2b ='" & t22 & "' and sh_chek='" & Val(dt.Rows(0).Item("shomarechek").ToString) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                                .CommandType = CommandType.Text
                                .Parameters.AddWithValue("@mablag", 0)
                                .Parameters.AddWithValue("@date_ch", "")
                                .Parameters.AddWithValue("@code_dar", 0)
                                .Parameters.AddWithValue("@name_dar", "")

                                .Parameters.AddWithValue("@code_g_dar", 0)
                                .Parameters.AddWithValue("@code_k_dar", 0)
                                .Parameters.AddWithValue("@code_m_dar", 0)
                                .Parameters.AddWithValue("@code_t_dar", 0)

                                .Parameters.AddWithValue("@vazeat", "0")
                                .Parameters.AddWithValue("@code_t2_dar", 0)
                                .Parameters.AddWithValue("@code_goroh_d", 0)
                                .Parameters.AddWithValue("@code_zirgoroh_d", 0)
                                .ExecuteNonQuery()
                            End With

                        End If
                    End If
                End If
                Dim y_p As Integer = 0
                ' The schedule starts at the entered year and the 1-based month that follows the
                ' c1 selection.
                Dim s_f As Integer = Val(t8.Text)
                Dim m_f As Integer = c1.SelectedIndex + 1
                ' All installments for this record are deleted first, so each save replaces the
                ' schedule instead of adding to it.
                objDbfunctions.FunQry("delete    from  p_av_vam_fardiATakhsis  where shomare='" & mshomare & "'  and    code_a='" & set_data.code_a & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
                Dim mam As Double = Val(t5.Text.Replace(",", "").Replace("،", ""))
                Dim ps As Double = Val(t6.Text.Replace(",", "").Replace("،", ""))

                ' t7 installments are written. An empty or zero t7 makes the range 0 To -1, so no
                ' rows are written.
                For y_p = 0 To Val(t7.Text.Replace(",", "").Replace("،", "")) - 1
                    ' The last installment, or any point where the remaining amount is below the
                    ' installment, takes what is left. For a loan of 1000000 with an installment
                    ' of 300000: four installments give 300000, 300000, 300000 and 100000. Three
                    ' give 300000, 300000 and 400000. Five add a final row of 0.
                    If mam < ps Or y_p = Val(t7.Text.Replace(",", "").Replace("،", "")) - 1 Then ps = mam

                    Dim cm4 As New SqlClient.SqlCommand
                    cm4.Connection = setcon()
                    With cm4
                        .CommandText = "insert into p_av_vam_fardiATakhsis(shomare, code_a, code_sh, code_b, code_da, code_dy, sale_geste,mah_geste, mablage_vam, mablage_gest, mablage_mande, Vazeyat" & _
                        ")values(@shomare, @code_a, @code_sh, @code_b, @code_da, @code_dy, @sale_geste,@mah_geste, @mablage_vam, @mablage_gest, @mablage_mande, @Vazeyat" & _
                        ")"
                        .Parameters.AddWithValue("@shomare", mshomare)
                        .Parameters.AddWithValue("@code_a", set_data.code_a)
                        .Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        .Parameters.AddWithValue("@code_b", set_data.code_b)
                        .Parameters.AddWithValue("@code_da", set_data.code_da)
                        .Parameters.AddWithValue("@code_dy", set_data.code_dy)


                        .Parameters.AddWithValue("@sale_geste", s_f)
                        .Parameters.AddWithValue("@mah_geste", m_f)
                        ' The loan amount and the installment amount columns both get the
                        ' installment value, and the remaining-amount column starts at 0.
                        .Parameters.AddWithValue("@mablage_vam", ps)
                        .Parameters.AddWithValue("@mablage_gest", ps)
                        .Parameters.AddWithValue("@mablage_mande", 0)
                        ' Each new row gets the fixed unpaid status text.
                        .Parameters.AddWithValue("@Vazeyat", "پرداخت نشده")
                        .ExecuteNonQuery() : mam = mam - ps
                        ' The month rolls over after 12, so a row for month 12 of 1402 is followed
                        ' by month 1 of 1403. In this single-line If, both statements before Else
                        ' run only in the month-12 case.
                        If m_f = 12 Then s_f += 1 : m_f = 1 Else m_f += 1
                    End With
                Next
                ' shomareasli is set to the saved number before the voucher dialog opens.
                shomareasli = mshomare
                If C2.SelectedIndex = 0 Then
                    ' The dialog opens only when C2 is at index 0. ShowDialog blocks until the
                    ' user closes it, and the default form instance is disposed afterwards.
                    M_Frm_As_Asnad_Riz_Sabt.ShowDialog() : M_Frm_As_Asnad_Riz_Sabt.Dispose()
                End If

            Catch ex As Exception
                ' A statement that threw is shown before the form is reset below, so the failure
                ' is not taken for a save.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

            ' The form is reset after a successful save, and also after a failure that was shown
            ' in the Catch block.
            newToolStripButton_Click(Nothing, Nothing)

        End If
    End Sub


End Class
