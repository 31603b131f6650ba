' Validates a receipt entry before it is saved and returns True only when every check passes; on
' the way it deletes incomplete rows from the database. Header fields are checked first, but only
' when ch1 is checked. Next, daryaft_show and daryaft2 are queried for incomplete rows, and the
' user is asked whether to discard them. If the user agrees, the four date boxes are validated,
' incomplete rows are deleted from daryaft2, daryaft2tarikhtagir, daryaft3 and daryaft_daramad,
' the daryaft2 identity is reseeded, and db_show and db_show3 reload the data. The reloaded
' DataGridView1 rows are then checked, followed by the receipt number, total, date1 and
' zero-amount checks; every query is scoped by TextBox22 as code_d plus the form's code_a,
' code_sh, code_b, code_da, code_dy and id_salmali.
Option Compare Text
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check leaves through Exit Function before the flag is set, so the caller gets
    ''' the default Boolean value False and should save only on True.
    ''' </summary>
    Private Function sabt_ereor() As Boolean

        Try
            ' Commits any cell still being edited so the grid values read after the reload reflect
            ' what the user typed; a failure to end the edit is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Becomes True only at the very end of the date Else branch, so every path that skips that
        ' branch returns False.
        Dim etelaat_sahih As Boolean = False
        If ch1.Checked = True Then
            If Trim(t6.Text) = "" Then
                Tab2.SelectedTabIndex = 0
                Pmsgbox.ShowMessage(1, "لطفا دریافت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t5.Focus()
                Exit Function
            End If
            ' An empty t8 is accepted only when the receiver account has no linked accounts: the
            ' shared lookup form loads rows matching the five code_*_daryaftkonande values into
            ' dtab, and any row means a linked account must be picked first.
            If Trim(t8.Text) = "" Then
                Form_entakhab_hasab_vabaste11.shart = ""
                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g_daryaftkonande & "' and code_k='" & code_k_daryaftkonande & "' and  code_m='" & code_m_daryaftkonande & "' and  code_t='" & code_t_daryaftkonande & "' and code_t2='" & code_t2_daryaftkonande & "' ) "
                Form_entakhab_hasab_vabaste11.db_goroh_show()
                If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                    Form_entakhab_hasab_vabaste11.shart = ""
                    Tab2.SelectedTabIndex = 0
                    Pmsgbox.ShowMessage(1, "لطفا وابسته دریافت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t7.Focus()
                    Exit Function
                End If
            End If
            If Trim(t10.Text) = "" Then
                Tab2.SelectedTabIndex = 0
                Pmsgbox.ShowMessage(1, "لطفا درآمد را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t9.Focus()
                Exit Function
            End If
            ' Same rule for the account built from the code_*_daramad values; NoeMali 4 only
            ' changes the wording of the message, and t11 gets focus either way.
            If Trim(t12.Text) = "" Then
                Form_entakhab_hasab_vabaste11.shart = ""
                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g_daramad & "' and code_k='" & code_k_daramad & "' and  code_m='" & code_m_daramad & "' and  code_t='" & code_t_daramad & "' and code_t2='" & code_t2_daramad & "' ) "
                Form_entakhab_hasab_vabaste11.db_goroh_show()
                If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                    Form_entakhab_hasab_vabaste11.shart = ""
                    Tab2.SelectedTabIndex = 0
                    If NoeMali = 4 Then
                        Pmsgbox.ShowMessage(1, "لطفا وابسته پرداخت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        Pmsgbox.ShowMessage(1, "لطفا وابسته درآمد را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    t11.Focus()
                    Exit Function
                End If
            End If
            ' Commas are stripped before Val, so "1,250,000" reads as 1250000, while an empty or
            ' non-numeric box reads as 0 and fails; this check is skipped entirely when NoeMali is
            ' 4.
            If Val(Replace(t13.Text, ",", "")) = 0 And NoeMali <> 4 Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ نقد را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Tab2.SelectedTabIndex = 0
                t13.Focus()
                Exit Function
            End If
        End If

        Dim dtab15 As New DataTable
        Dim dtab16 As New DataTable

        Dim dtab11 As New DataTable
        Dim dtab12 As New DataTable
        ' Outside NoeMali 4, a row also counts as incomplete when any of its account codes is '0';
        ' under NoeMali 4, only the cheque fields and bank branch are checked. dtab15 covers rows
        ' whose noe_chek equals the fixed literal, and dtab16 covers all other rows, where an
        ' empty sh_jari counts only if noe_chekA is neither of the two excluded literals.
        If NoeMali <> 4 Then
            dtab15 = objDbfunctions.FunQry(" SELECT * from  daryaft_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and (sh_jari='' or mablag_chek='0' or sh_chek=''  or date_chek='' or code_g_daramad_r ='0' or  code_g_h_a ='0' or  code_g_t_a ='0' or  code_bank_shobe ='0' ) and noe_chek=N'عادی' and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)
            dtab16 = objDbfunctions.FunQry(" SELECT *  from  daryaft_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sh_jari=''  AND noe_chekA <> N'ضمانتامه بانکی'  AND noe_chekA <> N'سفته') or mablag_chek='0' or sh_chek=''  or   code_g_h_a ='0' or  code_g_t_a ='0' ) and noe_chek <> N'عادی' and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)

        Else
            dtab15 = objDbfunctions.FunQry(" SELECT * from  daryaft_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and (sh_jari='' or mablag_chek='0' or sh_chek=''  or date_chek='' or  code_bank_shobe ='0' ) and noe_chek=N'عادی' and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)
            dtab16 = objDbfunctions.FunQry(" SELECT *  from  daryaft_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sh_jari=''  AND noe_chekA <> N'ضمانتامه بانکی'  AND noe_chekA <> N'سفته') or mablag_chek='0' or sh_chek=''   ) and noe_chek <> N'عادی' and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)

        End If
        dtab11 = objDbfunctions.FunQry(" SELECT *  from  daryaft3  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ( mablag_nagd='0'  ) and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)
        ' Finds rows whose h_a account is marked noe_vabaste=1 in code_hasab for the same year and
        ' codes while code_gv_h_a is still 0, meaning a required linked account was never chosen.
        dtab12 = objDbfunctions.FunQry(" SELECT *  from  daryaft2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_gv_h_a=0   and  code_t2_h_a in  (select code_t2 from code_hasab where noe_vabaste=1 and daryaft2.code_g_h_a=code_g  and daryaft2.code_k_h_a=code_k  and daryaft2.code_m_h_a=code_m  and daryaft2.code_t_h_a=code_t  and daryaft2.code_t2_h_a=code_t2  and daryaft2.salmali=salmali  and daryaft2.code_dy=code_dy     and daryaft2.code_da=code_da      )  and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)
        ' Only dtab15, dtab16 and dtab12 decide whether the prompt appears. Answering No returns
        ' False with nothing deleted; answering Yes lets the deletes below remove exactly these
        ' kinds of rows.
        If dtab15.Rows.Count > 0 Or dtab16.Rows.Count > 0 Or dtab12.Rows.Count > 0 Then
            If Pmsgbox.ShowMessage(1, "اطلاعات برخی از ردیفها تکمیل نمی باشد آیا می خواهید حذف شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Function
        End If

        ' A date box passes when it is empty, equals "//", or converts through tabdil to something
        ' IsDate accepts. Only the first failing box is reported: t24 lives on tab 0, the other
        ' three on tab 1. Any failure skips the Else branch, so nothing is deleted and False is
        ' returned.
        If Not IsDate(tabdil(Trim(t24.Text))) And Trim(t24.Text) <> "" And Trim(t24.Text) <> "//" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Tab2.SelectedTabIndex = 0
            t24.Focus()
        ElseIf Not IsDate(tabdil(Trim(t52.Text))) And Trim(t52.Text) <> "" And Trim(t52.Text) <> "//" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Tab2.SelectedTabIndex = 1
            t52.Focus()
        ElseIf Not IsDate(tabdil(Trim(t54.Text))) And Trim(t54.Text) <> "" And Trim(t54.Text) <> "//" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Tab2.SelectedTabIndex = 1
            t54.Focus()
        ElseIf Not IsDate(tabdil(Trim(t56.Text))) And Trim(t56.Text) <> "" And Trim(t56.Text) <> "//" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Tab2.SelectedTabIndex = 1
            t56.Focus()
        Else
            If NoeMali <> 4 Then
                ' With sabtdaramad set, rows of the fixed noe_chek type are deleted when
                ' incomplete and also when their id has no matching daryaft_daramad row for this
                ' entity and year.
                If sabtdaramad Then
                    objDbfunctions.FunQry(" delete from  daryaft2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ( sh_jari='' or mablag_chek='0' or sh_chek=''  or date_chek=''  or  code_g_h_a ='0' or  code_g_t_a ='0' or  code_bank_shobe ='0'  or    id not in ( select id from daryaft_daramad where  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )  ) and noe_chek=N'عادی' and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" delete from  daryaft2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ( sh_jari='' or mablag_chek='0' or sh_chek=''  or date_chek=''  or  code_g_h_a ='0' or  code_g_t_a ='0' or  code_bank_shobe ='0'    ) and noe_chek=N'عادی' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
                End If
                ' Deletes incomplete rows of the other cheque types, using the same criteria that
                ' built dtab16.
                objDbfunctions.FunQry(" delete from  daryaft2  where code_d=" & Val(TextBox22.Text) & " and ((sh_jari=''  AND noe_chekA <> N'ضمانتامه بانکی'  AND noe_chekA <> N'سفته') or  mablag_chek='0' or sh_chek=''  or   code_g_h_a ='0' or  code_g_t_a ='0'  ) and noe_chek <> N'عادی' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Else
                ' Under NoeMali 4 the deletes ignore account codes, matching the narrower criteria
                ' used for dtab15 and dtab16.
                objDbfunctions.FunQry(" delete from  daryaft2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ( sh_jari='' or mablag_chek='0' or sh_chek=''  or date_chek='' or  code_bank_shobe ='0'    ) and noe_chek=N'عادی' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from  daryaft2  where code_d=" & Val(TextBox22.Text) & " and ((sh_jari=''  AND noe_chekA <> N'ضمانتامه بانکی'  AND noe_chekA <> N'سفته') or  mablag_chek='0' or sh_chek='' ) and noe_chek <> N'عادی' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If

            ' Removes the rows counted in dtab12, so the condition here must stay identical to
            ' that query.
            objDbfunctions.FunQry(" delete from   daryaft2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_gv_h_a=0  and  code_t2_h_a in (select code_t2 from code_hasab where noe_vabaste=1 and daryaft2.code_g_h_a=code_g  and daryaft2.code_k_h_a=code_k  and daryaft2.code_m_h_a=code_m  and daryaft2.code_t_h_a=code_t  and daryaft2.code_t2_h_a=code_t2  and daryaft2.salmali=salmali  and daryaft2.code_dy=code_dy     and daryaft2.code_da=code_da      )  and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)
            ' Must run after the daryaft2 deletes: it removes daryaft2tarikhtagir rows whose id no
            ' longer matches a remaining daryaft2 row with noe='1' for this code_d.
            objDbfunctions.FunQry(" delete from  daryaft2tarikhtagir where code_d=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id not in (select id from  daryaft2 where code_d=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "' and noe='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from  daryaft3  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ( mablag_nagd='0'  ) and salmali='" & id_salmali & "'", ClsFunction.DataType.DataTable)
            ' Removes daryaft_daramad rows with positive ids that match no daryaft2 row for the
            ' same five entity codes; rows with id 0 or below are kept. Note that this subquery
            ' does not filter on code_d or salmali.
            objDbfunctions.funNonQry("delete from  daryaft_daramad  where  id>0 and  id not in ( select id from daryaft2 where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ")
            ' After the deletes, the SQL Server identity of daryaft2 is reseeded to
            ' max_id_daryaft(). For example, if that returns 57 and the increment is 1, the next
            ' insert gets id 58.
            objDbfunctions.FunQry("DBCC CHECKIDENT (daryaft2, RESEED, " & max_id_daryaft() & ")", ClsFunction.DataType.DataTable)
            ' Reloads the grids so the per-row checks below see only the rows that survived the
            ' deletes.
            db_show()
            db_show3()

            If DataGridView1.Rows.Count > 0 Then

                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    ' Column 9 must be filled for every row unless NoeMali is 4; the first empty
                    ' row stops validation.
                    If Trim(DataGridView1.Rows(i).Cells(9).Value.ToString) = "" And NoeMali <> 4 Then
                        Tab2.SelectedTabIndex = 0
                        Pmsgbox.ShowMessage(1, "برای حساب انتظامی حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Function
                    End If
                    ' Column 11 is checked only when the cost-centre menu item on
                    ' Form_Main_mali_a1 is enabled. The lookup filter uses the row's account codes
                    ' from columns 25 to 29 passed through Val, so "012" becomes 12, and it runs
                    ' with noe set to 4.
                    If Trim(DataGridView1.Rows(i).Cells(11).Value.ToString) = "" And Form_Main_mali_a1.تعریفمراکزهزینهToolStripMenuItem.Enabled = True And NoeMali <> 4 Then
                        Form_entakhab_hasab_vabaste11.shart = ""
                        Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "' and code_k='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and  code_m='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i).Cells(28).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(29).Value.ToString) & "' ) "
                        Form_entakhab_hasab_vabaste11.noe = 4
                        Form_entakhab_hasab_vabaste11.db_goroh_show()
                        If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                            Tab2.SelectedTabIndex = 0
                            Pmsgbox.ShowMessage(1, "برای حساب طرف انتظامی حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Function
                        End If
                        Form_entakhab_hasab_vabaste11.shart = ""

                    End If

                Next
            End If


            ' The kotrol_sh_fish setting in samat decides how an empty t14 is handled when ch1 is
            ' checked: 2 shows a warning but continues, 3 blocks the save, and any other value
            ' lets it pass silently.
            If Trim(t14.Text) = "" And ch1.Checked = True Then
                Dim kotrolsh_fish As Integer = CInt(Val(objDbfunctions.FunQry("select kotrol_sh_fish from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16).ToString))
                If kotrolsh_fish = 2 Then
                    Tab2.SelectedTabIndex = 0
                    Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                If kotrolsh_fish = 3 Then
                    Tab2.SelectedTabIndex = 0
                    Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t14.Focus()
                    Exit Function
                End If
            End If

            ' Rejects a total with more than 12 characters after commas are removed; for example,
            ' "1,234,567,890,123" leaves 13 digits and fails.
            If Len(Trim(Replace(t17.Text, ",", ""))) > 12 Then Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Function
            ' When date1 returns False, this line only moves focus to t2 and returns False; it
            ' adds no message of its own.
            If date1() = False Then t2.Focus() : Exit Function
            ' Blocks a save where both the total in t17 and the amount in t13 read as zero.
            If Val(Replace(t17.Text, ",", "")) = 0 And Val(Replace(t13.Text, ",", "")) = 0 Then Pmsgbox.ShowMessage(1, "اطلاعات کامل وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Function

            ' Reached only after every check above has passed.
            etelaat_sahih = True

        End If
        Return etelaat_sahih
    End Function

End Class
