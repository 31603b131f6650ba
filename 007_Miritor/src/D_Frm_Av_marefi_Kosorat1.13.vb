' Pastes the characteristic and calculation rows of one copied deduction onto the deductions
' ticked in DataGridView2, and runs a few small UI toggles on the same form. The paste depends on
' NamekosoratKoliCopy and NoekosoratCopy already holding the copied deduction's name and type. It
' clears both once the paste succeeds. The paste first validates the ticked rows and then loads
' the copied deduction's latest characteristic rows. It checks for payroll or existing
' characteristics that would clash, asks the user to confirm, and sends all INSERT ... SELECT
' statements to the database as one batch. Every query is limited to the current organisational
' scope held in set_data.code_a through code_dy.
Imports DevComponents.DotNetBar

Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paste handler. An empty copy buffer means nothing has been copied yet, so the user gets an
    ''' error and nothing else runs.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        If NamekosoratKoliCopy = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کسورات مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            ' Commits any pending checkbox edit so the column 11 values read below include the
            ' user's latest click. A failure here is ignored.
            Try
                DataGridView2.EndEdit()
            Catch ex As Exception

            End Try

            Try
                Dim insert_kosorat, kosorat_st As String
                insert_kosorat = ""
                kosorat_st = ""
                Dim tedad_entekhab As Integer = 0
                For x As Integer = 0 To DataGridView2.Rows.Count - 1
                    ' Column 11 is the selection checkbox, column 0 the deduction name and column
                    ' 1 its type.
                    If DataGridView2.Rows(x).Cells(11).Value = True Then
                        If kosorat_st = "" Then
                            kosorat_st = "N'" & Replace(DataGridView2.Rows(x).Cells(0).Value.ToString.Trim, "'", "''") & "'"
                        Else
                            kosorat_st = kosorat_st & ",N'" & Replace(DataGridView2.Rows(x).Cells(0).Value.ToString.Trim, "'", "''") & "'"
                        End If
                        ' Every ticked row must have the same type as the copied deduction. The
                        ' first mismatch stops the paste before any query runs.
                        If DataGridView2.Rows(x).Cells(1).Value.ToString.Trim <> NoekosoratCopy Then
                            Pmsgbox.ShowMessage(1, "نوع کسورات کپی شده با کسورات انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                            Exit Sub
                        End If
                        tedad_entekhab = tedad_entekhab + 1
                    End If
                Next
                ' tedad_entekhab counts selected rows. With none selected there is nothing to paste into.
                If tedad_entekhab = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا کسورات مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    Exit Sub
                End If
                Dim sahih As Boolean = False
                Dim DT_kosorat_Khosos As New DataTable
                ' For the copied deduction in the current scope, returns one row per employment
                ' code. Each is the row with the highest code_makhfi for that code, because the
                ' subquery's unqualified code_estekhdam refers to its own table. These rows are
                ' both the copy sources and the dates checked for conflicts.
                DT_kosorat_Khosos = objDbfunctions.FunQry("select code_makhfi,code_estekhdam,sale_sodor,mahe_sodor from p_av_kosorat_khososiat as a  where name_kosorat=N'" & Replace(NamekosoratKoliCopy, "'", "''") & "' and a.code_a='" & Replace(set_data.code_a, "'", "''") & "'  and a.code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and a.code_b='" & Replace(set_data.code_b, "'", "''") & "' and a.code_da='" & Replace(set_data.code_da, "'", "''") & "' and a.code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and  code_makhfi in (select max(code_makhfi) from p_av_kosorat_khososiat where  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and name_kosorat=N'" & Replace(NamekosoratKoliCopy, "'", "''") & "' and a.code_estekhdam=code_estekhdam  ) ", ClsFunction.DataType.DataTable)
                ' If the copied deduction has no characteristics, there is nothing to copy, so the
                ' paste stops with an error.
                If DT_kosorat_Khosos.Rows.Count > 0 Then
                    If sahih = False Then
                        For i As Integer = 0 To DT_kosorat_Khosos.Rows.Count - 1
                            ' Only source rows whose issue year is a nonzero number are checked
                            ' for conflicts. Rows with year 0 or a non-numeric year skip both
                            ' checks.
                            If Val(DT_kosorat_Khosos.Rows(i).Item("sale_sodor")).ToString.Trim > 0 Then 'تاریخ شروع عدد است
                                Dim DT_chek_Mohasabat As New DataTable
                                ' Looks for payroll for this employment code in a period on or
                                ' after the source's issue date. With sale_sodor 1402 and
                                ' mahe_sodor 5, it matches months 5 to 12 of 1402 and any month of
                                ' a later year.
                                DT_chek_Mohasabat = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where      code_estakhdam = '" & Val(DT_kosorat_Khosos.Rows(i).Item("code_estekhdam")).ToString.Trim & "' and ((sal_jari='" & Val(DT_kosorat_Khosos.Rows(i).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(DT_kosorat_Khosos.Rows(i).Item("mahe_sodor")).ToString.Trim & "')or sal_jari>'" & Val(DT_kosorat_Khosos.Rows(i).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                                If DT_chek_Mohasabat.Rows.Count > 0 Then
                                    If Pmsgbox.ShowMessage(1, "برای کسورات انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
                                        Exit Sub
                                    Else
                                        sahih = False
                                        GoTo Jaygozari
                                    End If
                                End If
                                Dim DT_chek_Khososiat As New DataTable
                                DT_chek_Khososiat = objDbfunctions.FunQry("select code_estekhdam from p_av_kosorat_khososiat where   name_kosorat in (" & kosorat_st & ") and  code_estekhdam ='" & Val(DT_kosorat_Khosos.Rows(i).Item("code_estekhdam")).ToString.Trim & "' and ((sale_sodor='" & Val(DT_kosorat_Khosos.Rows(i).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(DT_kosorat_Khosos.Rows(i).Item("mahe_sodor")).ToString.Trim & "')or sale_sodor>'" & Val(DT_kosorat_Khosos.Rows(i).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                                If DT_chek_Khososiat.Rows.Count > 0 Then
                                    If Pmsgbox.ShowMessage(1, "برای نوع کسورات انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
                                        Exit Sub
                                    Else
                                        sahih = False
                                        GoTo Jaygozari
                                    End If
                                End If
                            End If
                        Next
                    End If
                Else
                    ' Reached when the copied deduction has no characteristic rows in the current
                    ' scope.
                    Pmsgbox.ShowMessage(1, "برای کسورات انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End If

                ' General confirmation, shown only when the checks above found no conflict.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
' Insert phase. Each ticked grid row is paired with each source characteristic row, and each pair
' adds two INSERT ... SELECT statements to insert_kosorat.
Jaygozari:
                insert_kosorat = ""
                For x As Integer = 0 To DataGridView2.Rows.Count - 1
                    If DataGridView2.Rows(x).Cells(11).Value = True Then
                        For y As Integer = 0 To DT_kosorat_Khosos.Rows.Count - 1
                            Dim DT_chek_Mohasabat As New DataTable
                            Dim DT_chek_Khososiat As New DataTable
                            sahih = True
                            DT_chek_Mohasabat = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where      code_estakhdam = '" & Val(DT_kosorat_Khosos.Rows(y).Item("code_estekhdam")).ToString.Trim & "' and ((sal_jari='" & Val(DT_kosorat_Khosos.Rows(y).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(DT_kosorat_Khosos.Rows(y).Item("mahe_sodor")).ToString.Trim & "')or sal_jari>'" & Val(DT_kosorat_Khosos.Rows(y).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                            If DT_chek_Mohasabat.Rows.Count > 0 Then
                                sahih = False
                            End If
                            DT_chek_Khososiat = objDbfunctions.FunQry("select code_estekhdam from p_av_kosorat_khososiat where   name_kosorat = N'" & Replace(Trim(DataGridView2.Rows(x).Cells(0).Value.ToString), "'", "''") & "' and  code_estekhdam ='" & Val(DT_kosorat_Khosos.Rows(y).Item("code_estekhdam")).ToString.Trim & "' and ((sale_sodor='" & Val(DT_kosorat_Khosos.Rows(y).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(DT_kosorat_Khosos.Rows(y).Item("mahe_sodor")).ToString.Trim & "')or sale_sodor>'" & Val(DT_kosorat_Khosos.Rows(y).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                            If DT_chek_Khososiat.Rows.Count > 0 Then
                                sahih = False
                            End If
                            Dim code_makhfi As String = ""
                            Dim dt_max_code As New DataTable
                            ' The new code_makhfi is the current maximum for the target name and
                            ' employment code in this scope, plus one. With no matching rows, MAX
                            ' returns NULL, Val gives 0 and the new code is 1. For example, a
                            ' maximum of 41 gives 42.
                            dt_max_code = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_kosorat_khososiat where name_kosorat = N'" & Replace(Trim(DataGridView2.Rows(x).Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(DT_kosorat_Khosos.Rows(y).Item("code_estekhdam").ToString) & "'    and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                            If dt_max_code.Rows.Count > 0 Then
                                code_makhfi = Val(dt_max_code.Rows(0).Item(0).ToString) + 1
                            Else
                                code_makhfi = 1
                            End If
                            ' A value above 999999999 is replaced by 0.
                            If Val(code_makhfi) > 999999999 Then
                                code_makhfi = 0
                            End If
                            ' In a conflict, the copied characteristic gets '0' for the issue and
                            ' run year and month and for sabt. Otherwise those values are copied
                            ' unchanged from the source row.
                            If sahih = False Then
                                ' Copies the source characteristic row under the target name and
                                ' the new code_makhfi. It is selected by the copied name,
                                ' employment code, scope and the source row's code_makhfi.
                                insert_kosorat = insert_kosorat & " insert into p_av_kosorat_khososiat select N'" & Replace(Trim(DataGridView2.Rows(x).Cells(0).Value.ToString), "'", "''") & "'   as name_kosorat,  code_estekhdam, '" & code_makhfi & "' as  code_makhfi, '0' as sale_sodor,'0' as mahe_sodor,'0' as sale_ejra, '0' as  mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar,'0' as sabt, geyre_faal, sal_etabar, mah_etabar, moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy from p_av_kosorat_khososiat where name_kosorat=N'" & Replace(NamekosoratKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(DT_kosorat_Khosos.Rows(y).Item("code_estekhdam").ToString) & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and  code_makhfi='" & Val(DT_kosorat_Khosos.Rows(y).Item("code_makhfi").ToString) & "'   "
                                ' Copies the matching calculation rows, which are linked by
                                ' code_khososiat equal to the source code_makhfi. They are
                                ' re-linked to the new code_makhfi under the target name.
                                insert_kosorat = insert_kosorat & " insert into p_avkosorat_mohasebat select N'" & Replace(Trim(DataGridView2.Rows(x).Cells(0).Value.ToString), "'", "''") & "'   as name_kosorat,  code_estekhdam,  '" & code_makhfi & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti,mab_hadagal_bime,mab_hadaksar_bime, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avkosorat_mohasebat where name_kosorat=N'" & Replace(NamekosoratKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(DT_kosorat_Khosos.Rows(y).Item("code_estekhdam").ToString) & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and  code_khososiat='" & Val(DT_kosorat_Khosos.Rows(y).Item("code_makhfi").ToString) & "'"

                            Else
                                insert_kosorat = insert_kosorat & " insert into p_av_kosorat_khososiat select N'" & Replace(Trim(DataGridView2.Rows(x).Cells(0).Value.ToString), "'", "''") & "'   asname_kosorat,  code_estekhdam, '" & code_makhfi & "' as  code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, sabt, geyre_faal, sal_etabar, mah_etabar, moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy from p_av_kosorat_khososiat where name_kosorat=N'" & Replace(NamekosoratKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(DT_kosorat_Khosos.Rows(y).Item("code_estekhdam").ToString) & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and  code_makhfi='" & Val(DT_kosorat_Khosos.Rows(y).Item("code_makhfi").ToString) & "'   "
                                insert_kosorat = insert_kosorat & " insert into p_avkosorat_mohasebat select  N'" & Replace(Trim(DataGridView2.Rows(x).Cells(0).Value.ToString), "'", "''") & "'   as name_kosorat,  code_estekhdam,  '" & code_makhfi & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt,mab_hadagal_bime,mab_hadaksar_bime, code_a, code_sh, code_b, code_da, code_dy from p_avkosorat_mohasebat where name_kosorat=N'" & Replace(NamekosoratKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(DT_kosorat_Khosos.Rows(y).Item("code_estekhdam").ToString) & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and  code_khososiat='" & Val(DT_kosorat_Khosos.Rows(y).Item("code_makhfi").ToString) & "'"
                            End If
                        Next
                    End If
                Next
                If insert_kosorat <> "" Then
                    If Not objDbfunctions.funNonQry(insert_kosorat) Then Throw New Exception(objDbfunctions.strerr)
                End If
                ' Reloads the grid, then empties the copy buffer so the next paste needs a fresh
                ' copy.
                dg_show_kosorat()
                NamekosoratKoliCopy = ""
                NoekosoratCopy = ""
            Catch ex As Exception
                ' Any error from validation, the queries or the batch ends up here and is shown as
                ' a message.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each time a cell is entered, the selection checkbox column becomes read-only if the current
    ''' row's name is one of six fixed deduction names, and editable otherwise. This stops those
    ''' deductions from being ticked for a paste.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' A missing current row or an empty name cell throws, and the empty Catch leaves column 11
        ' as it was.
        Try
            If DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مقرری ماه اول" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "معوقه مالیات" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مالیات" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مشمول بازنشستگی" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مشمول مالیات" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مشمول بیمه" Then
                DataGridView2.Columns(11).ReadOnly = True
            Else
                DataGridView2.Columns(11).ReadOnly = False
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' When checked, ComboBox6 is forced to its third item and locked.
    ''' </summary>
    Private Sub CheckBx3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx3.CheckedChanged
        If CheckBx3.Checked = True Then
            ComboBox6.SelectedIndex = 2
            ComboBox6.Enabled = False
        Else
            ' When unchecked, looks up whether the name in TextBox2 already has characteristic
            ' rows in the current scope.
            Dim dt_chek_Kosorat_Khososiat As New DataTable
            dt_chek_Kosorat_Khososiat = objDbfunctions.FunQry("select name_kosorat,olaviat from p_av_kosorat_khososiat where name_kosorat=N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'    and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
            If dt_chek_Kosorat_Khososiat.Rows.Count < 1 Then
                If CheckBx3.Checked = True Then
                    ComboBox6.Enabled = False
                Else
                    ComboBox6.Enabled = SaveToolStripButton.Enabled
                End If
            Else
                ' Once characteristics exist for the name, ComboBox6 stays locked.
                ComboBox6.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' When checked, clears the code_t2, code_t, code_m, code_k and code_g values and their text
    ''' boxes, locks TextBoxX3 and TextBoxX9 for typing, and enables ButtonX8.
    ''' </summary>
    Private Sub Ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1.CheckedChanged
        If Ch1.Checked = True Then
            TextBoxX3.Clear()
            code_t2 = 0
            code_t = 0
            code_m = 0
            code_k = 0
            code_g = 0
            TextBoxX3.Clear()
            TextBoxX9.Clear()
            TextBoxX10.Clear()
            TextBoxX2.Clear()
            ' Integer 0 and 1 convert to False and True for Enabled.
            TextBoxX3.Enabled = 0
            TextBoxX9.Enabled = 0
            ButtonX8.Enabled = True
        Else
            ' Unchecking unlocks the two text boxes and disables ButtonX8 again, but does not
            ' restore the cleared values.
            TextBoxX3.Enabled = 1
            TextBoxX9.Enabled = 1
            ButtonX8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the personnel form modally through its default instance and disposes it once it
    ''' closes.
    ''' </summary>
    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
    End Sub
End Class
