' Event handlers for this form. Most of the handlers drive keyboard entry through a fixed chain:
' ComboBox1, TextBoxX11, ComboBox7, TextBoxX7, then CheckBoxX9. The chain uses Enter and the arrow
' keys, and it will not move forward while a required field is empty or invalid. The CheckBoxX2,
' CheckBoxX10 and CheckBoxX4 boxes form a second chain that ends on the Save button. TextBoxX3
' looks up a code in hasab_kol and fills TextBoxX2 and the shared code_g, code_k, code_m and
' code_t fields. Its TextChanged handler can also open a search dialog. Two menu and button
' handlers open modal forms and dispose of them afterwards.
Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing the current row's selection throws when CurrentRow is Nothing, and the empty Catch
    ''' absorbs that. reset_khososiat runs only while the Save button is disabled.
    ''' </summary>
    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView4.Sorted
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If SaveToolStripButton.Enabled Then Exit Sub
            reset_khososiat()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Key 39 is Right arrow, which goes back to TextBoxX1. Enter or Left arrow (37) moves forward
    ''' only when a month has been picked. Otherwise an error box appears and focus stays here.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = 39 Then
            e.Handled = True
            TextBoxX1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = 37 Then
            If Trim(ComboBox1.Text) <> "" Then
                e.Handled = True
                TextBoxX11.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox1.Focus()
            End If
        End If
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView3.KeyDown
        ' AndAlso short-circuits, so Index is never read when CurrentRow is Nothing. Enter jumps
        ' to Save only from the last grid row and only while Save is enabled.
        If e.KeyCode = Keys.Enter AndAlso DataGridView3.CurrentRow IsNot Nothing AndAlso DataGridView3.CurrentRow.Index = DataGridView3.Rows.Count - 1 AndAlso SaveToolStripButton.Enabled Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()

        End If
    End Sub
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX11.KeyDown
        ' Up arrow (38) returns to ComboBox1.
        If e.KeyCode = 38 Then
            e.Handled = True
            ComboBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = 40 Then
            ' Both tests must pass. For example, "0999" has four characters but Val gives 999, so
            ' it is rejected, while "1234" is accepted.
            If Len(Trim(TextBoxX11.Text)) >= 4 And Val(TextBoxX11.Text) >= 1000 Then
                e.Handled = True
                ComboBox7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox7_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBox7.KeyDown
        ' Mirrors ComboBox1: Right arrow goes back to TextBoxX11, and Enter or Left arrow moves
        ' forward only when the box has text.
        If e.KeyCode = 39 Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = 37 Then
            If Trim(ComboBox7.Text) <> "" Then
                e.Handled = True
                TextBoxX7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox7.Focus()
            End If
        End If
    End Sub
    Private Sub TextBoxX7_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX7.KeyDown
        ' Unlike the neighbouring handlers, this one leaves e.Handled unset.
        If e.KeyCode = 38 Then

            ComboBox7.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = 40 Then
            If Trim(TextBoxX7.Text) <> "" Then
                CheckBoxX9.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سقف وام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX7.Focus()
            End If

        End If
    End Sub

    Private Sub CheckBoxX4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CheckBoxX4.KeyDown
        ' Enter (13) or Down arrow (40) moves to Save, and Up arrow moves back to CheckBoxX10.
        If e.KeyCode = 40 Or e.KeyCode = 13 Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = 38 Then
            CheckBoxX10.Focus()
        End If
    End Sub
    Private Sub CheckBoxX10_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CheckBoxX10.KeyDown
        ' Up arrow moves back to CheckBoxX2, and Down or Enter goes to Save.
        If e.KeyCode = 40 Or e.KeyCode = 13 Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = 38 Then
            CheckBoxX2.Focus()
        End If
    End Sub
    Private Sub انواعاستخدامToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles انواعاستخدامToolStripMenuItem.Click
        ' dg_show_estekhdam runs only after the modal dialog closes, so the grid reflects any
        ' changes made there.
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
        dg_show_estekhdam()
    End Sub


    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox3.Enter
        ' ComboBox3 and TextBox3 clear each other, so only one of them holds a value at a time.
        TextBox3.Clear()
    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox3.KeyUp
        ComboBox3.SelectedItem = Nothing
        ComboBox3.Text = ""
    End Sub

    Private Sub TextBoxX11_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX11.TextChanged
        ' Any text whose Val is below 1, such as "0", "-5" or "abc", is removed.
        If Val(TextBoxX11.Text) < 1 Then TextBoxX11.Clear()
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX7.TextChanged
        If Trim(TextBoxX7.Text) = "" Or Trim(TextBoxX7.Text) = "0" Then
            TextBoxX7.TypeAll = fensaro.TypeAll.Val_All
        Else
            ' Commas are stripped before reformatting, so "1234567" becomes "1,234,567". Setting
            ' Text moves the caret to the start, which is why it is put back at the end.
            TextBoxX7.Text = Format(Val(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###")
            TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
        End If
    End Sub
    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX3.TextChanged
        Dim dtgrd As New DataTable
        ' Quotes in the typed code are doubled before it goes into the SQL. The rows are limited
        ' by ShartCodeHesab and the current set_data.id_salmali.
        dtgrd = objDbfunctions.FunQry_mali(" select code_h,code_g,code_k,code_m,code_t,name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & " and code_h='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dtgrd.Rows.Count < 1 Then               'چک کردن اینکه حداقل یک متن جستجو شده وجود داشته باشد یا خیر
            ' With no match, the name and all four shared codes are reset.
            TextBoxX3.Tag = 0
            TextBoxX2.Text = ""
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
        Else
            ' Clearing TextBoxX3 re-raises this handler with empty text, which takes the no-match
            ' path and resets the fields before the search dialog opens.
            If dtgrd.Rows.Count > 1 And TextBoxX3.Tag = 1 Then
                Form_entakhab_hasab_asli.s3 = " and code_h='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "'"
                TextBoxX3.Text = ""
                Form_Search_Hesab.ShowDialog()
            Else
                If dtgrd.Rows.Count = 1 Then
                    ' Columns 5, 1, 2, 3 and 4 map to the name, code_g, code_k, code_m and code_t.
                    TextBoxX2.Text = Trim(dtgrd.Rows(0).Item(5).ToString)
                    code_g = Val(dtgrd.Rows(0).Item(1).ToString)
                    code_k = Val(dtgrd.Rows(0).Item(2).ToString)
                    code_m = Val(dtgrd.Rows(0).Item(3).ToString)
                    code_t = Val(dtgrd.Rows(0).Item(4).ToString)
                End If
            End If
            If Val(TextBoxX3.Text) < 1 Then
                TextBoxX3.Clear()
            End If
        End If
    End Sub


    Private Sub ButtonX7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX7.Click
        ' Disposing the form once its modal dialog closes frees it.
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()

    End Sub

End Class
