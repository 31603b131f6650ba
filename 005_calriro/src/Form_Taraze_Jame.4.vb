' Drives a form where the user picks a print layout and either a code range or a date range, then
' prints through Form_Show_Taraz2. Keyboard handlers move focus across cT1, cT2, cT3 and on to the
' print button. Two radio buttons switch between the code pair tT13/tT14 and the date pair
' tT15/tT16, filling each pair with the min and max from sanad1 for the current id_salmali,
' code_a, code_sh, code_b, code_da and code_dy. reset restores defaults on Shown, on F12 and on
' ToolStripButton4, and F6 or the print button first updates sanad2 under the same filter, then
' prints. Option Compare Text makes the string = tests below case-insensitive.
Option Compare Text

Partial Public Class Form_Taraze_Jame
    Inherits System.Windows.Forms.Form

    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cT2.KeyDown

        If e.KeyCode = Keys.Right Then
            e.Handled = True
            cT1.Focus()

        End If
        ' Enter and Left both move forward to cT3, while Right moves back to cT1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            cT3.Focus()
        End If
    End Sub

    Private Sub c3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cT3.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            cT2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' Setting ActiveControl to the navigator first lets Select make the print button the
            ' active item inside it.
            Me.ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonT1.CheckedChanged
        Try

            If RadioButtonT1.Checked = True Then
                tT13.Enabled = True
                tT14.Enabled = True

                tT15.Enabled = False
                tT16.Enabled = False
                ' Clearing tT15 also empties tT16 through t15_TextChanged.
                tT15.Text = ""
                tT16.Text = ""
                Try

                    ' If either query fails, the error is swallowed and tT13/tT14 keep their
                    ' earlier text, since this branch does not clear them.
                    tT13.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    tT14.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

                Catch ex As Exception

                End Try

                Me.ActiveControl = tT13
                tT13.SelectAll()

            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonT2.CheckedChanged

        If RadioButtonT2.Checked = True Then
            tT16.Enabled = True
            tT15.Enabled = True

            tT13.Enabled = False
            tT14.Enabled = False
            tT13.Text = ""
            tT14.Text = ""
            Try

                ' The order of these two lines matters: setting tT15 copies the min date into tT16
                ' through t15_TextChanged, and the next line then overwrites tT16 with the max.
                ' Reversed, both boxes would end up holding the min.
                tT15.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                tT16.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

            Catch ex As Exception

            End Try
            Me.ActiveControl = tT15
            tT15.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Assumes ComboBox1, cT1 and cT3 have at least one item and cT2 has at least four, or setting
    ''' SelectedIndex throws.
    ''' </summary>
    Private Sub reset()
        code_h_as = ""
        code_h_ta = ""
        name_h_as = ""
        name_h_ta = ""
        g1 = 0
        g2 = 0
        k1 = 0
        k2 = 0
        m1 = 0
        m2 = 0
        tr1 = 0
        tr2 = 0
        tr12 = 0
        tr22 = 0
        gv1 = 0
        gv2 = 0
        zv1 = 0
        zv2 = 0
        t51.Clear()
        t52.Clear()
        t53.Clear()
        t54.Clear()
        t55.Clear()
        t56.Clear()
        t57.Clear()
        t58.Clear()
        t59.Clear()
        t510.Clear()
        t11.Clear()
        t12.Clear()

        tT13.Clear()
        tT14.Clear()
        tT15.Clear()
        tT16.Clear()
        tT17.Clear()
        tT18.Clear()

        n51.Clear()
        n52.Clear()
        n53.Clear()
        n54.Clear()
        n55.Clear()
        n56.Clear()
        n57.Clear()
        n58.Clear()
        n59.Clear()
        n10.Clear()
        n11.Clear()
        n12.Clear()

        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        nm1.Clear()
        nm2.Clear()
        nm3.Clear()
        nm4.Clear()
        nm5.Clear()
        nm6.Clear()

        ComboBox1.SelectedIndex = 0
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        cT1.SelectedIndex = 0
        cT2.SelectedIndex = 3
        cT3.SelectedIndex = 0
        ' When both radio buttons share a group, checking T2, then T1, then T2 again makes T2's
        ' handler run even if T2 was already checked, so each reset ends in date mode with freshly
        ' queried dates.
        RadioButtonT2.Checked = True
        RadioButtonT1.Checked = True
        RadioButtonT2.Checked = True
        ' Clears this shared value on Form_Entekhabe_Hesab_koli, which lives outside this form.
        Form_Entekhabe_Hesab_koli.shart_taraz_jam = ""
        cT1.SelectedIndex = 0
        t51.Focus()

    End Sub

    Private Sub t15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT15.TextChanged
        ' Each edit of the start date is mirrored into the end date, so the end date has to be
        ' edited after the start date.
        tT16.Text = tT15.Text
    End Sub

    Private Sub t16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT16.TextChanged

    End Sub

    Private Sub t13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        tT18.KeyPress, tT17.KeyPress, tT13.KeyPress, tT14.KeyPress
        ' Only digits and backspace get through. Commas are rejected here, because t17_TextChanged
        ' and t18_TextChanged insert them on their own.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT17.TextChanged
        ' When the text holds nothing besides commas, the blank is copied to tT18 and formatting
        ' is skipped, which keeps CType from failing on an empty string.
        If Trim(Replace(tT17.Text, ",", "")) = "" Then
            tT18.Text = tT17.Text
            Exit Sub
        End If
        ' For example, "1234" becomes "1,234". Setting Text raises TextChanged again, but the
        ' second pass produces the same string, so it settles. A value of 0 formats to "" because
        ' every digit place is #.
        tT17.Text = Format(CType(Replace(tT17.Text, ",", ""), Decimal), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end to keep typing appending
        ' digits.
        tT17.SelectionStart = Len(tT17.Text)
        ' Copying to tT18 runs t18_TextChanged, which applies the same formatting there.
        tT18.Text = tT17.Text
    End Sub

    Private Sub t18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT18.TextChanged
        If Trim(Replace(tT18.Text, ",", "")) = "" Then Exit Sub
        tT18.Text = Format(CType(Replace(tT18.Text, ",", ""), Decimal), "###,###,###,###,###,###,###,###")
        tT18.SelectionStart = Len(tT18.Text)
    End Sub

    Private Sub Form_Taraze_Jame_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            reset()
        End If
        If e.KeyCode = Keys.F6 Then
            ' F6 repeats PrintToolStripButton_Click. Within the current filter, it sets code_goroh
            ' and code_zirgoroh to '0' in sanad2 rows whose code_mh is empty, '0' or null, then
            ' prints.
            objDbfunctions.FunQry(" update sanad2 set  code_goroh='0',code_zirgoroh='0'  where (code_mh='' or code_mh='0' or code_mh is null) and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' Each of cT1's first four items picks one print method. Matching is case-insensitive
            ' and ignores surrounding spaces. If cT1's text matches none, nothing prints, and cT1
            ' needs at least four items or Items(3) throws.
            If Trim(cT1.Text) = Trim(cT1.Items(1)) Then Form_Show_Taraz2.print()
            If Trim(cT1.Text) = Trim(cT1.Items(0)) Then
                Call Form_Show_Taraz2.print_4()
            End If
            If Trim(cT1.Text) = Trim(cT1.Items(2)) Then Form_Show_Taraz2.print_6()
            If Trim(cT1.Text) = Trim(cT1.Items(3)) Then Form_Show_Taraz2.print_8()
        End If

    End Sub

    Private Sub Form_Taraze_Jame_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        reset()

    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' The sanad2 update runs before any layout is chosen, so it happens even when no print
        ' method is called afterwards.
        objDbfunctions.FunQry(" update sanad2 set  code_goroh='0',code_zirgoroh='0'  where (code_mh='' or code_mh='0' or code_mh is null) and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

        If Trim(cT1.Text) = Trim(cT1.Items(1)) Then Form_Show_Taraz2.print()
        If Trim(cT1.Text) = Trim(cT1.Items(0)) Then Form_Show_Taraz2.print_4()
        If Trim(cT1.Text) = Trim(cT1.Items(2)) Then Form_Show_Taraz2.print_6()
        If Trim(cT1.Text) = Trim(cT1.Items(3)) Then Form_Show_Taraz2.print_8()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Any failure to start the help page, such as a missing file under buffer, is silently
            ' ignored.
            System.Diagnostics.Process.Start(buffer + "\helpSh\Help_Shahrdari_files\Page2786.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub n4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n54.TextChanged

    End Sub

    Private Sub t11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t11.TextChanged

    End Sub
End Class
