' Lets the user browse a grid of records, narrow it by a code or name search, and load one
' record's details into the form. Clicking a row or moving in the grid copies its cells into the
' edit boxes. Changing TextBox9 then looks up the matching show_dehyari row by five codes and
' fills the detail controls. The two search boxes store SQL filter fragments in s1 and s2 before
' calling db_show, and function keys route to reset, sabt, del and entakhab. Option Compare Text
' makes string comparisons in this file, such as the empty-text checks, ignore case.
Option Compare Text

Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Partial Public Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code search clause built from TextBox15: empty, or a fragment starting with " and " so it
    ''' can be appended to an existing condition.
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' Name search clause built from TextBox16, in the same " and ..." form as s1, or empty.
    ''' </summary>
    Dim s2 As String

    ''' <summary>
    ''' Filled from grid cell 16 when a row is loaded.
    ''' </summary>
    Friend WithEvents sh_egtasadi As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Shared function keys: F2 reset, F4 sabt, F5 del, F11 jumps to the code search box, F12
    ''' entakhab. Errors from F12 are shown.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, TextBox7.KeyUp, TextBox5.KeyUp, TextBox3.KeyUp, TextBox10.KeyUp, TextBox9.KeyUp, ButtonX4.KeyUp, ButtonX1.KeyUp, ButtonX2.KeyUp, ButtonX3.KeyUp, ButtonX5.KeyUp, ButtonX6.KeyUp, TextBox16.KeyUp, TextBox15.KeyUp, TextBox13.KeyUp, TextBox12.KeyUp, TextBox11.KeyUp, TextBox14.KeyUp, CheckBox1.KeyUp, BindingNavigator2.KeyUp
        If e.KeyCode = Keys.F2 Then
            reset()
        End If
        If e.KeyCode = Keys.F4 Then

            sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If

        If e.KeyCode = Keys.F11 Then
            TextBox15.Focus()
        End If
        If e.KeyCode = Keys.F12 Then
            Try
                entakhab()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub


    Private Sub dg_enter()
        Try
            ' If there is no current row, CurrentRow is Nothing and the error is swallowed.
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
        Try


            ' Cells are read by position, so the grid's column order must stay in step with these
            ' indexes. If a cell throws, the copy stops there and the boxes already set keep their
            ' new values.
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
            TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
            TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString)

            TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)
            TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
            ' The four codes in TextBox1, 3, 5 and 7 are set before TextBox9 so the lookup sees
            ' them. Clearing TextBox9 first makes TextChanged fire even when the new code equals
            ' the old one, so the details always reload.
            TextBox9.Text = ""
            TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            NameLatin.Text = Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)
            ShenaseMaliyati.Text = Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString)
            KilidKhososi.Text = Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)
            sh_egtasadi.Text = Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString)
            KilidOmomi.Text = Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_enter()

    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged

        If Trim(TextBox15.Text) <> "" Then
            ' Single quotes are doubled to escape them in the SQL literal, so a search for 12'3
            ' becomes like '%12''3%'.
            s1 = " and  code_dy  like '%" & Replace(Trim(TextBox15.Text), "'", "''") & "%' "
        Else
            s1 = ""
        End If
        db_show()
        ' Clearing TextBox9 runs its TextChanged handler, which empties the detail controls,
        ' because the shown record may no longer be in the filtered list.
        TextBox9.Text = ""

    End Sub

    Private Sub TextBox15_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.Enter
        ' Entering one search box clears the other, so only one filter is active. The cleared
        ' box's TextChanged resets its own clause and calls db_show again.
        TextBox16.Clear()

    End Sub
    Private Sub TextBox16_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.Enter
        TextBox15.Clear()

    End Sub
    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        If Trim(TextBox16.Text) <> "" Then
            ' The N prefix marks the pattern as a Unicode literal.
            s2 = " and " & ClsFunction.toPersianSQL(" name_dy  like N'%" & Replace(Trim(TextBox16.Text), "'", "''") & "%' ")
        Else
            s2 = ""
        End If
        db_show()
        TextBox9.Text = ""
    End Sub
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        ' A lookup runs only when all five codes are non-blank. Otherwise the else branch clears
        ' every detail control.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox3.Text) <> "" And Trim(TextBox5.Text) <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox9.Text) <> "" Then
            Dim dt_deh As New DataTable
            ' Only rows with sabt = '1' match. Indexes 0 to 7 below depend on the column order in
            ' this select list.
            dt_deh = objDbfunctions.FunQry(" select name_dy,code_posty,tel,fax,adress,arm,codeing_p,Daraje,Groh,Jamiyat, Kanevar, Bostan, AtashNeshani, GameZobale, HamleZpbale, GolzarShohada, Aramestan, Gasalkhane,Email from show_dehyari where code_a='" & Replace(Trim(TextBox1.Text), "'", "''") & "'  and code_sh='" & Replace(Trim(TextBox3.Text), "'", "''") & "' and code_b='" & Replace(Trim(TextBox5.Text), "'", "''") & "' and code_da='" & Replace(Trim(TextBox7.Text), "'", "''") & "' and code_dy='" & Replace(Trim(TextBox9.Text), "'", "''") & "' and sabt='1'", ClsFunction.DataType.DataTable)
            If dt_deh.Rows.Count > 0 Then
                TextBox10.Text = Trim(dt_deh.Rows(0)(0).ToString)
                TextBox11.Text = Trim(dt_deh.Rows(0)(1).ToString)
                TextBox12.Text = Trim(dt_deh.Rows(0)(2).ToString)
                TextBox13.Text = Trim(dt_deh.Rows(0)(3).ToString)
                TextBox14.Text = Trim(dt_deh.Rows(0)(4).ToString)
                Jamiyat.Text = Trim(dt_deh.Rows(0)("Jamiyat").ToString)
                Kanevar.Text = Trim(dt_deh.Rows(0)("Kanevar").ToString)
                Bostan.Checked = CBool(dt_deh.Rows(0)("Bostan"))
                AtashNeshani.Checked = CBool(dt_deh.Rows(0)("AtashNeshani"))
                GameZobale.Checked = CBool(dt_deh.Rows(0)("GameZobale"))
                HamleZpbale.Checked = CBool(dt_deh.Rows(0)("HamleZpbale"))
                GolzarShohada.Checked = CBool(dt_deh.Rows(0)("GolzarShohada"))
                Aramestan.Checked = CBool(dt_deh.Rows(0)("Aramestan"))
                Gasalkhane.Checked = CBool(dt_deh.Rows(0)("Gasalkhane"))

                Try
                    Dim bytearray() As Byte
                    ' Column 5 (arm) is read as image bytes. A null value, a failed cast or bad
                    ' image data all land in the Catch and leave the picture empty.
                    bytearray = CType(dt_deh.Rows(0)(5), Byte())
                    Dim mstream As New System.IO.MemoryStream(bytearray)

                    With PictureBox1
                        .Image = System.Drawing.Image.FromStream(mstream)
                    End With

                Catch ex As Exception
                    PictureBox1.Image = Nothing
                End Try
                ' Column 6 is codeing_p, converted to a Boolean for the checkbox.
                CheckBox1.Checked = CBool(dt_deh.Rows(0)(6))
                ' Daraje is stored one-based: a value of 1 selects index 0 and 3 selects index 2.
                ' Groh on the next line is used as the index directly.
                ComboBox1.SelectedIndex = CInt(Val(dt_deh.Rows(0)(7).ToString) - 1)
                ComboBox2.SelectedIndex = CInt(Val(dt_deh.Rows(0)("Groh").ToString))
                Email.Text = Trim(dt_deh.Rows(0)("Email").ToString)


            Else
                ' No matching registered row: the detail controls return to empty or first-item
                ' defaults.
                Email.Text = ""
                TextBox10.Text = ""
                TextBox11.Text = ""
                TextBox12.Text = ""
                TextBox13.Text = ""
                TextBox14.Text = ""
                Jamiyat.Text = ""
                Kanevar.Text = ""
                Bostan.Checked = False
                AtashNeshani.Checked = False
                GameZobale.Checked = False
                HamleZpbale.Checked = False
                GolzarShohada.Checked = False
                Aramestan.Checked = False
                Gasalkhane.Checked = False
                PictureBox1.Image = Nothing
                ComboBox1.SelectedIndex = 0
                ComboBox2.SelectedIndex = 0

            End If
        Else

            Email.Text = ""
            ComboBox1.SelectedIndex = 0
            TextBox10.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
            Jamiyat.Text = ""
            Kanevar.Text = ""
            Bostan.Checked = False
            AtashNeshani.Checked = False
            GameZobale.Checked = False
            HamleZpbale.Checked = False
            GolzarShohada.Checked = False
            Aramestan.Checked = False
            Gasalkhane.Checked = False
            PictureBox1.Image = Nothing
            ComboBox2.SelectedIndex = 0

        End If
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' The row is loaded before the function keys are checked, so arrow-key moves in the grid
        ' also refresh the edit boxes.
        dg_enter()
        If e.KeyCode = Keys.F2 Then
            reset()
        End If
        If e.KeyCode = Keys.F4 Then

            sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If

        If e.KeyCode = Keys.F11 Then
            TextBox15.Focus()
        End If
        If e.KeyCode = Keys.F12 Then
            Try
                entakhab()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        ' The Right arrow moves focus from the name search box to the code search box.
        ' TextBox15_KeyDown below moves back with Left.
        If e.KeyCode = Keys.Right Then
            TextBox15.Focus()
        End If
    End Sub


    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox16.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing the form is the button's only action.
        Me.Close()
    End Sub
End Class
