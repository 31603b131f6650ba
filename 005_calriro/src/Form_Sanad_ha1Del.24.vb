' Handles two actions on the selected row of DataGridView1 for the document number in TextBox1.
' ResidChek2 checks that the document is registered (CheckBox2) and that a row is selected. It
' then uses the row's amount, row number and account codes to query Sanad2Del and the bank view
' moshakhasat_bank_show, and feeds the first row of each into a taed_chek Crystal report shown
' modally through the shared Form_gozaresh. The menu handler copies the same row's account codes
' and check number into the shared Form_Morore_Daste_Cheka, looks up their names and opens that
' form. Every query is filtered by set_data's salmali and code fields, so set_data must be filled
' before either action runs.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds and shows the receipt report for the selected grid row. The registration, selection
    ''' and missing-bank checks show an error before returning; the empty-grid, amount and
    ''' missing-line checks return silently.
    ''' </summary>
    Private Sub ResidChek2()
        Dim dtb, dt As DataTable
        Dim dat As String
        Dim gozaresh As taed_chek
        ' An unchecked CheckBox2 means the document in TextBox1 is not registered, so the report
        ' is refused with an error.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' With no grid rows the method ends without any message.
        If DataGridView1.Rows.Count > 0 Then
            Try
                ' CurrentCell is Nothing when no cell is focused. The NullReferenceException then
                ' lands in the Catch below, which shows the same selection error.
                If Not DataGridView1.CurrentCell.Selected Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Try
                ' Column 12 sets the chek field. A DBNull or non-Boolean value makes CBool throw,
                ' so chek falls back to False.
                chek = CBool(DataGridView1.CurrentRow.Cells(12).Value)
            Catch ex As Exception
                chek = False
            End Try
            ' Only lines with a positive amount in column 5 print a receipt. Empty, zero or negative
            ' does nothing and shows no message.
            Dim amountText As String = Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value)
            If amountText.Trim() <> "" AndAlso CDec(amountText) > 0 Then
                ' Finds the document line by the session's salmali and code fields, the row number
                ' from column 17 and the document number in TextBox1. Val turns non-numeric text
                ' into 0, so such input matches r=0 or code_s=0 rather than failing. Only the
                ' first returned row is used below.
                dtb = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from Sanad2Del where salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " _
                    & " and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) & _
                    " and code_s=" & Val(TextBox1.Text) & "", ClsFunction.DataType.DataTable)
                If dtb.Rows.Count > 0 Then
                    ' Bank details are matched on the row's account code columns: 7 to code_g, 8
                    ' to code_k, 10 to code_t, 9 to code_m and 15 to code_t2. In this view code_sh
                    ' and code_b are compared through Expr1 and Expr2.
                    dt = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(set_data.id_salmali.ToString) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & _
                                   " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & _
                                   " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & _
                                   " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & _
                                   " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & set_data.code_a & "'  and Expr1='" & set_data.code_sh & "' and Expr2='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "مشخصات بانک ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    dat = ""
                    dat = "در مورخه : " & Mid(Trim(dtb.Rows(0).Item("dae_ch").ToString()), 9, 2) & "/" & Mid(Trim(dtb.Rows(0).Item("dae_ch").ToString()), 6, 2) & "/" & Mid(Trim(dtb.Rows(0).Item("dae_ch").ToString()), 1, 4) & " مبلغ : " & Trim(dtb.Rows(0).Item("mab_bas").ToString()) & " ریال بحروف : " & DateFunction.mablaghorofi(Trim(dtb.Rows(0).Item("mab_bas").ToString())) & " طی چک شماره : " & Trim(dtb.Rows(0).Item("shomare").ToString()) & " بانک " & Trim(dt.Rows(0).Item("name_b").ToString()) & " شعبه " & Trim(dt.Rows(0).Item("NSameShobe").ToString()) & " جاری " & Trim(dt.Rows(0).Item("shomare_hesab").ToString()) & " در وجه : " & Trim(dtb.Rows(0).Item("vagh").ToString()) & " مدیر عامل / نماینده / شرکت / رئیس                                    رسیده"

                    ' rep_set.seting runs on the new report before any parameter is set.
                    gozaresh = New taed_chek
                    rep_set.seting(gozaresh)
                    ' date, mab_a, sh_chek and darvagh come from the document line, and mab_h is
                    ' the amount in words from DateFunction.mablaghorofi. The bank name, branch
                    ' and account number come from the first bank row.
                    gozaresh.SetParameterValue("date", (Trim(dtb.Rows(0).Item("dae_ch").ToString())))
                    gozaresh.SetParameterValue("mab_a", (Trim(dtb.Rows(0).Item("mab_bas").ToString())))
                    gozaresh.SetParameterValue("mab_h", DateFunction.mablaghorofi(Trim(dtb.Rows(0).Item("mab_bas").ToString())))
                    gozaresh.SetParameterValue("sh_chek", (Trim(dtb.Rows(0).Item("shomare").ToString())))
                    gozaresh.SetParameterValue("name_b", (Trim(dt.Rows(0).Item("name_b").ToString())))
                    gozaresh.SetParameterValue("shobe", (Trim(dt.Rows(0).Item("NSameShobe").ToString())))
                    gozaresh.SetParameterValue("shomare", (Trim(dt.Rows(0).Item("shomare_hesab").ToString())))
                    gozaresh.SetParameterValue("darvagh", (Trim(dtb.Rows(0).Item("vagh").ToString())))
                    gozaresh.SetParameterValue("sherkat", (set_data.name_shercat))
                    ' The document number and TextBox2 text are passed as entered, only trimmed.
                    gozaresh.SetParameterValue("ShSanad", (TextBox1.Text.Trim))
                    gozaresh.SetParameterValue("dates", (TextBox2.Text.Trim))

                    ' ShowDialog blocks until the viewer closes. Clearing ReportSource afterwards
                    ' keeps the shared Form_gozaresh from holding the report that Close and
                    ' Dispose then release.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = gozaresh
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    gozaresh.Close()
                    gozaresh.Dispose()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Prepares the shared Form_Morore_Daste_Cheka from the selected row and opens it in every
    ''' case: when the row filled it, when the bank test failed, and when an exception was thrown.
    ''' </summary>
    Private Sub مروردستهچکToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Try
            Dim dt As DataTable
            ' TestShartBank decides whether the row's account codes are passed on. When it returns
            ' False, the form's codes and account text boxes are reset to zeros and empty text
            ' instead.
            If TestShartBank() Then
                ' Val reads leading digits only, so a cell holding "12abc" gives 12 and an empty
                ' cell gives 0. CInt then narrows the Double to Integer.
                Form_Morore_Daste_Cheka.code_g = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()))
                Form_Morore_Daste_Cheka.code_k = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()))
                Form_Morore_Daste_Cheka.code_m = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()))
                Form_Morore_Daste_Cheka.code_t = CInt(Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()))
                Form_Morore_Daste_Cheka.code_t2 = CInt(Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()))
                Form_Morore_Daste_Cheka.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString())
                dt = New DataTable
                ' Column 1 holds the account code, and single quotes are doubled so the text stays
                ' inside the SQL literal. When no name is found, TextBox2 keeps its previous text.
                dt = objDbfunctions.FunQry(" select name_m from code_hasab where code_h='" & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString()).Replace("'", "''") & "' and salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then
                    Form_Morore_Daste_Cheka.TextBox2.Text = Trim(dt.Rows(0).Item(0).ToString())
                End If
                ' Looks up the check group holding the check number in column 6, skipping rows
                ' whose vazeat is 2. The numeric codes are compared here as quoted text.
                dt = objDbfunctions.FunQry("select code_d,name_d from moror_dasta_chek  where code_gb ='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & "'  and  code_t2b ='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sh_chek='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) & "' and vazeat <> 2 ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then

                    Form_Morore_Daste_Cheka.TextBox4.Text = ""
                    Form_Morore_Daste_Cheka.TextBox3.Text = Trim(dt.Rows(0).Item(0).ToString())
                    Form_Morore_Daste_Cheka.TextBox4.Text = Trim(dt.Rows(0).Item(1).ToString())
                    ' TextBox3 and TextBox4 receive the group code and name from the first
                    ' matching row before data_show runs, so data_show sees them.
                    Form_Morore_Daste_Cheka.data_show()
                End If
            Else
                Form_Morore_Daste_Cheka.code_g = 0
                Form_Morore_Daste_Cheka.code_k = 0
                Form_Morore_Daste_Cheka.code_m = 0
                Form_Morore_Daste_Cheka.code_t = 0
                Form_Morore_Daste_Cheka.code_t2 = 0
                Form_Morore_Daste_Cheka.TextBox1.Text = ""
                Form_Morore_Daste_Cheka.TextBox2.Text = ""
            End If
        Catch ex As Exception
            ' Any exception during the lookup, such as having no current row, resets the five
            ' codes and the two account text boxes just as the False branch does.
            Form_Morore_Daste_Cheka.code_g = 0
            Form_Morore_Daste_Cheka.code_k = 0
            Form_Morore_Daste_Cheka.code_m = 0
            Form_Morore_Daste_Cheka.code_t = 0
            Form_Morore_Daste_Cheka.code_t2 = 0
            Form_Morore_Daste_Cheka.TextBox1.Text = ""
            Form_Morore_Daste_Cheka.TextBox2.Text = ""
        End Try
        Form_Morore_Daste_Cheka.ShowDialog()
    End Sub
    Private Sub TextBoxX4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX4.TextChanged

    End Sub
    Private Sub DataGridView1_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        Try

        Catch ex As Exception

        End Try

    End Sub
End Class
