' Event handlers for a payment form. The current code in TextBox1 keys most actions. Typing in or
' leaving that code calls insert_a, which makes sure a pardakht1 header row exists for the code
' and fiscal year. Function keys on TextBox1 and TextBox12 dispatch to sabt_a, del, ne1, b_sabt
' and print, and grid edits in DataGridView1 run sabt1 and sabt3. Several handlers share two
' checks before acting: TextBox1 must match TextBox22, and TextBox10 must show whether the form is
' already saved. The check confirmation menu builds a letter from the selected DataGridView2 row
' and shows it as a Crystal report.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_pardakhta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the bank lookup result of the check confirmation handler and is replaced on each call.
    ''' </summary>
    Dim dt As DataTable

    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Opens the accounting ledger dialog for the account made of TextBox9 followed by TextBox7. It
    ''' exits early when that dialog is already visible, because calling ShowDialog on a visible
    ''' form throws.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_dafaterhesbdari_a.Visible = True Then Exit Sub
        ' Guard shared with ButtonX4 and the check confirmation menu: when the code in TextBox1
        ' differs from TextBox22, it shows the "opened by another user" error and stops.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox9.Text) <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox7.Text) <> "" Then
            ' The account code is the two trimmed parts joined with no separator, so "101" and
            ' "25" become "10125". dafatr is set before the dialog opens.
            Form_dafaterhesbdari_a.TextBox49.Text = Trim(TextBox9.Text) & Trim(TextBox7.Text)
            Form_dafaterhesbdari_a.dafatr = 1
            Form_dafaterhesbdari_a.ShowDialog()
        Else
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If


    End Sub


    ''' <summary>
    ''' Handling DataError replaces the grid's default error dialog. The handler asks for numeric
    ''' input, and CancelEdit puts the cell back to its previous value instead of keeping the
    ''' rejected text.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try

            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView2.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same numeric-input prompt and edit cancel as DataGridView2_DataError, for DataGridView1.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' insert_a saves TextBox11 as code_k_p and TextBox8 as code_m_p. Clearing TextBox8 whenever
    ''' TextBox11 is emptied stops a second part from being saved without its first.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        If Trim(TextBox11.Text) = "" Then
            TextBox8.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' After a cell changes, sabt1 runs, then setting CurrentCell to Nothing ends edit mode, and
    ''' then sabt3 runs. Any exception from these steps is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try

            sabt1()
            DataGridView1.CurrentCell = Nothing
            sabt3()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ending an edit runs only sabt3, not sabt1.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try

            sabt3()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()
    End Sub




    ''' <summary>
    ''' Refuses to go on while TextBox14 is empty. Otherwise it opens the check print dialog, but
    ''' only if that dialog is not already visible.
    ''' </summary>
    Sub print_chek()
        Try

            If Trim(TextBox14.Text) = "" Then
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            If Form_chap_chek.Visible = False Then Form_chap_chek.ShowDialog()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Needs a nonzero TextBox10. It passes the selected row's column 1 to the check print form
    ''' from the fourth character on, so "10125" gives "25", which is the same split the
    ''' confirmation handler uses for code2.
    ''' </summary>
    Private Sub چاپچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپچکToolStripMenuItem.Click
        If Val(TextBox10.Text) = 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & Val(TextBox1.Text) & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        Try
            ' The field is cleared first, so if reading the row throws (for example with no
            ' current row), the dialog is not shown and the field stays empty.
            Form_chap_chek.TextBox1.Text = ""
            Form_chap_chek.TextBox1.Text = Mid(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString), 4)
            Form_chap_chek.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus to TextBox24 and runs sabt1, and Up goes back to TextBox12. This is part
    ''' of the entry chain TextBox12 → TextBox18 → TextBox24 → TextBox13.
    ''' </summary>
    Private Sub TextBox18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = TextBox24
            sabt1()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox12
        End If
    End Sub

    ''' <summary>
    ''' Looks for a pardakht1 row with this code_p and codesalmali, and inserts a default header
    ''' only if none is found. The check filters on codesalmali while the insert writes
    ''' Form_main.TextBox5.Text as salmali, so the two must hold the same value for the row to be
    ''' found on later calls.
    ''' </summary>
    Sub insert_a()
        Dim da As New SqlClient.SqlDataAdapter
        Dim sql As SqlClient.SqlCommand
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  pardakht1  where code_p=@code_p and salmali=@salmali"
        ' CStr(Val(...)) normalizes the code, so " 007" is looked up as "7" and spaces or leading
        ' zeros do not cause a missed match.
        da.SelectCommand.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' "factor_forosh1" is only the name of the DataSet table; the query itself reads
        ' pardakht1.
        da.Fill(ds, "factor_forosh1")
        If ds.Tables("factor_forosh1").Rows.Count < 1 Then
            sql = New SqlClient.SqlCommand()
            sql.Connection = Form_voroda.con

            ' The new header gets fixed defaults: both check flags and falag True, the two factor
            ' codes and all three sums 0. Only the date, account parts, cash amount and
            ' description come from the form.
            sql.CommandText = "insert into pardakht1(salmali,code_p,date,code_k_d,code_m_d,code_k_p,code_m_p,vaghe_nagde,chek_shercat,chek_moshtary,sharh,code_f_kh,code_f_b_fo,sum,sum_ch_sh,sum_ch_mo,falag)values(@salmali,@code_p,@date,@code_k_d,@code_m_d,@code_k_p,@code_m_p,@vaghe_nagde,@chek_shercat,@chek_moshtary,@sharh,@code_f_kh,@code_f_b_fo,@sum,@sum_ch_sh,@sum_ch_mo,@falag)"

            sql.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            sql.Parameters.AddWithValue("@code_p", Val(TextBox1.Text))
            sql.Parameters.AddWithValue("@date", TextBox2.Text)
            sql.Parameters.AddWithValue("@code_k_d", TextBox9.Text)
            sql.Parameters.AddWithValue("@code_m_d", TextBox7.Text)

            sql.Parameters.AddWithValue("@code_k_p", TextBox11.Text)
            sql.Parameters.AddWithValue("@code_m_p", TextBox8.Text)
            ' Thousands separators are removed before Val, so "1,250,000" is saved as 1250000, and
            ' an empty box is saved as 0.
            sql.Parameters.AddWithValue("@vaghe_nagde", Val(Replace(TextBox12.Text, ",", "")))
            sql.Parameters.AddWithValue("@chek_shercat", True)
            sql.Parameters.AddWithValue("@chek_moshtary", True)
            sql.Parameters.AddWithValue("@sharh", TextBox13.Text)
            sql.Parameters.AddWithValue("@code_f_kh", 0)
            sql.Parameters.AddWithValue("@code_f_b_fo", 0)
            sql.Parameters.AddWithValue("@sum", 0)
            sql.Parameters.AddWithValue("@sum_ch_sh", 0)
            sql.Parameters.AddWithValue("@sum_ch_mo", 0)
            sql.Parameters.AddWithValue("@falag", True) ' بازه کد تغییر نکرده است
            ' A failed insert is swallowed with no message. The next call finds no row and tries
            ' the insert again.
            Try
                sql.ExecuteNonQuery()
            Catch ex As Exception

            End Try


        End If
        ds = Nothing

    End Sub

    Private Sub TextBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.F4 Then

            sabt_a()

        End If

        If e.KeyCode = Keys.F5 Then

            del()
        End If

        If e.KeyCode = Keys.F2 Then
            ne1()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If

        If e.KeyCode = Keys.F6 Then
            print()
        End If
        ' Runs on key release while a code is present, except for digit and Backspace keys that are
        ' still editing the code. insert_a adds the pardakht1 row only once for each code and
        ' fiscal year, so repeated calls just re-check that the row exists.
        If Trim(TextBox1.Text) <> "" And Not (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) And Not (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) And e.KeyCode <> Keys.Back Then insert_a()
        ' Puts focus back on TextBox1 with the caret after its last character, so typing continues
        ' at the end of the code.
        If IsNumeric(e.KeyCode) Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectionStart = Len(TextBox1.Text)
        End If
    End Sub

    ''' <summary>
    ''' Leaving a non-empty code field also makes sure the header row exists.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If Trim(TextBox1.Text) <> "" Then insert_a()
    End Sub

    Private Sub DataGridView2_CellValueNeeded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles DataGridView2.CellValueNeeded

    End Sub

    ''' <summary>
    ''' Enter moves to TextBox13 and runs sabt1, and Up returns to TextBox18.
    ''' </summary>
    Private Sub TextBox24_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox24.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = TextBox13
            sabt1()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox18
        End If
    End Sub

    ''' <summary>
    ''' Builds the check confirmation letter for the selected DataGridView2 row. It needs the
    ''' TextBox22 match, at least one row, and a nonzero TextBox10.
    ''' </summary>
    Private Sub تائیدیهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تائیدیهچکToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DataGridView2.Rows.Count > 0 Then

            If Val(TextBox10.Text) = 0 Then
                Pmsgbox.ShowMessage(1, " فرم شماره " & Val(TextBox1.Text) & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If


            ' Column 1 is split into the first three characters and the rest, each passed through
            ' Val. For example, "10125" looks up code1 '101' and code2 '25' in moshakhasat_b for
            ' the current fiscal year.
            dt = objDbfunctions.FunQry("select name_b,name_sh,noe_hasab,sh_hasab from moshakhasat_b where code1='" & Val(Mid(Trim(CType(DataGridView2.CurrentRow.Cells(1).Value, String)), 1, 3)) & "' and code2='" & Val(Mid(Trim(CType(DataGridView2.CurrentRow.Cells(1).Value, String)), 4)) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
            Dim name_b As String = ""
            Dim name_sh As String = ""
            Dim noe_hasab As String = ""
            Dim sh_hasab As String = ""
            ' When no bank row matches, the four fields stay empty strings and the letter is still
            ' produced.
            If dt.Rows.Count > 0 Then
                name_b = Trim(dt.Rows(0).Item(0).ToString)
                name_sh = Trim(dt.Rows(0).Item(1).ToString)
                noe_hasab = Trim(dt.Rows(0).Item(2).ToString)
                sh_hasab = Trim(dt.Rows(0).Item(3).ToString)
            End If

            Dim adad_str As String
            ' adad_str, the amount text placed after the amount in the letter, is built in two
            ' parts. For values longer than three characters, the last three digits go to Three,
            ' and the leading part with "000" appended goes to Adad. For example, "1250300" gives
            ' Adad(1250000) & " و " & Three(300). When Three returns empty, as for a trailing
            ' "000", only the Adad part is used.
            If Len(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)) > 3 Then
                If Trim(Form_entegal_anbar_m.Three(CInt(Mid(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString), Len(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)) - 2, 3)))) = "" Then
                    adad_str = Form_entegal_anbar_m.Adad(CDbl(Mid(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString), 1, Len(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)) - 3) & "000")) & " ریال"

                Else
                    adad_str = Form_entegal_anbar_m.Adad(CDbl(Mid(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString), 1, Len(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)) - 3) & "000")) & " و " & Form_entegal_anbar_m.Three(CInt(Mid(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString), Len(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)) - 2, 3))) & " ریال"
                End If

            Else
                ' Values of three characters or fewer are passed whole to Three.
                adad_str = Form_entegal_anbar_m.Three(CInt(Trim(Val(DataGridView2.CurrentRow.Cells(3).Value.ToString)))) & " ریال"
            End If

            ' The letter text joins the check number from column 4 and the column 5 date with its
            ' yyyy/mm/dd characters reordered to dd/mm/yyyy. It then adds the bank account type
            ' and number, the amount grouped with thousands separators (1250300 becomes
            ' "1,250,300"), adad_str, and the payee from TextBox18.
            Dim matn As String = " احترما ، صدور چک شماره " & Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString) & " مورخه " & Mid(Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString), 9, 2) & "/" & Mid(Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString), 6, 2) & "/" & Mid(Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString), 1, 4) & " از حساب " & noe_hasab & " " & sh_hasab & " نزد آن بانک محترم به مبلغ " & Format(Val(Replace(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString), ",", "")), "###,###,###,###,###,###") & "  و به حروف " & adad_str & " در وجه " & Trim(TextBox18.Text) & " مورد تائید این مرکز میباشد . خواهشمند است پرداخت نمایید"
            Dim rprt As New ReportDocument
            ' The template is loaded from the report folder under Form_voroda.directory, and
            ' seting runs on it before the three parameters are filled.
            rprt.Load(Form_voroda.directory & "\report\taed_chek.rpt")
            seting(rprt, "", "", "", "")
            rprt.SetParameterValue("matn", matn)
            rprt.SetParameterValue("name_b", name_b)
            rprt.SetParameterValue("name_sh", name_sh)


            ' The viewer shows the report modally. Its source is cleared before the report is
            ' closed and disposed, so the viewer no longer points to a released document.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rprt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rprt.Close()
            rprt.Dispose()
        End If
    End Sub

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening

    End Sub

    ''' <summary>
    ''' A lone "0" typed into TextBox24 is cleared at once.
    ''' </summary>
    Private Sub TextBox24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        If Trim(TextBox24.Text) = "0" Then
            TextBox24.Clear()
        End If
    End Sub

    ''' <summary>
    ''' When there is no code yet but TextBox6 has text, insert runs first. The same function-key
    ''' dispatch as TextBox1 follows, and sabt1 runs on every key release in this box.
    ''' </summary>
    Private Sub TextBox12_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyUp

        If Trim(TextBox1.Text) = "" And Trim(TextBox6.Text) <> "" Then
            insert()
        End If


        If e.KeyCode = Keys.F4 Then
            sabt_a()

        End If

        If e.KeyCode = Keys.F5 Then

            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne1()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If

        If e.KeyCode = Keys.F6 Then
            print()
        End If

        sabt1()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Goes to the lowest code_p of the fiscal year. The pending grid edit is committed first. It
    ''' refuses only when TextBox1 and TextBox4 are filled but TextBox10 is empty, meaning the
    ''' current form is not saved. If the query fails, TextBox1 is cleared.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try

            DataGridView2.EndEdit()
        Catch ex As Exception


        End Try
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then
        Else

            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_p) FROM  pardakht1  where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' Same commit and refusal rule as the first-record button, but loads the highest code_p of the
    ''' fiscal year, and clears TextBox1 if the query fails.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try

            DataGridView2.EndEdit()
        Catch ex As Exception


        End Try
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_p) FROM  pardakht1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()


        End Try
    End Sub

    ''' <summary>
    ''' After the TextBox22 guard, check selection through entakhab_chek is allowed only while
    ''' TextBox10 is empty. Otherwise a message says the form is already saved.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox10.Text) = "" Then
            entakhab_chek()
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Val(TextBox1.Text) & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Remembers the clicked row and column in i and j, commits the edit, and then makes that cell
    ''' current and selected again. Errors, such as having no current cell, are swallowed.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try

            i = DataGridView1.CurrentCell.RowIndex
            j = DataGridView1.CurrentCell.ColumnIndex
            Try

                DataGridView1.EndEdit()
            Catch ex As Exception


            End Try
            DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells(j)
            DataGridView1.CurrentCell.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub تعریفدستهچکToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفدستهچکToolStripMenuItem1.Click
        Form_Tarife_Daste_Cheke_a.ShowDialog()
    End Sub
End Class
