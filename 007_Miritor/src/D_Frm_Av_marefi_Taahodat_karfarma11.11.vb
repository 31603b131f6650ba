' Copies one characteristic record and its calculation rows from one employment code to other
' employment codes, and provides check-all toggles for two grids. The copy menu item stores the
' selected employment code, characteristic id, year, month, obligation name and type index in
' shared fields. The paste menu item reads those fields, so copy must run before paste. Paste
' collects the checked rows of DataGridView3 and warns when payroll or characteristics already
' exist from the copied period on. It then builds one batch of INSERT ... SELECT statements and
' hands it to objDbfunctions.funNonQry. A separate menu item records the name and type of a
' DataGridView2 obligation and checks that characteristics exist for it.
Imports System.Data.OleDb
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Pastes the copied characteristic into every checked employment code. Its guard clauses run
    ''' in order: something must be copied, the type must match, and at least one row must be
    ''' checked.
    ''' </summary>
    Private Sub جایگذاریخصوصیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریخصوصیاتToolStripMenuItem.Click

        ' IdEstekhdamCopy is empty when nothing has been copied yet, and again after a successful
        ' paste clears it.
        If IdEstekhdamCopy = "" Then
            Call ShowMessage(1, "لطفا خصوصیات مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Committing the pending edit makes a checkbox the user just clicked show up in
            ' Cells(5).Value; any exception here is ignored.
            DataGridView3.EndEdit()
        Catch ex As Exception

        End Try
        ' The copy stored ComboBox6.SelectedIndex, so pasting only works while the same obligation
        ' type index is selected.
        If Noetaahodat <> ComboBox6.SelectedIndex Then
            Call ShowMessage(1, "نوع تعهدات کپی شده با تعهدات انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try

            Dim Qrystr As String = ""

            Dim tedad_entekhab As Integer = 0

            Dim intRow As Integer = 0
            ' Builds a comma-separated list of the column-0 codes of the checked rows for the IN
            ' clauses below. For example, checked rows holding 3 and 7 give "3,7". Val keeps only
            ' the leading number of each cell.
            For intRow = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Rows(intRow).Cells(5).Value = True Then

                    If Qrystr = "" Then
                        Qrystr = CStr(Val(DataGridView3.Rows(intRow).Cells(0).Value.ToString.Trim))
                    Else
                        Qrystr = Qrystr & "," & CStr(Val(DataGridView3.Rows(intRow).Cells(0).Value.ToString.Trim))
                    End If
                    tedad_entekhab += 1

                End If


            Next

            ' With nothing checked the method stops here. Otherwise the confirmation checks and
            ' the inserts follow.
            If tedad_entekhab = 0 Then
                Call ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                Dim dt As New DataTable
                ' Looks for payroll rows for any target from the copied period on: the same year
                ' with a month at or after mahcopy, or any later year.
                dt = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where code_estakhdam in (" & Qrystr & ") and ((sal_jari='" & salcopy & "' and mah_jari>='" & mahcopy & "')or sal_jari>'" & salcopy & "')   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If ShowMessage(1, "برای نوع استخدام انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                Else
                    ' Only runs when no payroll exists. It checks for characteristics already
                    ' stored under the copied obligation name in the same period window, and picks
                    ' which confirmation question to show.
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_av_taahodat_khososiat where  name_taahodat=N'" & NametaahodatCopy.Replace("'", "''") & "' and code_estekhdam in (" & Qrystr & ") and ((sale_sodor='" & salcopy & "' and mahe_sodor>='" & mahcopy & "')or sale_sodor>'" & salcopy & "')   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        If ShowMessage(1, "برای نوع استخدام انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    Else
                        If ShowMessage(1, "آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                Dim dtMohasebat As New DataTable
                Dim dtkhosososiat As New DataTable

                ' The same variable is reused, now to collect the batch of insert statements
                ' instead of the code list.
                Qrystr = ""
                Dim intRowCount As Integer = 0
                ' The second pass over the checked rows decides, row by row, whether the period
                ' fields are copied or zeroed.
                For intRowCount = 0 To DataGridView3.Rows.Count - 1
                    If DataGridView3.Rows(intRowCount).Cells(5).Value = True Then

                        dtMohasebat = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where code_estakhdam ='" & Val(DataGridView3.Rows(intRowCount).Cells(0).Value.ToString) & "' and ((sal_jari='" & salcopy & "' and mah_jari>='" & mahcopy & "')or sal_jari>'" & salcopy & "')   ", ClsFunction.DataType.DataTable)
                        dtkhosososiat = objDbfunctions.FunQry("select code_estekhdam from p_av_taahodat_khososiat where  name_taahodat=N'" & NametaahodatCopy.Replace("'", "''") & "' and code_estekhdam ='" & Val(DataGridView3.Rows(intRowCount).Cells(0).Value.ToString) & "' and ((sale_sodor='" & salcopy & "' and mahe_sodor>='" & mahcopy & "')or sale_sodor>'" & salcopy & "')   ", ClsFunction.DataType.DataTable)
                        Dim NewidMakhfiK As String = ""

                        ' The next code_makhfi is numbered per target, scoped by the current
                        ' TextBoxX5 name, the target code and the form's code_a to code_dy values.
                        ' The copied name is not part of this scope.
                        Dim dt1 As DataTable = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_taahodat_khososiat where name_taahodat = N'" & Trim(TextBoxX5.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.Rows(intRowCount).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dt1.Rows.Count > 0 Then
                            ' MAX over no matching rows yields one row holding null, and Val of
                            ' its empty text is 0. So the first characteristic for a target gets
                            ' id 1; an existing max of 4 gives 5.
                            NewidMakhfiK = Val(dt1.Rows(0).Item(0).ToString) + 1
                        Else
                            NewidMakhfiK = 1
                        End If
                        ' When max_code_makhfi_khososiat() returns more than 999999999, the new id
                        ' is set to 0 instead of max+1.
                        If max_code_makhfi_khososiat() > 999999999 Then
                            NewidMakhfiK = 0
                        End If
                        ' If the target already has payroll or characteristics from the copied
                        ' period on, the copy zeroes sale_sodor, mahe_sodor, sale_ejra, mahe_ejra,
                        ' sabt, sal_etabar and mah_etabar. Otherwise those columns are copied as
                        ' they are.
                        If dtMohasebat.Rows.Count > 0 Or dtkhosososiat.Rows.Count > 0 Then

                            Qrystr = Qrystr & " insert into p_av_taahodat_khososiat select N'" & TextBoxX5.Text.Trim.Replace("'", "''") & "' as name_taahodat, " & "'" & Val(DataGridView3.Rows(intRowCount).Cells(0).Value.ToString) & "'   as code_estekhdam, '" & NewidMakhfiK & "' as  code_makhfi, " & "'0' as sale_sodor,'0' as mahe_sodor,'0' as sale_ejra, '0' as  mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, '0' as sabt, geyre_faal, '0' as sal_etabar, '0' as  mah_etabar, moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy from p_av_taahodat_khososiat where name_taahodat=N'" & NametaahodatCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_makhfi='" & IdKhososiyatCoy & "'   "

                            ' The calculation rows of the source characteristic are duplicated
                            ' with code_khososiat set to NewidMakhfiK, so they attach to the new
                            ' characteristic of the target.
                            Qrystr = Qrystr & " insert into p_avtaahodat_mohasebat select  N'" & TextBoxX5.Text.Trim.Replace("'", "''") & "' as name_taahodat, " & "'" & Val(DataGridView3.Rows(intRowCount).Cells(0).Value.ToString) & "'   as code_estekhdam,  '" & NewidMakhfiK & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avtaahodat_mohasebat where name_taahodat=N'" & NametaahodatCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_khososiat='" & IdKhososiyatCoy & "'"
                        Else

                            ' Same source selection as above, but the period, sabt and validity
                            ' columns come from the source row unchanged.
                            Qrystr = Qrystr & " insert into p_av_taahodat_khososiat select N'" & TextBoxX5.Text.Trim.Replace("'", "''") & "' as name_taahodat, " & "'" & Val(DataGridView3.Rows(intRowCount).Cells(0).Value.ToString) & "'   as code_estekhdam, '" & NewidMakhfiK & "' as  code_makhfi, " & "sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, sabt, geyre_faal, sal_etabar, mah_etabar, moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy from p_av_taahodat_khososiat where name_taahodat=N'" & NametaahodatCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_makhfi='" & IdKhososiyatCoy & "'   "

                            Qrystr = Qrystr & " insert into p_avtaahodat_mohasebat select  N'" & TextBoxX5.Text.Trim.Replace("'", "''") & "' as name_taahodat, " & "'" & Val(DataGridView3.Rows(intRowCount).Cells(0).Value.ToString) & "'   as code_estekhdam,  '" & NewidMakhfiK & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avtaahodat_mohasebat where name_taahodat=N'" & NametaahodatCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_khososiat='" & IdKhososiyatCoy & "'"

                        End If
                    End If
                Next
                ' All inserts for all targets go to the database in one transaction. If it fails,
                ' nothing is written and control falls to the catch block below.
                If Qrystr <> "" Then
                    If Not objDbfunctions.funNonQry(Qrystr) Then Throw New Exception(objDbfunctions.strerr)
                End If
                ' Reloads the employment grid so the new rows appear. The copy ids are cleared
                ' only after the batch succeeds, so a failed paste can be retried with the same
                ' copy.
                dg_show_estekhdam()
                ' Only the two ids are cleared. The year, month, name and type stay set, but the
                ' check at the top still forces a new copy before the next paste.
                IdEstekhdamCopy = ""
                IdKhososiyatCoy = ""
            End If

        Catch ex As Exception
            ' Every exception, database failures included, shows the error's own message.
            Call ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Records the source for the paste. The employment code comes from the current DataGridView3
    ''' row, the characteristic id from column 10 of DataGridView4, the year from column 2 and the
    ''' month from column 13.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            ' Rebinds columns 0 and 2 of DataGridView4 before reading, so column 2, the source of
            ' the copied year, is bound to sale_ejra.
            DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
            DataGridView4.Columns(2).DataPropertyName = "sale_ejra"

            ' When either grid has no current row, CurrentRow is Nothing. The resulting exception
            ' shows the message below, and the copy fields keep their previous values.
            Dim newIdEstekhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            Dim newIdKhososiyat = Val(DataGridView4.CurrentRow.Cells(10).Value.ToString)
            Dim newSal = Val(DataGridView4.CurrentRow.Cells(2).Value.ToString)
            Dim newMah = Val(DataGridView4.CurrentRow.Cells(13).Value.ToString)
            IdEstekhdamCopy = newIdEstekhdam
            IdKhososiyatCoy = newIdKhososiyat
            salcopy = newSal
            mahcopy = newMah
            ' The obligation name and type index are captured at copy time. Paste compares the
            ' type index against ComboBox6 and uses the name to find the source rows.
            NametaahodatCopy = TextBoxX5.Text.Trim
            Noetaahodat = ComboBox6.SelectedIndex
        Catch ex As Exception
            Call ShowMessage(1, "لطفا خصوصیت مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Sets or clears the checkbox in column 5 of every DataGridView3 row. That column is what the
    ''' paste handler reads to pick targets.
    ''' </summary>
    Private Sub CheckBx1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx1.CheckedChanged
        If CheckBx1.Checked = True And DataGridView3.Rows.Count > 0 Then
            Dim x As Integer = 0
            For x = 0 To DataGridView3.Rows.Count - 1

                DataGridView3.Rows(x).Cells(5).Value = True
            Next
        End If
        If CheckBx1.Checked = False And DataGridView3.Rows.Count > 0 Then
            Dim x As Integer = 0
            For x = 0 To DataGridView3.Rows.Count - 1

                DataGridView3.Rows(x).Cells(5).Value = False
            Next
        End If
    End Sub

    Private Sub CheckBx2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx2.CheckedChanged
        If CheckBx2.Checked = True And DataGridView2.Rows.Count > 0 Then
            Dim x As Integer = 0
            For x = 0 To DataGridView2.Rows.Count - 1
                ' Checking all skips the row whose column-0 text is "رند کردن حقوق", leaving its
                ' column-11 box as it was.
                If DataGridView2.Rows(x).Cells(0).Value.ToString.Trim <> "رند کردن حقوق" Then
                    DataGridView2.Rows(x).Cells(11).Value = True
                End If
            Next
        End If
        ' Unchecking has no exception, so it also clears column 11 of the row that checking all
        ' skips.
        If CheckBx2.Checked = False And DataGridView2.Rows.Count > 0 Then
            Dim x As Integer = 0
            For x = 0 To DataGridView2.Rows.Count - 1

                DataGridView2.Rows(x).Cells(11).Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Stores the name and type of the current DataGridView2 row in NametaahodatKoliCopy and
    ''' NoetaahodatCopy. These fields are assigned before the lookup, so they keep their new values
    ''' even when the lookup reports no characteristics.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            NametaahodatKoliCopy = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            NoetaahodatCopy = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)

            Dim dt As New DataTable
            ' For each employment code it selects the row with the highest code_makhfi under this
            ' obligation name. An empty result means no characteristics exist for the name.
            dt = modPublic.objDbfunctions.FunQry("select code_makhfi,code_estekhdam,sale_sodor,mahe_sodor from p_av_taahodat_khososiat as a  where name_taahodat=N'" & NametaahodatKoliCopy.Replace("'", "''") & "' and  code_makhfi in (select max(code_makhfi) from p_av_taahodat_khososiat where  name_taahodat=N'" & NametaahodatKoliCopy.Replace("'", "''") & "' and a.code_estekhdam=code_estekhdam  ) ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Call ShowMessage(1, "برای تعهدات انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception, including a database error or a missing current row, shows the same
            ' prompt to select an obligation.
            Call ShowMessage(1, "لطفا تعهدات مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
End Class
