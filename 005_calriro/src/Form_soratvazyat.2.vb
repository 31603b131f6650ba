' Event handlers and helpers for a data-entry form: they move focus between fields on Enter, Up
' and Down, reformat typed numbers and dates as the user types, and open lookup and search dialogs
' on function keys. Several field handlers call sabt1 after moving focus, and form-level keys F2
' to F8 dispatch to ne, sabt, del, print and b_sabt. On load, per-site settings are read from the
' samat table and used to label the print-format menu items. The form shares counters (j, k, mh,
' m_r) and values on Form_moshakhasat_chek2, which reset and Load put back to their starting
' values.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Form_Search_Hesab.ShowDialog()

    End Sub
    Private Sub TextboxX_fensaro4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Strips separators, then regroups the digits in threes, e.g. typing 1234567 gives
        ' "1,234,567".
        TextboxX_fensaro4.Text = Format(CDec(Replace(TextboxX_fensaro4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Rewriting Text moves the caret to the start, so it is put back at the end to let typing
        ' continue.
        TextboxX_fensaro4.SelectionStart = Len(TextboxX_fensaro4.Text)
        ' Copies the bare number without commas, e.g. 1234567, into the check-details form's
        ' TextBoxX1.
        Form_moshakhasat_chek2.TextBoxX1.Text = Val(Replace(TextboxX_fensaro4.Text, ",", ""))
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Focus goes to TextBoxX4 only when chek_date accepts the date; otherwise it stays on
            ' TextBox2. sabt1 runs in both cases.
            If chek_date(Trim(TextBox2.Text)) = True Then
                TextBoxX4.Focus()
            Else
                TextBox2.Focus()

            End If
            sabt1()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TIdBank_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdBank.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' noe is set on the selection form before it opens modally, so it is already set when
            ' that form loads.
            Form_entakhab_hasab_asli_vabaste.noe = 1
            Form_entakhab_hasab_asli_vabaste.ShowDialog()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' An empty TIdBank stops the Enter path before sabt1 runs and keeps focus on the
            ' field.
            If TIdBank.Text = "" Then
                Pmsgbox.ShowMessage(1, "لطفا پیمانکار را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TIdBank.Focus()
                Exit Sub
            End If

            sabt1()
            ComboBox19.Focus()
        End If

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Removes the slashes and re-inserts them in year/month/day positions, e.g. typed digits
        ' 14020115 become "1402/01/15"; Val drops anything that is not a leading number.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        ' Keeps the caret at the end after the text is replaced.
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub
    Sub reset()
        ' These counters go back to the same starting values that Load sets, e.g. m_r to -2 and j
        ' and k to -1.
        j = -1
        k = -1
        mh = 0
        m_r = -2
        TextBox1.Clear()
        ListBox1.Items.Clear()
        ' The date field is refilled with date_roze instead of being left empty.
        TextBox2.Text = date_roze
        TextBox3.Clear()
        TIdBank.Clear()
        TNameBank.Clear()
        TextBoxX4.Clear()
        ComboBox19.Text = ""
        ComboBox1.Text = ""
        DataGridView1.DataSource = Nothing
        TextBox3.Clear()
        TextboxX_fensaro4.Clear()
        TextboxX_fensaro1.Clear()
        TextboxX_fensaro3.Clear()
        t4.Clear()
        g1 = 0
        k1 = 0
        m1 = 0
        t1 = 0
        t2 = 0


        RSanad = 0
        TextboxX_fensaro1.Clear()
        ' Clears the text fields and zeroes the codes held on Form_moshakhasat_chek2, so details
        ' from the last entry do not carry over to the next one.
        Form_moshakhasat_chek2.TextBox1.Text = ""
        Form_moshakhasat_chek2.TextBoxX1.Text = ""
        Form_moshakhasat_chek2.code_g = 0
        Form_moshakhasat_chek2.code_k = 0
        Form_moshakhasat_chek2.code_m = 0
        Form_moshakhasat_chek2.code_t = 0
        Form_moshakhasat_chek2.code_t2 = 0
        Form_moshakhasat_chek2.TextBoxX2.Text = ""
        Form_moshakhasat_chek2.TextBoxX4.Text = ""
        Form_moshakhasat_chek2.code_groh = 0
        Form_moshakhasat_chek2.code_zirgroh = 0
        Form_moshakhasat_chek2.TextBoxX6.Text = ""
        Form_moshakhasat_chek2.TextBoxX5.Text = ""
        Form_moshakhasat_chek2.TextBox2.Text = ""
        Form_moshakhasat_chek2.TextBox3.Text = ""

        Form_moshakhasat_chek2.TextBoxX3.Text = ""
        Form_moshakhasat_chek2.t1.Text = ""
    End Sub
    Private Sub Form_sanad_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Zeroes code_s and Form_show.shomare_sanad when the form closes, so they do not keep the
        ' closed form's values.
        code_s = 0
        Try
            ' Commits any pending grid cell edit; an exception raised here is caught and ignored,
            ' so closing continues.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        TextBox1.Clear()
        Form_show.shomare_sanad = 0
    End Sub

    Private Sub Form_sanad_h_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Form-wide shortcuts: F4 calls sabt, F3 opens the search dialog, F2 calls ne, F5 calls
        ' del, F6 calls print and F8 calls b_sabt. Escape has a branch but no action.
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F3 Then
            Form_search_sanad.ShowDialog()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F6 Then

            print()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If

        If e.KeyCode = Keys.Escape Then
        End If

    End Sub

    Private Sub Form_soratVazyat1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub Form_sanad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        formatgabzanbar = 0
        formatsoratmajles = 0
        formatDarkhastKharid = 0
        ChekShomareChek()
        Dim tmpTable As New DataTable
        Dim id_salmaliTmp = id_salmali

        ' Each query reads one column from the samat row that matches the five set_data codes and
        ' returns it as the requested type. The same filter is built for every setting.
        sh = objDbfunctions.FunQry("select kotrol_sh_chek  from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Byte)
        formatgabzanbar = objDbfunctions.FunQry("select formatgabzanbar  from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
        formatsoratmajles = objDbfunctions.FunQry("select formatsoratmajles  from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
        formatDarkhastKharid = objDbfunctions.FunQry("select formatDarkhastKharid  from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
        copysharhkoliSoratrize = objDbfunctions.FunQry("select copysharhkoliSoratrize  from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Byte)


        ' A stored value of 0 labels the menu item as format 1; any other value labels it as
        ' format 2.
        If formatgabzanbar = 0 Then
            ToolStripMenuItem5.Text = "قبض رسید انبار فرمت 1"
        Else
            ToolStripMenuItem5.Text = "قبض رسید انبار فرمت 2"
        End If
        If formatsoratmajles = 0 Then
            صورتمجلسToolStripMenuItem.Text = "صورتمجلس فرمت 1"
        Else
            صورتمجلسToolStripMenuItem.Text = "صورتمجلس فرمت 2"
        End If
        If formatDarkhastKharid = 0 Then
            ToolStripMenuItem4.Text = "برگ درخواست خرید کالا و خدمات فرمت 1"
        Else
            ToolStripMenuItem4.Text = "برگ درخواست خرید کالا و خدمات فرمت 2"
        End If

        ' Puts the shared counters back to their starting values before the fields are filled.
        noe = 0
        j = -1
        k = -1
        mh = 0
        m_r = -2
        ListBox1.Items.Clear()
        ' The date, grid and amount fields are cleared only when Form_moro_asnad1 is not visible.
        If Form_moro_asnad1.Visible = False Then

            TextBox2.Text = date_roze
            TextBox3.Clear()
            DataGridView1.DataSource = Nothing
            TextboxX_fensaro4.Clear()

        End If

        TextBox2.Focus()

        If Form_sanad_ha1a.Visible = True Then
            ' Loads TextBox1 from column 16 of the current row in Form_sanad_ha1a's grid; Val
            ' keeps only the leading number, e.g. "57abc" gives 57.
            TextBox1.Text = Trim(Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(16).Value.ToString))

        Else
            ' A fully transparent form closes itself during Load.
            If Me.Opacity = 0 Then
                Me.Close()
            End If
            TextBox2.Focus()
            If Form_sanad_ha1a.Visible = True Then
                Try
                    TextBox1.Text = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(16).Value.ToString)
                Catch ex As Exception
                End Try

            End If

            ' Clears the entry fields and enables them again for new input.
            TextBoxX4.Clear()
            TextboxX_fensaro1.Clear()
            TextboxX_fensaro3.Clear()
            TIdBank.Clear()
            TNameBank.Clear()
            t4.Clear()
            ComboBox19.Text = ""
            ComboBox1.SelectedItem = Nothing
            TextBox2.Enabled = True
            TextBoxX4.Enabled = True
            TIdBank.Enabled = True
            ComboBox19.Enabled = True
            ComboBox1.Enabled = True
            TextBox3.Enabled = True

        End If



    End Sub

    Private Sub ChekShomareChek()

    End Sub

    Private Sub Form_soratVazyat1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

    End Sub

    Private Sub Form_sanad_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set to the date field again once the form is shown, because a Focus call made
        ' during Load may not take effect.
        TextBox2.Focus()

    End Sub

    Private Sub TextBox1_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles TextBox1.Invalidated

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F1 Then

        End If
        ' Enter or Down moves to the date field with its text selected, so typing replaces the
        ' date, and then calls sabt1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
            sabt1()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Digits and Backspace pass unchanged; any other character is overwritten before the text
        ' box receives it.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If

    End Sub

End Class
