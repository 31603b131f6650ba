' Shows one deleted voucher, from Sanad1Del and Sanad2Del, for the number typed in TextBox1,
' scoped by DelTime, salmali and the code_a, code_sh, code_b, code_da and code_dy fields.
' db_show_k loads the header into the controls, calls db_show for the lines, then writes a taraz
' flag back from the line totals. TextBox1_TextChanged checks the typed number, calls db_show_k,
' logs a view row in g_karbaran and leaves TextBox2 disabled. Option Compare Text makes string
' comparisons such as name_karbar against SabtKonandeh ignore case.
Option Compare Text

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Public Sub db_show_k()
        Try
            If Val(TextBox1.Text) <> id Then
            End If

            Dim dont_od As New DataTable
            ' Looks for FrmFlagShow rows for this form name and voucher number whose CodeKarbar
            ' differs from the current code, within the same scope; this call goes through
            ' FunQry_sys, not FunQry.
            dont_od = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where  FrmName='" & Name.Trim & "'  and CodeKarbar <>" & code & " and code =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dont_od.Rows.Count > 0 And Me.Visible = True Then
            End If

            If Val(TextBox1.Text) > 0 Then
            End If

            Dim dt1 As New DataTable
            ' DelTime picks one deletion among deleted copies with the same number, so its text
            ' must be a form that SQL Server's CONVERT to DATETIME accepts; only the first
            ' matching row is read.
            dt1 = objDbfunctions.FunQry(" select * from Sanad1Del where   DelTime= CONVERT(DATETIME,'" & DelTime & "' ) and  code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                If moshahedehame = False And Me.Visible = True And name_karbar.Trim <> Trim(dt1.Rows(0)("SabtKonandeh").ToString) And Trim(dt1.Rows(0)("SabtKonandeh").ToString) <> "" Then
                End If
                ' id and the controls change only when a header row is found; for an unknown
                ' number they keep whatever the previous voucher left.
                id = Val(TextBox1.Text)


                TextBox2.Text = Trim(dt1.Rows(0)("date_s").ToString)
                TextBox3.Text = Trim(dt1.Rows(0)("sharh").ToString)
                TextboxX_fensaro1.Text = Trim(dt1.Rows(0)("Atf").ToString)

                CheckBox2.Checked = IIf(Val(dt1.Rows(0)("sabt_m")) = 0, False, True)
                CheckBox3.Checked = IIf(Val(dt1.Rows(0)("sabt_g")) = 0, False, True)
                SabtKonandeh = dt1.Rows(0)("SabtKonandeh").ToString.Trim

                ' noe is used directly as the list position, so a value outside ComboBox1's item
                ' range throws and ends up in the Catch below.
                ComboBox1.SelectedIndex = Val(dt1.Rows(0)("noe").ToString)

                ' A set sabt_m disables ComboBox1 before any Sanad2Del lookup is made.
                If CheckBox2.Checked = True Then
                    ComboBox1.Enabled = False

                Else
                    Dim dt2 As New DataTable
                    dt2 = objDbfunctions.FunQry(" select top(1) r  from Sanad2Del where ( noe_atf=N'سند افتتاحیه' or  noe_atf=N'بستن موقت' or noe_atf=N'بستن دائمی' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                    If dt2.Rows.Count > 0 Then
                        ComboBox1.Enabled = False

                    Else
                        ComboBox1.Enabled = False
                    End If

                End If


                ' db_show fills DataGridView1, and the row count tested next depends on it having
                ' run first.
                db_show()
                If DataGridView1.Rows.Count > 0 Then
                    Dim dt3 As New DataTable
                    ' Column 0 is total debit minus total credit and column 1 is total debit, both
                    ' over the same deleted lines.
                    dt3 = objDbfunctions.FunQry(" select sum( mab_bad -mab_bas),sum( mab_bad) from Sanad2Del where   DelTime= CONVERT(DATETIME,'" & DelTime & "' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                    If dt3.Rows.Count > 0 Then
                        ' Balanced means a zero difference with a positive debit total: debits 500
                        ' and credits 500 give 0 and 500, so taraz becomes '1'; all-zero amounts
                        ' give 0 and 0 and land in the Else. With no lines, SUM returns NULLs, Val
                        ' of the empty text is 0, and the Else branch also runs.
                        If Val(dt3.Rows(0)(0).ToString) = 0 And Val(dt3.Rows(0)(1).ToString) > 0 Then
                            objDbfunctions.FunQry(" update Sanad1Del set taraz='1' where   DelTime= CONVERT(DATETIME,'" & DelTime & "' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            CheckBox1.Checked = True
                        Else
                            objDbfunctions.FunQry(" update Sanad1Del set taraz='0' where   DelTime= CONVERT(DATETIME,'" & DelTime & "' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            CheckBox1.Checked = False
                        End If
                    Else
                        objDbfunctions.FunQry(" update Sanad1Del set taraz='0' where   DelTime= CONVERT(DATETIME,'" & DelTime & "' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        CheckBox1.Checked = False
                    End If
                Else
                    objDbfunctions.FunQry(" update Sanad1Del set taraz='0' where   DelTime= CONVERT(DATETIME,'" & DelTime & "' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    CheckBox1.Checked = False
                End If

            End If

        Catch ex As Exception
            ' Any failure in the queries or control updates ends the method here with a message,
            ' leaving the controls partly filled.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub



    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' "1" is exempt from the upper-bound check. Val reads the leading digits, so with max_cod
        ' returning 40, typing 45 shows the message and clears the box.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "1" And Me.Visible = True Then
            If Val(TextBox1.Text) > max_cod() Then
                Pmsgbox.ShowMessage(1, "شماره سند مورد نظر بزرگتر از آخرین سند می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Clearing the text raises TextChanged again; that nested pass sees empty text,
                ' skips both checks and runs db_show_k with number 0 before this pass goes on.
                TextBox1.Text = ""
            End If
        End If
        ' Catches "0" or negative input such as "-3"; the box is cleared before the message is
        ' shown.
        If Val(TextBox1.Text) <= 0 And Trim(TextBox1.Text) <> "" And Me.Visible = True Then
            TextBox1.Text = ""
            Pmsgbox.ShowMessage(1, "شماره سند کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' Runs even after the box was cleared, so the lookup then uses number 0.
        db_show_k()
        ListBox1.Items.Clear()
        TextBoxX1.Clear()


        ' A view entry is logged only when lines are shown and TextBox4 is not empty; single
        ' quotes in the user name and date text are doubled before insertion.
        If DataGridView1.Rows.Count > 0 And TextBox4.Text <> "" And Me.Visible = True Then
            objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(code) & " , '" & Replace(name_karbar, "'", "''") & "' , " & "'سند' , " & Val(TextBox1.Text) & " , '" & Replace(Trim(TextBox2.Text), "'", "''") & "' , " & "'مشاهده' , " & "'" & date_roze & "' , " & "'" & Replace(Trim(My.Forms.Form_Main_mali_a1.ToolStripTextBox2.Text), "'", "''") & "','',"  & id_salmali & ", '" & code_a & "', '" & code_sh & "', '" & code_b & "', '" & code_da & "', '" & code_dy & "' ) ")
        End If
        ' Errors from the sh_atf lookup are swallowed, and execution falls through to the
        ' CheckBox2 test.
        Try
            TextBox2.Enabled = False
            Dim dt_code As New DataTable
            ' Unlike the queries in db_show_k, this one does not filter on DelTime, so any deleted
            ' voucher with this number in the scope that has an sh_atf above zero matches.
            dt_code = objDbfunctions.FunQry(" select sh_atf from Sanad2Del where sh_atf > 0 and  salmali='" & id_salmali & "' and code_s='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_code.Rows.Count > 0 Then
                TextBox2.Enabled = False
                ' Leaving here skips the CheckBox2 test, and TextBox2 is already disabled.
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        If CheckBox2.Checked = True Then
            TextBox2.Enabled = False
        End If

    End Sub

End Class
