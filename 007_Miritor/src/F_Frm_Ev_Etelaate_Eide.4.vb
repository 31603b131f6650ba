' Edits one record of this form's grid, identified by the number in t0, for the employment code in
' t1, the year in t3 and the month in c1. Typing a code in t1 resolves its description into t2,
' and a non-empty t2 then gates every grid reload through RRefresh. The t6 and t7 boxes build the
' shared filter fragments s_code_p and s_name that RRefresh can use. Deleting and the copy-to-all
' action both refuse to run when a tax voucher already exists for the selected year and month. The
' copy action disables t0, and that disabled state does three things: it makes Reset a no-op, it
' unlocks grid columns 3–5 for editing and it locks the record navigation buttons.
Partial Public Class F_Frm_Ev_Etelaate_Eide
    Inherits System.Windows.Forms.Form

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Try
            ' Rows.Clear throws while the grid has a DataSource bound, so the failure is swallowed
            ' and the bound rows are left as they are.
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        Dim myData1 As New DataTable
        dt_p.Rows.Clear()
        ' Val turns the text into a number before it is quoted, so "12a" is looked up as 12 and a
        ' non-numeric entry as 0. Only the first column of the first row is used.
        myData1 = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If myData1.Rows.Count > 0 Then
            t2.Text = Trim(myData1.Rows(0).Item(0).ToString)
        Else
            ' An unknown code blanks t2, and a blank t2 stops the filter boxes and the menu
            ' dialogs from reloading the grid.
            t2.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Puts the form back into its empty entry state. It does nothing while t0 is disabled, which
    ''' is the state the copy action leaves behind, so a pending copied edit is not thrown away.
    ''' </summary>
    Private Sub Reset()
        If t0.Enabled = False Then
            Exit Sub
        End If
        Dim dt_tarikh_enteha As New DataTable
        ' The year is the first four characters of the shoro column of the current fiscal-year row
        ' for this set_data scope. If no row matches, t3 keeps its previous value.
        dt_tarikh_enteha = objDbfunctions.FunQry("SELECT SUBSTRING(shoro,1,4)   FROM p_sal_mali where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt_tarikh_enteha.Rows.Count > 0 Then
            t3.Text = Trim(dt_tarikh_enteha.Rows(0).Item(0).ToString)
        End If

        t0.Enabled = True
        t0.Text = " "
        t0.Clear()
        t1.Clear()
        t2.Clear()
        ' Takes characters 6–7 of the string returned by MiladiToShamsi.tabdil as the month and
        ' converts it to a zero-based index. A result shaped like yyyy/mm/dd with month 05 selects
        ' index 4.
        c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        t6.Clear()
        t7.Clear()
        DataGridView1.DataSource = Nothing
        t1.Focus()
        s_code_p = ""
        s_name = ""
        TextboxX_chekadAll1.Clear()
        t1.Enabled = True
        c1.Enabled = True
        ' Unchecking only raises CheckedChanged if the box was checked, and in that case it also
        ' clears column 0 of any rows still present.
        CheckBox8.Checked = False
        Akharin.Enabled = True
        Badi.Enabled = True
        Gabli.Enabled = True
        Avalin.Enabled = True
        s1.Clear()
        s2.Clear()
        s3.Clear()
    End Sub
    ''' <summary>
    ''' Copies the set_data scope codes into the form's own fields and shows the text of the main
    ''' payroll form's toolbar box. Resetting waits until Shown, when the controls are ready to take
    ''' focus.
    ''' </summary>
    Private Sub F_Frm_Ev_Etelaate_Eide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
    End Sub

    Private Sub F_Frm_Ev_Etelaate_Eide_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Reset()
    End Sub
    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Key code 112 is F1, which opens the employment-code picker and tags it with this form's
        ' name so the picker knows who called it.
        If e.KeyCode = 112 Then

            F1_Frm_estekhdam1.frm_name = "F_Frm_Ev_Etelaate_Eide"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' A blank t2 means the code did not resolve, so instead of moving on the user is
            ' warned and the picker is opened again.
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_estekhdam1.frm_name = "F_Frm_Ev_Etelaate_Eide"
                F1_Frm_estekhdam1.ShowDialog()
                F1_Frm_estekhdam1.Dispose()
            Else

                c1.Focus()
            End If


        End If
    End Sub

    Private Sub c1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the month list hands focus to the navigator toolbar and selects
            ' ToolStripButton2 on it.
            Me.ActiveControl = BindingNavigator1
            ToolStripButton2.Select()
        End If
    End Sub

    ''' <summary>
    ''' Entering one filter box empties the other. The other box's TextChanged then resets its
    ''' fragment, so only one of the code and name filters is active at a time.
    ''' </summary>
    Private Sub t6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.Enter
        t7.Clear()
    End Sub
    Private Sub t7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.Enter
        t6.Clear()
    End Sub
    Private Sub t6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Left Then
            t7.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub
    Private Sub t7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown

        If e.KeyCode = Keys.Right Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub
    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged

        Dim dt_personel As New DataTable
        s_code_p = ""

        If Trim(t6.Text) <> "" Then
            ' Builds a substring match with single quotes doubled, so typing 12 yields code_p like
            ' '%12%'. An empty box leaves the fragment empty.
            s_code_p = "    code_p  like '%" & Replace(Trim(t6.Text), "'", "''") & "%' "

        Else
            s_code_p = ""
        End If
        ' Reloading only happens once an employment code has resolved, otherwise there is nothing
        ' to filter.
        If Trim(t2.Text) <> "" Then
            RRefresh()
        End If

    End Sub

    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged

        If Trim(t7.Text) <> "" Then
            ' The name fragment is built the same way as the code fragment but passed through
            ' ClsFunction.toPersianSQL before being stored.
            s_name = "   " & ClsFunction.toPersianSQL("  Name_p  like '%" & Replace(Trim(t7.Text), "'", "''") & "%' ")

        Else
            s_name = ""
        End If

        If Trim(t2.Text) <> "" Then
            RRefresh()
        End If
    End Sub

    Private Sub t0_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t0.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any key released in the record-number box discards the loaded record's state. It repeats the
    ''' clearing done by Reset but keeps t0, the year and focus unchanged.
    ''' </summary>
    Private Sub t0_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t0.KeyUp
        t1.Clear()
        t2.Clear()
        c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        t6.Clear()
        t7.Clear()
        DataGridView1.DataSource = Nothing
        s_code_p = ""
        s_name = ""
        TextboxX_chekadAll1.Clear()
        t1.Enabled = True
        t1.Enabled = True

        c1.Enabled = True
        CheckBox8.Checked = False
        Akharin.Enabled = True
        Badi.Enabled = True
        Gabli.Enabled = True
        Avalin.Enabled = True
        s1.Clear()
        s2.Clear()
        s3.Clear()
    End Sub
    ''' <summary>
    ''' Deletes the record numbered in t0 after three gates: no tax voucher for the year and month,
    ''' no sanad2 entry for this record's key, and the user's confirmation.
    ''' </summary>
    Private Sub delete()
        If t0.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره مورد نظر را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t0.Focus()
            Exit Sub
        Else
            Dim dt_tarikh_enteha As New DataTable
            ' The month here is the unpadded index plus one, so index 4 is compared as '5'.
            dt_tarikh_enteha = objDbfunctions.FunQry("select Sal from P_SanadPardakhtMaliyat where Sal='" & Replace(t3.Text, "'", "''") & "' and mah='" & (c1.SelectedIndex + 1).ToString & "'   ", ClsFunction.DataType.DataTable)
            If dt_tarikh_enteha.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Builds the key that ties this record to a sanad2 entry from the year, the month
            ' formatted by DateFunction.set_mah and the employment code. A match within the
            ' set_data scope blocks the delete.
            Dim Noe_atf As String = Trim("shrEidi_" & Trim(t3.Text) & "_" & DateFunction.set_mah(CStr(c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text))
            Dim dt12 As New DataTable
            dt12 = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & Replace(Noe_atf, "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

            If dt12.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات  فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ' The row in p_M_Mohasebe_EydiSarbarg is removed first and its rows in
                ' p_M_Mohasebe_Eydi second, both by the same numeric Id.
                objDbfunctions.FunQry(" delete from p_M_Mohasebe_EydiSarbarg where Id=" & Val(t0.Text) & "  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("delete from p_M_Mohasebe_Eydi where Id=" & Val(t0.Text) & "  ", ClsFunction.DataType.DataTable)

                ' After a delete the form is cleared in place rather than through Reset. This
                ' clearing runs even if t0 was disabled, and it also re-enables
                ' newToolStripButton.
                dt_tarikh_enteha = objDbfunctions.FunQry("SELECT SUBSTRING(shoro,1,4)   FROM p_sal_mali where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
                If dt_tarikh_enteha.Rows.Count > 0 Then
                    t3.Text = Trim(dt_tarikh_enteha.Rows(0).Item(0).ToString)
                End If

                t0.Enabled = True
                t0.Text = " "
                t0.Clear()
                t1.Clear()
                t2.Clear()
                c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
                t6.Clear()
                t7.Clear()
                DataGridView1.DataSource = Nothing
                t1.Focus()
                s_code_p = ""
                s_name = ""
                TextboxX_chekadAll1.Clear()
                t1.Enabled = True
                c1.Enabled = True
                CheckBox8.Checked = False
                Akharin.Enabled = True
                Badi.Enabled = True
                Gabli.Enabled = True
                Avalin.Enabled = True
                s1.Clear()
                s2.Clear()
                s3.Clear()
                newToolStripButton.Enabled = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()
    End Sub

    ''' <summary>
    ''' Sets the checkbox in column 0 of every grid row to match CheckBox8. An error raised by the
    ''' grid while doing this is ignored.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        Try


            If DataGridView1.Rows.Count > 0 Then
                Dim i As Integer
                If CheckBox8.Checked = True Then
                    For i = 0 To DataGridView1.Rows.Count - 1
                        DataGridView1.Rows(i).Cells(0).Value = True
                    Next
                Else
                    For i = 0 To DataGridView1.Rows.Count - 1
                        DataGridView1.Rows(i).Cells(0).Value = False
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' Columns 3–5 can be edited only while t0 is disabled, that is after the copy action.
            ' The Try covers grids with fewer than six columns.
            DataGridView1.Columns.Item(3).ReadOnly = t0.Enabled
            DataGridView1.Columns.Item(4).ReadOnly = t0.Enabled
            DataGridView1.Columns.Item(5).ReadOnly = t0.Enabled
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Pads month numbers below 10 with a leading zero, so "5" becomes "05" and "12" stays "12".
    ''' Because Val of an empty or non-numeric string is 0, such input becomes "00".
    ''' </summary>
    Function set_mah(ByVal mah As String) As String
        Dim s_mah As String = mah
        If Val(mah) < 10 Then
            s_mah = "0" & Val(mah)
        End If
        Return s_mah
    End Function

    Private Sub گزارشلیستحقوقToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشلیستحقوقToolStripMenuItem.Click
        ' Val below 1 covers a blank, zero or non-numeric employment code.
        If Val(t1.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        G_Frm_M_gozaresh_Hogog01a.ShowDialog()
        G_Frm_M_gozaresh_Hogog01a.Dispose()

        Exit Sub
    End Sub
    Private Sub تقویمکاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تقویمکاریToolStripMenuItem.Click
        A_Frm_Tagvim.ShowDialog()
        A_Frm_Tagvim.Dispose()
        Exit Sub
    End Sub

    Private Sub تعریفکارکردToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکارکردToolStripMenuItem.Click
        D_Frm_Av_Marefi_karkard.ShowDialog()
        D_Frm_Av_Marefi_karkard.Dispose()
        Exit Sub
    End Sub

    Private Sub تعریفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفToolStripMenuItem.Click
        D_Frm_Av_Marefi_Mazaya1.ShowDialog()
        D_Frm_Av_Marefi_Mazaya1.Dispose()
        Exit Sub
    End Sub

    Private Sub تعریفکسوراتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکسوراتToolStripMenuItem.Click
        D_Frm_Av_marefi_Kosorat1.ShowDialog()
        D_Frm_Av_marefi_Kosorat1.Dispose()
        Exit Sub
    End Sub

    Private Sub تعریفتعهداتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفتعهداتToolStripMenuItem.Click
        D_Frm_Av_marefi_Taahodat_karfarma11.ShowDialog()
        D_Frm_Av_marefi_Taahodat_karfarma11.Dispose()
        Exit Sub
    End Sub

    Private Sub احکامپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles احکامپرسنلToolStripMenuItem.Click
        ' Frm_Main_payroll.SetNoeNarmafzar is called before the dialog opens. Once the dialog
        ' closes, the grid is reloaded when an employment code is resolved.
        Frm_Main_payroll.SetNoeNarmafzar()
        F_Frm_Ev_Ahkam.ShowDialog()
        F_Frm_Ev_Ahkam.Dispose()
        If t2.Text.Trim <> "" Then
            RRefresh()
        End If
        Exit Sub
    End Sub

    Private Sub اطلاعاتپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اطلاعاتپرسنلToolStripMenuItem.Click
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
        If t2.Text.Trim <> "" Then
            RRefresh()
        End If
    End Sub

    Private Sub کپیبهسایرپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کپیبهسایرپرسنلToolStripMenuItem.Click
        Try
            Try
                ' Commits any cell still being edited, so CurrentCell.Value below holds what the
                ' user typed.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try

            If DataGridView1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "پرسنلی برای کپی موجود نیست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If

            Dim dt_tarikh_enteha As New DataTable
            ' Uses the same tax-voucher gate as the delete routine, keyed by the year in t3 and
            ' the unpadded month.
            dt_tarikh_enteha = objDbfunctions.FunQry("select Sal from P_SanadPardakhtMaliyat where Sal='" & Replace(t3.Text, "'", "''") & "' and mah='" & (c1.SelectedIndex + 1).ToString & "' ", ClsFunction.DataType.DataTable)
            If dt_tarikh_enteha.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The value to copy must come from column 3. Any other current cell is rejected, and a
            ' missing current cell ends in the Catch with the same message.
            If Not (Me.DataGridView1.CurrentCell.ColumnIndex = 3) Then
                Pmsgbox.ShowMessage(1, "لطفا آیتم مورد نظر را انتخاب  نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub

            End If

            Dim Karkard As Double = 0

            ' Val reads the leading number of the cell text, so "8.5 days" gives 8.5 and
            ' non-numeric text gives 0.
            Karkard = Val(Me.DataGridView1.CurrentCell.Value.ToString)
            If Pmsgbox.ShowMessage(1, "آیا می خواهید کپی انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ' The record's header is marked sabt='0'. Every detail row with this Id gets the
                ' copied Karkard, and Mablag, Maliayat and KhalasPay are reset to '0'.
                objDbfunctions.FunQry(" update p_M_Mohasebe_EydiSarbarg set  sabt='0' where Id=" & Val(t0.Text) & " ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update p_M_Mohasebe_Eydi set  Karkard='" & Karkard & "',Mablag='0',Maliayat='0',KhalasPay='0' where Id=" & Val(t0.Text) & " ", ClsFunction.DataType.DataTable)

                Dim I As Integer
                ' The grid is updated to match the database: column 3 gets the copied value and
                ' columns 4–6 are set to zero.
                For I = 0 To DataGridView1.Rows.Count - 1
                    Me.DataGridView1.Rows(I).Cells(3).Value = Karkard
                    Me.DataGridView1.Rows(I).Cells(4).Value = 0
                    Me.DataGridView1.Rows(I).Cells(5).Value = 0
                    Me.DataGridView1.Rows(I).Cells(6).Value = 0
                Next
                s1.Clear()
                s2.Clear()
                s3.Clear()
                ' Disabling t0 puts the form into edit mode. Reset then does nothing, CellEnter
                ' unlocks columns 3–5, and navigation, the new button, t1 and c1 stay locked until
                ' this state is cleared elsewhere.
                t0.Enabled = False
                Akharin.Enabled = False
                Badi.Enabled = False
                Gabli.Enabled = False
                Avalin.Enabled = False
                ToolStripButton3.Enabled = True
                newToolStripButton.Enabled = False
                t1.Enabled = False
                c1.Enabled = False
            End If

        Catch ex As Exception

            ' Any exception in the copy, including a grid with no current cell, is reported with
            ' the select-an-item message.
            Pmsgbox.ShowMessage(1, "لطفا آیتم مورد نظر را انتخاب  نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End Try
    End Sub

End Class
