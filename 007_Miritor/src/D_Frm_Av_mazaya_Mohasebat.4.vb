' Builds and edits a calculation formula and an optional condition for one named item, each held
' as a pair of parallel token lists: ListBox1 and ListBox3 hold symbols or codes, ListBox2 and
' ListBox4 hold the matching readable words. reset reloads what is stored for the item in
' TextBoxX16 under the current scope codes, splits it into tokens and calls bar to render the four
' text boxes. dg_click and the operator buttons add one token to both lists of the pair chosen by
' RadioButton1 or RadioButton2, so the tokens stay paired. The text boxes are only a rendered
' view; the list boxes are the working state.
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole editor from stored data, so any tokens added since the last load are
    ''' discarded.
    ''' </summary>
    Private Sub reset()
        ss = ""
        TextboxX_fensaroAll1.Clear()
        DataGridView2.Rows.Clear()
        ' Row order matters: dg_click picks its lookup table by row index 0 to 3 and exempts row
        ' index 4 from its existence check.
        DataGridView2.Rows.Add("کارکرد")
        DataGridView2.Rows.Add("مزایا")
        DataGridView2.Rows.Add("کسورات")
        DataGridView2.Rows.Add("تعهدات کارفرما")
        DataGridView2.Rows.Add("پرسنل")

        Try
            ' CurrentRow is Nothing when the grid has no current row; the Try swallows that
            ' exception and onvan_select is then skipped.
            DataGridView2.CurrentRow.Selected = True
            onvan_select()
        Catch ex As Exception
        End Try
        '--------------------------------------------------------------
        Dim altRowStyle As DataGridViewCellStyle
        altRowStyle = New DataGridViewCellStyle()
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
        DataGridView2.AlternatingRowsDefaultCellStyle = altRowStyle

        '-------------------------------------------------------------
        RadioButton1.Checked = True
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ' frm_name picks both the table and the name column, so one query serves every item kind;
        ' the name is trimmed with apostrophes doubled, and every scope code must match. Only the
        ' first returned row is read below.
        dt = objDbfunctions.FunQry("select ebarat_mohasabati,tarjome_ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_sharti from p_av" & frm_name & "_mohasebat where name_" & frm_name & "=N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat='" & code_khososiat & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim ii As Integer = 0
            Dim a As String = ""
            Dim b As String = ""
            If Trim(dt.Rows(0).Item(0).ToString) <> "" Then
                ' Splits the stored text on '~'. The scan starts at index 1, so the first
                ' character is never copied. Example: "~a~b" gives "a" when the '~' at index 2 is
                ' reached, then "b" from the flush after the loop.
                For ii = 1 To Len(Trim(dt.Rows(0).Item(0).ToString)) - 1
                    If Trim(dt.Rows(0).Item(0).ToString).Chars(ii) <> "~" Then
                        a = a & Trim(dt.Rows(0).Item(0).ToString).Chars(ii)
                    Else
                        ListBox1.Items.Add(Trim(Replace(Trim(a), "~", "")))
                        a = ""
                    End If
                Next
                ' Flushes the last token, which has no '~' after it; text with no further '~'
                ' yields exactly one item.
                ListBox1.Items.Add(Trim(Replace(Trim(a), "~", "")))
            End If

            If Trim(dt.Rows(0).Item(1).ToString) <> "" Then
                For ii = 1 To Len(Trim(dt.Rows(0).Item(1).ToString)) - 1
                    If Trim(dt.Rows(0).Item(1).ToString).Chars(ii) <> "~" Then
                        b = b & Trim(dt.Rows(0).Item(1).ToString).Chars(ii)
                    Else
                        ListBox2.Items.Add(Trim(Replace(Trim(b), "~", "")))
                        b = ""
                    End If
                Next
                ListBox2.Items.Add(Trim(Replace(Trim(b), "~", "")))
            End If
            ' The same buffers are reused for the second pair; a still holds the last formula
            ' token, which would otherwise be prefixed to the first condition token.
            a = ""
            b = ""
            If Trim(dt.Rows(0).Item(2).ToString) <> "" Then
                For ii = 1 To Len(Trim(dt.Rows(0).Item(2).ToString)) - 1
                    If Trim(dt.Rows(0).Item(2).ToString).Chars(ii) <> "~" Then
                        a = a & Trim(dt.Rows(0).Item(2).ToString).Chars(ii)
                    Else
                        ListBox3.Items.Add(Trim(Replace(Trim(a), "~", "")))
                        a = ""
                    End If
                Next
                ListBox3.Items.Add(Trim(Replace(Trim(a), "~", "")))
            End If
            If Trim(dt.Rows(0).Item(3).ToString) <> "" Then
                For ii = 1 To Len(Trim(dt.Rows(0).Item(3).ToString)) - 1
                    If Trim(dt.Rows(0).Item(3).ToString).Chars(ii) <> "~" Then
                        b = b & Trim(dt.Rows(0).Item(3).ToString).Chars(ii)
                    Else
                        ListBox4.Items.Add(Trim(Replace(Trim(b), "~", "")))
                        b = ""
                    End If
                Next
                ListBox4.Items.Add(Trim(Replace(Trim(b), "~", "")))
            End If
            ' Renders all four lists into the text boxes.
            bar()
        Else
            ' No stored row: the lists were already cleared above, so only the text boxes need
            ' emptying.
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
        End If
        '-----------------------------------------تخصیص درصد به مزایای مبنی بیمه
        If Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" _
            Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند" Then
            dt = objDbfunctions.FunQry("select mab_hadagal_bime,mab_hadaksar_bime from p_av" & frm_name & "_mohasebat where name_" & frm_name & "=N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat='" & code_khososiat & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t1.Text = Val(dt.Rows(0).Item(0).ToString)
                t2.Text = Val(dt.Rows(0).Item(1).ToString)
            Else
                t1.Clear() : t2.Clear()
            End If
        Else
            t1.Clear() : t2.Clear()
        End If
        '----------------------
        set_sabt()
    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        onvan_select()
    End Sub
    ''' <summary>
    ''' Each key press re-runs onvan_select so the item grid follows the selected category row.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        onvan_select()
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = DataGridView1
        Else
            Try
                ' CurrentCell can be Nothing; the resulting exception is ignored.
                Me.DataGridView1.CurrentCell.Selected = False

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter, TextBox2.Enter, TextBox4.Enter, TextBox3.Enter
        ' Focus is moved away at once, so these text boxes cannot be typed into; they change only
        ' through bar and the comparison buttons.
        Me.ActiveControl = BindingNavigator2
    End Sub

    ''' <summary>
    ''' Turns the lists into display text: ListBox1 and ListBox3 are concatenated as they are, while
    ''' ListBox2 and ListBox4 are joined by the spacing rule below.
    ''' </summary>
    Private Sub bar()
        Dim i, l, j, d As Integer
        TextBox1.Text = ""
        If ListBox1.Items.Count > 0 Then
            For i = 0 To ListBox1.Items.Count - 1
                TextBox1.Text = TextBox1.Text & ListBox1.Items(i)
            Next
        Else
            ListBox1.Items.Clear()
        End If


        TextBox2.Text = ""
        If ListBox2.Items.Count > 0 Then
            For l = 0 To ListBox2.Items.Count - 1
                ' Words get a leading space, while numbers, "0" and "." are glued on. Example:
                ' items "12", ".", "5" give "12." then "12.5"; a following " ضربدر " gives "12.5
                ' ضربدر".
                If Val(ListBox2.Items(l)) = 0 And Trim(ListBox2.Items(l)) <> "0" And Trim(ListBox2.Items(l)) <> "." Then
                    TextBox2.Text = Trim(TextBox2.Text) & " " & Trim(ListBox2.Items(l))
                Else
                    TextBox2.Text = Trim(TextBox2.Text) & Trim(ListBox2.Items(l))
                End If
            Next
        Else
            ListBox2.Items.Clear()
        End If

        TextBox3.Text = ""
        If ListBox3.Items.Count > 0 Then
            For j = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items(j)
            Next
        Else
            ListBox3.Items.Clear()
        End If

        TextBox4.Text = ""
        If ListBox4.Items.Count > 0 Then
            For d = 0 To ListBox4.Items.Count - 1
                If Val(ListBox4.Items(d)) = 0 And Trim(ListBox4.Items(d)) <> "0" And Trim(ListBox4.Items(d)) <> "." Then
                    TextBox4.Text = Trim(TextBox4.Text) & " " & Trim(ListBox4.Items(d))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) & Trim(ListBox4.Items(d))
                End If
            Next
        Else
            ListBox4.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Adds the item selected in DataGridView1 as one token to the active pair, after checking that
    ''' it still exists in the database.
    ''' </summary>
    Private Sub dg_click()
        ' Does nothing while ButtonX2 is disabled, so calls made while adding is blocked are
        ' ignored.
        If ButtonX2.Enabled = 0 Then Exit Sub
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        Try
            ' An exception here means there is no current row, which is treated the same as no
            ' selection.
            If DataGridView1.CurrentRow.Selected = False Then
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        ' dt stays empty when row index 4 or no category row is selected, so the check below
        ' relies on the RowIndex 4 and "MH1" exemptions for those cases.
        Dim dt As New DataTable
        If DataGridView2.Rows(0).Selected = True Then

            dt = objDbfunctions.FunQry("SELECT name_karkard from p_av_karkard where name_karkard=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            '---------------------------
        ElseIf DataGridView2.Rows(1).Selected = True Then
            dt = objDbfunctions.FunQry("SELECT name_mazaya from p_av_moarefi_mazaya where name_mazaya=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

        ElseIf DataGridView2.Rows(2).Selected = True Then
            dt = objDbfunctions.FunQry("SELECT name_kosorat from p_av_moarefi_kosorat where name_kosorat=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

        ElseIf DataGridView2.Rows(3).Selected = True Then
            dt = objDbfunctions.FunQry("SELECT name_taahodat from p_av_moarefi_taahodat where name_taahodat=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        End If
        ' An empty lookup means the item was deleted since the grid was loaded; the grid is
        ' reloaded through onvan_select and nothing is added.
        If dt.Rows.Count < 1 And DataGridView2.CurrentCell.RowIndex <> 4 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "MH1" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            onvan_select()
            Exit Sub
        End If
        '--------------------
        If RadioButton1.Checked = True Then
            ' Cell 1 (the code) goes to the symbol list and cell 0 (the name) to the word list;
            ' the leading space separates tokens in the concatenated text.
            ListBox1.Items.Add(" " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
            ListBox2.Items.Add(" " & DataGridView1.CurrentRow.Cells(0).Value.ToString)
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add(" " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))

            ListBox4.Items.Add(" " & DataGridView1.CurrentRow.Cells(0).Value.ToString)
        End If
        bar()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        dg_click()
    End Sub

    ''' <summary>
    ''' Each operator button adds its symbol and its word to the pair chosen by the radio buttons,
    ''' then re-renders through bar.
    ''' </summary>
    Private Sub ButtonX_tagsim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_tagsim.Click
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("/")
            ListBox2.Items.Add(" تقسیم بر ")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("/")
            ListBox4.Items.Add(" تقسیم بر ")
        End If
        bar()
    End Sub

    Private Sub ButtonX_zarb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_zarb.Click
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("*")
            ListBox2.Items.Add(" ضربدر ")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("*")
            ListBox4.Items.Add(" ضربدر ")
        End If
        bar()
    End Sub

    Private Sub ButtonX_jam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_jam.Click
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("+")
            ListBox2.Items.Add(" بعلاوه ")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("+")
            ListBox4.Items.Add(" بعلاوه ")
        End If
        bar()
    End Sub

    Private Sub ButtonX_menha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_menha.Click
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("-")
            ListBox2.Items.Add(" منهای ")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("-")
            ListBox4.Items.Add(" منهای ")
        End If
        bar()
    End Sub

    Private Sub ButtonX_mosavi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX_mosavi.Click
        ' The Enabled check means a direct call while the button is disabled adds nothing.
        If ButtonX_mosavi.Enabled = 0 Then Exit Sub
        If RadioButton1.Checked = True Then
            ListBox1.Items.Add("=")
            ListBox2.Items.Add(" مساوی ")
        End If
        If RadioButton2.Checked = True Then
            ListBox3.Items.Add("=")
            ListBox4.Items.Add(" مساوی ")
        End If
        bar()
    End Sub

    ''' <summary>
    ''' Always adds to the condition pair, ListBox3/ListBox4, whichever radio button is checked, and
    ''' re-renders only TextBox3 and TextBox4 inline instead of calling bar.
    ''' </summary>
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kuchektarMosaviB.Click

        Dim oi As Integer
        Dim ki As Integer
        If kuchektarMosaviB.Enabled = 0 Then Exit Sub
        ListBox3.Items.Add("<=")
        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            For oi = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items(oi)
            Next
        End If
        ListBox4.Items.Add(" کوچکتر مساوی ")
        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For ki = 0 To ListBox4.Items.Count - 1
                ' Unlike bar, only Val = 0 is tested here, so "0" and "." items also get a leading
                ' space in this rendering.
                If Val(ListBox4.Items(ki)) = 0 Then
                    TextBox4.Text = Trim(TextBox4.Text) & " " & Trim(ListBox4.Items(ki))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) & Trim(ListBox4.Items(ki))
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same as the less-or-equal button: it adds to the condition pair only and renders TextBox3
    ''' and TextBox4 itself with the simpler spacing test.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bozorgtarMosaviB.Click
        Dim ma As Integer
        Dim d As Integer
        If bozorgtarMosaviB.Enabled = 0 Then Exit Sub
        ListBox3.Items.Add("=>")
        If ListBox3.Items.Count > 0 Then
            TextBox3.Text = ""
            For ma = 0 To ListBox3.Items.Count - 1
                TextBox3.Text = TextBox3.Text & ListBox3.Items(ma)
            Next
        End If
        ListBox4.Items.Add(" بزرگتر مساوی ")
        If ListBox4.Items.Count > 0 Then
            TextBox4.Text = ""
            For d = 0 To ListBox4.Items.Count - 1
                If Val(ListBox4.Items(d)) = 0 Then
                    TextBox4.Text = Trim(TextBox4.Text) & " " & Trim(ListBox4.Items(d))
                Else
                    TextBox4.Text = Trim(TextBox4.Text) & Trim(ListBox4.Items(d))
                End If
            Next
        End If
    End Sub

End Class
