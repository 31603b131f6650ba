' Lets the user reorder the benefit grid, keep two check boxes mutually exclusive, tick or untick
' whole grid columns, and copy one employment code's properties record onto other employment
' codes. Copying and pasting are two steps that share form fields: ToolStripMenuItem2 fills
' IdEstekhdamCopy, IdKhososiyatCoy, salcopy, mahcopy, NameMAzayaCopy and NoeMazaya, and the paste
' handler reads them, so a copy must come before a paste. A successful paste clears the two copied
' codes, so each later paste needs a new copy. The paste builds all of its INSERT statements first
' and sends them to the database in one batch.
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the current DataGridView2 row down one place by swapping the sort values (column 4) of
    ''' it and the next row in the database, reloading the grid, and selecting the new position.
    ''' </summary>
    Private Sub ButtonX6_Click(sender As System.Object, e As System.EventArgs) Handles ButtonX6.Click
        If DataGridView2.CurrentCell Is Nothing Then Exit Sub
        If DataGridView2.CurrentRow.Selected = False Then Exit Sub
        ' The last row has no row below it to swap with, so nothing happens there.
        If DataGridView2.CurrentCell.RowIndex = DataGridView2.Rows.Count - 1 Then Exit Sub
        Dim a, b As Integer
        ' Val turns non-numeric text into 0. For example, sort 5 on this row and 7 on the next
        ' give a = 5 and b = 7.
        a = Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        b = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(4).Value.ToString)
        ' The current row's name gets the next row's sort value and the next row's name gets this
        ' one's, so 5 and 7 trade places.
        dt = objDbfunctions.FunQry("update p_av_moarefi_mazaya set sort='" & b & "'   where name_mazaya = N'" & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString).Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
        dt = objDbfunctions.FunQry("update p_av_moarefi_mazaya set sort='" & a & "'   where name_mazaya = N'" & Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(0).Value.ToString).Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' The target index is read before dg_show_mazaya runs, so it does not depend on the
        ' current cell the reload leaves behind.
        a = DataGridView2.CurrentCell.RowIndex + 1
        dg_show_mazaya()
        DataGridView2.CurrentCell = DataGridView2.Rows(a).Cells(0)
        DataGridView2.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' These four handlers run after user input (mouse release, or Space released), so ticking one
    ''' box clears the other. Unticking a box leaves the other as it is, and setting Checked from
    ''' code does not trigger them.
    ''' </summary>
    Private Sub CheckBoxX11_Click(sender As System.Object, e As System.EventArgs) Handles CheckBoxX11.MouseUp
        If CheckBoxX11.Checked = True Then CheckBoxX6.Checked = False
    End Sub

    Private Sub CheckBoxX6_Click(sender As System.Object, e As System.EventArgs) Handles CheckBoxX6.MouseUp
        If CheckBoxX6.Checked = True Then CheckBoxX11.Checked = False
    End Sub

    Private Sub CheckBoxX11_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX11.KeyUp
        If e.KeyCode = Keys.Space Then
            If CheckBoxX11.Checked = True Then CheckBoxX6.Checked = False
        End If
    End Sub

    Private Sub CheckBoxX6_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX6.KeyUp
        If e.KeyCode = Keys.Space Then
            If CheckBoxX6.Checked = True Then CheckBoxX11.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Pastes the copied properties record, and its calculation rows, onto every employment code
    ''' ticked in column 5 of DataGridView3. The copied record is found by name, employment code,
    ''' properties code and the code_a to code_dy fields.
    ''' </summary>
    Private Sub جایگذاریخصوصیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریخصوصیاتToolStripMenuItem.Click
        ' An empty IdEstekhdamCopy means no copy has been made, or the last one has already been
        ' pasted.
        If IdEstekhdamCopy = "" Then
            Pmsgbox.ShowMessage(MessageType.Cros, "لطفا خصوصیات مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits a checkbox edit still in progress, so the tick the user just made is in the
            ' cell Value read below. Errors here are ignored.
            DataGridView3.EndEdit()
        Catch ex As Exception

        End Try

        '--------noe mazaya chek shavad------------
        If NoeMazaya <> ComboBox4.SelectedIndex Then
            Pmsgbox.ShowMessage(MessageType.Cros, "نوع مزایای کپی شده با مزایای انتخابی برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The pasted record must be of the same type that was selected in ComboBox4 when it was
        ' copied, which was checked just above.
        Try
            '--------check for checkbox--------------------
            Dim CodeEsteamTekrari As String = ""
            Dim jam1, iii As Integer
            jam1 = 0
            ' Builds a comma-separated list of the ticked codes for the IN clauses. For example,
            ' ticked cells "12" and " 7 " give "12,7" and a count of 2.
            For iii = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Rows(iii).Cells(5).Value = True Then
                    If CodeEsteamTekrari = "" Then
                        CodeEsteamTekrari = CStr(Val(DataGridView3.Rows(iii).Cells(0).Value.ToString.Trim))
                    Else
                        CodeEsteamTekrari = CodeEsteamTekrari & "," & CStr(Val(DataGridView3.Rows(iii).Cells(0).Value.ToString.Trim))
                    End If
                    jam1 = jam1 + 1
                End If
            Next
            If jam1 = 0 Then
                Pmsgbox.ShowMessage(MessageType.Cros, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt As New DataTable
            ' Looks for payroll rows of any ticked code in or after the copied year and month.
            ' With salcopy 1400 and mahcopy 6, rows for 1400 months 6 to 12 and for any later year
            ' match.
            dt = objDbfunctions.FunQry(
            "select code_estakhdam from p_M_Mohasebe_Hogog where code_estakhdam in (" & CodeEsteamTekrari & ") " &
            "and ((sal_jari='" & salcopy & "' and mah_jari>='" & mahcopy & "')or sal_jari>'" & salcopy & "')   ",
            ClsFunction.DataType.DataTable)
            ' Asks for confirmation in every case, with a different question depending on whether
            ' payroll or properties already exist for the period. Answering No leaves the database
            ' untouched.
            If dt.Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(MessageType.Cros, "برای نوع استخدام انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            Else
                ' With no payroll found, looks for properties of the copied benefit from the
                ' copied period onward instead.
                dt = objDbfunctions.FunQry(
                "select code_estekhdam from p_av_mazaya_khososiat where  name_mazaya=N'" & NameMAzayaCopy.Replace("'", "''") & "' " &
                "and code_estekhdam in (" & CodeEsteamTekrari & ") " &
                "and ((sale_sodor='" & salcopy & "' and mahe_sodor>='" & mahcopy & "')or sale_sodor>'" & salcopy & "')   ",
                ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(MessageType.Cros, "برای نوع استخدام انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                Else
                    If Pmsgbox.ShowMessage(MessageType.Cros, "آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Dim dtt1, dtt2 As New DataTable
            Dim strsql As String = ""
            CodeEsteamTekrari = ""
            Dim BADAZMASIR As String
            ' Builds one pair of INSERT ... SELECT statements per ticked row and appends them to
            ' strsql. Nothing is executed in this loop except lookups.
            For iii = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Rows(iii).Cells(5).Value = True Then
                    ' The same period checks as above, repeated for this code alone, decide which
                    ' insert form is used for it.
                    dtt1 = objDbfunctions.FunQry(
                   "select code_estakhdam from p_M_Mohasebe_Hogog where code_estakhdam ='" & Val(DataGridView3.Rows(iii).Cells(0).Value.ToString) & "' " & _
                   "and ((sal_jari='" & salcopy & "' and mah_jari>='" & mahcopy & "')or sal_jari>'" & salcopy & "')   ",
                    ClsFunction.DataType.DataTable)
                    dtt2 = objDbfunctions.FunQry(
                  "select code_estekhdam from p_av_mazaya_khososiat where  name_mazaya=N'" & NameMAzayaCopy.Replace("'", "''") & "' " & _
                  "and code_estekhdam ='" & Val(DataGridView3.Rows(iii).Cells(0).Value.ToString) & "' " & _
                  "and ((sale_sodor='" & salcopy & "' and mahe_sodor>='" & mahcopy & "')or sale_sodor>'" & salcopy & "')   ",
                   ClsFunction.DataType.DataTable)
                    BADAZMASIR = ""
                    ' MAX returns a single row even when nothing matches, with NULL.
                    ' DBNull.ToString gives "" and Val gives 0, so a code with no records gets 1,
                    ' and a code whose highest record is 4 gets 5.
                    dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_mazaya_khososiat where name_mazaya = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.Rows(iii).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        BADAZMASIR = Val(dt.Rows(0).Item(0).ToString) + 1
                    Else
                        BADAZMASIR = 1
                    End If
                    ' Whenever max_code_makhfi_khososiat returns more than 999999999, the new
                    ' record code is 0.
                    If max_code_makhfi_khososiat() > 999999999 Then
                        BADAZMASIR = 0
                    End If
                    ' If payroll or properties already exist from the copied period onward, the
                    ' new record gets 0 for sale_sodor, mahe_sodor, sale_ejra, mahe_ejra and sabt.
                    ' Otherwise these fields are copied unchanged from the source.
                    If dtt1.Rows.Count > 0 Or dtt2.Rows.Count > 0 Then
                        ' The INSERT has no column list, so the select list must follow the
                        ' table's column order. The name is taken from TextBoxX9 as it is now, not
                        ' from the name saved at copy time.
                        strsql = strsql & " insert into p_av_mazaya_khososiat " & _
                        "select N'" & TextBoxX9.Text.Trim.Replace("'", "''") & "' as name_mazaya, '" & Val(DataGridView3.Rows(iii).Cells(0).Value.ToString) & "'   as code_estekhdam, '" & BADAZMASIR & "' as  code_makhfi, " & _
                        "'0' as sale_sodor,'0' as mahe_sodor,'0' as sale_ejra, '0' as  mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal,  " & _
                        "estegrar, '0' as sabt, geyre_faal, sal_etabar, mah_etabar, code_a, code_sh, code_b, code_da, code_dy " & _
                        "from p_av_mazaya_khososiat where name_mazaya=N'" & NameMAzayaCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'" & _
                        "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_makhfi='" & IdKhososiyatCoy & "' " & _
                        "  "

                        ' Copies the source record's calculation rows, with BADAZMASIR as their
                        ' code_khososiat, so they point to the new properties record. Their sabt
                        ' is copied as is in both branches.
                        strsql = strsql & " insert into p_avmazaya_mohasebat " & _
                        "select " & _
                        " N'" & TextBoxX9.Text.Trim.Replace("'", "''") & "' as name_mazaya, '" & Val(DataGridView3.Rows(iii).Cells(0).Value.ToString) & "' " & _
                        "  as code_estekhdam,  '" & BADAZMASIR & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy " & _
                        "from p_avmazaya_mohasebat where name_mazaya=N'" & NameMAzayaCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'" & _
                        "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_khososiat='" & IdKhososiyatCoy & "'"
                    Else
                        strsql = strsql & " insert into p_av_mazaya_khososiat " & _
                       "select N'" & TextBoxX9.Text.Trim.Replace("'", "''") & "' as name_mazaya, '" & Val(DataGridView3.Rows(iii).Cells(0).Value.ToString) & "'   as code_estekhdam, '" & BADAZMASIR & "' as  code_makhfi, " & _
                       "sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal,  " & _
                       "estegrar, sabt, geyre_faal, sal_etabar, mah_etabar, code_a, code_sh, code_b, code_da, code_dy " & _
                       "from p_av_mazaya_khososiat where name_mazaya=N'" & NameMAzayaCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'" & _
                       "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_makhfi='" & IdKhososiyatCoy & "' " & _
                       "  "

                        strsql = strsql & " insert into p_avmazaya_mohasebat " & _
                       "select " & _
                       " N'" & TextBoxX9.Text.Trim.Replace("'", "''") & "' as name_mazaya, '" & Val(DataGridView3.Rows(iii).Cells(0).Value.ToString) & "' " & _
                       "  as code_estekhdam,  '" & BADAZMASIR & "' as code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy " & _
                       "from p_avmazaya_mohasebat where name_mazaya=N'" & NameMAzayaCopy.Replace("'", "''") & "' and code_estekhdam = '" & IdEstekhdamCopy & "'" & _
                       "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_khososiat='" & IdKhososiyatCoy & "'"
                    End If

                End If
            Next

            ' All inserts for every ticked row go out in one FunQry call, in one transaction: a
            ' failure undoes the whole batch and its message is shown. An exception while the
            ' batch is being built leaves the database untouched.
            If strsql <> "" Then
                objDbfunctions.FunQry(" begin tran begin try " & strsql & " commit tran end try begin catch if @@trancount > 0 rollback tran declare @m nvarchar(2048) set @m = ERROR_MESSAGE() raiserror('%s', 16, 1, @m) end catch ", ClsFunction.DataType.[string])
            End If

            ' Reloads the employment grid and clears the copied codes, so the next paste is
            ' refused until something is copied again.
            dg_show_estekhdam()
            IdEstekhdamCopy = ""
            IdKhososiyatCoy = ""
        Catch ex As Exception
            ' Every exception in the paste shows this row-selection message followed by the exception text.
            Pmsgbox.ShowMessage(MessageType.Cros, "لطفا ردیف مورد نظر را انتخاب نمایید" & vbCrLf & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the selected employment code and properties record as the copy source for the paste
    ''' handler.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            ' Sets the data properties of columns 0 and 2 of DataGridView4 before the cells are
            ' read. The year is then read from column 2 and the month from column 15.
            DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
            DataGridView4.Columns(2).DataPropertyName = "sale_ejra"
            ' The copied codes pass through Val, so an empty cell gives "0" rather than "". All
            ' cells are read before any copy field is set, so a missing row keeps the last copy.
            Dim newIdEstekhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            ' Column 13 holds the properties code that the paste matches against code_makhfi and
            ' code_khososiat.
            Dim newIdKhososiyat = Val(DataGridView4.CurrentRow.Cells(13).Value.ToString)
            Dim newSal = Val(DataGridView4.CurrentRow.Cells(2).Value.ToString)
            Dim newMah = Val(DataGridView4.CurrentRow.Cells(15).Value.ToString)
            IdEstekhdamCopy = newIdEstekhdam
            IdKhososiyatCoy = newIdKhososiyat
            salcopy = newSal
            mahcopy = newMah
            ' The name and type are saved at copy time, and the paste checks the type against
            ' ComboBox4.
            NameMAzayaCopy = TextBoxX9.Text.Trim
            NoeMazaya = ComboBox4.SelectedIndex
        Catch ex As Exception
            Pmsgbox.ShowMessage(MessageType.Cros, "لطفا خصوصیت مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or unticks column 5 of every DataGridView3 row, which are the rows the paste works on.
    ''' </summary>
    Private Sub CheckBx1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx1.CheckedChanged
        Dim i As Integer
        If Me.CheckBx1.Checked = True And Me.DataGridView3.Rows.Count > 0 Then
            For i = 0 To DataGridView3.Rows.Count - 1
                DataGridView3.Rows(i).Cells(5).Value = True
            Next
        End If
        If Me.CheckBx1.Checked = False And Me.DataGridView3.Rows.Count > 0 Then
            For i = 0 To DataGridView3.Rows.Count - 1
                DataGridView3.Rows(i).Cells(5).Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Ticks column 10 in every DataGridView2 row except the row whose column 0 text equals the
    ''' fixed string below. Unticking clears that row too.
    ''' </summary>
    Private Sub CheckBx2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx2.CheckedChanged
        Dim i As Integer
        If Me.CheckBx2.Checked = True And Me.DataGridView2.Rows.Count > 0 Then
            For i = 0 To DataGridView2.Rows.Count - 1
                ' Comparison is on the trimmed text, so surrounding spaces in the cell do not stop
                ' the match.
                If Not DataGridView2.Rows(i).Cells(0).Value.ToString.Trim = "رند کردن حقوق" Then
                    DataGridView2.Rows(i).Cells(10).Value = True
                End If
            Next
        End If
        If Me.CheckBx2.Checked = False And Me.DataGridView2.Rows.Count > 0 Then
            For i = 0 To DataGridView2.Rows.Count - 1
                DataGridView2.Rows(i).Cells(10).Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Saves the current DataGridView2 row's name and type into NameMAzayaKoliCopy and
    ''' NoeMazayaCopy, then checks that properties records exist for that name.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            ' Both fields are set before the check, so they stay set even when the no-records
            ' message is shown.
            NameMAzayaKoliCopy = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            NoeMazayaCopy = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
            Dim dt_khososiat As New DataTable
            ' The correlated subquery keeps, for each employment code, only the record with the
            ' highest code_makhfi for this name. For example, codes 12 with records 1 and 3 and 7
            ' with record 2 give two rows, 3 and 2.
            dt_khososiat = objDbfunctions.FunQry("select code_makhfi,code_estekhdam,sale_sodor,mahe_sodor from p_av_mazaya_khososiat as a  where name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat where  name_mazaya=N'" & NameMAzayaKoliCopy.Replace("'", "''") & "' and a.code_estekhdam=code_estekhdam  ) ", ClsFunction.DataType.DataTable)
            If dt_khososiat.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(MessageType.Cros, "برای مزایای انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(MessageType.Cros, "لطفا مزایای مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub
End Class
