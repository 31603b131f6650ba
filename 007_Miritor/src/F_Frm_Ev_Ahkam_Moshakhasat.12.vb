' Event handlers for one part of the form: they enable or disable dependent controls, move focus
' between fields on Enter and arrow keys, and filter keystrokes in Troz. The unit picked in cc1
' decides whether Troz is shown and which upper bound its keystroke filter applies. Typing a
' Shamsi date into tt5 fills tsals, tmahs and trozs with the elapsed years, months and days, and
' the Enter chain then walks those three boxes before ending on ToolStripButton4. Whether tt8 can
' be edited depends both on a table lookup keyed by tt1's text and on ToolStripButton4's current
' enabled state.
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt1.TextChanged
        ' Looks up rows of p_Ev_Anvae_Hokm whose vaziat is 'پایان خدمت' and whose anvan equals
        ' tt1's trimmed text, limited to the five set_data codes, with single quotes doubled. Any
        ' match locks tt8; with no match, tt8 follows ToolStripButton4's enabled state.
        dt = objDbfunctions.FunQry(" SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where vaziat=N'پایان خدمت' and anvan =N'" & Replace(Trim(tt1.Text), "'", "''") & "'       and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            tt8.Enabled = False
        Else
            If ToolStripButton4.Enabled = True Then
                tt8.Enabled = True
            Else
                tt8.Enabled = False
            End If
        End If

    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged

    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged

    End Sub

    Private Sub tt10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tt10.TextChanged

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Together with the CheckBox2 handler this keeps at most one box checked. Each handler
        ' acts only on a check, so clearing the other box does not bounce back.
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
        End If
    End Sub

    Private Sub tdeh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tdeh.KeyDown

        ' Enter and Down move on to t11, and Up returns to tt1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t11.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            tt1.Focus()
        End If
    End Sub

    Private Sub Troz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Troz.KeyPress
        Dim taaddotR As Integer
        Dim rest As String
        If cc1.Text.Trim = "روز" Then

            ' The day cap is 15 and rises to 29 when tt2 is not "1", or when tt2 is "1" and
            ' RoztDeh is set. With a cap of 15, typing "3" after "1" gives Val("13") = 13 and is
            ' accepted, while "6" after "1" gives 16 and is rejected. Backspace (code 8) is always
            ' let through.
            Dim maxdaysInMonth As Integer = 15
            If tt2.Text.Trim = "1" And Fensaro.set_narmafzar.RoztDeh Then
                maxdaysInMonth = 29
            End If
            If tt2.Text.Trim <> "1" Then
                maxdaysInMonth = 29
            End If

            If Val(Troz.Text + e.KeyChar) > maxdaysInMonth And Asc(e.KeyChar) <> 8 Then
                e.Handled = True
            End If
            If Val(Troz.Text.Trim + e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
                e.Handled = True
                Exit Sub
            End If

            If Val(Troz.Text.Trim + e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
                e.Handled = True
                Exit Sub
            End If
            If Troz.Text.Trim.IndexOf(".") > -1 And e.KeyChar.ToString = "." Then
                e.Handled = True
                Exit Sub
            End If

            ' rest is the text already after the decimal point, so a new key is refused once two
            ' decimals exist. "7.3" accepts one more digit, but "7.33" accepts none. The check
            ' reads the whole text, not the caret position.
            taaddotR = Troz.Text.Trim.IndexOf(".")
            rest = ""
            Try
                If taaddotR > -1 Then
                    rest = Troz.Text.Trim.Substring(taaddotR + 1, Troz.Text.Trim.Length - taaddotR - 1)
                End If
            Catch
            End Try


            If Asc(e.KeyChar) <> 8 And rest.Length > 1 Then
                e.Handled = True
                Exit Sub
            End If

        End If

        If cc1.Text.Trim = "ساعت روزانه" Then

            ' The hours cap is 4, or 7.33 under the same tt2 and RoztDeh conditions as the day
            ' cap. With a cap of 7.33, "7.3" plus "3" gives 7.33 and is accepted, while "7.3" plus
            ' "4" gives 7.34 and is refused.
            Dim maxHoursInDay As Double = 4
            If tt2.Text.Trim = "1" And Fensaro.set_narmafzar.RoztDeh Then
                maxHoursInDay = 7.33
            End If
            If tt2.Text.Trim <> "1" Then
                maxHoursInDay = 7.33
            End If
            If Val(Troz.Text + e.KeyChar) > maxHoursInDay And Asc(e.KeyChar) <> 8 Then
                e.Handled = True
                Exit Sub
            End If
            If Val(Troz.Text.Trim + e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
                e.Handled = True
                Exit Sub
            End If
            If Troz.Text.Trim.IndexOf(".") > -1 And e.KeyChar.ToString = "." Then
                e.Handled = True
                Exit Sub
            End If

            taaddotR = Troz.Text.Trim.IndexOf(".")
            rest = ""
            Try
                If taaddotR > -1 Then
                    rest = Troz.Text.Trim.Substring(taaddotR + 1, Troz.Text.Trim.Length - taaddotR - 1)
                End If
            Catch
            End Try


            If Asc(e.KeyChar) <> 8 And rest.Length > 1 Then
                e.Handled = True
                Exit Sub
            End If

        End If

        ' When the whole text is selected, a typed digit replaces it and the caret moves to the
        ' end. An empty box also passes this test, since both lengths are 0. The step is reached
        ' only if no unit check above exited first.
        If Troz.SelectedText.Length = Troz.Text.Length And IsNumeric(e.KeyChar) Then
            e.Handled = True
            Troz.Text = e.KeyChar
            Troz.SelectionStart = Troz.Text.Length
        End If
    End Sub

    Private Sub cc1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cc1.SelectedIndexChanged

        ' Troz is cleared in both branches so that a value typed under one unit never carries over
        ' to another. The box is visible only for the two units that the keystroke filter handles.
        If cc1.Text.Trim = "روز" Or cc1.Text.Trim = "ساعت روزانه" Then

            Troz.Clear()
            Troz.Visible = True

        Else
            Troz.Clear()
            Troz.Visible = False
        End If
        If cc1.Text.Trim = "روز" Then
            Troz.MaxLength = 5
        End If
        If cc1.Text.Trim = "ساعت روزانه" Then
            Troz.MaxLength = 5
        End If
    End Sub

    Private Sub Combobox_fensaro1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cc2.SelectedIndexChanged
        ' Index 0 forces ChEstekhdamDaem off and locks it, and any other index lets it follow
        ' cc2's own Enabled state. tt15 and its label appear only at index 1 and only when NoeMali
        ' is 3; otherwise tt15 is emptied and hidden.
        If cc2.SelectedIndex = 0 Then
            ChEstekhdamDaem.Checked = False : ChEstekhdamDaem.Enabled = False
        Else
            ChEstekhdamDaem.Enabled = cc2.Enabled
        End If
        If Not cc2.SelectedIndex = 1 Then
            tt15.Clear() : tt15.Visible = False : LabelX24.Visible = False
        Else
            If set_narmafzar.NoeMali = 3 Then
                tt15.Visible = True : LabelX24.Visible = True
            End If
        End If

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tt5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt5.KeyUp
        ' Navigation keys are skipped, so moving through the field does not recompute the values.
        ' The Shamsi text is converted with shamsi_to_miliadi.tabdil, and nothing happens unless
        ' the result is a valid date.
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up Then
            If IsDate(shamsi_to_miliadi.tabdil(tt5.Text)) Then
                Dim toDate As Date = New Date
                Dim endDate As Date = New Date
                toDate = shamsi_to_miliadi.tabdil(tt5.Text)

                Dim isFlagged As Boolean = False
                endDate = Now

                Dim year, month, day As Integer
                year = 0 : month = 0 : day = 0

                ' Starting from Now, whole years are peeled back, then months, then days, each
                ' while the step stays at or after the entered date. An entry 2 years, 3 months
                ' and 5 days ago yields 2, 3 and 5. A future date runs no loop and yields zeros.
                Do While endDate.AddYears(-1) >= toDate
                    year += 1
                    endDate = endDate.AddYears(-1)
                Loop

                Do While endDate.AddMonths(-1) >= toDate
                    month += 1
                    endDate = endDate.AddMonths(-1)
                Loop

                Do While endDate.AddDays(-1) >= toDate
                    day += 1
                    endDate = endDate.AddDays(-1)
                Loop

                If isFlagged Then
                    year = 0 - year
                    month = 0 - month
                    day = 0 - day
                End If

                tsals.Text = year
                tmahs.Text = month
                trozs.Text = day
            End If
        End If

    End Sub

    Private Sub tsals_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tsals.KeyDown

        ' Enter moves through tsals, tmahs and trozs in order, and Up steps back one field.
        If e.KeyCode = Keys.Enter Then
            tmahs.Focus()
        End If
    End Sub

    Private Sub tmahs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tmahs.KeyDown
        If e.KeyCode = Keys.Up Then
            tsals.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            trozs.Focus()
        End If
    End Sub

    Private Sub trozs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles trozs.KeyDown
        If e.KeyCode = Keys.Up Then
            tmahs.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            ' After the last field, the navigator is selected and then ToolStripButton4.
            BindingNavigator1.Select()
            ToolStripButton4.Select()
        End If
    End Sub

    Private Sub t10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t10.KeyDown
        ' frm_name is set before the picker is shown modally, and the picker is disposed once it
        ' closes.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_poste_sazemani.frm_name = "Frm_Ev_Ahkam_Moshakhasat"
            F1_Frm_poste_sazemani.ShowDialog()
            F1_Frm_poste_sazemani.Dispose()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tsals.Focus()
        End If
        ' Delete and Backspace reset id_sazman to 0 together with the text, so the stored id and
        ' the visible text stay in step.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            id_sazman = 0
            t10.Clear()
        End If
    End Sub

    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        ' The dialog blocks until it closes and is then disposed.
        B_Frm_Poste_sazemani.ShowDialog()
        B_Frm_Poste_sazemani.Dispose()
    End Sub

End Class
