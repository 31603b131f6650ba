' Prints and edits the rows of a warehouse receipt form, stored in g_anbar2 with noe 'b' and keyed
' by code_g (TextBox1), code_a (TextBox7) and the row number r. The editing handlers first compare
' TextBox1 with TextBox22 and refuse to act when they differ. They change rows only while
' TextBox10 is zero, which print treats as the form not yet being registered. Inserting and
' deleting keep r contiguous by shifting neighbouring rows one UPDATE at a time, then call db_show
' to reload the grid. Printing writes the amount in words into the mab table, looks up signatories
' in amzakonadegan by the date in TextBox2, and hands them to a Crystal report filtered to the
' current form.
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro
Partial Public Class Form_Gabz_Anbar_riyali_amval1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses one of three print paths: printOsko for one exact organisation name, prints() for
    ''' most other setups, and otherwise the gabz_a_r_amval report built below. Any exception on the
    ''' last path is shown in a message box.
    ''' </summary>
    Private Sub print()
        ' This check comes before the TextBox10 check, so printOsko runs even for a form that is
        ' not registered.
        If set_data.name_shercat = "سازمان نمونه" Then
            printOsko()
            Exit Sub
        End If
        Try


            ' Val returns 0 for empty or non-numeric text, so such a TextBox10 also counts as not
            ' registered.
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else

                ' Only setups where NoeMali is 1, or whose company name contains the given text,
                ' go on to the amount-in-words and signatory report below.
                If set_narmafzar.NoeMali <> 1 And InStr(set_data.name_shercat, "شهرداری") < 1 Then
                    prints()
                    Exit Sub
                End If

                ' Amounts of 16 or more characters are not converted, and an empty string is
                ' written to mab instead.
                If Len(Trim(TextBox4.Text)) < 16 Then
                    Dim mab As String

                    'print mablagh
                    If Len(Trim(TextBox4.Text)) > 3 Then

                        ' The amount is split into its last three digits and the rest padded with
                        ' "000". For "1234567" this gives Three(567) and Adad(1234000), joined
                        ' with " و ". When Three returns blank for the tail, as with "000" in
                        ' "12000", the joiner is left out.
                        If Trim(Three(CInt(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)))) = "" Then
                            mab = Adad(CDbl(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000")) & " ریال"
                        Else
                            mab = Adad(CDbl(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000")) & " و " & Three(CInt(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3))) & " ریال"
                        End If
                    Else
                        ' Amounts of at most three characters go whole to Three.
                        mab = Three(CInt(Trim(Val(TextBox4.Text)))) & " ریال"
                    End If

                    Dim cmd_mab12 As New SqlClient.SqlCommand
                    cmd_mab12.Connection = Form_voroda.con
                    ' The UPDATE has no WHERE clause, so every row in mab receives the same text.
                    cmd_mab12.CommandText = " update mab set mab=@mab "
                    cmd_mab12.CommandType = CommandType.Text
                    cmd_mab12.Parameters.AddWithValue("@mab", mab)
                    cmd_mab12.ExecuteNonQuery()
                Else
                    Dim cmd_mab123 As New SqlClient.SqlCommand
                    cmd_mab123.Connection = Form_voroda.con
                    cmd_mab123.CommandText = " update mab set mab=@mab "
                    cmd_mab123.CommandType = CommandType.Text
                    cmd_mab123.Parameters.AddWithValue("@mab", "")
                    cmd_mab123.ExecuteNonQuery()
                End If
                Dim rep As New gabz_a_r_amval
                Dim amzakonade1 As String = ""
                Dim amzakonade2 As String = ""
                Dim amzakonade3 As String = ""
                Dim name1 As String = ""
                Dim name2 As String = ""
                Dim name3 As String = ""
                Dim name4 As String = ""
                Dim dt As New Data.DataTable
                Dim tarikh As String
                ' Single quotes are doubled because tarikh is pasted inside quoted SQL literals in
                ' the four lookups below.
                tarikh = TextBox2.Text.Replace("'", "''")
                Dim cmdtext As String
                ' Each of the four role lookups takes only the first returned row (semat, name)
                ' whose date_as..date_ta range covers tarikh and whose code columns are all '0'.
                ' When no row matches, the report gets blank strings.
                cmdtext = "select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'انباردار' " & " and code_a='" & "0" & "' " & " and code_sh='" & "0" & "' and code_b='" & "0" & "' and code_da='" & "0" & "' and code_dy='0'  "
                dt = modPublic.objDbfunctions.FunQryAsli(cmdtext, ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    amzakonade1 = Trim(dt.Rows.Item(0).Item(0).ToString())
                    name1 = Trim(dt.Rows.Item(0).Item(1).ToString())
                End If
                cmdtext = "select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم' " & " and code_a='" & "0" & "' " & " and code_sh='" & "0" & "' and code_b='" & "0" & "' and code_da='" & "0" & "' and code_dy='0'  "
                dt = modPublic.objDbfunctions.FunQryAsli(cmdtext, ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    amzakonade2 = Trim(dt.Rows.Item(0).Item(0).ToString())
                    name2 = Trim(dt.Rows.Item(0).Item(1).ToString())
                End If
                cmdtext = "select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم' " & " and code_a='" & "0" & "' " & " and code_sh='" & "0" & "' and code_b='" & "0" & "' and code_da='" & "0" & "' and code_dy='0'  "
                dt = modPublic.objDbfunctions.FunQryAsli(cmdtext, ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    amzakonade3 = Trim(dt.Rows.Item(0).Item(0).ToString())
                    name3 = Trim(dt.Rows.Item(0).Item(1).ToString())
                End If
                ' For this fourth role only the name is used; no semat parameter is set.
                cmdtext = "select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'کارپرداز' " & " and code_a='" & "0" & "' " & " and code_sh='" & "0" & "' and code_b='" & "0" & "' and code_da='" & "0" & "' and code_dy='0'  "
                dt = modPublic.objDbfunctions.FunQryAsli(cmdtext, ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then name4 = Trim(dt.Rows.Item(0).Item(1).ToString())

                rep.SetParameterValue("samat1", amzakonade1)
                rep.SetParameterValue("name1", name1)
                rep.SetParameterValue("samat2", amzakonade2)
                rep.SetParameterValue("name2", name2)
                rep.SetParameterValue("samat3", amzakonade3)
                rep.SetParameterValue("name3", name3)
                rep.SetParameterValue("name4", name4)


                rep_set.seting(rep, "", "", "", "")

                ' Val turns TextBox1 and TextBox7 into numbers, so the formula compares code_g and
                ' code_a numerically and limits the report to this form's noe 'b' rows.
                rep.RecordSelectionFormula = "{g_anbar.noe}='b'  and {g_anbar.code_g}=" & Val(TextBox1.Text) & " and {g_anbar.code_a}=" & Val(TextBox7.Text)
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                ' ShowDialog blocks until the viewer is closed.
                Form_gozaresh.ShowDialog()
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Bound to PrintToolStripButton, so the toolbar button and F6 in me_KeyUp share print.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()

    End Sub
    ''' <summary>
    ''' Inserts a blank row above the selected grid row. Later rows are renumbered first so the new
    ''' row can take the selected row's r.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' A mismatch between TextBox1 and TextBox22 is reported as the code being opened by user
        ' namekarbar, and nothing is changed.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits any pending cell edit before values are read from the grid; a failure here
            ' is ignored.
            DataGridView1.EndEdit()

        Catch ex As Exception
        End Try


        If Trim(TextBox1.Text) <> "" Then
            If Val(TextBox10.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then

                    Try

                        ' When there is no current row, CurrentRow is Nothing and the access
                        ' throws, so the Catch shows the same select-a-row message.
                        If DataGridView1.CurrentRow.Selected = False Then

                            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If

                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                    Dim radif1 As Integer

                    ' Assumes r runs from 1 up to the grid's row count without gaps.
                    Dim radif_akhar As Integer = DataGridView1.Rows.Count
                    Dim radif_jari As Integer = DataGridView1.CurrentRow.Cells(0).Value
                    ' Moving rows from the highest r downward keeps each target number free. For 5
                    ' rows with row 3 selected, 5→6, 4→5, 3→4. Going upward, the row moved from 3
                    ' to 4 would be matched again at r=4 and shifted twice.
                    For radif1 = radif_akhar To radif_jari Step -1

                        Dim CMD_up As New SqlClient.SqlCommand
                        CMD_up.Connection = Form_voroda.con
                        ' shartsalmalideh is spliced straight before "code_a", so it must be empty
                        ' or a condition that ends with its own "and".
                        CMD_up.CommandText = " update g_anbar2 set r=@r  where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and r='" & radif1 & "'"
                        CMD_up.CommandType = CommandType.Text
                        CMD_up.Parameters.AddWithValue("@r", radif1 + 1)
                        CMD_up.ExecuteNonQuery()
                    Next
                    Dim cmd_1 As New SqlClient.SqlCommand
                    cmd_1.Connection = Form_voroda.con
                    ' The new row takes the selected row's original r, the slot just freed, with
                    ' tadad 1, mab_v 0 and salmali from Form_main.TextBox5.
                    cmd_1.CommandText = "insert into g_anbar2(salmali,code_g,r,tadad,mab_v,code_a,noe)values(@salmali,@code_g,@r,@tadad,@mab_v,@code_a,@noe)"
                    cmd_1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd_1.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                    cmd_1.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString()))
                    cmd_1.Parameters.AddWithValue("@tadad", 1)
                    cmd_1.Parameters.AddWithValue("@mab_v", 0)
                    cmd_1.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                    cmd_1.Parameters.AddWithValue("@noe", "b")

                    cmd_1.ExecuteNonQuery()

                    ' Reloads the grid so it shows the inserted row and the new numbering.
                    db_show()

                End If

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected grid row and renumbers the rows after it, so r stays contiguous.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()

        Catch ex As Exception
        End Try


        If Val(TextBox10.Text) = 0 Then
            ' Requires more than one row, so the last remaining row of a form can never be deleted
            ' this way.
            If DataGridView1.Rows.Count > 1 Then

                Try

                    If DataGridView1.CurrentRow.Selected = False Then

                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                Dim dt As Data.DataTable
                ' Refuses deletion when the value in grid column 4 appears as sh_amval in a noe
                ' 'b' havale_a record.
                dt = modPublic.objDbfunctions.FunQry(" select * from  havale_a where sh_amval=" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) & " and noe='b'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کالای فوق بعلت استفاده شدن در حواله  اموال قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                ' Nothing is deleted unless the user answers Yes.
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                    Dim cmd_del As New SqlClient.SqlCommand
                    cmd_del.Connection = Form_voroda.con
                    ' The deleted row is matched on noe 'b', r, code_g and code_a, along with the
                    ' shartsalmalideh condition.
                    cmd_del.CommandText = " delete from g_anbar2 where noe='b' and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString()) & "'and code_g='" & Val(TextBox1.Text) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " "
                    cmd_del.CommandType = CommandType.Text
                    cmd_del.ExecuteNonQuery()
                    Dim da_show As New SqlClient.SqlDataAdapter
                    Dim ds_show As New Data.DataSet
                    ' Renumbering starts at the row just after the deleted one.
                    Dim radif_aval As Integer = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString()) + 1

                    ' The grid is not reloaded until db_show below, so Rows.Count still includes
                    ' the deleted row. For 5 rows and r=2 deleted, the loop moves 3→2, 4→3 and
                    ' 5→4. Going upward is safe here because each target r-1 has just been
                    ' vacated.
                    Dim radif_akhar As Integer = DataGridView1.Rows.Count
                    Dim radif1 As Integer
                    For radif1 = radif_aval To radif_akhar

                        Dim CMD_up As New SqlClient.SqlCommand
                        CMD_up.Connection = Form_voroda.con
                        CMD_up.CommandText = " update g_anbar2 set r=@r " & " where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and r='" & radif1 & "'"
                        CMD_up.CommandType = CommandType.Text
                        CMD_up.Parameters.AddWithValue("@r", radif1 - 1)
                        CMD_up.ExecuteNonQuery()
                    Next
                    db_show()

                End If

            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub
    ''' <summary>
    ''' Fires on every key release, arrows included, and reruns insert1_aval whenever TextBox1 is
    ''' non-empty.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(TextBox1.Text) <> "" Then
            insert1_aval()
        End If
    End Sub
    ''' <summary>
    ''' Form-level shortcuts: F4 sabt_a, F5 del, F2 ne, F8 b_sabt, F6 print. In WinForms a form's
    ''' KeyUp sees keys typed into child controls only when KeyPreview is on.
    ''' </summary>
    Private Sub me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Windows.Forms.Keys.F4 Then
            sabt_a()
        End If

        If e.KeyCode = Windows.Forms.Keys.F5 Then

            del()
        End If

        If e.KeyCode = Windows.Forms.Keys.F2 Then

            ne()
        End If

        If e.KeyCode = Windows.Forms.Keys.F8 Then

            b_sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F6 Then

            print()
        End If

    End Sub
    ''' <summary>
    ''' Opens the goods definition dialog modally, but only after the same TextBox1/TextBox22 check
    ''' as the row editors.
    ''' </summary>
    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_kala_a.ShowDialog()

    End Sub
    ''' <summary>
    ''' Opens the warehouse definition dialog modally behind the same TextBox1/TextBox22 check.
    ''' </summary>
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_anbar_a1.ShowDialog()

    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached to an event by other means.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Any key other than a digit or Backspace has its character replaced with the converted
        ' empty string.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Jumps to the lowest code_g stored in g_anbar1 for this code_a and noe 'b'.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If TextBox1.Enabled = False Then Exit Sub
        ' The negated Or blocks navigation only when TextBox10 is blank, TextBox1 is filled and
        ' the grid has rows, meaning the current form holds rows but is not registered.
        If Not (Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' The result is read as Int16 and passed through Val. Any failure in the query or the
            ' conversion clears TextBox1 instead.
            TextBox1.Text = Val(modPublic.objDbfunctions.FunQry("SELECT min(code_g) FROM  g_anbar1  where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " ", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Same as ToolStripButton7_Click, but jumps to the highest code_g.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If TextBox1.Enabled = False Then Exit Sub
        ' Uses the same guard: a filled, unregistered form with rows keeps navigation from leaving
        ' it.
        If Not (Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1) Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            TextBox1.Text = Val(modPublic.objDbfunctions.FunQry("SELECT max(code_g) FROM  g_anbar1  where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " ", ClsFunction.DataType.Int16).ToString())
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub
End Class
