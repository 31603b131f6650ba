' Handles the menu, toolbar and editing events of DataGridView1, whose current row supplies the
' codes in cells 8 to 11, the amount in cell 6 and the flag in cell 13 that decide which modal
' form opens. Most handlers run the same checks first: the grid has rows, and the current cell
' exists and is selected; otherwise they show the same error and stop. State goes to other forms
' through shared variables (chek, sh, tager_shomare, m, k) and through Form.Tag, which are set
' before ShowDialog and reset after it where needed. Editing is filtered by handlers attached when
' each cell's editing control appears. Option Compare Text makes the string equality tests in
' TestTankhah case-insensitive.
Option Compare Text

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form



    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        print(1)

    End Sub
    ''' <summary>
    ''' Opens one of two forms, depending on how many of the code cells 8 to 11 on the current row
    ''' are filled.
    ''' </summary>
    Private Sub دفترحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دفترحسابToolStripMenuItem.Click
        ' Nothing is opened while Form_Show_Dafater is visible.
        If Form_Show_Dafater.Visible Then
            Exit Sub
        End If
        If DataGridView1.Rows.Count <= 0 Then Exit Sub

        Try
            ' If CurrentCell is Nothing, this throws, and the Catch shows the same error, so both
            ' cases end the handler with one message.
            If Not DataGridView1.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' With cells 8, 9, 10 and 11 all positive, Form_Daftare_Tafsili opens. If cell 11 is 0 and
        ' the others are positive, the test below opens Form_Daftare_Moen instead. A row where any
        ' of cells 8 to 10 is 0 opens nothing.
        If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0 Then
            If Not Form_Daftare_Tafsili.Visible Then
                Form_Daftare_Tafsili.ShowDialog()
            End If
        End If
        If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) < 1 Then
            If Not Form_Daftare_Moen.Visible Then
                Form_Daftare_Moen.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens Form_Daftare_Vabaste1 for the current row, using the same visibility and selection
    ''' checks as the handler above.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click

        If Form_Show_Dafater.Visible Then
            Exit Sub
        End If
        If DataGridView1.Rows.Count <= 0 Then Exit Sub

        Try
            If Not DataGridView1.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Only a row whose cell 2 is positive opens the form.
        If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 0 Then

            If Not Form_Daftare_Vabaste1.Visible Then

                ' The condition holds only when NoeMali is 3 and cell 8 is 7. With NoeMali 3 the
                ' second Or branch is false, and with any other NoeMali the leading test is false.
                ' For example, NoeMali 3 with cell 8 = 8 gives Tag "0".
                If set_narmafzar.NoeMali = 3 And ((Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 7 And set_narmafzar.NoeMali = 3) Or (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 8 And set_narmafzar.NoeMali <> 3)) Then
                    Form_Daftare_Vabaste1.Tag = "1"
                Else
                    Form_Daftare_Vabaste1.Tag = "0"
                End If
                Form_Daftare_Vabaste1.ShowDialog()
                ' Tag is reset after the modal dialog closes, so a later ShowDialog from elsewhere
                ' starts from "0".
                Form_Daftare_Vabaste1.Tag = "0"
            End If


        End If

    End Sub

    ''' <summary>
    ''' Opens Form_Sabte_Budge modally. Unlike the other handlers here, it has no Handles clause.
    ''' </summary>
    Private Sub بودجهمصوبToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_Sabte_Budge.ShowDialog()
    End Sub


    Private Sub متممبودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_Motamem_Budge.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens Form_moshakhasat_chek1a for the current row. The outer test passes when sh is True, or
    ''' when cell 6 is positive, TestShartBank returns True and cell 11 is positive.
    ''' </summary>
    Private Sub مشخصاتچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مشخصاتچکToolStripMenuItem.Click

        If DataGridView1.Rows.Count > 0 AndAlso (sh = True OrElse (CDec(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 0 And TestShartBank() = True And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0)) Then
            Try
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Try
                ' If the cell 13 value can't be assigned to chek, chek becomes False.
                chek = DataGridView1.CurrentRow.Cells(13).Value
            Catch ex As Exception
                chek = False
            End Try

            ' When sh let the row through, a row that isn't flagged in cell 13 is still rejected
            ' if CheckBox2 is checked and the cell 6, bank and cell 11 test fails.
            If Not chek AndAlso CheckBox2.Checked = True AndAlso Not (CDec(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 0 And TestShartBank() = True And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0) Then
                Exit Sub
            End If


            Try

                ' The form opens only when this test holds. An exception anywhere in this block
                ' ends the handler without a message.
                If (CDec(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 0 And TestShartBank() = True And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0) Then

                    ' tager_shomare, m and k are set before the dialog so the form can find the
                    ' calling row and column. tager_shomare returns to 0 once the dialog closes.
                    tager_shomare = 1
                    m = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex

                    Form_moshakhasat_chek1a.ShowDialog()
                    tager_shomare = 0

                End If

            Catch ex As Exception

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Opens Form_ChapChek1a for the current row when cell 6 is positive and cell 13 is flagged. It
    ''' requires a moror_dasta_chek record matching the row's four codes and the context values in
    ''' set_data.
    ''' </summary>
    Sub ChapChek()
        Try
            chek = DataGridView1.CurrentRow.Cells(13).Value
        Catch ex As Exception
            chek = False
        End Try

        If CDec(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 0 And chek = True Then
            Dim dt2 As DataTable


            ' The query only checks that a matching record exists. None of its returned values are
            ' read below.
            dt2 = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'  and   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


            If dt2.Rows.Count > 0 Then
                With Form_ChapChek1a
                    ' Codes from cells 8 to 11 and 16 are passed to the form as numbers through
                    ' Val, so text in those cells becomes 0.
                    .code_g = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    .code_k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    .code_m = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    .code_t = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
                    .code_t2 = Val(DataGridView1.CurrentRow.Cells(16).Value.ToString)

                    .TextBox1.Text = ""
                    .TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString())

                    ' TextBox2 takes item 9 of the first dtab2 row, or falls back to item 7 when
                    ' item 8 is blank.
                    If Trim(dtab2.Rows(0).Item(8).ToString()) = "" Then
                        .TextBox2.Text = Trim(dtab2.Rows(0).Item(7).ToString())
                    Else
                        .TextBox2.Text = Trim(dtab2.Rows(0).Item(9).ToString())

                    End If

                    .ShowDialog()
                    ' The form is disposed after the dialog closes, so the next call works on a
                    ' fresh instance.
                    .Dispose()

                End With

            End If

        End If
    End Sub
    ''' <summary>
    ''' Check printing requires CheckBox2 to be checked. If it isn't, the message includes the
    ''' number in TextBox1.
    ''' </summary>
    Private Sub چاپچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپچکToolStripMenuItem.Click
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' ChapChek runs only when sh is True and a row is selected. ChapChek then applies its own
        ' amount and flag tests.
        If DataGridView1.Rows.Count > 0 And sh = True Then
            Try
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ChapChek()
        End If

    End Sub


    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفدستهچکToolStripMenuItem.Click

        ' The form opens only if the matching menu item on Form_Main_mali_a1 is enabled, so that
        ' item's state also governs this menu.
        If sh = True And Form_Main_mali_a1.تعریفدستهچکToolStripMenuItem.Enabled Then
            Form_Tarife_Daste_Chek.ShowDialog()

        End If


    End Sub
    ''' <summary>
    ''' KeyPress filter for the editing control. It lets through only Enter (13), Backspace (8) and
    ''' digits, and marks any other key as handled so it never reaches the cell.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        Try
            chek = DataGridView1.CurrentRow.Cells(13).Value
        Catch ex As Exception
            chek = False
        End Try
        ' And binds tighter than Or, so columns 1, 2, 5 and 6 are always filtered, and column 7
        ' only when chek is True. This matches the test that attaches the handler.
        If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 7 And chek = True Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
            Dim numberesh As Integer
            If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 8 Or IsNumeric(e.KeyChar) Then
                numberesh = 0
            Else
                numberesh = 1
            End If
            If numberesh <> 0 Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' While nomayeshmab is True, entering an amount in column 5 zeroes column 6, and the reverse,
    ''' so a row keeps an amount in only one of the two.
    ''' </summary>
    Private Sub Control_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If nomayeshmab = True Then
            If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 6 Then
                TextboxX_fensaro2.Visible = True
                ' TextboxX_fensaro2 is placed 180 pixels left of and 50 pixels above the cell's
                ' screen position. It shows the number being typed, read through Val, so "12a"
                ' shows 12.
                Dim Point1 As Point = DataGridView1.PointToScreen(DataGridView1.GetCellDisplayRectangle(DataGridView1.CurrentCell.ColumnIndex, DataGridView1.CurrentCell.RowIndex, False).Location)
                TextboxX_fensaro2.Location = New Point(Point1.X - 180, Point1.Y - 50)
                If DataGridView1.CurrentCell.ColumnIndex = 5 Then
                    DataGridView1.CurrentRow.Cells(6).Value = 0

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                    DataGridView1.CurrentRow.Cells(5).Value = 0

                End If
                TextboxX_fensaro2.Text = Val(DataGridView1.CurrentCell.EditedFormattedValue.ToString.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses editing controls between cells. Each time one appears, the handlers are
    ''' removed and re-added so a control never carries more than one subscription. RemoveHandler on
    ''' a handler that isn't attached does nothing.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing


        Try
            chek = DataGridView1.CurrentRow.Cells(13).Value
        Catch ex As Exception
            chek = False
        End Try
        If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 6 Then

            RemoveHandler e.Control.KeyUp, AddressOf Control_KeyUp
            RemoveHandler e.Control.KeyUp, AddressOf Control_KeyUp
            AddHandler e.Control.KeyUp, AddressOf Control_KeyUp
        End If


        ' Columns outside the filtered set have validatecell removed, so free text can be typed
        ' there even if the same control earlier edited a numeric column.
        If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 7 And chek = True Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell

            RemoveHandler e.Control.KeyPress, AddressOf validatecell

        End If
    End Sub

    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
        ' Keys.Escape is 27, so pressing Esc while the grid has focus calls db_show.
        If Asc(e.KeyChar) = Keys.Escape Then
            db_show()
        End If
    End Sub


    Private Sub TextBoxX2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX2.TextChanged
        ' Strips existing commas and regroups the digits, so "1234567" becomes "1,234,567".
        ' Setting Text raises TextChanged again, but the second pass yields the same string.
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Reformatting resets the caret, so it is moved back to the end for continued typing.
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub
    ''' <summary>
    ''' Returns True when grid row i's codes match the first pish_farz row for the current set_data
    ''' context. The r value used is '9' when NoeMali is 3 and '10' otherwise. It returns False when
    ''' no row is found.
    ''' </summary>
    Private Function TestTankhah(ByVal i As Integer) As Boolean
        TestTankhah = False

        Dim DT_tankhah As New DataTable
        If set_narmafzar.NoeMali = 3 Then
            DT_tankhah = objDbfunctions.FunQry("select * from pish_farz where r='9' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'   and code_b='" & set_data.code_b & "'   and code_da='" & set_data.code_da & "'   and code_dy='" & set_data.code_dy & "'    and code_sh='" & set_data.code_sh & "'   ", ClsFunction.DataType.DataTable)
        Else
            DT_tankhah = objDbfunctions.FunQry("select * from pish_farz where r='10' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'   and code_b='" & set_data.code_b & "'   and code_da='" & set_data.code_da & "'   and code_dy='" & set_data.code_dy & "'    and code_sh='" & set_data.code_sh & "'   ", ClsFunction.DataType.DataTable)
        End If
        If DT_tankhah.Rows.Count > 0 Then
            ' The match depth follows the stored row. If code_m is "0", only code_g and code_k are
            ' compared with cells 8 and 9. If code_t is "0", code_m is also compared with cell 10.
            ' Otherwise all four codes are compared. For example, a stored row of g=1, k=2, m=0
            ' matches a grid row with 1, 2, 5, 7.
            If DT_tankhah.Rows(0).Item("code_m").ToString.Trim = "0" Then
                If DT_tankhah.Rows(0).Item("code_g").ToString.Trim = DataGridView1.Rows(i).Cells(8).Value.ToString.Trim And DT_tankhah.Rows(0).Item("code_k").ToString.Trim = DataGridView1.Rows(i).Cells(9).Value.ToString.Trim Then
                    TestTankhah = True
                End If
            ElseIf DT_tankhah.Rows(0).Item("code_t").ToString.Trim = "0" Then
                If DT_tankhah.Rows(0).Item("code_g").ToString.Trim = DataGridView1.Rows(i).Cells(8).Value.ToString.Trim And DT_tankhah.Rows(0).Item("code_k").ToString.Trim = DataGridView1.Rows(i).Cells(9).Value.ToString.Trim And DT_tankhah.Rows(0).Item("code_m").ToString.Trim = DataGridView1.Rows(i).Cells(10).Value.ToString.Trim Then
                    TestTankhah = True
                End If
            Else
                If DT_tankhah.Rows(0).Item("code_g").ToString.Trim = DataGridView1.Rows(i).Cells(8).Value.ToString.Trim And DT_tankhah.Rows(0).Item("code_k").ToString.Trim = DataGridView1.Rows(i).Cells(9).Value.ToString.Trim And DT_tankhah.Rows(0).Item("code_m").ToString.Trim = DataGridView1.Rows(i).Cells(10).Value.ToString.Trim And DT_tankhah.Rows(0).Item("code_t").ToString.Trim = DataGridView1.Rows(i).Cells(11).Value.ToString.Trim Then
                    TestTankhah = True
                End If
            End If
        End If
    End Function


End Class
