' Manages one personnel record's form, covering keyboard navigation between its fields, entry
' checks, a photo, and buttons that open per-topic sub-forms. Each sub-form button follows the
' same sequence. It calls sabte_farii, stops if dtab has no rows, and copies the first two columns
' of dtab's first row into the sub-form's TextBox1 and TextBox2. It then shows the sub-form
' modally. Afterwards it either resets flag in p_etlate_persnel and calls set_sabt_p, or calls
' set_sabt_edit_p, depending on whether SaveToolStripButton is enabled. SQL is built by string
' concatenation, with every embedded value passed through sql_text first.
Imports System.Data.OleDb
Partial Public Class C_Frm_Etlate_persnel12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value stays one SQL string literal; for example, O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function sql_text(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub ButtonX10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX10.Click
        sabte_farii()
        ' dtab is expected to be filled by sabte_farii; with zero rows the sub-form is not opened
        ' at all.
        If dtab.Rows.Count < 1 Then Exit Sub
        ' An exception while copying, such as dtab having fewer than two columns, is ignored so
        ' the sub-form still opens.
        Try
            C_Frm_Ep_famil.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_famil.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)

        Catch ex As Exception

        End Try
        C_Frm_Ep_famil.ShowDialog()
        ' Disposing the default form instance makes the next access to C_Frm_Ep_famil create a
        ' fresh form, so no field values carry over between openings.
        C_Frm_Ep_famil.Dispose()
        ' The disabled Save button decides which path runs. When disabled, flag is reset to '0' on
        ' the row matched by code_p and the five code_ fields, then set_sabt_p runs; when enabled,
        ' only set_sabt_edit_p runs.
        If Not SaveToolStripButton.Enabled Then
            ' code_p uses an N'' literal so Unicode text in TextBox1 matches, while the other key
            ' fields are plain literals.
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & sql_text(Trim(TextBox1.Text)) & "'   and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "'   ", ClsFunction.DataType.DataTable)

            set_sabt_p()

        Else
            set_sabt_edit_p()

        End If

    End Sub

    Private Sub ButtonX9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX9.Click
        ' Same sequence as ButtonX10_Click, with C_Frm_Ep_sabege_kar as the sub-form.
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_sabege_kar.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_sabege_kar.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)

        Catch ex As Exception

        End Try
        C_Frm_Ep_sabege_kar.ShowDialog()
        C_Frm_Ep_sabege_kar.Dispose()
        If Not SaveToolStripButton.Enabled Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & sql_text(Trim(TextBox1.Text)) & "'   and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "'   ", ClsFunction.DataType.DataTable)

            set_sabt_p()

        Else
            set_sabt_edit_p()

        End If

    End Sub

    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        ' Same sequence as ButtonX10_Click, with C_Frm_Ep_tahsilat as the sub-form.
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_tahsilat.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_tahsilat.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)

        Catch ex As Exception

        End Try
        C_Frm_Ep_tahsilat.ShowDialog()
        C_Frm_Ep_tahsilat.Dispose()
        If Not SaveToolStripButton.Enabled Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & sql_text(Trim(TextBox1.Text)) & "'   and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "'   ", ClsFunction.DataType.DataTable)

            set_sabt_p()

        Else
            set_sabt_edit_p()

        End If

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Same sequence as ButtonX10_Click, with C_Frm_Ep_Bank as the sub-form.
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_Bank.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_Bank.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)

        Catch ex As Exception

        End Try
        C_Frm_Ep_Bank.ShowDialog()
        C_Frm_Ep_Bank.Dispose()
        If Not SaveToolStripButton.Enabled Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & sql_text(Trim(TextBox1.Text)) & "'   and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "'   ", ClsFunction.DataType.DataTable)

            set_sabt_p()

        Else
            set_sabt_edit_p()

        End If

    End Sub

    Private Sub ButtonX12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX12.Click
        ' Same sequence as ButtonX10_Click, with C_Frm_Ep_Bime as the sub-form.
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_Bime.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_Bime.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)

        Catch ex As Exception

        End Try
        C_Frm_Ep_Bime.ShowDialog()
        C_Frm_Ep_Bime.Dispose()
        If Not SaveToolStripButton.Enabled Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & sql_text(Trim(TextBox1.Text)) & "'   and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "'   ", ClsFunction.DataType.DataTable)
            set_sabt_p()

        Else
            set_sabt_edit_p()

        End If

    End Sub

    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        ' Same sequence as ButtonX10_Click, with C_Frm_Ep_Sayer1 as the sub-form.
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_Sayer1.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_Sayer1.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)

        Catch ex As Exception

        End Try
        C_Frm_Ep_Sayer1.ShowDialog()
        C_Frm_Ep_Sayer1.Dispose()
        If Not SaveToolStripButton.Enabled Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & sql_text(Trim(TextBox1.Text)) & "'   and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "'   ", ClsFunction.DataType.DataTable)

            set_sabt_p()

        Else
            set_sabt_edit_p()

        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The filter dialog opens only while TextBox1 is enabled, the same condition ComboBox3
        ' uses before reloading the list.
        If Not TextBox1.Enabled Then Exit Sub

        C_Frm_Ep_Filtera.ShowDialog()
        C_Frm_Ep_Filtera.Dispose()

    End Sub


    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Same sequence as ButtonX10_Click, with C_Frm_Ep_Maliat as the sub-form.
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_Maliat.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_Maliat.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)

        Catch ex As Exception

        End Try
        C_Frm_Ep_Maliat.ShowDialog()
        C_Frm_Ep_Maliat.Dispose()
        If Not SaveToolStripButton.Enabled Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & sql_text(Trim(TextBox1.Text)) & "'   and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "'   ", ClsFunction.DataType.DataTable)

            set_sabt_p()

        Else
            set_sabt_edit_p()

        End If

    End Sub

    Private Sub TextBox5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp
        ' F1 always opens the city list; Enter or Down opens it only when the box is blank, so a
        ' filled box lets those keys pass to the KeyDown navigation.
        If e.KeyCode = Keys.F1 Or (Trim(TextBox5.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) Then
            ' The TextBox5 and TextBox6 handlers differ only in this frm_name value, which is set
            ' before the list is shown.
            Frm_liste_shahrha.frm_name = "Form_etelate_persnel_sodor"
            Frm_liste_shahrha.ShowDialog()
            Frm_liste_shahrha.Dispose()
        End If
    End Sub

    Private Sub TextBox6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp
        If e.KeyCode = Keys.F1 Or (Trim(TextBox6.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) Then
            Frm_liste_shahrha.frm_name = "Form_etelate_persnel_tavalod"
            Frm_liste_shahrha.ShowDialog()
            Frm_liste_shahrha.Dispose()
        End If

    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            ' Clearing FileName first keeps a previous choice from being preselected.
            OpenFileDialog1.FileName = ""
        Catch ex As Exception
        End Try
        With OpenFileDialog1
            .Filter = "Picture Files(*.bmp,*.jpg,*.gif,*.jpeg)| *.bmp;*.jpg;*.gif;*.jpeg "
            .FilterIndex = 1
        End With
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim fi As New System.IO.FileInfo(OpenFileDialog1.FileName)
            ' 1024 * 400 = 409600 bytes; a larger file needs a Yes answer before it is loaded.
            If fi.Length > (1024 * 400) Then
                If ShowMessage(1, "حجم تصویر فوق بیشتر از 400 کیلوبایت است.آیا می خواهید ادامه دهید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            With PictureBox1
                ' The new image is assigned before the old one is disposed, so the PictureBox
                ' never holds a disposed image. Image.FromFile keeps the file open until the image
                ' is disposed, which is why the old one is released.
                Dim old_image As System.Drawing.Image = .Image
                .Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                If old_image IsNot Nothing Then old_image.Dispose()
                .SizeMode = PictureBoxSizeMode.StretchImage
                .BorderStyle = BorderStyle.Fixed3D
            End With
        End If


    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' The image is detached before it is disposed, so the PictureBox is never left pointing at
        ' a released image.
        Dim old_image As System.Drawing.Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If old_image IsNot Nothing Then old_image.Dispose()

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' The label is hidden once the box has non-blank text; nothing here shows it again when
        ' the text is cleared.
        If Trim(TextBox2.Text) <> "" Then
            Label2.Visible = False

        End If

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Trim(TextBox3.Text) <> "" Then
            Label3.Visible = False

        End If

    End Sub



    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Any non-blank entry shorter than 10 characters is rejected; for example, "12345"
            ' shows the error and keeps focus here. A blank entry, or one of 10 or more
            ' characters, moves on to TextBox11.
            If Len(TextBox10.Text) < 10 And Trim(TextBox10.Text) <> "" Then
                ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox10.Focus()
            Else
                TextBox11.Focus()

            End If

        End If
        If e.KeyCode = Keys.Up Then
            TextBox9.Focus()
        End If

    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

        If Val(TextBox10.Text) < 1 Then
        End If

        If Trim(TextBox10.Text) = "0" Then
        End If

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress, ComboBox1.KeyPress
        ' Replacing every typed character with the null character keeps free text out of both
        ' combo boxes, so values come only from their lists.
        e.KeyChar = Nothing
    End Sub

    Private Sub ButtonX14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX14.Click
        A_Frm_Shahr.ShowDialog()
        A_Frm_Shahr.Dispose()

    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        A_Frm_Shahr.ShowDialog()
        A_Frm_Shahr.Dispose()

    End Sub



    ''' <summary>
    ''' Reformats the typed digits as a date pattern after each change. Slashes are removed, Val
    ''' reads the digits, and the "####/##/##" format reinserts them. For example, "13990101"
    ''' becomes "1399/01/01", and a partial "139" becomes "/1/39". Typing "0" gives Val 0, which
    ''' formats as "//"; setting the text raises this event again, and the "//" branch then clears
    ''' the box.
    ''' </summary>
    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        If Trim(TextBoxX2.Text) <> "//" And Trim(TextBoxX2.Text) <> "" Then
            TextBoxX2.Text = Format(Val(Replace(TextBoxX2.Text, "/", "")), "####/##/##")
            ' Replacing the text resets the caret, so it is moved back to the end to keep typing
            ' in order.
            TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
        Else
            TextBoxX2.Clear()

        End If

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' A blank personnel code blocks moving forward; the error is shown and focus stays in
            ' TextBox1.
            If Trim(TextBox1.Text) = "" Then
                ShowMessage(1, "لطفا کد پرسنلی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox1.Focus()

            Else
                TextBox2.Focus()

            End If

        End If

    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ComboBox1.Focus()

        End If
        If e.KeyCode = Keys.Up Then
            ' Handled stops the Up key from also acting inside TextBox6 after focus has moved.
            e.Handled = True
            TextBox5.Focus()

        End If

    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter or Left moves forward and Right moves back; a blank selection blocks moving
        ' forward.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox1.Text) = "" Then
                ShowMessage(1, "لطفا جنسیت را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ComboBox1.Focus()
            Else
                e.Handled = True
                TextBox7.Focus()
            End If

        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Delete Then
            ' Delete resets the selection to the first list item instead of clearing it.
            ComboBox1.SelectedIndex = 0
        End If

    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        ' Same navigation rules as ComboBox1, but moving forward goes to TextboxX_chekadAll2 and
        ' moving back goes to TextBoxX1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox2.Text) = "" Then
                ShowMessage(1, "لطفا وضعیت تاهل را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ComboBox2.Focus()
            Else
                e.Handled = True
                TextboxX_chekadAll2.Focus()

            End If

        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX1.Focus()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox2.SelectedIndex = 0
        End If

    End Sub

    Private Sub TextboxX_fensaroAll2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll2.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Making the navigator the active control first lets Select put focus on its Save
            ' button, so Enter on the last field lands on Save.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()

        End If

    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox6.Focus()

        End If
        If e.KeyCode = Keys.Up Then
            TextBox4.Focus()
        End If

    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            ComboBox2.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBoxX2.Focus()
        End If

    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' The entry is converted by shamsi_to_miliadi.tabdil and the result is checked with
            ' IsDate. A blank entry is accepted and skips ahead, while non-blank text that fails
            ' the check keeps focus here.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox11.Text))) Then
                TextBoxX2.Focus()
            ElseIf Trim(TextBox11.Text) <> "" Then
                ShowMessage(1, " لطفا تاریخ تولد را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox11.Focus()
            Else
                TextBoxX2.Focus()

            End If

        End If
        If e.KeyCode = Keys.Up Then
            TextBox10.Focus()
        End If

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' The active-status filter is applied only while TextBox1 is enabled.
        If Not TextBox1.Enabled Then Exit Sub
        ' The three list values set shart to keep rows whose g_fal is not 1, rows whose g_fal
        ' equals 1, or rows matching either test. Under SQL rules, the either-test case still
        ' excludes rows where g_fal is NULL. Any other text leaves shart at its previous value.
        If Trim(ComboBox3.Text) = "فعال" Then
            shart = " and g_fal <> 1 "

        ElseIf Trim(ComboBox3.Text) = "غیر فعال" Then
            shart = " and g_fal = 1 "
        ElseIf Trim(ComboBox3.Text) = "هردو" Then
            shart = " and ( g_fal <> 1 or g_fal = 1 ) "
        End If
        ' dg_show_p runs after shart is set, so the reload uses the new filter.
        dg_show_p()
        ' TextBox1 is cleared after the reload only when TextBox2 is disabled.
        If Not TextBox2.Enabled Then
            TextBox1.Clear()

        End If

    End Sub

End Class
