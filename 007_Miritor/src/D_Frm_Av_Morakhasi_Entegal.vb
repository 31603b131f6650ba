''' <summary>
''' A form that records, for one employment code and the current fiscal year, the rooz, saat and
''' dagige values stored per person (code_p) and per code_morakhasi. The grid is filled by dg_show
''' from the morakhasi_entegal_dg_show function, filtered by the codes in morakhasiha and the search
''' condition in s1, and add_Data_to_dg then writes saved values into columns 3–5. One header row in
''' p_setsabt_morakhasi_avaldore per code_estekhdam and year holds sabt, flag and morakhasiha.
''' set_sabt and set_sabt_edit read or set that state to switch toolbar buttons between a locked
''' view and an editable entry. sabt, edit and delete write the tables, and entegal_Click fills the
''' grid from the Mande stored procedure using the earlier year in code_sal_gabl.
''' </summary>
Public Class D_Frm_Av_Morakhasi_Entegal

    ''' <summary>
    ''' Scratch table shared by most routines; each new query replaces its contents, so it is never
    ''' read after another query has run.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra SQL condition added to dg_show's WHERE clause by the three search boxes; it holds at
    ''' most one box's condition, and an empty string means no filter.
    ''' </summary>
    Dim s1 As String = ""
    ''' <summary>
    ''' reset sets this to -1. The loop in sabt declares a local with the same name, so that loop
    ''' does not change this field.
    ''' </summary>
    Public rdif As Integer
    ''' <summary>
    ''' sabt sets insel to 1 and stops if it reads -1 right after committing the grid edit.
    ''' </summary>
    Public soton, insel As Integer
    ''' <summary>
    ''' Comma-separated list of code_morakhasi values that limits the grid and the saved rows. Both
    ''' "" and "0" mean that nothing is chosen. It is loaded from the header row when code_estekhdam
    ''' changes and is always passed through code_list before it goes into an IN list.
    ''' </summary>
    Public morakhasiha As String

    ''' <summary>
    ''' Returns the form to an empty entry for a new code_estekhdam. It is called after a save or a
    ''' delete, on F2 and on the new button.
    ''' </summary>
    Private Sub reset()
        rdif = -1
        code_sal_gabl.Clear()
        ' If any header already exists for this year, its code_sale_gabl is shown and locked, so
        ' every header of the year uses the same earlier year.
        dt = objDbfunctions.FunQry("SELECT code_sale_gabl FROM p_setsabt_morakhasi_avaldore where salmali='" & id_salmali & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            code_sal_gabl.Text = Val(dt.Rows(0)(0).ToString)
            code_sal_gabl.Enabled = False
        Else
            ' With no header yet, the earlier-year box is usable only when p_sal_mali holds a code
            ' that sorts below the current one.
            code_sal_gabl.Enabled = CType(objDbfunctions.FunQry("SELECT name from p_sal_mali where  code < '" & id_salmali & "' ", DataType.DataTable), DataTable).Rows.Count > 0
        End If
        ' Setting a blank first makes the text change even when the box is already empty, so
        ' code_estekhdam_TextChanged runs and clears the name, the grid and the button state.
        code_estekhdam.Text = " "
        code_estekhdam.Clear()
        s1 = ""
        ' Set again after the TextChanged chain so that no code_morakhasi is selected for the next
        ' entry.
        morakhasiha = "0"

        ' Each Clear that empties a search box raises its TextChanged, which sets s1 to "" and
        ' reloads the grid.
        search1.Clear()
        search2.Clear()
        search3.Clear()
        ' Focus starts on the earlier-year box only when it still needs input; otherwise it starts
        ' on code_estekhdam.
        If estegrar.Checked = False And code_sal_gabl.Enabled Then
            code_sal_gabl.Focus()
        Else
            code_estekhdam.Focus()
        End If
        ' CurrentRow is Nothing when the grid has no rows, and the exception that follows is
        ' ignored.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the header row and one row per grid line for the current code_estekhdam and year, then
    ''' calls reset.
    ''' </summary>
    Private Sub sabt()

        ' F4 reaches this routine without the button, so the button's Enabled state serves as the
        ' gate for both paths.
        If saveToolStripButton.Enabled = False Then
            Exit Sub
        End If

        insel = 1

        ' Marks code_estekhdam so that the next KeyUp on it only clears the mark and does not
        ' reload or check the grid.
        code_estekhdam.Tag = "naro_pain"
        Try
            ' Commits a cell still being edited so that the values read from columns 3–5 below are
            ' current.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If insel = -1 Then
            Exit Sub
        End If
        search1.Clear()
        search2.Clear()
        search3.Clear()
        ' The year is checked before validation and again after the confirmation prompt, because
        ' another session can remove it in between.
        dt = objDbfunctions.FunQry("Select code from p_sal_mali where code ='" & id_salmali & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "سال مالی انتخاب شده توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                          MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        ' The checks run in a fixed order: earlier year given and known, code_estekhdam given and
        ' known, at least one code_morakhasi chosen, a non-empty grid, then confirmation. The
        ' first failure shows its message, focuses the matching control and stops.
        If code_sal_gabl.Enabled And Trim(code_sal_gabl.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال قبل را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_sal_gabl.Focus()
            Exit Sub
        ElseIf code_sal_gabl.Enabled And Trim(name_salgabl.Text) = "" Then
            Pmsgbox.ShowMessage(1, " سال مالی فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_sal_gabl.Focus()
            Exit Sub
        ElseIf Trim(code_estekhdam.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_estekhdam.Focus()
            Exit Sub
        ElseIf Trim(name_estekhdam.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد استخدام فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_estekhdam.Focus()
            Exit Sub
        ElseIf morakhasiha = "" Or morakhasiha = "0" Then
            Pmsgbox.ShowMessage(1, "انتخاب حداقل یک نوع مرخصی الزامی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            anvae_morakhasi.Focus()
            Exit Sub
        ElseIf DataGridView1.Rows.Count < 1 Then
            ' An empty grid means no person matched. The code is cleared and morakhasiha reset to
            ' "0" before the user retries.
            Pmsgbox.ShowMessage(1, "پرسنلی با کد استخدامی فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_estekhdam.Clear()
            morakhasiha = "0"
            code_estekhdam.Focus()
            Exit Sub
        ElseIf Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            ' Choosing No in the confirmation dialog leaves both tables unchanged.
            Exit Sub

        End If

        dt = objDbfunctions.FunQry("Select code from p_sal_mali where code ='" & id_salmali & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "سال مالی انتخاب شده توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                          MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' Removes this year's saved rows for code_morakhasi values that belong to this
        ' code_estekhdam but are no longer in morakhasiha. For example, with morakhasiha "1,2",
        ' the rows for 3 are deleted before the grid is written back.
        objDbfunctions.FunQry("delete from p_av_morakhasie_avale_dore where code_morakhasi in(select code_morakhasi from p_av_moarefi_morakhasi where code_morakhasi not in ( " & code_list(morakhasiha) & " ) and code_estekhdam='" & Val(code_estekhdam.Text) & "') and salmali='" & id_salmali & "' ", DataType.DataTable)

        ' The header is written with sabt=1 and flag=0, which set_sabt reads later as the saved,
        ' locked state.
        Dim com As New SqlClient.SqlCommand
        com.Connection = setcon()
        com.CommandText = "insert into p_setsabt_morakhasi_avaldore ( salmali, code_estekhdam, sabt, flag, estegrar, code_sale_gabl,morakhasiha) values( @salmali, @code_estekhdam, @sabt, @flag, @estegrar, @code_sale_gabl,@morakhasiha)"
        com.Parameters.AddWithValue("@salmali", salmali)
        com.Parameters.AddWithValue("@code_estekhdam", Val(code_estekhdam.Text))
        com.Parameters.AddWithValue("@sabt", 1)
        com.Parameters.AddWithValue("@flag", 0)
        com.Parameters.AddWithValue("@estegrar", estegrar.Checked)
        com.Parameters.AddWithValue("@code_sale_gabl", Val(code_sal_gabl.Text))
        com.Parameters.AddWithValue("@morakhasiha", morakhasiha)
        Try
            ' When the insert throws, the catch updates the existing header for this
            ' code_estekhdam and year with the same sabt, flag and morakhasiha.
            com.ExecuteNonQuery()
        Catch ex As Exception
            objDbfunctions.FunQry(" update p_setsabt_morakhasi_avaldore set sabt='1',flag='0',morakhasiha='" & Replace(morakhasiha, "'", "''") & "' where code_estekhdam = '" & Val(code_estekhdam.Text) & "' and salmali='" & id_salmali & "' ", DataType.DataTable)

        End Try
        ' Each grid row becomes one row keyed by code_p (column 0), code_morakhasi (column 6) and
        ' the year, with values from columns 3–5. Val turns a blank cell into 0.
        For rdif As Integer = 0 To DataGridView1.Rows.Count - 1


            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = setcon()
            cmd.CommandText = "insert into p_av_morakhasie_avale_dore (code_p, code_morakhasi, rooz, saat, dagige, salmali,code_estekhdam ) values(@code_p, @code_morakhasi, @rooz, @saat, @dagige, @salmali,@code_estekhdam )"
            cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(rdif).Cells(0).Value.ToString))
            cmd.Parameters.AddWithValue("@code_morakhasi", Val(DataGridView1.Rows(rdif).Cells(6).Value.ToString))
            cmd.Parameters.AddWithValue("@rooz", Val(DataGridView1.Rows(rdif).Cells(3).Value.ToString))
            cmd.Parameters.AddWithValue("@saat", Val(DataGridView1.Rows(rdif).Cells(4).Value.ToString))
            cmd.Parameters.AddWithValue("@dagige", Val(DataGridView1.Rows(rdif).Cells(5).Value.ToString))
            cmd.Parameters.AddWithValue("@salmali", salmali)
            cmd.Parameters.AddWithValue("@code_estekhdam", Val(code_estekhdam.Text))
            Try
                ' When the insert throws, the catch updates the row that has the same code_p,
                ' code_morakhasi and year.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                objDbfunctions.funNonQry("update p_av_morakhasie_avale_dore set  code_estekhdam='" & Val(code_estekhdam.Text) & "',rooz='" & Val(DataGridView1.Rows(rdif).Cells(3).Value.ToString) & "', saat='" & Val(DataGridView1.Rows(rdif).Cells(4).Value.ToString) & "',dagige='" & Val(DataGridView1.Rows(rdif).Cells(5).Value.ToString) & "' where  code_p = '" & Replace(Trim(DataGridView1.Rows(rdif).Cells(0).Value.ToString), "'", "''") & "'  and salmali='" & id_salmali & "'  and code_morakhasi='" & Val(DataGridView1.Rows(rdif).Cells(6).Value.ToString) & "' ")

            End Try
        Next
        ' reset clears the entry, and its TextChanged chain calls set_sabt for the now-empty code.
        reset()
    End Sub

    ''' <summary>
    ''' F1 opens the year picker. Enter or Down checks the entry and moves focus to code_estekhdam
    ''' only when the year code resolves to a name.
    ''' </summary>
    Private Sub code_sal_gabl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles code_sal_gabl.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            ' frm_name is set before the modal dialog is shown, and the dialog is disposed once it
            ' closes.
            F1_Frm_sale_mali.frm_name = "morakhasie_Entegal"
            F1_Frm_sale_mali.ShowDialog()
            F1_Frm_sale_mali.Dispose()
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            ' An empty box shows the error and then opens the picker, so the user can choose a
            ' year there.
            If Trim(code_sal_gabl.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا سال قبل را انتخاب نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                F1_Frm_sale_mali.frm_name = "morakhasie_Entegal"
                F1_Frm_sale_mali.ShowDialog()
                F1_Frm_sale_mali.Dispose()
            ElseIf name_salgabl.Text = "" Then
                Pmsgbox.ShowMessage(1, "کد سال مالی فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                 MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            Else
                code_estekhdam.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the name of the typed year, but only among years whose code sorts below the current
    ''' year, so the current or a later year leaves the name empty.
    ''' </summary>
    Private Sub code_sal_gabl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles code_sal_gabl.TextChanged
        If Val(code_sal_gabl.Text) <> 0 Then
            dt = objDbfunctions.FunQry("SELECT name from p_sal_mali where code = '" & Val(code_sal_gabl.Text) & "' and code < '" & id_salmali & "' ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.name_salgabl.Text = Trim(dt.Rows(0)(0).ToString)
            Else
                name_salgabl.Clear()
            End If
        Else
            ' Val returns 0 for both empty and non-numeric text. Clearing here raises TextChanged
            ' once more with empty text, and that call changes nothing.
            code_sal_gabl.Clear()
            name_salgabl.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Up goes back to the year box. F1, or Enter on an empty box, opens the code_estekhdam picker.
    ''' Enter or Down looks up the name of the typed code.
    ''' </summary>
    Private Sub code_estekhdam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles code_estekhdam.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then
            code_sal_gabl.Focus()
            Exit Sub
        End If
        If e.KeyCode = Windows.Forms.Keys.F1 Or (Trim(code_estekhdam.Text) = "" And e.KeyCode = Windows.Forms.Keys.Enter) Then
            F1_Frm_estekhdam1.frm_name = "morakhasie_Entegal"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
            ' After a code is picked, the code_morakhasi selection opens at once.
            If name_estekhdam.Text <> "" Then
                anvae_morakhasi_Click(Me, e)
            End If
            ' The KeyUp that follows this key sees the mark and skips the grid reload and the
            ' empty-grid check.
            code_estekhdam.Tag = "naro_pain"
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(code_estekhdam.Text) & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.name_estekhdam.Text = Trim(dt.Rows(0)(0).ToString)
            Else
                name_estekhdam.Clear()
            End If
            ' The error appears only for a code that was typed but not found, not for an empty
            ' box.
            If name_estekhdam.Text = "" And code_estekhdam.Text <> "" Then
                Pmsgbox.ShowMessage(1, "کد استخدام فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        End If

    End Sub
    ''' <summary>
    ''' On Enter or Down with a numeric code, this checks that the year still exists, asks for
    ''' code_morakhasi values when none are set, then loads the grid and focuses its first cell.
    ''' </summary>
    Private Sub code_estekhdam_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles code_estekhdam.KeyUp
        ' Zero or non-numeric text does nothing here; the search boxes are not cleared.
        If Val(code_estekhdam.Text) = 0 Then
            Exit Sub
        End If
        search1.Clear()
        search2.Clear()
        search3.Clear()
        ' The search boxes are cleared on every key, but the rest runs only for Enter or Down.
        If e.KeyCode <> Windows.Forms.Keys.Enter And e.KeyCode <> Windows.Forms.Keys.Down Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("Select code from p_sal_mali where code ='" & id_salmali & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "سال مالی انتخاب شده توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                          MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' With nothing selected, the selection dialog opens and the mark is set, so this key press
        ' ends without checking the grid.
        If morakhasiha = "" Or morakhasiha = "0" Then
            code_estekhdam.Tag = "naro_pain"
            If name_estekhdam.Text <> "" Then
                anvae_morakhasi_Click(Me, e)
            End If
        End If
        ' The mark is used up by one KeyUp, so the next Enter or Down takes the normal path.
        If code_estekhdam.Tag = "naro_pain" Then
            code_estekhdam.Tag = ""
        Else
            ' No person matched this code, so any header already stored for the code and year is
            ' deleted along with clearing the entry.
            If DataGridView1.Rows.Count < 1 Then
                If Trim(code_estekhdam.Text) <> "" Then
                    Pmsgbox.ShowMessage(1, "پرسنلی با کد استخدامی فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    objDbfunctions.FunQry("delete from p_setsabt_morakhasi_avaldore where code_estekhdam='" & Val(code_estekhdam.Text) & "' and salmali='" & id_salmali & "' ", DataType.DataTable)

                    code_estekhdam.Clear()
                    morakhasiha = "0"
                    Exit Sub
                End If
            End If
            ' Reloads the grid, then moves focus to the first cell. The Try covers an empty grid,
            ' where Rows(0) throws.
            dg_show()
            Try
                ActiveControl = DataGridView1
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Cells(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs on every edit of code_estekhdam, so each keystroke queries the name, the stored
    ''' morakhasiha and the grid, and refreshes the button state.
    ''' </summary>
    Private Sub code_estekhdam_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles code_estekhdam.TextChanged

        ' A numeric code loads its name. Zero or non-numeric text clears the code, the selection
        ' and the grid instead.
        If Val(code_estekhdam.Text) <> 0 Then
            dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(code_estekhdam.Text) & "'  ", DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Me.name_estekhdam.Text = Trim(dt.Rows(0)(0).ToString)

            Else
                name_estekhdam.Clear()

            End If

        Else
            code_estekhdam.Clear()
            morakhasiha = "0"
            name_estekhdam.Clear()
            Try
                ' The data source is detached before Rows.Clear, because a bound grid does not
                ' accept Rows.Clear.
                DataGridView1.DataSource = Nothing
                DataGridView1.Rows.Clear()
            Catch ex As Exception

            End Try


        End If
        ' When no header exists for this code and year, morakhasiha keeps its previous value.
        dt = objDbfunctions.FunQry("SELECT morakhasiha FROM p_setsabt_morakhasi_avaldore where  code_estekhdam = '" & Val(code_estekhdam.Text) & "'  and salmali='" & id_salmali & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            morakhasiha = Trim(dt.Rows(0)(0).ToString)
        End If
        dg_show()

        ' set_sabt has to run after the header lookup, because it enables or locks the controls
        ' from that same header row.
        set_sabt()
    End Sub

    ''' <summary>
    ''' Also called directly from the code_estekhdam key handlers, so the Enabled check applies to
    ''' those paths as well.
    ''' </summary>
    Private Sub anvae_morakhasi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles anvae_morakhasi.Click
        If anvae_morakhasi.Enabled = False Then
            Exit Sub
        End If
        ' After the modal dialog is closed and disposed, dg_show rebuilds the grid from the
        ' current morakhasiha.
        F1_Frm_morakhasi_entegal.frm_name = "morakhasie_Entegal"
        F1_Frm_morakhasi_entegal.ShowDialog()
        F1_Frm_morakhasi_entegal.Dispose()
        dg_show()
    End Sub

    ''' <summary>
    ''' code_estekhdam is disabled only in the edit state set by set_sabt_edit, so closing is
    ''' cancelled until that entry is saved or deleted.
    ''' </summary>
    Private Sub D_Frm_Av_Morakhasi_Avalie_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If code_estekhdam.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Key shortcuts: F2 calls reset when the new button is enabled, F4 calls sabt, F5 calls
    ''' delete, F8 calls edit and Escape closes the form. F10 is only marked handled.
    ''' </summary>
    Private Sub D_Frm_Av_Morakhasi_Avalie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F10 Then
            e.Handled = True
        End If

        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Windows.Forms.Keys.F2 Then

            If newToolStripButton.Enabled = False Then
                Exit Sub
            End If

            reset()

        End If
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            delete()
        End If
        If e.KeyCode = Windows.Forms.Keys.F4 Then
            e.Handled = True

            sabt()

        End If
        If e.KeyCode = Windows.Forms.Keys.F8 Then
            e.Handled = True
            edit()

        End If

    End Sub

    ''' <summary>
    ''' When p_sal_mali has no year below the current one, estegrar is checked and shown, and the
    ''' earlier-year box, entegal and anvae_morakhasi are disabled. Otherwise the reverse is set.
    ''' </summary>
    Private Sub D_Frm_Av_Morakhasi_Avalie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dt = objDbfunctions.FunQry("SELECT name from p_sal_mali where  code < '" & id_salmali & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            estegrar.Checked = True
            estegrar.Visible = True
            entegal.Enabled = False
            anvae_morakhasi.Enabled = False
            Me.code_sal_gabl.Clear()
            code_sal_gabl.Enabled = False


        Else
            estegrar.Checked = False
            entegal.Enabled = True
            anvae_morakhasi.Enabled = True
            estegrar.Visible = False
            code_sal_gabl.Enabled = True
        End If


        ' reset runs after these settings because it reads estegrar.Checked and
        ' code_sal_gabl.Enabled to choose the starting focus.
        reset()
        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.BackColor = Color.WhiteSmoke

        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle

        ' set_sabt sets the buttons for the code that reset left in the box.
        set_sabt()

    End Sub

    ''' <summary>
    ''' Reopens a saved header for changes. It checks the inputs and the header's flag, asks for
    ''' confirmation, then writes sabt=0 and flag=1 and switches the form to the edit state.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If

        search1.Clear()
        search2.Clear()
        search3.Clear()
        If code_sal_gabl.Enabled And Trim(code_sal_gabl.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال قبل را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_sal_gabl.Focus()
            Exit Sub
        ElseIf Trim(code_estekhdam.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_estekhdam.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT flag from p_setsabt_morakhasi_avaldore where code_estekhdam = '" & Val(Me.code_estekhdam.Text) & "' and salmali='" & id_salmali & "' ", DataType.DataTable)
        ' flag set to True means the header is already open in another session, so the edit stops.
        ' A missing header means it was removed, and the form is reset.
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                           MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        Else
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                          MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            reset()
            Exit Sub
        End If
        If Trim(name_estekhdam.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد استخدام فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_estekhdam.Focus()
            Exit Sub
        ElseIf Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub

        End If


        ' flag is read again after the prompt, because another session may have opened the header
        ' while the dialog was shown.
        dt = objDbfunctions.FunQry("SELECT flag from p_setsabt_morakhasi_avaldore where code_estekhdam = '" & Val(Me.code_estekhdam.Text) & "' and salmali='" & id_salmali & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                           MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        End If
        ' sabt=0 and flag=1 mark the header as open. sabt later writes sabt=1 and flag=0 back.
        objDbfunctions.FunQry(" update p_setsabt_morakhasi_avaldore set sabt='0',flag='1' where code_estekhdam = '" & Val(Me.code_estekhdam.Text) & "' and salmali='" & id_salmali & "' ", DataType.DataTable)
        dg_show()

        ' set_sabt_edit is called directly. set_sabt would read flag=1 as the locked state.
        set_sabt_edit()

        Try
            ActiveControl = DataGridView1
            ' Focus moves to the first cell for editing. The Try covers a grid with no rows.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the unbound columns 3–5 with one query per grid row, matching code_p, code_morakhasi
    ''' and the year. A row with no saved data gets blanks, which sabt stores as 0.
    ''' </summary>
    Private Sub add_Data_to_dg()
        'انتصاب مقداردهی به گرید
        Dim dt1 As New DataTable

        For i As Integer = 0 To DataGridView1.Rows.Count - 1

            dt1 = objDbfunctions.FunQry(" select rooz, saat, dagige from p_av_morakhasie_avale_dore where code_p ='" & Replace(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "'", "''") & "' and code_morakhasi='" & Val(DataGridView1.Rows(i).Cells(6).Value.ToString) & "' and salmali='" & id_salmali & "' ", DataType.DataTable)

            If dt1.Rows.Count > 0 Then

                DataGridView1.Rows(i).Cells(3).Value = Val(dt1.Rows(0).Item(0).ToString)
                DataGridView1.Rows(i).Cells(4).Value = Val(dt1.Rows(0).Item(1).ToString)
                DataGridView1.Rows(i).Cells(5).Value = Val(dt1.Rows(0).Item(2).ToString)
            Else
                DataGridView1.Rows(i).Cells(3).Value = ""
                DataGridView1.Rows(i).Cells(4).Value = ""
                DataGridView1.Rows(i).Cells(5).Value = ""
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the morakhasi_entegal_dg_show function for the current code, year and
    ''' date, limited to the codes in morakhasiha and any condition in s1.
    ''' </summary>
    Private Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing

        Catch ex As Exception

        End Try

        Dim dt2 As New DataTable

        ' The date string from MiladiToShamsi.tabdil is passed whole, and Mid takes characters 1–4
        ' and 6–7 of it as the year and the month number. With morakhasiha empty, code_list yields
        ' "0", so the IN list is still valid.
        dt2 = objDbfunctions.FunQry("SELECT * from morakhasi_entegal_dg_show('" & Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)) & "','" & id_salmali & "','" & Val(Mid(Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 1, 4)) & "', '" & Val(Mid(Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 6, 2)) & "','" & Val(Me.code_estekhdam.Text) & "' ) where   code_morakhasi in(" & code_list(morakhasiha) & ")" & s1 & " ORDER BY code_p, code_morakhasi ", DataType.DataTable)

        ' Turning off auto-generation keeps the designer's columns, so only the columns mapped
        ' below are bound.
        DataGridView1.AutoGenerateColumns = False

        DataGridView1.DataSource = dt2

        ' Columns 3–5 get no DataPropertyName here, so they stay unbound and add_Data_to_dg fills
        ' them.
        Me.DataGridView1.Columns(0).DataPropertyName = "code_p"
        Me.DataGridView1.Columns(1).DataPropertyName = "name_p"
        Me.DataGridView1.Columns(2).DataPropertyName = "name_karkard"
        Me.DataGridView1.Columns(6).DataPropertyName = "code_morakhasi"
        Me.DataGridView1.Columns(7).DataPropertyName = "code_khososiat"
        Me.DataGridView1.Columns(8).DataPropertyName = "megyas"
        Me.DataGridView1.Columns(9).DataPropertyName = "estegrar"
        Me.DataGridView1.Columns(10).DataPropertyName = "entegale_kol"
        Me.DataGridView1.Columns(11).DataPropertyName = "Mande_sabet"
        add_Data_to_dg()
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Turns a comma-separated list into a string of whole numbers for a SQL IN list. Each part is
    ''' trimmed of spaces and single quotes, and parts that do not parse as Long are dropped. For
    ''' example, "3, '5',x" becomes "3,5". Nothing or an input with no numbers gives "0".
    ''' </summary>
    Private Function code_list(ByVal list As String) As String
        Dim codes As New List(Of String)
        For Each part As String In (list & "").Split(","c)
            Dim code As Long
            If Long.TryParse(Trim(part).Trim("'"c), code) Then
                codes.Add(code.ToString)
            End If
        Next
        If codes.Count = 0 Then
            Return "0"
        End If
        Return String.Join(",", codes)
    End Function

    ''' <summary>
    ''' Removes all saved rows and the header for the current code_estekhdam and year, after the
    ''' user confirms.
    ''' </summary>
    Private Sub delete()


        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If

        search1.Clear()
        search2.Clear()
        search3.Clear()
        If code_sal_gabl.Enabled And Trim(code_sal_gabl.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال قبل را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_sal_gabl.Focus()
            Exit Sub
        ElseIf Trim(code_estekhdam.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_estekhdam.Focus()
            Exit Sub
        ElseIf Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub

        End If

        Try
            ' Any pending cell edit is discarded, so no edited value is committed before the
            ' delete.
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
        Try

            ' Rows go first for every code_morakhasi that belongs to this code_estekhdam, then the
            ' header. reset runs only when both statements succeed, and any exception shows the
            ' in-use message instead.
            objDbfunctions.FunQry("delete from p_av_morakhasie_avale_dore where code_morakhasi in(select code_morakhasi from p_av_moarefi_morakhasi where code_estekhdam='" & Val(code_estekhdam.Text()) & "') and salmali='" & id_salmali & "' ", DataType.DataTable)
            objDbfunctions.FunQry("delete from p_setsabt_morakhasi_avaldore where code_estekhdam='" & Val(Me.code_estekhdam.Text) & "' and salmali='" & id_salmali & "' ", DataType.DataTable)
            reset()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                                                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End Try

    End Sub

    ''' <summary>
    ''' Edit state: code_estekhdam is locked, save and delete are enabled, edit and new are
    ''' disabled, and entegal and the selection button are usable.
    ''' </summary>
    Private Sub set_sabt_edit()
        code_estekhdam.Enabled = False
        saveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        newToolStripButton.Enabled = False

        entegal.Enabled = True
        anvae_morakhasi.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets the controls from the header of the current code and year. sabt or flag True gives the
    ''' locked view where only edit and new work. A header with both False gives the edit state. No
    ''' header gives a new entry that can be saved but not edited or deleted.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_setsabt_morakhasi_avaldore where  code_estekhdam = '" & Val(code_estekhdam.Text) & "'  and salmali='" & id_salmali & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then
                code_estekhdam.Enabled = True
                saveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                newToolStripButton.Enabled = True

                entegal.Enabled = False
                anvae_morakhasi.Enabled = False
            Else
                set_sabt_edit()
            End If
        Else
            code_estekhdam.Enabled = True
            saveToolStripButton.Enabled = True
            editToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
            newToolStripButton.Enabled = True

            entegal.Enabled = True
            anvae_morakhasi.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Only one search box is used at a time, because s1 holds one condition. Clearing the other
    ''' two raises their TextChanged, which empties s1.
    ''' </summary>
    Private Sub search1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles search1.Enter
        search2.Clear()
        search3.Clear()
    End Sub

    Private Sub search2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles search2.Enter
        search1.Clear()
        search3.Clear()

    End Sub

    Private Sub search3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles search3.Enter
        search1.Clear()
        search2.Clear()

    End Sub

    ''' <summary>
    ''' Enter moves focus to the first grid row, and Left or Right steps between the search boxes.
    ''' The search2 and search3 handlers follow the same pattern.
    ''' </summary>
    Private Sub search1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles search1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

            ActiveControl = DataGridView1
            Try

                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Windows.Forms.Keys.Left Then
            search2.Focus()
        End If
    End Sub

    Private Sub search2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles search2.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

            ActiveControl = Me.DataGridView1
            Try

                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Windows.Forms.Keys.Left Then
            search3.Focus()
        End If
        If e.KeyCode = Windows.Forms.Keys.Right Then
            search1.Focus()
        End If
    End Sub

    Private Sub search3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles search3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

            ActiveControl = DataGridView1
            Try

                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Windows.Forms.Keys.Right Then
            search2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters on any code_p that contains the typed text, with single quotes doubled inside the
    ''' literal, then reloads the grid.
    ''' </summary>
    Private Sub search1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles search1.TextChanged
        If Trim(search1.Text) <> "" Then
            s1 = " and code_p like'%" & Replace(Trim(search1.Text), "'", "''") & "%' "
        Else
            s1 = ""
        End If
        dg_show()
    End Sub

    Private Sub search2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles search2.TextChanged
        If Trim(search2.Text) <> "" Then

            ' The name_p condition uses an N'' Unicode literal and is passed through toPersianSQL
            ' before it is appended.
            s1 = " and  " & toPersianSQL(" name_p like N'%" & Replace(Trim(search2.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub

    Private Sub search3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles search3.TextChanged
        If Trim(search3.Text) <> "" Then

            ' Same as the name search, but on name_karkard.
            s1 = " and  " & toPersianSQL(" name_karkard like N'%" & Replace(Trim(search3.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub


#Region "subs of Datagridview1"


    ''' <summary>
    ''' Enter on the last row in column 5 jumps to the save button when saving is enabled. Right
    ''' goes to search1, and Up on the first row returns to code_estekhdam while that box is
    ''' enabled. The Try blocks cover a grid with no current cell.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 5 And saveToolStripButton.Enabled Then
                ActiveControl = BindingNavigator1
                saveToolStripButton.Select()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        If e.KeyCode = Windows.Forms.Keys.Right Then
            search1.Focus()
        Else
            Try
                If e.KeyCode = Windows.Forms.Keys.Up And DataGridView1.CurrentCell.RowIndex = 0 And code_estekhdam.Enabled Then
                    code_estekhdam.Focus()
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

        End If

    End Sub

    Private Sub DataGridView1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Leave
        'رنگ ردیف جاری را هنگام فعال نبودن گرید در حالت عادی برمیگرداند
        Try
            DataGridView1.CurrentRow.Selected = False

        Catch ex As Exception

        End Try


    End Sub

#End Region

    ''' <summary>
    ''' The toolbar buttons call the same routines as the function keys, and each routine checks its
    ''' own button's Enabled state.
    ''' </summary>
    Private Sub saveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveToolStripButton.Click

        sabt()

    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click

        edit()

    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click

        delete()
    End Sub

    Private Sub newToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton.Click

        reset()

    End Sub

    Private Sub D_Frm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'فوکس اولیه كنترل
        If estegrar.Checked = False And code_sal_gabl.Enabled Then
            code_sal_gabl.Focus()
        Else
            code_estekhdam.Focus()
        End If

        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        'رنگ دادن سلولهای انتخاب شده بعد از اعمال فیلتر گرید درحالتی که گرید فعال نباشد

        Try
            DataGridView1.CurrentCell.Selected = False

        Catch ex As Exception

        End Try

        ' The rows have been reordered, so when columns 3–5 are not bound, the saved balances are
        ' written into them again row by row.
        If Not DataGridView1.Columns(3).IsDataBound Then
            Call add_Data_to_dg()
        End If

    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which keeps the form open while an entry is in the edit state.
    ''' </summary>
    Private Sub exitToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitToolStripButton.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills the grid from the Mande stored procedure, using the current date parts, the earlier
    ''' year in code_sal_gabl, the code, the raw morakhasiha and salmali. The result binds columns
    ''' 3–5 to the mande_* fields.
    ''' </summary>
    Private Sub entegal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles entegal.Click
        Dim dtbl As New DataTable
        Dim dat_adapt As New SqlClient.SqlDataAdapter("Mande", con)
        dat_adapt.SelectCommand.CommandType = CommandType.StoredProcedure
        dat_adapt.SelectCommand.Parameters.AddWithValue("@tarikhe_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)))
        dat_adapt.SelectCommand.Parameters.AddWithValue("@sal_rooz", Mid(Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 1, 4))
        dat_adapt.SelectCommand.Parameters.AddWithValue("@mah_rooz", Mid(Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), 6, 2))
        dat_adapt.SelectCommand.Parameters.AddWithValue("@code_salmali", Val(code_sal_gabl.Text))
        dat_adapt.SelectCommand.Parameters.AddWithValue("@code_estekhdam", Val(code_estekhdam.Text))
        dat_adapt.SelectCommand.Parameters.AddWithValue("@morakhasiha", morakhasiha)
        dat_adapt.SelectCommand.Parameters.AddWithValue("@code_salmali_entekhabi", salmali)

        ' SqlDataAdapter.Fill opens and closes the connection itself when it is not already open.
        dat_adapt.Fill(dtbl)
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try
        ' An empty result leaves the grid with no data source.
        If dtbl.DefaultView.Count > 0 Then

            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dtbl
            DataGridView1.Columns(0).DataPropertyName = "code_p"
            DataGridView1.Columns(1).DataPropertyName = "name_p"
            DataGridView1.Columns(2).DataPropertyName = "name_karkard"
            ' Because columns 3–5 are now bound, DataGridView1_Sorted does not overwrite them with
            ' saved values. sabt later stores whatever these columns hold.
            DataGridView1.Columns(3).DataPropertyName = "mande_rooz"
            DataGridView1.Columns(4).DataPropertyName = "mande_saat"
            DataGridView1.Columns(5).DataPropertyName = "mande_dagige"
            Me.DataGridView1.Columns(6).DataPropertyName = "code_morakhasi"
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

        End If


    End Sub
End Class
