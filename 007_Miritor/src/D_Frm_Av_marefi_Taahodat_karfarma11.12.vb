' Lets the user paste the characteristics and calculation rows of one copied obligation onto other
' obligations ticked in DataGridView2, for each employee who has them under the current set_data
' codes. The menu handler relies on shared state set elsewhere: NametaahodatKoliCopy and
' NoetaahodatCopy hold the copied obligation's name and type, and it clears both after a
' successful paste. It checks the selection, looks for payroll or stored characteristics that
' overlap the source period, asks for confirmation, then builds one batch of INSERT ... SELECT
' statements and runs it. The cell-enter handler keeps one fixed row from being ticked, and a
' button opens a personnel dialog.
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim i, i1, cont_copy As Integer
        Dim s, s1 As String
        ' An empty copy name means nothing was copied yet, or the last paste cleared it, so there
        ' is no source to paste from.
        If NametaahodatKoliCopy = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تعهدات مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits a pending grid edit so that a checkbox the user just ticked in column 11 is
            ' read with its new value below; a failure here is ignored.
            DataGridView2.EndEdit()
        Catch ex As Exception
        End Try
        ' Any exception ends the paste with an error message. No inserts are sent until the single batch
        ' near the end, so a failure before that writes nothing; that batch is one transaction.
        Try

            s = ""
            s1 = ""
            cont_copy = 0
            ' Collects the names of ticked rows as a quoted, escaped list for the IN clause of the
            ' later overlap check; for example, rows A and B give N'A',N'B'.
            For i = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i).Cells(11).Value = True Then
                    If s1 = "" Then
                        s1 = "N'" & Replace(DataGridView2.Rows(i).Cells(0).Value.ToString.Trim, "'", "''") & "'"
                    Else
                        s1 = s1 & ",N'" & Replace(DataGridView2.Rows(i).Cells(0).Value.ToString.Trim, "'", "''") & "'"
                    End If
                    ' Every target must have the same type (column 1) as the copied obligation;
                    ' the first mismatch stops the paste before any query runs.
                    If DataGridView2.Rows(i).Cells(1).Value.ToString.Trim <> NoetaahodatCopy Then
                        Pmsgbox.ShowMessage(1, "نوع تعهدات کپی شده با تعهدات انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    cont_copy = cont_copy + 1
                End If
            Next
            If cont_copy = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا تعهدات مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim kh_sw As Boolean = False
            Dim dtkh As New DataTable
            ' The correlated subquery keeps, for each employee, only the source row with the
            ' highest code_makhfi within the current set_data codes. That latest row is what gets
            ' copied.
            dtkh = objDbfunctions.FunQry("select code_makhfi,code_estekhdam,sale_sodor,mahe_sodor from p_av_taahodat_khososiat as a  where name_taahodat=N'" & Replace(NametaahodatKoliCopy, "'", "''") & "' and a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' and  code_makhfi in (select max(code_makhfi) from p_av_taahodat_khososiat where  name_taahodat=N'" & Replace(NametaahodatKoliCopy, "'", "''") & "' and a.code_estekhdam=code_estekhdam and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ", ClsFunction.DataType.DataTable)
            ' An empty result means the source has no characteristics for any employee under these
            ' codes, so there is nothing to copy.
            If dtkh.Rows.Count > 0 Then
                If kh_sw = False Then
                    For i = 0 To dtkh.Rows.Count - 1
                        ' Only source rows with a nonzero issue year are checked for overlap; a
                        ' row with year 0 has no period to collide with.
                        If Val(dtkh.Rows(i).Item("sale_sodor")).ToString.Trim > 0 Then
                            Dim dtchk_hogogh As New DataTable
                            ' Looks for payroll of this employee at or after the source issue
                            ' period. With issue year 1402 and month 5, a payroll row matches for
                            ' year 1402 from month 5 on, or for any year after 1402.
                            dtchk_hogogh = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where      code_estakhdam = '" & Val(dtkh.Rows(i).Item("code_estekhdam")).ToString.Trim & "' and ((sal_jari='" & Val(dtkh.Rows(i).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(dtkh.Rows(i).Item("mahe_sodor")).ToString.Trim & "')or sal_jari>'" & Val(dtkh.Rows(i).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                            If dtchk_hogogh.Rows.Count > 0 Then
                                ' The first overlapping employee triggers the question. No cancels
                                ' the whole paste; Yes jumps to DoCopy and skips both the
                                ' remaining employees and the general confirmation below.
                                If Pmsgbox.ShowMessage(1, "برای تعهدات انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
                                ' DoCopy sets kh_sw afresh for every pair, so this assignment does
                                ' not decide which insert form is used.
                                kh_sw = False
                                GoTo DoCopy
                            End If


                            ' Runs the same period test against characteristics already stored
                            ' under any of the ticked target names for this employee.
                            dtchk_hogogh = objDbfunctions.FunQry("select code_estekhdam from p_av_taahodat_khososiat where   name_taahodat in (" & s1 & ") and  code_estekhdam ='" & Val(dtkh.Rows(i).Item("code_estekhdam")).ToString.Trim & "' and ((sale_sodor='" & Val(dtkh.Rows(i).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(dtkh.Rows(i).Item("mahe_sodor")).ToString.Trim & "')or sale_sodor>'" & Val(dtkh.Rows(i).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                            If dtchk_hogogh.Rows.Count > 0 Then
                                If Pmsgbox.ShowMessage(1, "برای نوع تعهدات انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
                                kh_sw = False
                                GoTo DoCopy
                            End If
                        End If

                    Next
                End If

            Else
                Pmsgbox.ShowMessage(1, "برای تعهدات انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Reached only when no source row overlapped, so the user still confirms once before
            ' anything is written.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
DoCopy:
            s = ""
            ' Builds the batch for every ticked target crossed with every source employee row;
            ' nothing is executed inside these loops.
            For i = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i).Cells(11).Value = True Then
                    For i1 = 0 To dtkh.Rows.Count - 1
                        Dim dtchk_hogogh As New DataTable
                        Dim dtchktaahodat As New DataTable
                        ' kh_sw stays True, meaning the period fields are copied as they are, only
                        ' when neither payroll nor an existing target characteristic falls at or
                        ' after the source issue period.
                        kh_sw = True
                        dtchk_hogogh = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where      code_estakhdam = '" & Val(dtkh.Rows(i1).Item("code_estekhdam")).ToString.Trim & "' and ((sal_jari='" & Val(dtkh.Rows(i1).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(dtkh.Rows(i1).Item("mahe_sodor")).ToString.Trim & "')or sal_jari>'" & Val(dtkh.Rows(i1).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                        If dtchk_hogogh.Rows.Count > 0 Then
                            kh_sw = False
                        End If
                        dtchktaahodat = objDbfunctions.FunQry("select code_estekhdam from p_av_taahodat_khososiat where   name_taahodat = N'" & Replace(Trim(DataGridView2.Rows(i).Cells(0).Value.ToString), "'", "''") & "' and  code_estekhdam ='" & Val(dtkh.Rows(i1).Item("code_estekhdam")).ToString.Trim & "' and ((sale_sodor='" & Val(dtkh.Rows(i1).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(dtkh.Rows(i1).Item("mahe_sodor")).ToString.Trim & "')or sale_sodor>'" & Val(dtkh.Rows(i1).Item("sale_sodor")).ToString.Trim & "')   ", ClsFunction.DataType.DataTable)
                        If dtchktaahodat.Rows.Count > 0 Then
                            kh_sw = False
                        End If
                        s1 = ""
                        Dim dtkhosos As New DataTable
                        ' The new code is one past the target's current maximum for this employee.
                        ' The aggregate returns one row even with no match; its NULL reads as an
                        ' empty string, Val gives 0, and the first code becomes 1. The query sees
                        ' the database before this batch runs, so each target and employee pair
                        ' must appear only once in the batch.
                        dtkhosos = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_taahodat_khososiat where name_taahodat = N'" & Replace(Trim(DataGridView2.Rows(i).Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(dtkh.Rows(i1).Item("code_estekhdam").ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dtkhosos.Rows.Count > 0 Then
                            s1 = Val(dtkhosos.Rows(0).Item(0).ToString) + 1
                        Else
                            s1 = 1
                        End If
                        ' Codes past nine digits wrap to 0.
                        If Val(s1) > 999999999 Then s1 = 0



                        ' On overlap, the copy gets issue and execution year and month 0 and sabt
                        ' 0, so it carries no period; the other characteristic fields are copied
                        ' unchanged.
                        If kh_sw = False Then
                            s = s & " insert into p_av_taahodat_khososiat select N'" & Replace(Trim(DataGridView2.Rows(i).Cells(0).Value.ToString), "'", "''") & "'   as name_taahodat,  code_estekhdam, '" & s1 & "' as  code_makhfi, '0' as sale_sodor,'0' as mahe_sodor,'0' as sale_ejra, '0' as  mahe_ejra,mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, '0' as sabt, geyre_faal, sal_etabar, mah_etabar, moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy from p_av_taahodat_khososiat where name_taahodat=N'" & Replace(NametaahodatKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(dtkh.Rows(i1).Item("code_estekhdam").ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_makhfi='" & Val(dtkh.Rows(i1).Item("code_makhfi").ToString) & "'   "
                            ' Copies the source's calculation rows, found by code_khososiat equal
                            ' to the source code_makhfi, under the target name and the new code so
                            ' they link to the characteristic inserted just before.
                            s = s & " insert into p_avtaahodat_mohasebat select N'" & Replace(Trim(DataGridView2.Rows(i).Cells(0).Value.ToString), "'", "''") & "'   as name_taahodat,  code_estekhdam,  '" & s1 & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avtaahodat_mohasebat where name_taahodat=N'" & Replace(NametaahodatKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(dtkh.Rows(i1).Item("code_estekhdam").ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_khososiat='" & Val(dtkh.Rows(i1).Item("code_makhfi").ToString) & "'"
                        Else
                            ' Without overlap, the source row is copied as it is, apart from the
                            ' target name and the new code.
                            s = s & " insert into p_av_taahodat_khososiat select N'" & Replace(Trim(DataGridView2.Rows(i).Cells(0).Value.ToString), "'", "''") & "'   asname_taahodat,  code_estekhdam, '" & s1 & "' as  code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, sabt, geyre_faal, sal_etabar, mah_etabar, moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy from p_av_taahodat_khososiat where name_taahodat=N'" & Replace(NametaahodatKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(dtkh.Rows(i1).Item("code_estekhdam").ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_makhfi='" & Val(dtkh.Rows(i1).Item("code_makhfi").ToString) & "'   "
                            s = s & " insert into p_avtaahodat_mohasebat select  N'" & Replace(Trim(DataGridView2.Rows(i).Cells(0).Value.ToString), "'", "''") & "'   as name_taahodat,  code_estekhdam,  '" & s1 & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avtaahodat_mohasebat where name_taahodat=N'" & Replace(NametaahodatKoliCopy, "'", "''") & "' and code_estekhdam = '" & Val(dtkh.Rows(i1).Item("code_estekhdam").ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_khososiat='" & Val(dtkh.Rows(i1).Item("code_makhfi").ToString) & "'"

                        End If
                    Next


                End If
            Next
            If s <> "" Then
                ' A failed batch is turned into an exception, so the Catch shows
                ' objDbfunctions.strerr to the user.
                If Not objDbfunctions.funNonQry(s) Then Throw New Exception(objDbfunctions.strerr)
            End If

            ' The grid is refreshed and the copy buffer is cleared only after a successful write,
            ' so a failed paste can be retried with the same copy.
            dg_show_taahodat()
            NametaahodatKoliCopy = ""
            NoetaahodatCopy = ""

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            ' Makes the tick column read-only while the current row is the fixed salary-rounding
            ' entry, so that obligation cannot be chosen as a paste target. Errors, such as no
            ' current row or an empty name cell, are ignored and leave the column as it was.
            If DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "رند کردن حقوق" Then
                DataGridView2.Columns(11).ReadOnly = True
            Else
                DataGridView2.Columns(11).ReadOnly = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        ' ShowDialog does not dispose the form when it closes, so it is disposed here after the
        ' user returns.
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
    End Sub
End Class
