' Validates and saves one person's monthly payroll entries for a period keyed by the t1, t3 and c1
' values and the person code in t6, then runs the salary calculation and keeps or discards its
' results. sabt runs in a fixed order: input and database preconditions, insertion of grid rows
' that are not yet stored, fiscal-year, work-calendar and voucher checks, a confirmation, then the
' calculation through the shared G_Frm_M_gozaresh_Hogog_M0A instance. It relies on form-level
' state such as code_a, code_sh, code_b, code_da, code_dy, olaviat, sh_hokm and dt, which every
' query uses to scope or hold its rows. If a post-calculation check fails, the saved
' p_M_Mohasebe_Hogog and p_M_Mohasebe_Moavage rows for the period are deleted, so a rejected
' calculation leaves no result behind.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Janus.Windows.GridEX

Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

    Private Sub sabt()
        Lev()

        ' code_p is set from t6 before the enabled check, so it changes even when the save goes no
        ' further.
        code_p = t6.Text.Trim
        ' When ToolStripButton4 is disabled, nothing is validated or written.
        If ToolStripButton4.Enabled = False Then Exit Sub

        Try
            ' Committing the current cell edit lets the grid loops below read the value just typed
            ' instead of the old one. Any error here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' Val gives 0 for blank or non-numeric text, so an empty box fails these checks the same
        ' way a literal zero does.
        If Val(t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If

        If Val(t6.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد پرسنل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If

        ' The month number is SelectedIndex + 1, so index 2 gives month 3. With t3 = 1402 this
        ' finds finalized rows (sabt='1') for months after 3 in 1402 or for any later year. A
        ' calculation saved for a later period blocks saving this one.
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  sabt='1' AND((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val(c1.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t3.Text) & "')  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If

        If DataGridView1.Rows.Count > 0 Then 'res_alhesab
            ' dg_end_edite runs on every row only when code_personel is non-empty. A failure on
            ' one row is ignored, and the loop moves on to the next row.
            If Not code_personel = "" Then
                For i = 0 To (DataGridView1.Rows.Count - 1)
                    Try
                        dg_end_edite(i, True)
                    Catch ex As Exception

                    End Try
                Next
            End If
            Dim dt1 As New System.Data.DataTable
            ' At least one stored row for this period and person must have a positive magdar and a
            ' name containing one of the two labels. Otherwise the save stops before any grid row
            ' is inserted.
            dt1 = objDbfunctions.FunQry("select sal_jari,mah_jari from p_Ev_Etelaate_Mahane where code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    AND sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "' and  code_p=N'" & Trim(t6.Text).Replace("'", "''") & "'  and (name like N'%کارکرد عادی%' or name like N'%مرخصی استحقاقی%') and magdar>'0' ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا کارکرد عادی یا مرخصی استحقاقی را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)

                Exit Sub
            End If
            ' A p_avmazaya_mohasebat row for the name 'کارکرد موثر' must exist under the same
            ' scope. Without it the save stops.
            dt1 = objDbfunctions.FunQry(" SELECT ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam=" & Val(t1.Text) & "  and   name_mazaya=N'کارکرد موثر'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای کارکرد موثر خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)

                Exit Sub
            End If

            ' Only grid rows whose column 2 text is exactly 'علی الحساب' are written here. All
            ' other rows are left to the calls that follow.
            For i = 0 To (DataGridView1.Rows.Count - 1)

                If Trim(DataGridView1.Rows(i).Cells(2).Value.ToString) = "علی الحساب" Then

                    Try

                        ' An existing row counts as a duplicate when it matches on the first
                        ' character of noe (grid column 0) and has the same name. A second grid
                        ' row with the same leading character is therefore skipped.
                        dt = objDbfunctions.FunQry("select code_estakhdam from p_Ev_Etelaate_Mahane  where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(t6.Text).Replace("'", "''") & "' and substring(noe,1,1)=N'" & Trim(Mid(DataGridView1.Rows(i).Cells(0).Value.ToString, 1, 1)).Replace("'", "''") & "' and  name=N'علی الحساب'  ", ClsFunction.DataType.DataTable)
                        Dim sqlCmd As New SqlClient.SqlCommand
                        ' The command gets its connection from ClsFunction.setcon and uses it
                        ' directly with ExecuteNonQuery.
                        sqlCmd.Connection = ClsFunction.setcon()
                        sqlCmd.CommandType = CommandType.Text
                        If dt.Rows.Count < 1 Then

                            ' The new row is stored finalized (sabt 1, flag 0) with moavage 0.
                            ' magdar comes from grid column 3 and code_makhfi from column 5, and
                            ' olaviat and sh_hokm come from the form state.
                            sqlCmd.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            sqlCmd.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                            sqlCmd.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                            sqlCmd.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                            sqlCmd.Parameters.AddWithValue("@code_p", Trim(t6.Text))
                            sqlCmd.Parameters.AddWithValue("@olaviat", olaviat)
                            sqlCmd.Parameters.AddWithValue("@sh_hokm", sh_hokm)
                            sqlCmd.Parameters.AddWithValue("@noe", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                            sqlCmd.Parameters.AddWithValue("@name", Trim(DataGridView1.Rows(i).Cells(2).Value.ToString))
                            sqlCmd.Parameters.AddWithValue("@code_makhfi", Trim(DataGridView1.Rows(i).Cells(5).Value.ToString))
                            sqlCmd.Parameters.AddWithValue("@sabt", 1)
                            sqlCmd.Parameters.AddWithValue("@flag", 0)
                            sqlCmd.Parameters.AddWithValue("@magdar", Val(DataGridView1.Rows(i).Cells(3).Value.ToString))
                            sqlCmd.Parameters.AddWithValue("@moavage", 0)
                            sqlCmd.Parameters.AddWithValue("@code_a", code_a)
                            sqlCmd.Parameters.AddWithValue("@code_sh", code_sh)
                            sqlCmd.Parameters.AddWithValue("@code_b", code_b)
                            sqlCmd.Parameters.AddWithValue("@code_da", code_da)
                            sqlCmd.Parameters.AddWithValue("@code_dy", code_dy)
                            sqlCmd.ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        ' An error shows its message and ends the save. Rows inserted by earlier
                        ' loop passes stay in the table.
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        Exit Sub
                    End Try
                End If
            Next
        End If

        ' personel_motabar_entakhbi runs with the year, month number and Val(t1) before olaviat
        ' and sh_hokm are stamped on this period's rows below.
        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))

        ' Every row of this person and period gets the current olaviat and sh_hokm values,
        ' including rows written before this save.
        objDbfunctions.FunQry("update   p_Ev_Etelaate_Mahane set olaviat='" & olaviat & "',sh_hokm='" & sh_hokm & "' where   code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(t6.Text).Replace("'", "''") & "'", ClsFunction.DataType.DataTable)

        ' After the inserts, at least one row must have a positive magdar. If none does, the form
        ' is reported empty and nothing is calculated.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If


        ' The probe date is t3, then the text from DateFunction.set_mah for the month, then day
        ' 01, compared as strings with shoro and payan. If set_mah returns "03" for month 3 and t3
        ' is 1402, the probe is 1402/03/01, and the fiscal year whose range covers it is selected.
        dt = objDbfunctions.FunQry("select code from p_sal_mali where shoro<='" & Trim(t3.Text).Replace("'", "''") & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/01' and payan>='" & Trim(t3.Text).Replace("'", "''") & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/01'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' salmali stays 0 when no fiscal year covers the probe date. The calendar check below then
        ' matches only rows stored with salmali 0.
        Dim salmali As Integer = 0
        If dt.Rows.Count > 0 Then
            salmali = Val(dt.Rows(0).Item(0).ToString)
        End If
        ' A work-calendar row must exist for this fiscal year and month with positive saat or
        ' dagige. Its fiscal year must also lie within t3/01/01 to t3/12/30. Otherwise the save
        ' stops.
        dt = objDbfunctions.FunQry("select salmali from p_tagvim_datagrid where  salmali='" & salmali & "' and code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and mah='" & Val(c1.SelectedIndex + 1).ToString & "' and (saat> '0' or  dagige> '0' )and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and salmali in (select code from p_sal_mali where  shoro>='" & Trim(t3.Text).Replace("'", "''") & "/01/01' and  payan<='" & Trim(t3.Text).Replace("'", "''") & "/12/30'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق تقویم کاری ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If
        Dim sh_sanad As String
        Dim sph_sanad As String
        ' The voucher check runs only when set_narmafzar.NoeMali is non-zero. Its key is
        ' "shr_<year>_<set_mah month>_<t1>". An existing sanad2 row with that noe_atf blocks the
        ' save. sph_sanad is built the same way.
        If set_narmafzar.NoeMali <> 0 Then

            sh_sanad = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
            sph_sanad = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & sh_sanad.Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If
        End If
        ' The warning prompt appears only when magdar_alalhasab is positive and smaller than
        ' magdar_pay_alalhasab. For example, 500 against 800 takes this branch, while 0 or 900
        ' take the plain confirmation.
        If magdar_alalhasab < magdar_pay_alalhasab And magdar_alalhasab > 0 Then


            If Pmsgbox.ShowMessage(1, "مبلغ علی الحساب بیشتر از مبلغ علی الحساب مانده می باشد آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        Else


            ' Only in this branch, after the user confirms, are rows for this person and period
            ' under a different code_estakhdam deleted. After the warning prompt they stay.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            objDbfunctions.FunQry(" delete from p_Ev_Etelaate_Mahane where code_estakhdam<>" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        End If
        ' id_max takes the calculator's max_id, and sum_moavag is reset to 0, before sabt_moavage
        ' runs. mohasebe_moavage is True only during that call and is set back to False right
        ' after it.
        id_max = G_Frm_M_gozaresh_Hogog_M0A.max_id
        sum_moavag = 0
        G_Frm_M_gozaresh_Hogog_M0A.mohasebe_moavage = True

        sabt_moavage()
        G_Frm_M_gozaresh_Hogog_M0A.mohasebe_moavage = False
        Try
            ' frm_lode_aval must run before olaviat_hokm is assigned and frm_lode is called.
            ' frm_lode receives the same year, month and person, plus t7 and olaviat. An exception
            ' here ends the save without the result deletes used by the checks below.
            G_Frm_M_gozaresh_Hogog_M0A.frm_lode_aval(Trim(t3.Text), (Val(c1.SelectedIndex) + 1).ToString, Val(t1.Text), Trim(t6.Text))
            G_Frm_M_gozaresh_Hogog_M0A.olaviat_hokm = olaviat
            G_Frm_M_gozaresh_Hogog_M0A.frm_lode(Trim(t6.Text), Trim(t7.Text), Trim(t3.Text), (Val(c1.SelectedIndex) + 1).ToString, Val(t1.Text), olaviat)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End Try

        ' A non-empty test_koli_abartat_sharti names the failing conditions in the message. The
        ' rows just calculated in p_M_Mohasebe_Hogog are then deleted, along with the
        ' p_M_Mohasebe_Moavage rows whose sal_moaser and mah_moaser match this period.
        If Not G_Frm_M_gozaresh_Hogog_M0A.test_koli_abartat_sharti = "" Then
            Pmsgbox.ShowMessage(1, " عبارات شرطی عوامل حقوقی (" & G_Frm_M_gozaresh_Hogog_M0A.test_koli_abartat_sharti & ") نادرست می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            Exit Sub
        Else
            ' If test_hadagal_hadaksar_mabalg_mashmol_bime is False, the same two deletes undo the
            ' calculation.
            If Not G_Frm_M_gozaresh_Hogog_M0A.test_hadagal_hadaksar_mabalg_mashmol_bime Then
                Pmsgbox.ShowMessage(1, "مبلغ دستمزد روزانه  بیمه تامین اجتماعی از حداقل حقوق کوچکتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                Exit Sub
            Else
                ' If mohasebe_hogog is False, the save ends with no message and no deletes, so any
                ' rows it wrote remain.
                If Not G_Frm_M_gozaresh_Hogog_M0A.mohasebe_hogog Then
                    Exit Sub
                Else
                    ' If test_karkart_moaser_ba_tagvim is False, the same rollback deletes run
                    ' before the save ends.
                    If Not G_Frm_M_gozaresh_Hogog_M0A.test_karkart_moaser_ba_tagvim Then
                        Pmsgbox.ShowMessage(1, "کارکرد موثر از تقویم کاری بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

                        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                        Exit Sub
                    Else
                        Dim ff As Integer = G_Frm_M_gozaresh_Hogog_M0A.khalese_pardakhti
                        ' A negative khalese_pardakhti does not block the save by itself. Only a
                        ' No answer triggers the rollback deletes, and Yes continues with the
                        ' negative result kept.
                        If G_Frm_M_gozaresh_Hogog_M0A.khalese_pardakhti < 0 Then
                            If Pmsgbox.ShowMessage(1, "خالص پرداختی کوچکتر از صفر می باشد آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.No Then


                                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

                                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)


                                Exit Sub
                            End If
                        End If
                        Try

                            ' Accepted results set sabt='1' and flag='0' on all of this period's
                            ' entries for the person. A failure here is ignored.
                            objDbfunctions.FunQry("update p_Ev_Etelaate_Mahane set  sabt='1',flag='0' where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Catch ex As Exception
                        End Try

                        Try

                            ' The FrmFlag row matched by this form's name, code_karbar, salmali 0
                            ' and the key "t1/t3/month/t6" is removed through FunQry_sys. With t1
                            ' = 5, t3 = 1402, month 3 and t6 = 12, the key is "5/1402/3/12".
                            ' Errors are ignored.
                            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar.ToString & " and code ='" & t1.Text.Replace("'", "''") & "/" & t3.Text.Replace("'", "''") & "/" & (c1.SelectedIndex + 1).ToString.Trim & "/" & Trim(t6.Text).Replace("'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                        Catch ex As Exception
                        End Try

                        If Not Trim(t6.Text) = "" Then
                            ' s_code_p is a filter fragment that selects code_p values greater
                            ' than the current one, in code_p order. With an empty t6 the filter
                            ' is blank and t7 is cleared.
                            s_code_p = "  and  code_p > '" & Trim(t6.Text).Replace("'", "''") & "' order by code_p "
                        Else
                            s_code_p = ""
                            t7.Clear()
                        End If

                        ' ediet_aval is set to True just before personel_motabar_entakhbi and
                        ' dg_show run.
                        ediet_aval = True
                        Dim code_p_ As String
                        ' code_p_ keeps the person code from before the call, so the comparison
                        ' below can tell whether t6 changed.
                        code_p_ = Trim(t6.Text)
                        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
                        Dim code_p_1_ As String
                        code_p_1_ = Trim(t6.Text)
                        ' t6 is cleared and then given back its own current text before dg_show
                        ' runs.
                        t6.Clear()
                        t6.Text = code_p_1_
                        dg_show()

                        ' When t6 still holds the same code after the call, the finalize update
                        ' runs again on the refreshed data for that person.
                        If code_p_ = Trim(t6.Text) Then
                            Try

                                objDbfunctions.FunQry("update p_Ev_Etelaate_Mahane set  sabt='1',flag='0' where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Trim(t6.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            Catch ex As Exception
                            End Try

                        End If

                        ' set_sabt and Lev run only on this fully accepted path. Focus then
                        ' returns to t3 with its text selected.
                        set_sabt()
                        Lev()

                        t3.Focus()
                        t3.SelectAll()

                    End If

                End If
            End If
        End If
    End Sub
End Class
