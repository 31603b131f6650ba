' Keeps a set of linked amount boxes in step with the base amount in TextBox4, and opens helper
' dialogs. t1 and t3 hold percentages of that base and t2 and t4 hold the matching amounts. Typing
' in either box of a pair recalculates the other on KeyUp. Every amount change then recomputes t7
' as TextBox4 + t2 + t6 - t4. The dialog launchers hand values over through shared state
' (codesalmali, Form_main.TextBox5, set_data and dialog properties), set it before ShowDialog and
' reset it afterwards.
Imports calriro

Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form


    Private Sub دخواستToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دخواستToolStripMenuItem.Click
        ' Saves the current codesalmali and TextBox5 values so they can be put back once the modal
        ' dialog closes.
        Dim temp As Integer = codesalmali, temp1 As Integer = Val(Form_main.TextBox5.Text)

        Try
            ' Cell 32 of the current row can supply a different code. With no current row or a
            ' null cell this throws, and the Catch opens the dialog with the saved values.
            Dim temp2 As Integer = Val(Me.DataGridView1.CurrentRow.Cells.Item(32).Value.ToString)
            If temp2 > 0 Then
                codesalmali = temp2

                ' The dialog runs while these swapped values are in place, because ShowDialog
                ' blocks until it closes; the values are restored only after that.
                Form_main.TextBox5.Text = temp2
                Form_DarkhastKharid2.ShowDialog()
                codesalmali = temp
                Form_main.TextBox5.Text = temp1


            Else
                codesalmali = temp
                Form_main.TextBox5.Text = temp1
                Form_DarkhastKharid2.ShowDialog()
            End If
        Catch ex As Exception
            codesalmali = temp
            Form_main.TextBox5.Text = temp1
            Form_DarkhastKharid2.ShowDialog()
        End Try

    End Sub

    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        If Me.SaveToolStripButton.Enabled = True And Me.DataGridView1.Rows.Count > 0 Then
            If Me.CheckBoxX1.Checked = True Then
            End If
        End If

    End Sub

    Private Sub t1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
        If Me.t1.Text = "" Then Me.t2.Clear()
        ' Only works when the base is positive. Val stops at a comma, so the thousands separators
        ' that Format inserts are removed first.
        If Val(Replace(Me.TextBox4.Text, ",", "")) > 0.0# Then
            If Val(Me.t1.Text) > 0.0# Then
                ' Example: base "1,000,000" and t1 "12.5" give 125000, which t2_TextChanged then
                ' displays as "125,000".
                Me.t2.Text = Math.Round(Val(Replace(TextBox4.Text, ",", "")) * Val(t1.Text) / 100.0#, 2)
            End If
            sabt1()

        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        ' Keeps the caret at the end, because replacing the text elsewhere would move it.
        Me.t1.SelectionStart = Len(Me.t1.Text)
        If Me.t1.Text = "." Then Me.t1.SelectionStart = Len(Me.t1.Text)
        ' Caps the percentage at 100 by clearing anything larger.
        If Val(t1.Text) > 100.0# Then Me.t1.Text = ""
        If Me.t1.Text = "0" Then Me.t1.Clear()
    End Sub

    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, t1.KeyPress
        ' TextBox6 shares this filter, which allows a decimal point. The amount-only filters below
        ' do not, so amounts stay whole numbers.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub t2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t2.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyUp
        If Me.t2.Text = "" Then
            Me.t1.Clear()
        End If
        If Val(Replace(Me.TextBox4.Text, ",", "")) > 0.0# Then
            ' Reverse of t1_KeyUp: 250,000 against a base of 1,000,000 gives 25 in t1.
            Me.t1.Text = Math.Round(Val(Replace(Me.t2.Text, ",", "")) * 100.0# / Val(Replace(Me.TextBox4.Text, ",", "")), 2)
            ' An amount above the base is cleared, and the next line then clears the percentage
            ' too.
            If Val(Replace(t2.Text, ",", "")) > Val(Replace(TextBox4.Text, ",", "")) Then Me.t2.Text = ""
            If Trim(Me.t2.Text) = "" Then Me.t1.Text = ""
        End If
        sabt1()
        If e.KeyCode = Keys.Up Then
        End If
    End Sub

    ''' <summary>
    ''' Runs on t2 changes; t4 has its own handler, and both recompute the total in t7 when
    ''' their amount changes.
    ''' </summary>
    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        ' Reformats the amount with thousands separators on every change. The following lines
        ' restore the caret and clear a zero.
        Me.t2.Text = Format(Val(Replace(t2.Text, ",", "")), "###,###,###,###,###,###")
        Me.t2.SelectionStart = Len(Me.t2.Text)
        If Me.t2.Text = "0" Then Me.t2.Clear()
        Me.t7.Text = Val(Replace(Me.TextBox4.Text, ",", "")) + Val(Replace(Me.t2.Text, ",", "")) + Val(Replace(Me.t6.Text, ",", "")) - Val(Replace(Me.t4.Text, ",", ""))
    End Sub

    Private Sub t3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyUp
        If Me.t3.Text = "" Then Me.t4.Clear()
        If Val(Replace(Me.TextBox4.Text, ",", "")) > 0.0# Then
            If Val(Me.t3.Text) > 0.0# Then
                Me.t4.Text = Math.Round(Val(Replace(Me.TextBox4.Text, ",", "")) * Val(t3.Text) / 100.0#, 2)
            End If
            sabt1()
        End If
    End Sub

    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        Me.t3.SelectionStart = Len(Me.t3.Text)
        If Me.t3.Text = "." Then Me.t3.SelectionStart = Len(Me.t3.Text)
        If Val(t3.Text) > 100.0# Then Me.t3.Text = ""
        If Me.t3.Text = "0" Then Me.t3.Clear()

    End Sub

    Private Sub t3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t3.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t4.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyUp

        If Me.t4.Text = "" Then
            Me.t3.Clear()
        End If
        If Val(Replace(Me.TextBox4.Text, ",", "")) > 0.0# Then

            ' Same reverse calculation as t2_KeyUp, but for the t3/t4 pair, followed by sabt2
            ' instead of sabt1.
            Me.t3.Text = Math.Round(Val(Replace(Me.t4.Text, ",", "")) * 100.0# / Val(Replace(Me.TextBox4.Text, ",", "")), 2)


            If Val(Replace(t4.Text, ",", "")) > Val(Replace(TextBox4.Text, ",", "")) Then Me.t4.Text = ""
            If Trim(Me.t4.Text) = "" Then Me.t3.Text = ""
        End If
        sabt2()
        If e.KeyCode = Keys.Up Then
        End If
    End Sub

    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        Me.t4.Text = Format(Val(Replace(t4.Text, ",", "")), "###,###,###,###,###,###")
        Me.t4.SelectionStart = Len(Me.t4.Text)
        If Me.t4.Text = "0" Then Me.t4.Clear()

        ' Uses the same total formula as t2_TextChanged, so either pair leaves t7 consistent.
        Me.t7.Text = Val(Replace(Me.TextBox4.Text, ",", "")) + Val(Replace(Me.t2.Text, ",", "")) + Val(Replace(Me.t6.Text, ",", "")) - Val(Replace(Me.t4.Text, ",", ""))
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Enter moves forward through t1 to t6 and Up moves back, giving a keyboard-only entry
        ' order.
        If e.KeyCode = Keys.Enter Then Me.t2.Focus()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then Me.t1.Focus()
        If e.KeyCode = Keys.Enter Then Me.t3.Focus()
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then Me.t2.Focus()
        If e.KeyCode = Keys.Enter Then Me.t4.Focus()
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then Me.t3.Focus()
        If e.KeyCode = Keys.Enter Then Me.t5.Focus()
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        ' t5 has a second KeyDown handler (t5_KeyDown_1), and both run for each key.
        If e.KeyCode = Keys.Up Then Me.t4.Focus()
        If e.KeyCode = Keys.Enter Then Me.t6.Focus()
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then Me.t5.Focus()
    End Sub


    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.TextChanged

        ' t7 receives an unformatted sum from the total formulas. Here it is turned into a display
        ' value such as "1,125,000", and the formulas strip the commas again before reading it.
        Me.t7.Text = Format(Val(Replace(Me.t7.Text, ",", "")), "###,###,###,###,###,###")
        Me.t7.SelectionStart = Len(Me.t7.Text)

    End Sub


    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' TextBox10 empty or "-1" is treated as an unregistered record, which shows an error
        ' message instead of opening the dialog.
        If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then

            Form_zamayemD1.code_sform = Val(Me.TextBox1.Text)
            ' Properties are set on the shared dialog instance before ShowDialog and reset to "0"
            ' after Dispose, so a later opening does not inherit this record's values.
            Form_zamayemD1.Noe = "15"
            Form_zamayemD1.ShowDialog()
            Form_zamayemD1.Dispose()
            Form_zamayemD1.code_sform = "0"
            Form_zamayemD1.Noe = "0"
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


    End Sub

    Private Sub t5_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        Dim f_vab_a As Form_entakhab_hasab_asli_vabaste12
        ' F1 opens an account selector that communicates only through the shared set_data fields.
        If e.KeyCode = Keys.F1 Then
            f_vab_a = New Form_entakhab_hasab_asli_vabaste12
            ' The result fields are cleared first, so a value of code_g above zero afterwards can
            ' only come from this dialog run.
            set_data.sa = ""
            set_data.id_salmali = CInt(codesalmali)
            set_data.date_roze = RTrim(Form_main.data1)

            set_data.code_h = ""
            set_data.name_h = ""
            set_data.code_v = ""
            set_data.name_v = ""
            set_data.code_g = 0
            set_data.code_k = 0
            set_data.code_m = 0
            set_data.code_t1 = 0
            set_data.code_t2 = 0
            set_data.code_v1 = 0
            set_data.code_v2 = 0
            set_data.code_a = 0
            set_data.code_da = 0
            set_data.code_dy = 0
            set_data.code_sh = 0
            set_data.code_b = 0

            f_vab_a.noe = 101
            f_vab_a.ShowDialog()


            ' code_g above zero marks a completed selection. t5 then shows code and name, e.g.
            ' "101 _ X", and the form keeps the individual codes.
            If set_data.code_g > 0 Then

                Me.t5.Text = set_data.code_h + " _ " + set_data.name_h
                g1 = set_data.code_g
                k1 = set_data.code_k
                m1 = set_data.code_m
                t11 = set_data.code_t1
                t21 = set_data.code_t2
                v11 = set_data.code_v1
                v21 = set_data.code_v2

                m11 = set_data.code_m1
                m21 = set_data.code_m2
                m31 = set_data.code_m3

            End If
            ' Clears the shared result fields again so that another caller of the selector starts
            ' without this selection.
            set_data.code_h = ""
            set_data.name_h = ""
            set_data.code_v = ""
            set_data.name_v = ""
            set_data.code_g = 0
            set_data.code_k = 0
            set_data.code_m = 0
            set_data.code_t1 = 0
            set_data.code_t2 = 0
            set_data.code_v1 = 0
            set_data.code_v2 = 0
            f_vab_a.noe = 0
            f_vab_a.Dispose()
        End If


    End Sub


End Class
