' Clears and re-primes this form's input fields for one level of a nested code hierarchy, held in
' the shared fields code_g, code_k, code_m, code_t and code_t2. Each level proposes its next code
' in TextBoxX1 as the stored maximum plus one. That query is scoped by id_salmali and code_a,
' code_sh, code_b, code_da and code_dy, plus every higher-level code. Each reset routine zeroes
' the codes at and below its own level and keeps the ones above, so it must run only after the
' parent codes are set. Several routines also limit TextBoxX14's MaxLength from code_g, code_k and
' NoeMali.
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        ' noe is 1 only while the modal dialog is open and is put back to 0 as soon as ShowDialog
        ' returns.
        noe = 1
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0

        ' code_g is read after the dialog closes, so the next-code query below uses whatever value
        ' it holds at that moment.
        db_kol_show()
        Me.ActiveControl = TextBoxX2
        TextBoxX2.Focus()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        ' A code_g below 1 means no parent to count under, so no code is proposed. Otherwise the
        ' proposal is max(code_k) + 1: a stored maximum of 4 shows 5.
        If code_g < 1 Then
            TextBoxX1.Clear()
        Else
            Dim X As ClsFunction = objDbfunctions
            TextBoxX1.Text = Val(X.FunQry(" select max(code_k) as max from kol_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " ", ClsFunction.DataType.Int16).ToString) + 1
        End If


        DataGridView3.DataSource = Nothing
        DataGridView4.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()

    End Sub


    Private Sub ButtonX6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        noe = 1
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0

        db_tafsli_show()
        Me.ActiveControl = TextBoxX2
        TextBoxX2.Focus()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()

        ' All three parent codes must be at least 1. If any is 0, TextBoxX1 is left empty rather
        ' than filled from an unscoped maximum.
        If code_g < 1 Or code_k < 1 Or code_m < 1 Then
            TextBoxX1.Clear()
        Else
            Dim X As ClsFunction = objDbfunctions
            TextBoxX1.Text = Val(X.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        End If


        DataGridView3.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()



        ' TextBoxX14 and its label appear only for code_g 6 or 7, and only when NoeMali is not 4.
        ' Every other combination hides them.
        If code_g = 6 Or code_g = 7 Then
            If NoeMali <> 4 Then
                LabelX11.Visible = True
                TextBoxX14.Visible = True
            Else
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If
        Else
            LabelX11.Visible = False
            TextBoxX14.Visible = False
        End If
        TextBoxX14.Clear()
        ' When TextBoxX14 is shown, it takes focus instead of the TextBoxX2 focus set earlier in
        ' this handler.
        If TextBoxX14.Visible = True Then
            TextBoxX14.Focus()
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub TextBoxX14_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX14.Enter
        ' The limits apply only when salsalmali() is 1399 or later and NoeMali is 1. Otherwise
        ' TextBoxX14 keeps whatever MaxLength it already had.
        If salsalmali() >= 1399 And NoeMali = 1 Then
            If TabControl1.SelectedTabIndex = 1 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                ' On tab 1 the split uses the number typed in TextBoxX1, not code_k. For example,
                ' code_g 8 with TextBoxX1 "5" gives MaxLength 1.
                If code_g = 8 And Val(Me.TextBoxX1.Text) < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And Val(Me.TextBoxX1.Text) > 3 Then TextBoxX14.MaxLength = 1

            End If


            If TabControl1.SelectedTabIndex = 2 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                ' On tabs 2 to 4 the code_g 8 limit depends on code_k. With code_k 5 it is 3 on
                ' tab 2, 5 on tab 3 and 12 on tab 4.
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 3

            End If
            If TabControl1.SelectedTabIndex = 3 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 5

            End If
            If TabControl1.SelectedTabIndex = 4 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 12
            End If
        End If
    End Sub

    Private Sub TextBoxX1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX1.KeyPress, TextBoxX6.KeyPress, TextBoxX14.KeyPress
        ' Digits and backspace pass through; any other key becomes an empty Char (Chr(0)), so it
        ' is not inserted. This filter is shared by TextBoxX1, TextBoxX6 and TextBoxX14.
        If IsNumeric(e.KeyChar) = False And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If

    End Sub
    ''' <summary>
    ''' Top-level reset: all four codes go to 0 before db_goroh_show reloads the list, and
    ''' ComboBoxEx2 stays disabled until a lower-level reset enables it.
    ''' </summary>
    Sub reset_groh()
        code_g = 0
        code_k = 0
        code_m = 0
        code_t = 0
        db_goroh_show()

        TextBoxX1.Clear()
        TextBoxX2.Clear()
        TextBoxX13.Clear()

        TextBoxX6.Clear()
        TextBoxX5.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()


        TextBoxX9.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX10.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = ""
        TextBoxX1.Focus()
        CheckBoxX7.Checked = False
        ComboBoxEx2.Enabled = False
    End Sub
    ''' <summary>
    ''' Keeps code_g and clears only the lower codes, so the next code_k is counted within the
    ''' current code_g.
    ''' </summary>
    Sub reset_kol()
        code_k = 0
        code_m = 0
        code_t = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        ' If the query fails, the exception is swallowed and TextBoxX1 is left empty.
        Try
            Dim X As ClsFunction = objDbfunctions
            TextBoxX1.Text = Val(X.FunQry(" select max(code_k) as max from kol_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " ", ClsFunction.DataType.Int16).ToString) + 1
        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
        TextBoxX2.Clear()
        TextBoxX13.Clear()

        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ComboBoxEx1.Text = ""
        ' ComboBoxEx3 is reset to ComboItem9's text rather than emptied, unlike reset_groh.
        ComboBoxEx3.Text = Trim(ComboItem9.Text)
        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        ComboBoxEx2.Enabled = False
    End Sub
    ''' <summary>
    ''' Keeps code_g and code_k and proposes max(code_m) + 1 under them. Unlike reset_kol, a query
    ''' failure here is not caught.
    ''' </summary>
    Sub reset_moeinDeh()
        code_m = 0
        code_t = 0


        TextBoxX6.Clear()
        TextBoxX5.Clear()
        Dim X As ClsFunction = objDbfunctions
        TextBoxX1.Text = Val(X.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1


        TextBoxX2.Clear()
        TextBoxX13.Clear()

        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()
        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)

        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        TextBoxX14.Clear()

        If TextBoxX14.Visible = True Then
            TextBoxX14.Focus()
        End If
        ' MaxLength is set only for the listed code_g/code_k pairs. Any other pair keeps the limit
        ' left by an earlier call.
        If code_g = 6 Then

            If NoeMali = 5 Then
                TextBoxX14.MaxLength = 5
            Else
                TextBoxX14.MaxLength = 4
            End If
        End If
        If code_g = 7 And (code_k = 1 Or code_k = 2) Then
            TextBoxX14.MaxLength = 5

        End If

        If code_g = 7 And code_k = 3 Then
            TextBoxX14.MaxLength = 5

        End If
        ' Re-enabling ComboBoxEx2 and selecting index 0 needs at least one item in it, or
        ' SelectedIndex = 0 throws.
        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Clears code_t and code_t2 and proposes max(code_t) + 1 under the current code_g, code_k and
    ''' code_m.
    ''' </summary>
    Sub reset_tafsiliDeh()
        code_t = 0
        code_t2 = 0
        TextBoxX6.Clear()
        TextBoxX5.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()

        Dim X As ClsFunction = objDbfunctions
        TextBoxX1.Text = Val(X.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        TextBoxX2.Clear()
        TextBoxX13.Clear()


        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)


        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        TextBoxX14.Clear()

        If TextBoxX14.Visible = True Then
            TextBoxX14.Focus()
        End If

        If code_g = 6 Then

            If NoeMali = 5 Then
                TextBoxX14.MaxLength = 5
            Else
                TextBoxX14.MaxLength = 4
            End If
        End If
        If code_g = 7 And (code_k = 1 Or code_k = 2) Then
            TextBoxX14.MaxLength = 5

        End If
        If code_g = 7 And code_k = 3 Then
            TextBoxX14.MaxLength = 5

        End If

        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0


        ' The reset ends by calling reset_Form_tarif_hasab_Bank, after the limits and ComboBoxEx2
        ' are set.
        reset_Form_tarif_hasab_Bank()

    End Sub

    ''' <summary>
    ''' Only code_t2 is cleared. The proposal is max(code_t2) + 1 scoped by the parent code_t as
    ''' well as code_g, code_k and code_m.
    ''' </summary>
    Sub reset_tafsili2Deh()
        code_t2 = 0


        TextBoxX6.Clear()
        TextBoxX5.Clear()

        Dim X As ClsFunction = objDbfunctions
        TextBoxX1.Text = Val(X.FunQry(" select max(code_t2) as max from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_t=" & code_t & " and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1



        TextBoxX2.Clear()
        TextBoxX13.Clear()

        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)


        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        TextBoxX14.Clear()

        If TextBoxX14.Visible = True Then
            TextBoxX14.Focus()
        End If

        If code_g = 6 Then

            If NoeMali = 5 Then
                TextBoxX14.MaxLength = 5
            Else
                TextBoxX14.MaxLength = 4
            End If
        End If
        If code_g = 7 And (code_k = 1 Or code_k = 2) Then
            TextBoxX14.MaxLength = 5

        End If
        ' For code_g 7 with code_k 3, TextBoxX14 is filled from the parent row's code_boje plus
        ' the proposed code. For example, code_boje 120 and TextBoxX1 "3" give 123.
        If code_g = 7 And code_k = 3 Then
            Dim DTbl As New DataTable
            DTbl = objDbfunctions.FunQry(" SELECT code_boje  from tafsili_hasab  where  salmali='" & id_salmali & "' and  code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & code_m & "' and code_t ='" & code_t & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            TextBoxX14.MaxLength = 5
            Try
                ' If no parent row exists, Rows(0) throws and the exception is swallowed, leaving
                ' TextBoxX14 empty. MaxLength limits only typed input, so this assignment is not
                ' cut to 5 characters.
                TextBoxX14.Text = Val(DTbl.Rows(0)(0).ToString) + Val(TextBoxX1.Text)
                TextBoxX2.Focus()
            Catch ex As Exception

            End Try
        End If


        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0


        reset_Form_tarif_hasab_Bank()

    End Sub

    Private Sub ComboBoxEx3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEx3.KeyPress, ComboBoxEx1.KeyPress
        ' Every keystroke is discarded, so these two combos change only by selecting an item.
        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Same counting as reset_moeinDeh, but TextBoxX14's limits follow NoeMali and system_daryaft
    ''' instead.
    ''' </summary>
    Sub reset_moeinSh()
        code_m = 0
        code_t = 0


        TextBoxX6.Clear()
        TextBoxX5.Clear()
        Dim X As ClsFunction = objDbfunctions
        TextBoxX1.Text = Val(X.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1

        TextBoxX2.Clear()
        TextBoxX13.Clear()


        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX11.Clear()
        TextBoxX12.Clear()

        ComboBoxEx1.Text = ""
        ComboBoxEx3.Text = Trim(ComboItem9.Text)


        TextBoxX2.Focus()
        CheckBoxX7.Checked = False
        TextBoxX14.Clear()

        If TextBoxX14.Visible = True Then
            TextBoxX14.Focus()
        End If

        ' This block runs when NoeMali is not -1, or when system_daryaft is True.
        If NoeMali <> -1 Or system_daryaft = True Then
            ' Inside this branch NoeMali is 2, so the inner NoeMali = 5 test is false and code_g 7
            ' gets MaxLength 4.
            If code_g = 7 And NoeMali = 2 Then
                If NoeMali = 5 Then
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If
            End If
            If code_g = 7 And NoeMali <> 2 Then

                TextBoxX14.MaxLength = 2

            End If

            If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                TextBoxX14.MaxLength = 1

            End If

            If code_g = 8 And code_k = 3 Then

                If NoeMali = 5 Then
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If
            End If
        End If

        ' This block runs after the one above and overrides it. For example, NoeMali 5 with code_g
        ' 8 and code_k 1 is first set to 1, then ends at 5.
        If NoeMali = 5 Then
            If code_g = 7 Then
                TextBoxX14.MaxLength = 7
            End If

            If code_g = 8 Then

                TextBoxX14.MaxLength = 5
            End If
        End If

        ComboBoxEx2.Enabled = True
        ComboBoxEx2.SelectedIndex = 0
    End Sub

End Class
