' Pastes the settings of one benefit onto every benefit checked in DataGridView2, within the scope
' fixed by code_a, code_sh, code_b, code_da and code_dy. The paste handler needs
' NameMAzayaKoliCopy and NoeMazayaCopy to be filled first, and it clears both after a paste, so
' each paste needs a fresh copy. The paste finds the newest settings row for each code_estekhdam
' of the source and checks for payroll or settings at or after that row's date. It then sends one
' batch of inserts for settings and formula rows. The other handlers lock the selection checkbox
' for one named row and switch the personnel input between a text box and a picker form.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every checked row must have the same type as the copied benefit, checked column 10 is the
    ''' target flag, and with no target nothing is written; all database changes happen in one batch
    ''' at the end, so a cancel at any prompt leaves the tables untouched.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        '''' ''' عمل کپی کردن مزایای کلی به همه کارکنان 
        If NameMAzayaKoliCopy = "" Then
            ShowMessage(1, "لطفا مزایای مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Commits a checkbox the user just clicked so its value is visible in Cells(10) below; an
        ' error here is ignored and the old cell value is read.
        Try
            DataGridView2.EndEdit()
        Catch ex As Exception

        End Try

        Try

            Dim qry_copy As String = ""
            Dim list_name_mazaya As String = ""
            Dim tedad_entekhab As Integer = 0
            ' First pass only validates and collects: names go into list_name_mazaya as N'..'
            ' literals joined by commas with quotes doubled, e.g. A and B'C give N'A',N'B''C'.
            For i5 = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i5).Cells(10).Value = True Then


                    If list_name_mazaya = "" Then
                        list_name_mazaya = "N'" & DataGridView2.Rows(i5).Cells(0).Value.ToString.Trim.Replace("'", "''") & "'"
                    Else
                        list_name_mazaya = list_name_mazaya & ",N'" & DataGridView2.Rows(i5).Cells(0).Value.ToString.Trim.Replace("'", "''") & "'"
                    End If


                    ' The type check runs per checked row, so one mismatch stops the whole paste
                    ' even when earlier rows matched.
                    If DataGridView2.Rows(i5).Cells(1).Value.ToString().Trim() <> NoeMazayaCopy Then
                        ShowMessage(1, "نوع مزایای کپی شده با مزایای انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If


                    tedad_entekhab += 1

                End If

            Next
            ' With no checked row there is no target to paste into, so nothing is queried further.
            If tedad_entekhab = 0 Then
                ShowMessage(1, "لطفا مزایای مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim sahih As Boolean = False

            Dim dt8 As New DataTable
            ' The correlated subquery keeps, for each code_estekhdam of the source benefit, only
            ' its row with the largest code_makhfi in the current scope, so dt8 holds one source
            ' version per employment code (more only if that max value repeats).
            dt8 = objDbfunctions.FunQry("select code_makhfi,code_estekhdam,sale_sodor,mahe_sodor from p_av_mazaya_khososiat as a  where name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat where  name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and a.code_estekhdam=code_estekhdam and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) ", ClsFunction.DataType.DataTable)
            If dt8.Rows.Count > 0 Then


                ' sahih was just set to False, so this check always runs when dt8 has rows.
                If sahih = False Then

                    For i25 As Integer = 0 To dt8.Rows.Count - 1

                        Dim sale_sodor3 As Double = Val(dt8.Rows(i25).Item("sale_sodor"))
                        ' Only source rows with a nonzero sale_sodor are checked for conflicts;
                        ' rows with a zero year go straight to the general confirmation.
                        If sale_sodor3.ToString.Trim > 0 Then
                            Dim dt36 As New DataTable
                            ' Looks for payroll rows of this employment code in the source row's
                            ' year from its month onward, or in any later year.
                            dt36 = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where      code_estakhdam = '" & Val(dt8.Rows(i25).Item("code_estekhdam")).ToString.Trim & "' and ((sal_jari='" & Val(dt8.Rows(i25).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(dt8.Rows(i25).Item("mahe_sodor")).ToString.Trim & "')or sal_jari>'" & Val(dt8.Rows(i25).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                            If dt36.Rows.Count > 0 Then
                                ' Answering Yes jumps straight to the insert stage, which skips
                                ' the checks for the remaining dt8 rows and the general
                                ' confirmation below; one Yes covers all of them.
                                If ShowMessage(1, "برای مزایای انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                                    Exit Sub
                                Else
                                    sahih = False
                                    GoTo pppo40
                                End If
                            End If
                            Dim dt37 As New DataTable
                            ' Same date test against settings that any selected target benefit
                            ' already has for this employment code.
                            dt37 = objDbfunctions.FunQry("select code_estekhdam from p_av_mazaya_khososiat where   name_mazaya in (" & list_name_mazaya & ") and  code_estekhdam ='" & Val(dt8.Rows(i25).Item("code_estekhdam")).ToString.Trim & "' and ((sale_sodor='" & Val(dt8.Rows(i25).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(dt8.Rows(i25).Item("mahe_sodor")).ToString.Trim & "')or sale_sodor>'" & Val(dt8.Rows(i25).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                            If dt37.Rows.Count > 0 Then
                                If ShowMessage(1, "برای نوع مزایای انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                                    Exit Sub
                                Else
                                    sahih = False
                                    GoTo pppo40
                                End If

                            End If

                        End If
                    Next
                End If

            Else
                ' Without source settings in this scope there is nothing to copy.
                ShowMessage(1, "برای مزایای انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Reached only when no conflict prompt was answered Yes.
            If ShowMessage(1, "آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
pppo40:
            qry_copy = ""

            ' Second pass: one pair of inserts for each checked benefit crossed with each dt8 row,
            ' so 2 targets and 3 employment codes give 6 settings inserts and 6 formula copies.
            For i5 = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i5).Cells(10).Value = True Then

                    For i22 As Integer = 0 To dt8.Rows.Count - 1

                        Dim dtr4 As New DataTable
                        Dim dty4 As New DataTable

                        ' sahih starts True for each pair and turns False if payroll exists or
                        ' this particular target already has settings at or after the source date;
                        ' that decides which insert form is used below.
                        sahih = True

                        Dim dt36 As New DataTable
                        dt36 = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where      code_estakhdam = '" & Val(dt8.Rows(i22).Item("code_estekhdam")).ToString.Trim & "' and ((sal_jari='" & Val(dt8.Rows(i22).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(dt8.Rows(i22).Item("mahe_sodor")).ToString.Trim & "')or sal_jari>'" & Val(dt8.Rows(i22).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                        If dt36.Rows.Count > 0 Then
                            sahih = False
                        End If

                        Dim dt37 As New DataTable
                        dt37 = objDbfunctions.FunQry("select code_estekhdam from p_av_mazaya_khososiat where   name_mazaya = N'" & Trim(DataGridView2.Rows(i5).Cells(0).Value.ToString).Replace("'", "''") & "' and  code_estekhdam ='" & Val(dt8.Rows(i22).Item("code_estekhdam")).ToString.Trim & "' and ((sale_sodor='" & Val(dt8.Rows(i22).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(dt8.Rows(i22).Item("mahe_sodor")).ToString.Trim & "')or sale_sodor>'" & Val(dt8.Rows(i22).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                        If dt37.Rows.Count > 0 Then
                            sahih = False
                        End If
                        Dim code_makhfi_jadid As String = ""
                        Dim dt4 As New DataTable
                        ' The new code is the target's current max code_makhfi plus one for this
                        ' name, employment code and scope, e.g. max 7 gives 8; with no rows MAX
                        ' returns NULL, Val of the empty text is 0, and the result is 1.
                        dt4 = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_mazaya_khososiat where name_mazaya = N'" & Trim(DataGridView2.Rows(i5).Cells(0).Value.ToString).Replace("'", "''") & "' and code_estekhdam = '" & Val(dt8.Rows(i22)("code_estekhdam").ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        ' An aggregate query returns one row even over no matches, so this branch
                        ' is the one taken.
                        If dt4.Rows.Count > 0 Then
                            code_makhfi_jadid = (Val(dt4.Rows(0).Item(0).ToString) + 1).ToString
                        Else
                            code_makhfi_jadid = 1
                        End If
                        ' Codes above 999999999 wrap to 0.
                        If (Val(code_makhfi_jadid) > 999999999) Then
                            code_makhfi_jadid = 0
                        End If

                        ' On conflict the copy is written with sale_sodor, mahe_sodor, sale_ejra,
                        ' mahe_ejra and sabt all set to '0'; otherwise these columns are copied
                        ' from the source row unchanged.
                        If sahih = False Then

                            ' Formula rows are tied to settings rows through code_khososiat =
                            ' code_makhfi. Both inserts write the same new code, code_makhfi_jadid, so the
                            ' copied formulas stay attached to the copied settings.
                            qry_copy = qry_copy & " insert into p_av_mazaya_khososiat select N'" & Trim(DataGridView2.Rows(i5).Cells(0).Value.ToString).Replace("'", "''") & "'   as name_mazaya,  code_estekhdam, '" & code_makhfi_jadid & "' as  code_makhfi, '0' as sale_sodor,'0' as mahe_sodor,'0' as sale_ejra, '0' as  mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal,  estegrar, '0' as sabt, geyre_faal, sal_etabar, mah_etabar, code_a, code_sh, code_b, code_da, code_dy from p_av_mazaya_khososiat where name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and code_estekhdam = '" & Val(dt8.Rows(i22)("code_estekhdam").ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_makhfi='" & Val(dt8.Rows(i22)("code_makhfi").ToString) & "'   "
                            qry_copy = qry_copy & " insert into p_avmazaya_mohasebat select N'" & Trim(DataGridView2.Rows(i5).Cells(0).Value.ToString).Replace("'", "''") & "'   as name_mazaya,  code_estekhdam,  '" & code_makhfi_jadid & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avmazaya_mohasebat where name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and code_estekhdam = '" & Val(dt8.Rows(i22)("code_estekhdam").ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_khososiat='" & Val(dt8.Rows(i22)("code_makhfi").ToString) & "'"
                        Else
                            ' Same copy as above, keeping the source's date columns and sabt.
                            qry_copy = qry_copy & " insert into p_av_mazaya_khososiat select N'" & Trim(DataGridView2.Rows(i5).Cells(0).Value.ToString).Replace("'", "''") & "'   asname_mazaya,  code_estekhdam, '" & code_makhfi_jadid & "' as  code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal,  estegrar, sabt, geyre_faal, sal_etabar, mah_etabar, code_a, code_sh, code_b, code_da, code_dy from p_av_mazaya_khososiat where name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and code_estekhdam = '" & Val(dt8.Rows(i22)("code_estekhdam").ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_makhfi='" & Val(dt8.Rows(i22)("code_makhfi").ToString) & "'   "
                            qry_copy = qry_copy & " insert into p_avmazaya_mohasebat select  N'" & Trim(DataGridView2.Rows(i5).Cells(0).Value.ToString).Replace("'", "''") & "'   as name_mazaya,  code_estekhdam,  '" & code_makhfi_jadid & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avmazaya_mohasebat where name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and code_estekhdam = '" & Val(dt8.Rows(i22)("code_estekhdam").ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_khososiat='" & Val(dt8.Rows(i22)("code_makhfi").ToString) & "'"
                        End If

                    Next

                End If
            Next
            ' All inserts go to the database as one batch in a single call, in one transaction: a
            ' failure undoes the whole batch and its message is shown. Nothing is sent when no
            ' statement was built.
            If qry_copy <> "" Then
                objDbfunctions.FunQry(" begin tran begin try " & qry_copy & " commit tran end try begin catch if @@trancount > 0 rollback tran declare @m nvarchar(2048) set @m = ERROR_MESSAGE() raiserror('%s', 16, 1, @m) end catch ", ClsFunction.DataType.[string])
            End If

            ' Reloads the grid so the new rows appear, then clears the copy state so the next
            ' paste needs a new copy.
            dg_show_mazaya()
            NameMAzayaKoliCopy = ""
            NoeMazayaCopy = ""

        Catch ex As Exception
            ' Any failure, including the error the batch raises after its rollback, ends here and
            ' only its message is shown.
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' For the one benefit whose name is given literally here, the whole selection column becomes
    ''' read only while that row is current, so it can't be checked as a paste target; entering any
    ''' other row unlocks it again. Errors, for example with no current row or an empty name cell,
    ''' are ignored.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            If DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "رند کردن حقوق" Then
                DataGridView2.Columns(10).ReadOnly = True
            Else
                DataGridView2.Columns(10).ReadOnly = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView3_Layout(sender As Object, e As System.Windows.Forms.LayoutEventArgs) Handles DataGridView3.Layout

    End Sub

    Private Sub CheckBoxX1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxX1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Opens the picker form modally and disposes it after it closes.
    ''' </summary>
    Private Sub ButtonX8_Click(sender As System.Object, e As System.EventArgs) Handles ButtonX8.Click
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
    End Sub

    ''' <summary>
    ''' Checking Ch1 empties TextBoxX2 and TextBoxX3, sets code_t2, code_t, code_m, code_k and
    ''' code_g to 0, and moves input from TextBoxX3 to the ButtonX8 picker.
    ''' </summary>
    Private Sub Ch1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Ch1.CheckedChanged

        If Ch1.Checked Then

            TextBoxX3.Clear()
            code_t2 = 0
            code_t = 0
            code_m = 0
            code_k = 0
            code_g = 0
            TextBoxX3.Clear()
            TextBoxX2.Clear()
            TextBoxX3.Enabled = False
            ButtonX8.Enabled = True

        Else

            TextBoxX3.Enabled = True
            ButtonX8.Enabled = False
        End If
    End Sub
End Class
