' Prints an issue voucher through a Crystal report and edits the voucher's line rows in table
' havale_a2. Printing writes the amount in words into table mab, looks up three signatories and a
' name from g_anbar2, and limits the report to the voucher and the financial years of
' Classfrm.code_dy. Row insert and delete keep the r column numbered 1..n by shifting neighbouring
' rows with one UPDATE per row, then reload the grid through db_show. Every SqlCommand here uses
' the shared Form_voroda.con and never opens it, so that connection must already be open. The
' voucher code is taken from TextBox1 and the warehouse code from TextBox7, and the grid's current
' row supplies the row number and asset number.
Imports System.Data.SqlClient


Partial Public Class Form_Havale_Anbar_riyali_amval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on TextBox21_TextChanged can attach to it.
    ''' </summary>
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds the value of grid column 6 as it was when the current cell edit began; it is set in
    ''' DataGridView1_CellBeginEdit.
    ''' </summary>
    Dim mojode As Single

#Region "چاپ"
    ''' <summary>
    ''' Builds the voucher report, shows it modally, and releases it once the viewer closes. When
    ''' the company name matches one particular value, printOsko is used instead.
    ''' </summary>
    Private Sub print()
        If Fensaro.Set_data.name_shercat = "شهرداری اسکو" Then
            printOsko()
            Exit Sub
        End If

        ' Only a voucher whose TextBox9 value is at least 1 is printed; any lower value shows a
        ' message and stops.
        If Val(TextBox9.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim r As String
        ' TextBox4 holds a comma-grouped amount, so this length check counts the commas too. Text
        ' of 16 or more characters skips the conversion, and mab is set to an empty string.
        If Len(Trim(TextBox4.Text)) < 16 Then
            If Len(Trim(TextBox4.Text)) > 3 Then
                ' The last three characters go to Three and everything before them to Adad. For
                ' "1,234,567", Three receives 567, while Adad receives CDbl("1,234," & "000").
                ' When Three returns blank text for the last part, only the Adad part is used.
                If Trim(Three(CInt(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)))) = "" Then
                    r = Adad(CDbl(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000")) & " ریال"
                Else
                    r = Adad(CDbl(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) & " ریال"
                End If
            Else
                ' Text of three characters or fewer is converted by Three alone, for example
                ' "567".
                r = Three(CInt(Trim(CStr(Val(TextBox4.Text))))) & " ریال"
            End If
            ' This UPDATE has no WHERE clause, so it overwrites the mab column on every row of
            ' table mab with the amount in words.
            Dim com As New SqlCommand
            com.Connection = Form_voroda.con
            com.CommandText = " update mab set mab=@mab "
            com.CommandType = CommandType.Text
            com.Parameters.AddWithValue("@mab", r)

            com.ExecuteNonQuery()
        Else

            Dim com As New SqlCommand
            com.Connection = Form_voroda.con
            com.CommandText = " update mab set mab=@mab "
            com.CommandType = CommandType.Text
            com.Parameters.AddWithValue("@mab", "")

            com.ExecuteNonQuery()


        End If
        Dim rpt As New havale_a_r_amval
        Dim namemonajem As String = "", sematmonajem As String = "", sematnazer As String = "", namenazer As String = "", sematanbardar As String = "", nameanbardar As String = "", nameShahr As String = ""
        Dim tb As New DataTable

        ' Single quotes are doubled because the date is inserted directly into the SQL text below.
        Dim tarikh As String = Replace(TextBox2.Text, "'", "''")


        ' Each of the three queries reads the (semat, name) pair that is valid on the voucher date
        ' for one role value, restricted to rows whose code columns are all '0'. Only the first
        ' row returned is used. When a query returns nothing, that pair stays blank on the report.
        tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'انباردار' " & " and code_a='0' " & " and code_sh='0'" & " and code_b='0'" & " and code_da='0'" & " and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tb.Rows.Count > 0 Then
            sematanbardar = Trim(tb.Rows(0)(0).ToString)
            nameanbardar = Trim(tb.Rows(0)(1).ToString)
        End If

        tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم' " & " and code_a='0' " & " and code_sh='0'" & " and code_b='0'" & " and code_da='0'" & " and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tb.Rows.Count > 0 Then
            sematnazer = Trim(tb.Rows(0)(0).ToString)
            namenazer = Trim(tb.Rows(0)(1).ToString)
        End If

        tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم' " & " and code_a='0' " & " and code_sh='0'" & " and code_b='0'" & " and code_da='0'" & " and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tb.Rows.Count > 0 Then
            sematmonajem = Trim(tb.Rows(0)(0).ToString)
            namemonajem = Trim(tb.Rows(0)(1).ToString)
        End If
        ' shartsalmalideh is pasted directly before "code_a", so it has to be empty or end with
        ' its own connector. The first code_gKh row found becomes report parameter name4.
        tb = objDbfunctions.FunQry("select code_gKh from g_anbar2  where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_gKh>'0' and code_g=" & Val(TextBox6.Text) & " and salmali='" & codesalmali & "'  ", ClsFunction.DataType.DataTable)
        If tb.Rows.Count > 0 Then
            nameShahr = Trim(tb.Rows(0)(0).ToString)

        End If


        rpt.SetParameterValue("samat1", sematanbardar)
        rpt.SetParameterValue("name1", nameanbardar)
        rpt.SetParameterValue("samat2", sematnazer)
        rpt.SetParameterValue("name2", namenazer)
        rpt.SetParameterValue("samat3", sematmonajem)
        rpt.SetParameterValue("name3", namemonajem)

        rpt.SetParameterValue("TadadAshar", TadadAshar)
        rpt.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        rpt.SetParameterValue("name4", nameShahr)
        rep_set.seting(rpt, "", "", "", "")
        Dim Where As String = ""

        Dim list As New DataTable
        ' This collects every financial-year code belonging to Classfrm.code_dy and ORs them
        ' together. For codes 3 and 4 the result is " and ( {havale_a.salmali}=3 or
        ' {havale_a.salmali}=4 )". When nothing is found, Where stays empty and the year is not
        ' restricted.
        list = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Classfrm.code_dy & "' ", ClsFunction.DataType.DataTable)
        If list.Rows.Count > 0 Then


            For i As Integer = 0 To list.Rows.Count - 1
                If i = 0 Then

                    Where = " {havale_a.salmali}=" & Val(list.Rows(i)(0).ToString) & "  "
                Else
                    Where = Where & " or  {havale_a.salmali}=" & Val(list.Rows(i)(0).ToString) & "  "

                End If
            Next i
            Where = " and (" & Where & " )"
        End If
        ' The selection formula is set only when a voucher code is present. With no code, the
        ' report keeps whatever record selection it already has.
        If TextBox1.Text <> "" Then
            rpt.RecordSelectionFormula = "{havale_a.noe}='b'  and {havale_a.code_h}=" & Val(TextBox1.Text) & " and {havale_a.code_a}=" & Val(TextBox7.Text) & Where


        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt

        Form_gozaresh.ShowDialog()
        ' The source is detached after the dialog closes and before the report is closed and
        ' disposed, so the shared viewer never keeps a reference to a disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt.Close()
        rpt.Dispose()




    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()

    End Sub
#End Region

    ''' <summary>
    ''' Setting Text inside its own TextChanged handler raises the event again. The second pass
    ''' formats the already-grouped text to the same string, so the recursion stops there. The caret
    ''' is then moved to the end so typing can continue.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "0" Then TextBox4.Clear()
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Works like the TextBox4 handler, but the format keeps up to two decimal places.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then TextBox5.Clear()
    End Sub
    Private Function check_tadad() As Boolean

    End Function

    ''' <summary>
    ''' Inserts an empty line (tadad and mab_v set to 0) at the current row's position. Registered
    ''' vouchers, vouchers with a nonzero TextBox6, and codes that differ from TextBox22 are
    ''' refused.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Val(TextBox6.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "حواله " & TextBox1.Text & " مستقیم ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' This commits any pending cell edit before row values are read. A failure here is
            ' ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If Trim(TextBox1.Text) <> "" Then
            If Val(TextBox9.Text) = 0 Then
                Dim count As Integer
                If DataGridView1.Rows.Count > 0 Then
                    count = DataGridView1.Rows.Count
                    Dim r As Integer
                    Try
                        ' A missing current cell throws, so it lands in the Catch and shows the
                        ' same message as an unselected cell.
                        If DataGridView1.CurrentCell.Selected = False Then
                            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try


                    r = CInt(DataGridView1.CurrentRow.Cells(0).Value)
                    ' Rows are moved up from the last row number down to r, because going upward
                    ' would renumber a row that was just shifted. With 5 rows and row 3 current:
                    ' 5→6, 4→5, 3→4. The new row then takes r = 3.
                    For i As Integer = count To r Step -1
                        Dim com As New SqlCommand
                        com.Connection = Form_voroda.con
                        com.CommandText = " update havale_a2 set r=@r " & " where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' " & " and r='" & CStr(i) & "'"
                        com.CommandType = CommandType.Text
                        com.Parameters.AddWithValue("@r", i + 1)
                        com.ExecuteNonQuery()
                    Next i
                    Dim com1 As New SqlCommand
                    com1.Connection = Form_voroda.con
                    com1.CommandText = "insert into havale_a2(salmali,code_h,r,tadad,mab_v,code_a,noe)values(@salmali,@code_h,@r,@tadad,@mab_v,@code_a,@noe)"
                    ' salmali for the new row is taken from Form_main.TextBox5, not from the year
                    ' filter used by the UPDATEs.
                    com1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com1.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
                    com1.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    com1.Parameters.AddWithValue("@tadad", 0)
                    com1.Parameters.AddWithValue("@mab_v", 0)
                    com1.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                    com1.Parameters.AddWithValue("@noe", "b")

                    com1.ExecuteNonQuery()


                    db_show()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current line and closes the gap in r. It runs the same guards as the insert
    ''' handler, and it also refuses when the line's asset number appears in entagal_amval2.IdAmval.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Val(TextBox6.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "حواله " & TextBox1.Text & " مستقیم ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If Val(TextBox9.Text) = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                Dim dt As DataTable

                Try
                    If DataGridView1.CurrentCell.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try


                dt = New DataTable
                ' Grid column 3 holds the asset number (sh_amval) that is checked against the
                ' transfer table.
                dt = objDbfunctions.FunQry("select sh_amval from havale_a2 where noe='b' and sh_amval='" & Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Replace(TextBox1.Text, "'", "''") & "' and sh_amval in (select IdAmval from entagal_amval2) ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "اموال فوق در انتقال اموال استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim com As New SqlCommand
                    com.Connection = Form_voroda.con

                    ' The row is removed by its r value, taken from grid column 0, within this
                    ' voucher and warehouse.
                    com.CommandText = " delete from havale_a2 where noe='b' and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'and code_h='" & Val(TextBox1.Text) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " "
                    com.CommandType = CommandType.Text

                    com.ExecuteNonQuery()


                    Dim da As New SqlDataAdapter
                    Dim ds As New DataSet
                    ' Rows are moved down in ascending order so each one fills the slot freed just
                    ' before it. The grid has not been reloaded yet, so Rows.Count is still the
                    ' count from before the delete. Deleting row 3 of 5 gives 4→3 and then 5→4.
                    For i As Integer = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) + 1 To DataGridView1.Rows.Count Step 1
                        Dim com1 As New SqlCommand
                        com1.Connection = Form_voroda.con
                        com1.CommandText = " update havale_a2 set r=@r " & " where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' " & " and r='" & CStr(i) & "'"
                        com1.CommandType = CommandType.Text
                        com1.Parameters.AddWithValue("@r", i - 1)
                        com1.ExecuteNonQuery()
                    Next i
                    ' db_show reloads the grid so it reflects the new numbering.
                    db_show()
                End If
            End If

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Every key release in TextBox1 with non-blank text calls insert_aval.
    ''' </summary>
    Private Sub text1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(TextBox1.Text) <> "" Then

            insert_aval()
        End If

    End Sub

    ''' <summary>
    ''' Maps F2, F4, F5, F6 and F8 to ne, sabt_a, del, print and b_sabt. Key events from child
    ''' controls reach this form-level handler only when KeyPreview is enabled.
    ''' </summary>
    Private Sub me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub

    ''' <summary>
    ''' Like the TextBox5 handler, but a zero value is not cleared.
    ''' </summary>
    Private Sub TextBox21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        TextBox21.Text = Format(Val(Replace(TextBox21.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox21.SelectionStart = Len(TextBox21.Text)
    End Sub

    ''' <summary>
    ''' Captures the row's column 6 and column 3 values before the edit changes them, storing them
    ''' in mojode and shamval_aval. A null cell throws on ToString, and the Catch leaves the earlier
    ''' value in place.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            mojode = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
        Catch ex As Exception

        End Try
        Try
            shamval_aval = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows a message and cancels the edit, which puts the cell back to its value from before the
    ''' edit.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both Button7 and ToolStripButton2 close the form.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click

        Me.Close()

    End Sub


End Class
