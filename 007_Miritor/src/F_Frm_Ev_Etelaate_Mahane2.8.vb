' Deletes one employee's payroll data for a single month: the employee code comes from t1, the
' year from t3, and the month is c1's selected index plus one. The delete method first runs a
' chain of guards, and each failing guard shows an error and exits. The guards require an enabled
' delete button, a nonzero code and year, no finalized later salary, no other user holding the
' record open, and no voucher or tax payment for the month. After a Yes confirmation it removes
' rows from four tables in a fixed order, clears this user's open-record flag and calls dg_show to
' refresh. Organisational codes and the user id come from set_data, and set_narmafzar.NoeMali
' decides whether the voucher checks run and whether the scope filters apply.
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Private Sub delete()
        ' The delete toolbar button acts as the gate: while it is disabled the method returns at
        ' once, so any caller follows the button's state.
        If ToolStripButton5.Enabled = False Then Exit Sub
        ' Val returns 0 for blank or non-numeric text, so an empty or non-numeric employee code is
        ' rejected here.
        If Val(t1.Text) = 0 Then
            ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' The year goes through the same Val test, so a blank year stops the delete before any
        ' query runs.
        If Val(t3.Text) = 0 Then
            ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' Looks for finalized (sabt='1') salary rows of this employee in the current organisation
        ' for a later period, meaning the same year with a later month or any later year. Example:
        ' year 1400 with index 3 selected gives month 4, and a row for 1400/5 or for 1401/1 is
        ' found and blocks the delete.
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  sabt='1' and ((sal_jari='" & Val(t3.Text) & "' and mah_jari>'" & Val(c1.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t3.Text) & "') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' A nonzero BSH skips this check, and it also skips the voucher and tax checks below, so
        ' the delete proceeds regardless of later months.
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
            ShowMessage(1, " برای ماه بعد حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' Checks the open-record registry for this form under the key code/year/month held by any
        ' other user. The first matching row's NameKarbar is named in the error.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(t1.Text) & "/" & Val(t3.Text) & "/" & Trim((c1.SelectedIndex + 1)).ToString & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' The voucher checks run only when NoeMali is nonzero; with NoeMali zero the flow goes
        ' straight to the tax-payment check.
        If set_narmafzar.NoeMali <> 0 Then
            Dim noe_atf_, NameNoeAtf As String
            ' Builds the voucher reference key "shr_<year>_<month>_<code>", with the month text
            ' produced by DateFunction.set_mah. Example: year 1400, month 4 and code 12 give
            ' "shr_1400_" + set_mah(4) + "_12". Apostrophes are doubled when the key goes into
            ' SQL.
            noe_atf_ = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text) & "") 'نوع عطف 
            NameNoeAtf = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString)

            ' With TDeh filled, only vouchers of the current organisation are searched. Otherwise
            ' sanad2 is searched across all organisations, so any of them can block.
            If TDeh.Text <> "" Then
                dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & noe_atf_.Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Else
                ' DISTINCT together with the correlated name_dy lookup yields one row per
                ' organisation name that holds this key.
                dt = objDbfunctions.FunQry("select DISTINCT  noe_atf,(select name_dy from dehyari where a.code_dy=code_dy and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_a=code_a) as n  from sanad2 as a where noe_atf = '" & noe_atf_.Replace("'", "''") & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
                    Dim Namdehyar As String = ""
                    ' Joins the organisation names with " , ", so rows "A" and "B" give "A , B".
                    For d As Integer = 0 To dt.Rows.Count - 1
                        If d = 0 Then
                            Namdehyar = dt.Rows(d).Item(1).ToString.Trim

                        Else
                            Namdehyar = Namdehyar & " , " & dt.Rows(d).Item(1).ToString.Trim
                        End If
                    Next
                    ' If every name is blank, Namdehyar stays empty and no message appears here.
                    ' The shared check below then decides.
                    If Namdehyar <> "" Then
                        ShowMessage(1, "برای دهیاری " & Namdehyar & " سند حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    End If

                End If
            End If

            ' This test serves both branches. In the TDeh branch it blocks a voucher of the
            ' current organisation; in the other branch it is reached only when the name list came
            ' out empty.
            If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
                ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        End If

        ' A tax-payment record for the same year and month in the current organisation blocks the
        ' delete. The month is SelectedIndex+1 written as text.
        dt = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where   Sal='" & Trim(t3.Text).Replace("'", "''") & "' and  mah='" & Trim((c1.SelectedIndex + 1)).ToString & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
            ShowMessage(1, "برای ماه فوق پرداخت مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        Try
            ' Commits any pending grid cell edit before the confirmation; a failure here is
            ' ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' Only an explicit No aborts. The default button is the first one, so pressing Enter
        ' continues with the delete.
        If ShowMessage(1, "آیا می خواهید اطلاعات کلیه پرسنل ماه فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        Try
            ' Where_Khas is extra scope appended to each delete. With TDeh filled it pins the
            ' delete to the current sub-codes beyond code_a.
            Dim Where_Khas As String = ""
            If TDeh.Text.Trim <> "" Then
                Where_Khas = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            End If

            Dim ds As New DataTable
            ' Reads the user's highest nonzero access level from the system database. When no rows
            ' qualify, max returns a NULL row that Val reads as 0, so no level filter is added.
            ds = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
            If ds.Rows.Count > 0 Then
                ' Levels map to columns: 5 limits code_dy, 4 code_da, 3 code_b, 2 code_sh and 1
                ' code_a. Each limit allows only the codes that UserD in Fensaro_SysAll grants
                ' this user.
                If Val(ds.Rows(0).Item(0).ToString) = 5 Then
                    Where_Khas = Where_Khas & " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog_Mohasebe.code_a=code_a and p_M_Mohasebe_Hogog_Mohasebe.code_sh=code_sh and p_M_Mohasebe_Hogog_Mohasebe.code_b=code_b and p_M_Mohasebe_Hogog_Mohasebe.code_da=code_da and p_M_Mohasebe_Hogog_Mohasebe.code_dy=code_dy  ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 4 Then
                    Where_Khas = Where_Khas & " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog_Mohasebe.code_a=code_a and p_M_Mohasebe_Hogog_Mohasebe.code_sh=code_sh and p_M_Mohasebe_Hogog_Mohasebe.code_b=code_b and p_M_Mohasebe_Hogog_Mohasebe.code_da=code_da   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 3 Then
                    Where_Khas = Where_Khas & " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog_Mohasebe.code_a=code_a and p_M_Mohasebe_Hogog_Mohasebe.code_sh=code_sh and p_M_Mohasebe_Hogog_Mohasebe.code_b=code_b    ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 2 Then
                    Where_Khas = Where_Khas & " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog_Mohasebe.code_a=code_a and p_M_Mohasebe_Hogog_Mohasebe.code_sh=code_sh   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 1 Then
                    Where_Khas = Where_Khas & " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog_Mohasebe.code_a=code_a   ) "
                End If
            End If

            ' Both the TDeh scope and the level filter survive only when NoeMali is 3. Otherwise
            ' each delete is limited by code_a plus its own key alone.
            If set_narmafzar.NoeMali <> 3 Then Where_Khas = ""

            'p_M_Mohasebe_Hogog_Mohasebe 

            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where  code_a='" & set_data.code_a & "'  " & Where_Khas & "  and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  and code_p in(select code_p from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and p_M_Mohasebe_Hogog_Mohasebe.code_a=code_a   and p_M_Mohasebe_Hogog_Mohasebe.code_sh=code_sh and p_M_Mohasebe_Hogog_Mohasebe.code_b=code_b and p_M_Mohasebe_Hogog_Mohasebe.code_da=code_da and p_M_Mohasebe_Hogog_Mohasebe.code_dy=code_dy  " & Where_Khas & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & ") ", ClsFunction.DataType.DataTable)

            ' Where_Khas is rebuilt for each table because its correlated subqueries name the
            ' table being deleted from. The previous delete must run before the parent
            ' p_M_Mohasebe_Hogog rows go, since it finds its rows through their code_p.
            Where_Khas = ""
            If TDeh.Text.Trim <> "" Then
                Where_Khas = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            End If

            ' The same access-level query runs again for each table, each time with this table's
            ' column references.
            ds = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
            If ds.Rows.Count > 0 Then

                If Val(ds.Rows(0).Item(0).ToString) = 5 Then
                    Where_Khas = Where_Khas & " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog.code_a=code_a and p_M_Mohasebe_Hogog.code_sh=code_sh and p_M_Mohasebe_Hogog.code_b=code_b and p_M_Mohasebe_Hogog.code_da=code_da and p_M_Mohasebe_Hogog.code_dy=code_dy  ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 4 Then
                    Where_Khas = Where_Khas & " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog.code_a=code_a and p_M_Mohasebe_Hogog.code_sh=code_sh and p_M_Mohasebe_Hogog.code_b=code_b and p_M_Mohasebe_Hogog.code_da=code_da   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 3 Then
                    Where_Khas = Where_Khas & " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog.code_a=code_a and p_M_Mohasebe_Hogog.code_sh=code_sh and p_M_Mohasebe_Hogog.code_b=code_b    ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 2 Then
                    Where_Khas = Where_Khas & " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog.code_a=code_a and p_M_Mohasebe_Hogog.code_sh=code_sh   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 1 Then
                    Where_Khas = Where_Khas & " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Hogog.code_a=code_a   ) "
                End If
            End If

            ' The same NoeMali gate applies to the salary table delete that follows.
            If set_narmafzar.NoeMali <> 3 Then Where_Khas = ""

            'p_M_Mohasebe_Hogog 

            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'   " & Where_Khas & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)

            ' Scope for p_Ev_Etelaate_Mahane, which is keyed like the salary table by
            ' code_estakhdam, sal_jari and mah_jari.
            Where_Khas = ""
            If TDeh.Text.Trim <> "" Then
                Where_Khas = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            End If

            ds = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
            If ds.Rows.Count > 0 Then
                If Val(ds.Rows(0).Item(0).ToString) = 5 Then
                    Where_Khas = Where_Khas & " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b and p_Ev_Etelaate_Mahane.code_da=code_da and p_Ev_Etelaate_Mahane.code_dy=code_dy  ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 4 Then
                    Where_Khas = Where_Khas & " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b and p_Ev_Etelaate_Mahane.code_da=code_da   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 3 Then
                    Where_Khas = Where_Khas & " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b    ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 2 Then
                    Where_Khas = Where_Khas & " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 1 Then
                    Where_Khas = Where_Khas & " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a   ) "
                End If
            End If

            If set_narmafzar.NoeMali <> 3 Then Where_Khas = ""
            ' Removes this employee's monthly input rows for the selected year and month within
            ' the scope built above.
            objDbfunctions.FunQry("delete from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'   " & Where_Khas & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)

            ' Scope for p_M_Mohasebe_Moavage, whose period columns are sal_moaser and mah_moaser
            ' rather than sal_jari and mah_jari.
            Where_Khas = ""
            If TDeh.Text.Trim <> "" Then
                Where_Khas = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            End If

            ds = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
            If ds.Rows.Count > 0 Then
                If Val(ds.Rows(0).Item(0).ToString) = 5 Then
                    Where_Khas = Where_Khas & " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Moavage.code_a=code_a and p_M_Mohasebe_Moavage.code_sh=code_sh and p_M_Mohasebe_Moavage.code_b=code_b and p_M_Mohasebe_Moavage.code_da=code_da and p_M_Mohasebe_Moavage.code_dy=code_dy  ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 4 Then
                    Where_Khas = Where_Khas & " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Moavage.code_a=code_a and p_M_Mohasebe_Moavage.code_sh=code_sh and p_M_Mohasebe_Moavage.code_b=code_b and p_M_Mohasebe_Moavage.code_da=code_da   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 3 Then
                    Where_Khas = Where_Khas & " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Moavage.code_a=code_a and p_M_Mohasebe_Moavage.code_sh=code_sh and p_M_Mohasebe_Moavage.code_b=code_b    ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 2 Then
                    Where_Khas = Where_Khas & " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Moavage.code_a=code_a and p_M_Mohasebe_Moavage.code_sh=code_sh   ) "
                End If
                If Val(ds.Rows(0).Item(0).ToString) = 1 Then
                    Where_Khas = Where_Khas & " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_M_Mohasebe_Moavage.code_a=code_a   ) "
                End If
            End If

            If set_narmafzar.NoeMali <> 3 Then Where_Khas = ""
            ' Removes the employee's p_M_Mohasebe_Moavage rows whose sal_moaser and mah_moaser
            ' equal the selected year and month.
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'   " & Where_Khas & "   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)

            'اطلاعات فرم فلگ 

            Try
                ' Releases this user's open-record flag, keyed by the raw code/year/month text
                ' with apostrophes doubled. It reuses the last Where_Khas, and any error is
                ' ignored so the refresh still runs.
                objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar.ToString & " and code ='" & t1.Text.Replace("'", "''") & "/" & t3.Text.Replace("'", "''") & "/" & (c1.SelectedIndex + 1).ToString.Trim & "' and salmali='0' and code_a='" & set_data.code_a & "'   " & Where_Khas & "  ", ClsFunction.DataType.DataTable)
            Catch ex As Exception

            End Try

            ' Reloads the grid once all deletes have run, so it shows the month without the
            ' removed rows.
            dg_show()
        Catch ex As Exception
            ' Any exception thrown by the deletes ends here with an in-use error message. Deletes
            ' that already completed are not reversed by this method.
            ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End Try
    End Sub
End Class
