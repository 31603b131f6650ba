' Collects the filter settings for a report and opens Form_Show_Dafater for the account shown in
' TextBox5 and TextBox6. The range is either by number (TextBox1/TextBox2) or by date
' (TextBox3/TextBox4), and the two radio buttons switch between these modes. Switching modes fills
' both bounds with the min and max found in sanad1 for the records that match set_data. nomayash
' reads the shared fields g, k and m and checks them against DatstrasiHesab before showing the
' report. Enter moves focus forward through the inputs and Up moves it back, while F9 and F6 on
' the combos run the report and print.
Option Compare Text
Imports System.Data.OleDb
Imports Microsoft.Office


Partial Public Class Form_Daftare_Moen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A match in DatstrasiHesab blocks the view. A row for the current user with the same g and k
    ''' and code_m = 0 blocks the whole group, and a row with the same g, k and m and code_t = 0
    ''' blocks that one account. The report form's title starts with a run of spaces, and the
    ''' account text is added after it. The form opens modally, so this call returns only after it
    ''' closes.
    ''' </summary>
    Private Sub nomayash()
        If Trim(TextBox6.Text) <> "" Then
            Dim dt As New DataTable
            dt = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & set_data.code & "' and  (('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) or ('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ))", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Form_Show_Dafater.Text = "                                                                                                                      دفتر  "
            Form_Show_Dafater.Text = Form_Show_Dafater.Text & "معین -" & Trim(TextBox5.Text) & " - " & Trim(TextBox6.Text)
            Form_Show_Dafater.ShowDialog()
        Else
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayash()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Focus can never rest in TextBox6. Entering either account box sends it to TextBox5, which is
    ''' where Enter starts the input chain.
    ''' </summary>
    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Enter, TextBox6.Enter
        Me.ActiveControl = TextBox5
    End Sub

    ''' <summary>
    ''' Checking RadioButton2 first means that, when the two buttons share a group, the next line
    ''' really changes RadioButton1. That makes its handler run again and reload the bounds for the
    ''' field ComboBox7 now selects.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        RadioButton2.Checked = True
        RadioButton1.Checked = True
    End Sub

    ''' <summary>
    ''' Number-range mode. With ComboBox7 at index 0, the bounds come from min and max of code_s,
    ''' and at any other index from Atf. Both queries filter on the fiscal year and the five
    ''' set_data codes. A failed query is swallowed, so the boxes keep whatever text they had. When
    ''' the button is being unchecked, the handler does nothing.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    If ComboBox7.SelectedIndex = 0 Then
                        TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                        TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                    Else
                        TextBox1.Text = objDbfunctions.FunQry("select min(Atf) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                        TextBox2.Text = objDbfunctions.FunQry("select max(Atf) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                    End If

                Catch ex As Exception

                End Try

                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Date-range mode, filled with the earliest and latest date_s. TextBox3 must be set before
    ''' TextBox4. Setting TextBox3 copies its value into TextBox4 through TextBox3_TextChanged, so
    ''' the max written next replaces it. In the reverse order, TextBox4 would end up holding the
    ''' min.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        If RadioButton2.Checked Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

            Catch ex As Exception

            End Try

            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' This one handler serves the number boxes and both amount boxes, but TextBox3 is not among
    ''' them. Any key that is not a digit or Backspace is replaced with Chr(0), so it is dropped.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress, TextBox1.KeyPress, TextBox2.KeyPress, TextBox8.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Typing a start date copies it into the end date, so a single-day range needs only one entry.
    ''' TextBox4 can still be edited on its own afterwards.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub reset()
        ' Set before the toggles, since its SelectedIndexChanged checks RadioButton1.
        ComboBox7.SelectedIndex = 0
        ' The R2, R1, R2 sequence ends in date mode. Passing through RadioButton1 runs its
        ' number-range load, and RadioButton2's handler then clears TextBox1 and TextBox2 again.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
        RadioButton2.Checked = True
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        ' ComboBox3 needs at least two items, because it is reset to its second one. ComboBox1
        ' needs at least four items for index 3.
        ComboBox2.Text = Trim(ComboBox2.Items.Item(0))
        ComboBox3.Text = Trim(ComboBox3.Items.Item(1))
        CheckBoxX1.Checked = False
        ' Only g and k are zeroed here, and m keeps its last value.
        g = 0
        k = 0
        TextBox5.Focus()
        ComboBox1.SelectedIndex = 3
        ch1.Checked = True
        ch2.Checked = True
        ch3.Checked = True
    End Sub


    ''' <summary>
    ''' Typed characters are discarded, so these three combos change only by selecting from the list
    ''' or through the key handlers below.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress, ComboBox1.KeyPress, ComboBox3.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' On KeyUp, Delete restores the first item, F9 runs the same check-and-show path as
    ''' ToolStripButton3, and F6 calls print. ComboBox2 and ComboBox3 repeat this pattern.
    ''' </summary>
    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox1.Text = Trim(ComboBox1.Items.Item(0))
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items.Item(0))
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    ''' <summary>
    ''' Delete here restores item 0, while reset starts this combo at item 1.
    ''' </summary>
    Private Sub ComboBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox3.Text = Trim(ComboBox3.Items.Item(0))
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    ''' <summary>
    ''' This is the first stop of the Enter chain, which runs TextBox5, then TextBox1 or TextBox3,
    ''' then TextBox2 or TextBox4, then TextBox7, TextBox8, ComboBox1, ComboBox2, ComboBox3,
    ''' CheckBoxX1, TextBox9, and finally the toolbar. Enter goes no further while no account is
    ''' chosen.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown

        If e.KeyCode = Keys.F1 Then

        End If

        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The active mode decides which range box receives focus, so the disabled pair is
            ' skipped.
            If RadioButton1.Checked Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        End If

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            TextBox2.Focus()
        End If

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            TextBox7.Focus()
        End If

    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            TextBox4.Focus()
        End If

    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            TextBox7.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Up steps back to the end of whichever range pair is enabled.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown

        If e.KeyCode = Keys.Up Then
            If RadioButton1.Checked Then
                TextBox2.Focus()
            Else
                TextBox4.Focus()
            End If
        End If


        If e.KeyCode = Keys.Enter Then
            TextBox8.Focus()
        End If

    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            ComboBox1.Focus()
        End If

    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox8.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            ComboBox2.Focus()
        End If
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox1.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            ComboBox3.Focus()
        End If
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            CheckBoxX1.Focus()
        End If
    End Sub


    Private Sub CheckBoxX1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox3.Focus()
        End If


        If e.KeyCode = Keys.Enter Then
            TextBox9.Focus()
        End If
    End Sub
    Private Sub TextBox9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then
            CheckBoxX1.Focus()
        End If


        ' The chain finishes on ToolStripButton3, the button that runs nomayash. BindingNavigator1
        ' becomes the active control first so that the button can take the selection.
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Commas are stripped and the number is regrouped. For example, "12,3456" becomes 123456 and
    ''' is shown as "123,456". An empty box becomes 0, and this pattern shows no digits for zero, so
    ''' the box stays empty. The caret is moved to the end so that typing continues after the last
    ''' digit. TextBox8 receives the same value as a default upper bound.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        Dim amountText As String = Replace(TextBox7.Text, ",", "", 1, -1, CompareMethod.Text)
        If Trim(amountText) = "" Then
            amountText = "0"
        End If
        TextBox7.Text = Format(CDec(amountText), "###,###,###,###,###,###,###,###")
        TextBox7.SelectionStart = Len(TextBox7.Text)
        TextBox8.Text = TextBox7.Text
    End Sub


End Class
