Option Compare Text

Partial Public Class Form_Daftare_Hesab
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayash()
    End Sub

    ''' <summary>The account boxes are filled by the pickers only; focus stays on the read-only TextBox5.</summary>
    Private Sub TextBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Enter, TextBox6.Enter, TextBoxX1.Enter
        Me.ActiveControl = TextBox5
    End Sub

    ''' <summary>Voucher-number range: from the first to the last voucher of the year, as in Form_Daftare_Kol11.</summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If Not RadioButton1.Checked Then Exit Sub
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = False
        TextBox4.Enabled = False
        TextBox3.Text = ""
        TextBox4.Text = ""
        Try
            Dim f As String = "code_s"
            TextBox1.Text = objDbfunctions.FunQry("select min(" & f & ") from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)
            TextBox2.Text = objDbfunctions.FunQry("select max(" & f & ") from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)
        Catch ex As Exception
        End Try
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub

    ''' <summary>Date range: from the first to the last voucher date of the year, as in Form_Daftare_Kol11.</summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If Not RadioButton2.Checked Then Exit Sub
        TextBox3.Enabled = True
        TextBox4.Enabled = True
        TextBox1.Enabled = False
        TextBox2.Enabled = False
        TextBox1.Text = ""
        TextBox2.Text = ""
        Try
            TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)
            TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)
        Catch ex As Exception
        End Try
        TextBox3.Focus()
        TextBox3.SelectAll()
    End Sub

    ''' <summary>Number boxes take digits and backspace only.</summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox4.Text = TextBox3.Text
    End Sub

    ''' <summary>The combos change only by picking from the list.</summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress, ComboBox2.KeyPress, ComboBox3.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>Delete puts the combo back to its first item (F9 and F6 reach the form's KeyDown, KeyPreview being on).</summary>
    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp, ComboBox2.KeyUp, ComboBox3.KeyUp
        Dim cb As ComboBox = DirectCast(sender, ComboBox)
        If e.KeyCode = Keys.Delete And cb.Items.Count > 0 Then cb.Text = Trim(cb.Items(0).ToString)
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If RadioButton1.Checked Then TextBox1.Focus() Else TextBox3.Focus()
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Enter Then TextBox2.Focus()
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then TextBox1.Focus()
        If e.KeyCode = Keys.Enter Then TextBox7.Focus()
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Enter Then TextBox4.Focus()
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        If e.KeyCode = Keys.Enter Then TextBox7.Focus()
    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then If RadioButton1.Checked Then TextBox2.Focus() Else TextBox4.Focus()
        If e.KeyCode = Keys.Enter Then TextBox8.Focus()
    End Sub
    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox1.Focus()
    End Sub
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Up Then TextBox8.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox2.Focus()
    End Sub
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox3.Focus()
    End Sub
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox2.Focus()
        If e.KeyCode = Keys.Enter Then CheckBoxX1.Focus()
    End Sub
    Private Sub CheckBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox3.Focus()
        If e.KeyCode = Keys.Enter Then TextBox9.Focus()
    End Sub
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then CheckBoxX1.Focus()
        If e.KeyCode = Keys.Enter Then Me.ActiveControl = BindingNavigator1 : ToolStripButton3.Select()
    End Sub

    ''' <summary>The same permission the main menu asks before opening this ledger.</summary>
    Private Sub Form_Daftare_Hesab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If set_data.TestShow("گزارش دفاتر", "دفتر حساب مراکز هزینه") = False Then Me.Close()
    End Sub

    Private Sub Form_Daftare_Hesab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        noe = 0
        reset()
        ButtonX1.Focus()
    End Sub

    Private Sub Form_Daftare_Hesab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then PrintToolStripButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the ledger of the picked account (TextBoxX1/TextBoxX2, with the dependent account in
    ''' TextBox5/TextBox6), after the access check PrintToolStripButton makes.
    ''' </summary>
    Private Sub nomayash()
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As DataTable = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(code, "'", "''") & "' and  (('" & g & "'=code_v1 and '" & z & "'=code_v2   ) or ('" & g & "'=code_v1 and  code_v2=0 )  or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k  and code_m=0 ) or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m and code_t=0 ) or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m  and '" & t1 & "'=code_t and code_t>0 and code_t2=0 )or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m  and '" & t1 & "'=code_t and '" & t12 & "'=code_t2 and code_t2>0 ))", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Show_Dafater.Text = "                                                                                                                      دفتر  "
        Form_Show_Dafater.Text = Form_Show_Dafater.Text & "حساب -" & Trim(TextBoxX1.Text) & " - " & Trim(TextBoxX2.Text) & If(Trim(TextBox6.Text) <> "", " - " & Trim(TextBox6.Text), "")
        Form_Show_Dafater.ShowDialog()
    End Sub

    ''' <summary>Amount boxes show thousands separators, the upper bound following the lower.</summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If IsNumeric(Replace(TextBox7.Text, ",", "")) Then
            TextBox7.Text = Format(CDec(Replace(TextBox7.Text, ",", "")), "###,###,###,###,###,###,###,###")
            TextBox7.SelectionStart = Len(TextBox7.Text)
        End If
        TextBox8.Text = TextBox7.Text
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If IsNumeric(Replace(TextBox8.Text, ",", "")) Then
            TextBox8.Text = Format(CDec(Replace(TextBox8.Text, ",", "")), "###,###,###,###,###,###,###,###")
            TextBox8.SelectionStart = Len(TextBox8.Text)
        End If
    End Sub

End Class
