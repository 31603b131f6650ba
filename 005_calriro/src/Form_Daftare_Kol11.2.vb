' Lets the user pick an account and a numeric or date range before opening Form_Show_Dafater.
' TextBox5 and TextBox6 show the chosen account. The radio buttons choose whether
' TextBox1/TextBox2 or TextBox3/TextBox4 hold the range, and each choice fills its pair with the
' minimum and maximum found in sanad1 for id_salmali and the code_a, code_sh, code_b, code_da and
' code_dy values. nomayash checks the shared code, g and k values against DatstrasiHesab before
' showing the report; the toolbar button and F9 in any combo box reach it. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Partial Public Class Form_Daftare_Kol11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the report only when an account is chosen in TextBox6 and DatstrasiHesab has no row
    ''' for this user (code) with code_g = g, code_k = k and code_m = 0; each failure shows an error
    ''' box and returns without opening anything.
    ''' </summary>
    Public Sub nomayash()
        If Trim(TextBox6.Text) <> "" Then
            Dim table As New DataTable
            ' A returned row means the account is blocked, so any match stops here. Only code has
            ' its quotes doubled; g and k go into the SQL as they stand.
            table = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(code, "'", "''") & "' and  '" & g & "'=code_g and '" & k & "'=code_k and code_m=0", ClsFunction.DataType.DataTable)
            If table.Rows.Count > 0 Then
                PMsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' The title starts with a long run of spaces, then gets the two account boxes
            ' appended, each trimmed and separated by " - ".
            Form_Show_Dafater.Text = "                                                                                                                      دفتر  "
            Form_Show_Dafater.Text = Form_Show_Dafater.Text & "کل -" & Trim(Me.TextBox5.Text) & " - " & Trim(Me.TextBox6.Text)
            ' ShowDialog blocks until the report form closes, so nomayash returns only afterwards.
            Form_Show_Dafater.ShowDialog()
        Else
            PMsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call nomayash()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub TextBoxX1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Enter, TextBox6.Enter
        ' Entering either account box leaves focus on the read-only TextBox5, so keystrokes never
        ' land in TextBox6 and Enter reaches TextBox5_KeyDown.
        Me.ActiveControl = TextBox5
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If Me.RadioButton1.Checked = True Then


                ' Numeric-range mode: TextBox1/TextBox2 become editable and the date pair is
                ' emptied. Clearing TextBox3 also clears TextBox4 through TextBox3_TextChanged.
                Me.TextBox1.Enabled = True
                Me.TextBox2.Enabled = True
                Me.TextBox3.Enabled = False
                Me.TextBox4.Enabled = False

                Me.TextBox3.Text = ""
                Me.TextBox4.Text = ""

                ' This inner Try swallows query failures, so focus still moves to TextBox1 even
                ' when the bounds could not be loaded.
                Try
                    ' Index 0 fills the range from code_s; any other index uses Atf instead. Both
                    ' queries share the same filter on id_salmali and the code fields.
                    If Me.ComboBox7.SelectedIndex = 0 Then


                        Me.TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)

                        Me.TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)
                    Else

                        Me.TextBox1.Text = objDbfunctions.FunQry("select min(Atf) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)

                        Me.TextBox2.Text = objDbfunctions.FunQry("select max(Atf) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)
                    End If
                Catch ex As Exception

                End Try
                Me.ActiveControl = Me.TextBox1
                Me.TextBox1.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If Me.RadioButton2.Checked = True Then
            Me.TextBox3.Enabled = True
            Me.TextBox4.Enabled = True
            Me.TextBox1.Enabled = False
            Me.TextBox2.Enabled = False

            Me.TextBox1.Text = ""
            Me.TextBox2.Text = ""

            ' A failed query leaves both date boxes empty, since they were cleared just above.
            Try
                ' Order matters: setting TextBox3 copies the minimum into TextBox4 through
                ' TextBox3_TextChanged, and the next line then overwrites TextBox4 with the
                ' maximum. Swapping the two lines would leave both boxes holding the minimum.
                Me.TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)

                Me.TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)

            Catch ex As Exception

            End Try

            Me.ActiveControl = Me.TextBox3
            Me.TextBox3.SelectAll()


        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress
        ' Only digit keys and Backspace get through; any other character is replaced with Chr(0),
        ' which drops the keystroke.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Typing a start date copies it into the end date, so a one-day range needs only one
        ' entry. Programmatic writes to TextBox3 trigger this too.
        Me.TextBox4.Text = Me.TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Restores defaults. The Items(n) lookups need the combo boxes already filled, or they throw:
    ''' ComboBox3 needs at least two items and ComboBox1 at least four.
    ''' </summary>
    Private Sub reset()
        Me.LabelX11.Visible = False
        Me.ComboBox6.Visible = False

        ' Set before the radio buttons so that RadioButton1's handler loads code_s bounds, not
        ' Atf.
        Me.ComboBox7.SelectedIndex = 0
        ' Each assignment fires its CheckedChanged handler and runs its min/max queries;
        ' RadioButton2's handler runs last.
        Me.RadioButton1.Checked = True
        Me.RadioButton2.Checked = True
        Me.TextBox5.Clear()
        Me.TextBox6.Clear()
        Me.TextBox7.Clear()
        Me.TextBox8.Clear()
        Me.TextBox9.Clear()

        Me.ComboBox4.Text = Trim(Me.ComboBox4.Items(0))
        Me.ComboBox2.Text = Trim(Me.ComboBox2.Items(0))
        Me.ComboBox3.Text = Trim(Me.ComboBox3.Items(1))


        Me.ComboBox5.Text = Trim(Me.ComboBox5.Items(0))

        Me.CheckBoxX1.Checked = False


        ' Zeroing g and k resets the account values that nomayash puts into its DatstrasiHesab
        ' check.
        Me.g = 0
        k = 0

        TextBox5.Focus()
        Me.ComboBox1.SelectedIndex = 3
        Me.ch1.Checked = True
        Me.ch2.Checked = True
        Me.ch3.Checked = True

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress, ComboBox2.KeyPress, ComboBox3.KeyPress, ComboBox4.KeyPress, ComboBox5.KeyPress

        ' Blocks typing in every combo box, so the text changes only by choosing a listed item or
        ' by the Delete reset in the KeyUp handlers.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        ' Delete puts back the first list item; F9 and F6 are also handled here, so the report and
        ' printing can be reached without leaving the combo.
        If e.KeyCode = Keys.Delete Then
            Me.ComboBox1.Text = Trim(Me.ComboBox1.Items(0))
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
            Me.ComboBox2.Text = Trim(Me.ComboBox2.Items(0))
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub ComboBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyUp
        If e.KeyCode = Keys.Delete Then
            Me.ComboBox3.Text = Trim(Me.ComboBox3.Items(0))
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub ComboBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyUp
        If e.KeyCode = Keys.Delete Then
            Me.ComboBox4.Text = Trim(Me.ComboBox4.Items(0))
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub ComboBox5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox5.KeyUp
        If e.KeyCode = Keys.Delete Then
            Me.ComboBox5.Text = Trim(Me.ComboBox5.Items(0))
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.F1 Then
        End If
        If e.KeyCode = Keys.Enter Then

            ' Enter with no account chosen only shows the error; otherwise focus jumps to the
            ' first box of whichever range is active.
            If Trim(Me.TextBox6.Text) = "" Then
                PMsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            If Me.RadioButton1.Checked = True Then
                Me.TextBox1.Focus()
            Else
                Me.TextBox3.Focus()
            End If

        End If
    End Sub


End Class
