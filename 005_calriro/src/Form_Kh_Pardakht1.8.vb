' Validates a payment document before it is saved and returns True only when every check passes;
' each earlier exit returns the default False. When ch1 is checked it first checks the payer, the
' receiver, their related sub-accounts and the cash amount. It then confirms that the default
' accounts in pish_farz exist for the cheque types in use. It offers to delete incomplete cheque
' rows and then removes incomplete and orphaned rows from pardakht2, pardakht2tarikhtagir,
' pardakht3 and pardakht_daramad. It reloads the grids and checks the rows that remain, the slip
' number, the total length and the dates. The deletions run before the later checks, so a False
' result can still leave the database changed. Option Compare Text makes the string comparisons
' here, such as those against "", case-insensitive.
Option Compare Text
Imports System.Data
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form


    Private Function sabt_ereor() As Boolean
        Try
            ' Commits any cell still being edited so the grid values read later include it; any
            ' exception from this is ignored and validation carries on.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' The flag stays False on every Exit Function path, because Exit Function returns the
        ' function's current value and a Boolean starts as False.
        Dim etelaat_sahih As Boolean = False

        ' The header fields are checked only when ch1 is checked; otherwise validation goes
        ' straight to the cheque-row checks.
        If ch1.Checked = True Then
            If Trim(t6.Text) = "" Then
                Tab2.SelectedTabIndex = 0
                Pmsgbox.ShowMessage(1, "لطفا پرداخت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t5.Focus()
                Exit Function
            End If
            ' With no related account chosen for the payer, db_goroh_show is run with a filter on
            ' the payer's five account codes. If it returns any rows, that account has related
            ' sub-accounts and one must be chosen. shart is cleared before the error exit.
            If Trim(t8.Text) = "" Then
                Form_entakhab_hasab_vabaste11.shart = ""

                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g_daryaftkonande & "' and code_k='" & code_k_daryaftkonande & "' and  code_m='" & code_m_daryaftkonande & "' and  code_t='" & code_t_daryaftkonande & "' and code_t2='" & code_t2_daryaftkonande & "' ) "
                Form_entakhab_hasab_vabaste11.db_goroh_show()
                If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                    Form_entakhab_hasab_vabaste11.shart = ""

                    Tab2.SelectedTabIndex = 0
                    Pmsgbox.ShowMessage(1, "لطفا وابسته پرداخت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t7.Focus()
                    Exit Function
                End If

            End If
            If Trim(t10.Text) = "" Then
                Tab2.SelectedTabIndex = 0
                Pmsgbox.ShowMessage(1, "لطفا دریافت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t9.Focus()
                Exit Function
            End If
            ' The same sub-account test as for the payer, applied to the receiver's five account
            ' codes.
            If Trim(t12.Text) = "" Then
                Form_entakhab_hasab_vabaste11.shart = ""

                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & code_g_daramad & "' and code_k='" & code_k_daramad & "' and  code_m='" & code_m_daramad & "' and  code_t='" & code_t_daramad & "' and code_t2='" & code_t2_daramad & "' ) "
                Form_entakhab_hasab_vabaste11.db_goroh_show()
                If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                    Form_entakhab_hasab_vabaste11.shart = ""

                    Tab2.SelectedTabIndex = 0
                    ' NoeMali only selects which of two message texts is shown; both branches then
                    ' focus t11 and exit.
                    If NoeMali = 4 Then
                        Pmsgbox.ShowMessage(1, "لطفا وابسته دریافت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        Pmsgbox.ShowMessage(1, "لطفا وابسته ریافت کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                    t11.Focus()
                    Exit Function
                End If

            End If
            ' The amount is read after the thousands separators are stripped, so "1,250" gives
            ' Val("1250") = 1250. A zero amount is rejected unless NoeMali is 4.
            If Val(Replace(t13.Text, ",", "")) = 0 And NoeMali <> 4 Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ نقد را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Tab2.SelectedTabIndex = 0
                t13.Focus()
                Exit Function
            End If

        End If

        Dim tab1 As New DataTable
        Dim tab2b As New DataTable
        Dim tab4 As New DataTable
        Dim tab3 As New DataTable

        ' If this document has any cheque rows whose noe_chek is not N'عادی', pish_farz must hold
        ' at least two rows with r of 35 or 36 and a non-empty code_h for the same branch scope
        ' and fiscal year. With fewer, the save is blocked.
        tab3 = objDbfunctions.FunQry(" SELECT * from  pardakht2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and noe_chek<>N'عادی' and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)

        If tab3.Rows.Count > 0 Then
            tab3 = objDbfunctions.FunQry("select * from pish_farz  where (r=35 or  r=36) and  code_h<>'' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
            If tab3.Rows.Count < 2 Then
                Pmsgbox.ShowMessage(1, "لطفا حساب پیش فرض را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t24.Focus()
                Exit Function
            End If
        End If

        ' Cheque rows whose noe_chek is N'عادی' need at least one pish_farz default row with r =
        ' 33.
        tab3 = objDbfunctions.FunQry(" SELECT * from  pardakht2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and noe_chek=N'عادی' and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)
        If tab3.Rows.Count > 0 Then
            tab3 = objDbfunctions.FunQry("select * from pish_farz  where (r=33 ) and  code_h<>'' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
            If tab3.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا حساب پیش فرض را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t24.Focus()
                Exit Function
            End If
        End If
        ' These queries find incomplete rows only so the user can be asked. When NoeMali is not 4,
        ' a row also counts as incomplete if its account code columns are '0'. When NoeMali is 4,
        ' only the amount, the cheque number and, for N'عادی' rows, the date are tested.
        If NoeMali <> 4 Then

            tab1 = objDbfunctions.FunQry(" SELECT * from  pardakht_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ( mablag_chek='0' or sh_chek=''  or sh_chek='0'  or date_chek='' or code_g_daramad_r ='0' or  code_g_h_a ='0' or  code_g_t_a ='0'  ) and noe_chek=N'عادی' and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)

            tab2b = objDbfunctions.FunQry(" SELECT *  from  pardakht_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ( mablag_chek='0' or sh_chek=''  or sh_chek='0' or  code_g_t_a ='0' ) and noe_chek <> N'عادی' and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)

        Else

            tab1 = objDbfunctions.FunQry(" SELECT * from  pardakht_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ( mablag_chek='0' or sh_chek=''   or sh_chek='0' or date_chek=''  ) and noe_chek=N'عادی' and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)

            tab2b = objDbfunctions.FunQry(" SELECT *  from  pardakht_show  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ( mablag_chek='0' or sh_chek=''    or sh_chek='0' ) and noe_chek <> N'عادی' and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)

        End If

        tab4 = objDbfunctions.FunQry(" SELECT *  from  pardakht3  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ( mablag_nagd='0'  ) and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)

        ' If either query found incomplete rows, answering No stops validation with False. Yes
        ' calls sabt_chek2 with the current grid row's cell 4 value and that row's index before
        ' validation goes on.
        If tab1.Rows.Count > 0 Or tab2b.Rows.Count > 0 Then
            If Pmsgbox.ShowMessage(1, "اطلاعات برخی از ردیفها تکمیل نمی باشد آیا می خواهید حذف شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Function
            Else
                sabt_chek2(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString), DataGridView1.CurrentRow.Index)
            End If

        End If

        ' An empty date or "//" is accepted. Any other text must give a valid date after tabdil
        ' converts it.
        If IsDate(tabdil(Trim(t24.Text))) = False And Trim(t24.Text) <> "" And Trim(t24.Text) <> "//" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Tab2.SelectedTabIndex = 0
            t24.Focus()
            Exit Function
        End If


        ' These deletes remove the incomplete rows. When NoeMali is not 4, the N'عادی' delete also
        ' removes rows whose id has no pardakht_daramad entry in the same scope. Their criteria
        ' are not identical to the queries shown to the user above, so they can remove rows the
        ' prompt did not count.
        If NoeMali <> 4 Then

            objDbfunctions.FunQry(" delete from  pardakht2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (  mablag_chek='0' or sh_chek=''   or sh_chek='0'  or date_chek=''  or  code_g_h_a ='0' or  code_g_t_a ='0'  or    id not in ( select id from pardakht_daramad where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )  ) and noe_chek=N'عادی' and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from  pardakht2  where code_d=" & Val(TextBox22.Text) & " and ( mablag_chek='0' or sh_chek=''  or sh_chek='0'   or   code_g_h_a ='0' or  code_g_t_a ='0'  ) and noe_chek <> N'عادی' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            objDbfunctions.FunQry(" delete from  pardakht2  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (  mablag_chek='0' or sh_chek=''  or sh_chek='0'  or date_chek=''     ) and noe_chek=N'عادی' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from  pardakht2  where code_d=" & Val(TextBox22.Text) & " and (  mablag_chek='0' or sh_chek=''  or sh_chek='0'  ) and noe_chek <> N'عادی' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        End If

        ' Removes date-change rows of this document whose id no longer matches any pardakht2 row
        ' of the same document and fiscal year with noe equal to noepay. It has to run after the
        ' pardakht2 deletes so it sees their result.
        objDbfunctions.FunQry(" delete from  pardakht2tarikhtagir where code_d=" & Val(TextBox22.Text) & " and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and id not in (select id from  pardakht2 where code_d=" & Val(TextBox22.Text) & " and salmali='" & set_data.id_salmali & "' and noe='" & noepay & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ", ClsFunction.DataType.DataTable)
        ' Removes cash rows of this document whose mablag_nagd is '0'.
        objDbfunctions.FunQry(" delete from  pardakht3  where code_d=" & Val(TextBox22.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ( mablag_nagd='0'  ) and salmali='" & set_data.id_salmali & "'", ClsFunction.DataType.DataTable)
        ' Removes pardakht_daramad rows whose id is no longer in pardakht2 anywhere in the branch
        ' scope. The filter has no document number and no fiscal year, so it covers more than the
        ' current document.
        objDbfunctions.funNonQry("delete from  pardakht_daramad  where  id not in ( select id from pardakht2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")

        ' Resets the pardakht2 identity to the value returned by max_id_daryaft. With the usual
        ' increment of 1, a return value of 120 makes the next inserted row get id 121 instead of
        ' continuing past the ids of deleted rows.
        objDbfunctions.FunQry("DBCC CHECKIDENT (pardakht2, RESEED, " & max_id_daryaft() & ")", ClsFunction.DataType.DataTable)

        ' Reloads the grids from the database so the row loop below sees only the rows that
        ' survived the deletes.
        db_show()
        db_show3()
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If (Trim(DataGridView1.Rows(i).Cells(9).Value.ToString) = "") And NoeMali <> 4 Then

                End If
                ' For each remaining row with an empty cell 11, the check runs only while the
                ' cost-centre menu item is enabled and NoeMali is not 4. The row's account codes
                ' in cells 25 to 29 are run through db_goroh_show with noe 4. If related accounts
                ' exist, the row lacks one and validation stops; shart is left set on that exit.
                If Trim(DataGridView1.Rows(i).Cells(11).Value.ToString) = "" And Form_Main_mali_a1.تعریفمراکزهزینهToolStripMenuItem.Enabled = True And NoeMali <> 4 Then

                    Form_entakhab_hasab_vabaste11.shart = ""
                    Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "' and code_k='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and  code_m='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and  code_t='" & Val(DataGridView1.Rows(i).Cells(28).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(29).Value.ToString) & "' ) "

                    Form_entakhab_hasab_vabaste11.noe = 4
                    Form_entakhab_hasab_vabaste11.db_goroh_show()
                    If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                        Tab2.SelectedTabIndex = 0
                        Pmsgbox.ShowMessage(1, "برای حساب طرف انتظامی حساب وابسته انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Function
                    End If
                    Form_entakhab_hasab_vabaste11.shart = ""

                End If
            Next

        End If

        ' With ch1 checked and no slip number in t14, the kotrol_sh_fish setting of the branch in
        ' samat decides the outcome. A value of 2 only shows a message and continues, 3 blocks the
        ' save, and any other value passes silently.
        If Trim(t14.Text) = "" And ch1.Checked = True Then
            Dim control As Integer = CInt(Val(objDbfunctions.FunQry("select kotrol_sh_fish from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16).ToString))
            If control = 2 Then
                Tab2.SelectedTabIndex = 0
                Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
            If control = 3 Then
                Tab2.SelectedTabIndex = 0
                Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t14.Focus()
                Exit Function
            End If
        End If

        ' The total is limited to 12 digits once commas are removed. For example,
        ' "1,000,000,000,000" becomes 13 digits and is rejected, while "999,999,999,999" passes.
        If Len(Trim(Replace(t17.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If


        ' date1 performs its own date validation; on failure the focus moves to t2 and the
        ' function returns False.
        If Not (date1()) Then
            t2.Focus()
            Exit Function
        End If
        ' The save is rejected when both the total in t17 and the cash amount in t13 are zero, so
        ' at least one of them must carry a value.
        If Val(Replace(t17.Text, ",", "")) = 0 And Val(Replace(t13.Text, ",", "")) = 0 Then


            Pmsgbox.ShowMessage(1, "اطلاعات کامل وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function

        End If



        ' Reached only after every check above has passed; this is the only place the result
        ' becomes True.
        etelaat_sahih = True


        Return etelaat_sahih
    End Function

End Class
