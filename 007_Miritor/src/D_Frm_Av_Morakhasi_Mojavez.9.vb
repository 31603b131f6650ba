' Drives a leave-permit entry form: keyboard navigation between its fields, limits on the hour and
' minute boxes, live search of the permit grid, and guards against closing with an unsaved number.
' Enter or Down moves focus along a fixed chain from the leave-type box through the start and end
' dates, the from/to hour and minute boxes and the entry date, and ends on the toolbar Save
' button. Each of the three search boxes builds the shared filter fragment s and calls dg_show;
' entering one box clears the other two, so only one filter applies at a time. While TextBox5 is
' disabled, searches, re-sorting and closing are blocked. Function keys and toolbar buttons route
' to the same reset, sabt, edit and delete methods.
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX5.KeyDown
        If e.KeyCode = Keys.Up Then TextBox6.Focus()
        ' With a leave type filled in, Enter or Down goes to date_start when it is enabled,
        ' otherwise straight to hh_az, skipping the date fields.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX5.Text) <> "" Then
                If date_start.Enabled Then
                    date_start.Focus()
                Else
                    hh_az.Focus()
                End If
            End If
        End If
        ' An empty leave box on Enter or Down shows an error and then opens the leave picker
        ' modally; Dispose afterwards means the next access to this default form instance starts
        ' from a fresh form.
        If Trim(TextBoxX5.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            Pmsgbox.ShowMessage(1, "لطفا مرخصی را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            F1_Frm_morakhasiha.frm_name = "mojavez_morakhasi"
            F1_Frm_morakhasiha.ShowDialog()
            F1_Frm_morakhasiha.Dispose()
        End If
        ' F1 opens the same picker whether or not the box already has text.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_morakhasiha.frm_name = "mojavez_morakhasi"
            F1_Frm_morakhasiha.ShowDialog()
            F1_Frm_morakhasiha.Dispose()
        End If
        ' set_mabna runs after every key, navigation keys included, so whatever it derives from
        ' the leave box is refreshed on each keystroke.
        set_mabna()
    End Sub
    
    Private Sub date_start_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles date_start.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            ' The Shamsi text is converted by shamsi_to_miliadi.tabdil and tested with IsDate; an
            ' empty field passes this check and focus moves on, so a blank date is not rejected
            ' here. With And rather than AndAlso, tabdil runs even on empty text.
            If Not IsDate(shamsi_to_miliadi.tabdil(Trim(date_start.Text))) And Trim(date_start.Text) <> "" Then
                Pmsgbox.ShowMessage(1, " لطفا تاریخ را صحیح وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            Else
                date_end.Focus()
            End If
        End If
    End Sub

    Private Sub date_end_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles date_end.KeyDown
        If e.KeyCode = Keys.Up Then date_start.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not IsDate(shamsi_to_miliadi.tabdil(Trim(date_end.Text))) And Trim(date_end.Text) <> "" Then
                Pmsgbox.ShowMessage(1, " لطفا تاریخ را صحیح وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            Else
                ' hh_az is skipped when it is disabled, and focus jumps directly to the toolbar.
                If hh_az.Enabled = True Then
                    hh_az.Focus()
                Else
                    ' A ToolStripButton is not a control and cannot take focus itself, so the
                    ' navigator strip is made the active control first and the Save button is then
                    ' selected inside it.
                    Me.ActiveControl = BindingNavigator1
                    SaveToolStripButton.Select()
                End If
            End If
        End If


    End Sub

    Private Sub hh_az_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles hh_az.KeyDown

        ' Up ends with focus on date_end, since the second Focus call follows the first.
        If e.KeyCode = Keys.Up Then TextBoxX5.Focus() : date_end.Focus()

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The time chain runs hh_az, mm_az, hh_ta, mm_ta, then in_date and the Save button.
            mm_az.Focus()
        End If


    End Sub

    Private Sub mm_az_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mm_az.KeyDown

        If e.KeyCode = Keys.Up Then hh_az.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            hh_ta.Focus()
        End If


    End Sub

    Private Sub hh_ta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles hh_ta.KeyDown

        If e.KeyCode = Keys.Up Then mm_az.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            mm_ta.Focus()
        End If


    End Sub

    Private Sub mm_ta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mm_ta.KeyDown

        If e.KeyCode = Keys.Up Then hh_ta.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            in_date.Focus()
        End If

    End Sub

    Private Sub in_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles in_date.KeyDown
        If e.KeyCode = Keys.Up Then mm_ta.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If


    End Sub

 
    Private Sub mm_az_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mm_az.KeyPress
        ' The typed character is appended to the current text and rejected if the result exceeds
        ' 59, backspace (code 8) excepted; for example "5" then "9" gives 59 and is kept, while
        ' "6" then "0" gives 60 and is blocked. Val stops at the first non-digit, so letters are
        ' not caught by this test.
        If Val(mm_az.Text + e.KeyChar) > 59 And Asc(e.KeyChar) <> 8 Then e.Handled = True

        ' When text is selected, a digit clears the box and is accepted even if the previous line
        ' blocked it; with "45" selected, typing "7" would otherwise test 457 and be refused.
        If IsNumeric(e.KeyChar) And mm_az.SelectionLength > 0 Then mm_az.Clear() : e.Handled = False
    End Sub

    Private Sub mm_az_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mm_az.KeyUp
        ' Navigation and deletion keys are excluded so that editing or moving back does not
        ' trigger an automatic advance.
        If e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Delete Then
            ' Once two characters are present, a synthetic Enter is sent, which mm_az_KeyDown
            ' turns into a move to hh_ta; typing "0" then "7" advances after the second key.
            If mm_az.Text.Length = 2 Then SendKeys.Send("{Enter}")
        End If
    End Sub

    Private Sub hh_az_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles hh_az.KeyPress
        ' Hours are capped at 24 instead of 59: "2" then "4" is kept, "2" then "5" (25) is
        ' blocked.
        If Val(hh_az.Text + e.KeyChar) > 24 And Asc(e.KeyChar) <> 8 Then e.Handled = True

        If IsNumeric(e.KeyChar) And hh_az.SelectionLength > 0 Then hh_az.Clear() : e.Handled = False
    End Sub

    Private Sub hh_az_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles hh_az.KeyUp
        If e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Delete Then
            ' Two characters send Enter, which moves on to mm_az.
            If hh_az.Text.Length = 2 Then SendKeys.Send("{Enter}")
        End If
    End Sub

    Private Sub mm_ta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mm_ta.KeyPress
        ' Same 59 limit and selection-replace rule as mm_az, for the end minute.
        If Val(mm_ta.Text + e.KeyChar) > 59 And Asc(e.KeyChar) <> 8 Then e.Handled = True

        If IsNumeric(e.KeyChar) And mm_ta.SelectionLength > 0 Then mm_ta.Clear() : e.Handled = False
    End Sub

    Private Sub mm_ta_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mm_ta.KeyUp
        If e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Delete Then
            ' Two characters send Enter, which moves on to in_date.
            If mm_ta.Text.Length = 2 Then SendKeys.Send("{Enter}")
        End If
    End Sub

    Private Sub hh_ta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles hh_ta.KeyPress
        ' Same 24 limit as hh_az, for the end hour.
        If Val(hh_ta.Text + e.KeyChar) > 24 And Asc(e.KeyChar) <> 8 Then e.Handled = True

        If IsNumeric(e.KeyChar) And hh_ta.SelectionLength > 0 Then hh_ta.Clear() : e.Handled = False
    End Sub

    Private Sub hh_ta_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles hh_ta.KeyUp
        If e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Delete Then
            ' Two characters send Enter, which moves on to mm_ta.
            If hh_ta.Text.Length = 2 Then SendKeys.Send("{Enter}")
        End If
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' The related leave form is shown modally and disposed, so each click starts a fresh
        ' instance.
        D_Frm_Av_Morakhasi.ShowDialog()
        D_Frm_Av_Morakhasi.Dispose()
    End Sub

    ''' <summary>
    ''' Clearing a non-empty sibling box fires its TextChanged, which resets s and reloads the grid
    ''' without a filter before this box applies its own.
    ''' </summary>
    Private Sub tarikh_search_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tarikh_search.Enter
        p_search.Clear()
        karkard_search.Clear()
    End Sub

    Private Sub p_search_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles p_search.Enter
        tarikh_search.Clear()
        karkard_search.Clear()
    End Sub

    Private Sub karkard_search_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles karkard_search.Enter
        p_search.Clear()
        tarikh_search.Clear()
    End Sub

    Private Sub tarikh_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tarikh_search.KeyDown
        ' Enter moves into the grid and selects the first row; CurrentCell is reset first so the
        ' later assignment takes effect, and both Try blocks absorb the error raised when the grid
        ' has no rows.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView3
            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        ' The boxes are ordered right to left: Left from the date box goes to p_search, which
        ' leads on to karkard_search, and Right goes back.
        If e.KeyCode = Keys.Left Then p_search.Focus()

    End Sub

    Private Sub p_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles p_search.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView3
            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Left Then karkard_search.Focus()
        If e.KeyCode = Keys.Right Then tarikh_search.Focus()
    End Sub

    Private Sub karkard_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles karkard_search.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView3
            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Right Then p_search.Focus()


    End Sub

    Private Sub tarikh_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tarikh_search.TextChanged
        ' While TextBox5 is disabled, typing in a search box leaves s and the grid untouched.
        If TextBox5.Enabled = False Then Exit Sub
        If Trim(tarikh_search.Text) <> "" Then
            ' Date search is an exact match on tarikh; embedded single quotes are doubled so the
            ' fragment stays a valid SQL literal, and the leading " and " lets dg_show append it
            ' to its own condition.
            s = " and  tarikh='" & Replace(Trim(tarikh_search.Text), "'", "''") & "' "
        Else
            s = ""
        End If
        dg_show()
        ' TextBox5 is cleared after each search refresh, so the current number is dropped whenever
        ' the filter changes.
        TextBox5.Clear()
    End Sub

    Private Sub p_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles p_search.TextChanged
        If TextBox5.Enabled = False Then Exit Sub
        If Trim(p_search.Text) <> "" Then
            ' Name search is a substring LIKE with an N prefix for Unicode text, passed through
            ' ClsFunction.toPersianSQL; input ab'c becomes name_p like N'%ab''c%'.
            s = " and  " & ClsFunction.toPersianSQL(" name_p like N'%" & Replace(Trim(p_search.Text), "'", "''") & "%' ")
        Else
            s = ""
        End If
        dg_show()
        TextBox5.Clear()
    End Sub

    Private Sub karkard_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles karkard_search.TextChanged
        If TextBox5.Enabled = False Then Exit Sub
        If Trim(karkard_search.Text) <> "" Then
            ' Same substring search as the name box, applied to name_karkard.
            s = " and  " & ClsFunction.toPersianSQL(" name_karkard like N'%" & Replace(Trim(karkard_search.Text), "'", "''") & "%' ")
        Else
            s = ""
        End If
        dg_show()
        TextBox5.Clear()
    End Sub

    Private Sub Form_Av_morakhasi_Mojavez_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while TextBox5 is disabled, with an error naming that number;
        ' Escape in the form's KeyDown handler goes through this check as well.
        If TextBox5.Enabled = False Then
            Pmsgbox.ShowMessage(1, "شماره " & Trim(TextBox5.Text) & " ثبت نشده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub Form_Av_morakhasi_Mojavez_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is marked handled so it does not reach default processing.
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F2 honours the New button's enabled state, so the key cannot reset the form when the
        ' button would not.
        If e.KeyCode = Keys.F2 Then If Not newToolStripButton.Enabled Then Exit Sub Else reset()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
        If e.KeyCode = Keys.F5 Then delete()


    End Sub

    Private Sub Form_Av_morakhasi_Mojavez_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' reset runs before the grid styling, so the form starts in its new-record state.
        reset()
        Dim altStyle As New DataGridViewCellStyle
        altStyle.BackColor = Color.WhiteSmoke
        DataGridView3.AlternatingRowsDefaultCellStyle = altStyle

    End Sub

    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edit()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton.Click
        reset()
    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripButton.Click
        delete()
    End Sub

    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            ' Sorting reorders rows, so the first row's automatic selection is cleared and every
            ' row's derived values are rebuilt below.
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        Try
            If TextBox5.Enabled = False Then Exit Sub
            TextBox5.Text = ""
        Catch ex As Exception
        End Try
        Dim dt As New DataTable
        ' Each row's permit number from column 0 is re-queried for its start and end dates and
        ' sub_hh/sub_mm, one query per row; note that end_date (item 6) is passed to dg_show_joz
        ' before start_date (item 5).
        For i As Integer = 0 To DataGridView3.Rows.Count - 1

            dt = objDbfunctions.FunQry("SELECT  shomare, tarikh, code_p, name_p, name_karkard, start_date, end_date,sub_hh,sub_mm " & _
                                " from  p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and shomare='" & _
                                Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            ' Rows with no matching record leave dt empty; the resulting error is caught and that
            ' row is left as it was.
            Try
                dg_show_joz(i, Trim(dt.Rows(0).Item(6).ToString), Trim(dt.Rows(0).Item(5).ToString), Val(dt.Rows(0).Item(7).ToString), Val(dt.Rows(0).Item(8).ToString))
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub Form_Av_morakhasi_Mojavez_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The grid selects its first row by default when shown; that selection is cleared so the
        ' form opens with focus on the employee code and no row highlighted.
        TextBox6.Focus()
        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
#Region "control Textbox & databinding"

    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim dt As New DataTable
        ' An existing permit whose number equals TextBox5 is looked up first; if one exists, the
        ' name, sh_hokm and code_estakhdam come from that record and the personnel lookup below is
        ' skipped.
        dt = objDbfunctions.FunQry("select name_p,sh_hokm,code_estakhdam from p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and shomare = '" & Val(TextBox5.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox7.Text = Trim(dt.Rows(0).Item(0).ToString)
            sh_hokm = Trim(dt.Rows(0).Item(1).ToString)
            code_estekhdam_girande = Val(dt.Rows(0).Item(2).ToString)
        Else

            ' Otherwise the Persnel_motabar procedure lists personnel for today's Shamsi date,
            ' taken from dRemoteDate, and the view is filtered to the typed code_p.
            dt = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")

            dt.DefaultView.RowFilter = " code_p ='" & Replace(Trim(TextBox6.Text), "'", "''") & "' "
            Try
                ' With no matching row, DefaultView(0) throws and the catch resets the employment
                ' code and clears the name and leave boxes.
                code_estekhdam_girande = Val(dt.DefaultView(0).Item("code_estekhdam").ToString)
                sh_hokm = Trim(dt.DefaultView(0).Item("sh_hokm").ToString)
            Catch ex As Exception
                code_estekhdam_girande = 0
                TextBox7.Clear()
                TextBoxX5.Clear()
            End Try
            ' The leave box is cleared on every personnel change, so a leave type picked for one
            ' employee does not carry over to another.
            TextBoxX5.Clear()

            ' Val below 1 covers an empty or non-numeric code, which clears the fields and stops
            ' before the name query.
            If Val(TextBox6.Text) < 1 Then TextBox7.Clear() : code_estekhdam_girande = 0 : TextBoxX5.Clear() : Exit Sub
            ' The name shown is first name and family name joined with a space, from the personnel
            ' table.
            dt = objDbfunctions.FunQry("select name_p+' '+family_p from p_etlate_persnel where code_p = N'" & Replace(Trim(TextBox6.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBox7.Text = Trim(dt.Rows(0).Item(0).ToString)
            End If
        End If
    End Sub

    Private Sub date_end_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles date_end.TextChanged
        ' The duration is recomputed by modate_morakhasi whenever either date changes, so it
        ' follows partial typing too.
        modat.Text = modate_morakhasi()
    End Sub

    Private Sub date_start_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles date_start.TextChanged
        modat.Text = modate_morakhasi()
    End Sub

    Private Sub modat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles modat.TextChanged
        ' Values below 1, including non-numeric results, are shown as blank rather than zero.
        If Val(modat.Text) < 1 Then modat.Clear()
    End Sub

    Private Sub mm_az_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mm_az.TextChanged
        ' Any change to one of the four time boxes recomputes the total through jame_saat.
        jame_saat()
    End Sub

    Private Sub hh_az_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hh_az.TextChanged
        jame_saat()
    End Sub

    Private Sub mm_ta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mm_ta.TextChanged
        jame_saat()
    End Sub

    Private Sub hh_ta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hh_ta.TextChanged
        jame_saat()
    End Sub
#End Region
    Private Sub mm_az_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mm_az.Leave
        ' A single digit is padded on leaving, so "7" becomes "07"; that change fires TextChanged
        ' and recomputes the total once more.
        If Len(Trim(mm_az.Text)) = 1 Then mm_az.Text = "0" & Trim(mm_az.Text)
    End Sub

    Private Sub hh_az_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hh_az.Leave
        ' Same padding for the start hour.
        If Len(Trim(hh_az.Text)) = 1 Then hh_az.Text = "0" & Trim(hh_az.Text)
    End Sub

    Private Sub mm_ta_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mm_ta.Leave
        ' Same padding for the end minute.
        If Len(Trim(mm_ta.Text)) = 1 Then mm_ta.Text = "0" & Trim(mm_ta.Text)
    End Sub

    Private Sub hh_ta_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hh_ta.Leave
        ' Same padding for the end hour.
        If Len(Trim(hh_ta.Text)) = 1 Then hh_ta.Text = "0" & Trim(hh_ta.Text)
    End Sub
End Class
