' Provides handlers for a document-editing form: printing a payment order for the selected grid
' row, copying the difference amount into an empty row's column 4 or column 5, and toolbar
' buttons. The print path checks the row against Sanad2Del, looks up bank details from the row's
' account codes, then either hands off to an organization-specific print routine or fills a
' Crystal report and shows it modally in Form_gozaresh. Both copy handlers write the value, rerun
' the cell-end-edit logic, reload with db_show, restore the current cell, and then call sabt1 and
' enter_moshkhat. CheckBox2 acts as the registered flag that decides whether printing or editing
' is allowed.
Option Compare Text
Imports Janus.Data
Imports System.Drawing.Printing
Imports System.Data
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub دستورپرداختToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Printing needs CheckBox2 checked; when it is unchecked the user gets an error and
        ' nothing is printed.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DataGridView1.Rows.Count > 0 And sh = True Then
            Try
                ' When there is no current cell, reading Selected throws, and the catch shows the
                ' same "select a row" error.
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Try
                ' If cell 12 is empty or cannot be converted to Boolean, the catch sets chek to
                ' False.
                chek = DataGridView1.CurrentRow.Cells(12).Value
            Catch ex As Exception
                chek = False
            End Try

            ' Convert.ToString turns a Nothing cell into "", so the empty check protects CDec. For
            ' example, a cell 5 value of "0" stops here, while "1500" continues to printing.
            If Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value).Trim <> "" AndAlso CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 Then
                ' The row is matched by fiscal year, the five organization codes, r from cell 17
                ' and the document number from TextBox1, with single quotes doubled in the code
                ' literals. Only the row count is used, as an existence check. Val turns a blank
                ' into 0.
                Dim dt As DataTable = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & set_data.id_salmali.ToString & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & "", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then

                    ' Cells 7, 8, 10, 9 and 15 feed code_g, code_k, code_t, code_m and code_t2 in
                    ' that order, so cell 10 maps to code_t and cell 9 to code_m. Expr1 and Expr2
                    ' are compared with code_sh and code_b.
                    Dim F As DataTable = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(set_data.id_salmali.ToString) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and Expr1='" & Replace(set_data.code_sh, "'", "''") & "' and Expr2='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    If F.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "مشخصات بانک ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' These branches are tested in order and the first match prints through its
                    ' own routine and exits. Most compare name_shercatAsli exactly. The third one
                    ' looks for a substring of name_shercat and also needs NoeMali 5, so it is
                    ' reached only when the earlier exact names do not match.
                    If Fensaro.set_data.name_shercatAsli = "شهرداری خامنه" Then
                        Call printSanade_DastorPayKhamne()
                        Exit Sub
                    ElseIf Fensaro.set_data.name_shercatAsli = "شهرداری داریان" Then
                        Call printSanade_DastorPayRenriro()
                        Exit Sub
                    ElseIf InStr(Fensaro.set_data.name_shercat, "خامنه", CompareMethod.Text) > 0 And set_narmafzar.NoeMali = 5 Then
                        Call printSanade_DastorPayKhamneshora()
                        Exit Sub
                    ElseIf Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Then
                        Call printSanade_Dastortabriz()
                        Exit Sub
                    ElseIf Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج" Then
                        Call printSanade_DastorظWelnolix()
                        Exit Sub
                    ElseIf Fensaro.set_data.name_shercatAsli = "بخشداری ایلخیچی" Then
                        Call printSanade_DastorElkhichi()
                        Exit Sub
                    End If

                    ' This generic report is used only when no organization-specific branch above
                    ' matched.
                    Dim dastor_pardakht As New Sanade_DastorPay
                    ' chap_samat is True only while rep_set.seting runs and is set back to False
                    ' right after.
                    chap_samat = True
                    Call rep_set.seting(dastor_pardakht)
                    chap_samat = False
                    ' When NoeMali is 3, the "moshakhasat" parameter gets the four organization
                    ' names on separate lines. Otherwise it is an empty string.
                    If set_narmafzar.NoeMali = 3 Then
                        dastor_pardakht.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    Else
                        dastor_pardakht.SetParameterValue("moshakhasat", "")
                    End If
                    ' If several bank rows match, the account number comes from the first one
                    ' only.
                    dastor_pardakht.SetParameterValue("ShJ", Trim(F.Rows(0).Item("shomare_hesab").ToString))
                    dastor_pardakht.SetParameterValue("name_sh", set_data.name_shercat)

                    Dim dtA As New DataTable
                    ' A samat row with BabatDastorpardakht = '1' for the current organization
                    ' decides where the "babat" text comes from. Any such row means TextBox3 is
                    ' used; no row means cell 3 of the current grid row is used.
                    dtA = objDbfunctions.FunQry("select BabatDastorpardakht from samat where  BabatDastorpardakht='1' and  code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
                    Try
                        If dtA.Rows.Count > 0 Then
                            dastor_pardakht.SetParameterValue("babat", TextBox3.Text.Trim)
                        Else
                            dastor_pardakht.SetParameterValue("babat", DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3).Value.ToString)
                        End If
                    Catch ex As Exception

                        ' If reading the grid cell fails, for example because its value is
                        ' Nothing, "babat" is left empty so the report can still print.
                        dastor_pardakht.SetParameterValue("babat", "")
                    End Try

                    dastor_pardakht.SetParameterValue("name_sh", set_data.name_shercat)
                    ' The selection formula uses the same row filter as the Sanad2Del existence
                    ' query above, so the report shows just that one line of the document.
                    dastor_pardakht.RecordSelectionFormula = " {Sanad2Del.r}=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and {Sanad2Del.code_a}='" & set_data.code_a & "' and {Sanad2Del.code_sh}='" & set_data.code_sh & "' and {Sanad2Del.code_b}='" & set_data.code_b & "' and {Sanad2Del.code_da}='" & set_data.code_da & "' and {Sanad2Del.code_dy}='" & set_data.code_dy & "' and  {Sanad2Del.salmali}=" & set_data.id_salmali & " and {Sanad2Del.code_s}=" & Val(TextBox1.Text)
                    Form_gozaresh.CrystalReportViewer1.ReportSource = dastor_pardakht
                    Form_gozaresh.ShowDialog()
                End If

            End If

        End If


    End Sub

    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

    End Sub
    ''' <summary>
    ''' Puts the difference amount from TextBox11 into column 4 of the current row, but only if that
    ''' row is manual and has no amounts yet.
    ''' </summary>
    Private Sub کپیمبلغاختلافبهبدهکارسطرToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Commits any cell edit still in progress, so the checks below read the value that was
            ' just typed.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try
            If CheckBox2.Checked = False Then
                If DataGridView1.Rows.Count > 0 Then
                    ' A non-empty cell 11 means the row was generated automatically, and such rows
                    ' are refused.
                    If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> "" Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق بصورت اتوماتیک ایجاد شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' The row is refused if either amount column is already positive, so an
                    ' existing amount is never overwritten.
                    If Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 Or Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق دارای مبلغ می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' Commas are removed before Val. For example, "1,250,000" becomes 1250000. Val
                    ' stops at the first character that is not numeric.
                    DataGridView1.CurrentRow.Cells(4).Value = Val(TextBox11.Text.Trim.Replace(",", ""))
                    Dim radif_jari As Integer = DataGridView1.CurrentCell.RowIndex
                    Try
                        DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(4)
                    Catch ex As Exception

                    End Try
                    ' Runs the end-edit logic by hand with Nothing arguments, so that handler must
                    ' work without sender or event args.
                    DataGridView1_CellEndEdit(Nothing, Nothing)
                    ' db_show reloads the grid, which can move the current cell, so the row index
                    ' saved above is used to put it back.
                    Call db_show()
                    Try
                        DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(4)
                    Catch ex As Exception

                    End Try
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                End If
            Else
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception

        End Try
        ' An early Exit Sub inside the Try skips these two calls. They run after a successful
        ' copy, when CheckBox2 is checked, when the grid is empty, or after a swallowed exception.
        Call sabt1()
        Call enter_moshkhat()
    End Sub
    ''' <summary>
    ''' Mirrors the column 4 handler but writes the difference amount into column 5, with the same
    ''' checks, reload and cell restore.
    ''' </summary>
    Private Sub کپیمبلغاختلافبهبستانکارسطرToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)


        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try
            If CheckBox2.Checked = False Then
                If DataGridView1.Rows.Count > 0 Then
                    If Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> "" Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق بصورت اتوماتیک ایجاد شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    If Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 Or Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق دارای مبلغ می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' Uses the same comma stripping as the column 4 copy, so "3,400" is stored as
                    ' 3400.
                    DataGridView1.CurrentRow.Cells(5).Value = Val(TextBox11.Text.Trim.Replace(",", ""))
                    Dim radif_jari As Integer = DataGridView1.CurrentCell.RowIndex
                    Try
                        DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(5)
                    Catch ex As Exception

                    End Try
                    DataGridView1_CellEndEdit(Nothing, Nothing)
                    Call db_show()
                    Try
                        DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(5)
                    Catch ex As Exception

                    End Try
                    Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                End If
            Else
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception

        End Try
        Call sabt1()
        Call enter_moshkhat()
    End Sub


    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Starts the Windows calculator with normal focus. It is independent of the document
        ' state.
        Shell("calc.exe", AppWinStyle.NormalFocus)

    End Sub


    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' Setting a space and then clearing makes sure the text really changes and a TextChanged
        ' event is raised, even if the box was already empty.
        TextBox1.Text = " "
        TextBox1.Clear()
        ' The blank-document dialog opens only when bastab_hasab.test is False.
        If bastab_hasab.test = False Then Form_darj_sanad_khali1.ShowDialog()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        TextBox1.Text = " "
        TextBox1.Clear()
        ' The document-numbering dialog follows the same rule and opens only when
        ' bastab_hasab.test is False.
        If bastab_hasab.test = False Then Form_shomaregozari_asnad1.ShowDialog()
    End Sub


End Class
