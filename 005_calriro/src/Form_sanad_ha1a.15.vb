' Handles two actions on the selected row of the document grid: printing a cheque receipt and
' opening the cheque-book review form. For the receipt, ResidChek2 checks that the document is
' registered and that a row with a positive amount is selected. It then loads the cheque from
' sanad2 and the bank account from moshakhasat_bank_show, fills the taed_chek Crystal report and
' shows it in Form_gozaresh. The menu handler copies the row's account codes into
' Form_Morore_Daste_Cheka, looks up the account name and the cheque book holding the row's cheque
' number, and shows that form modally. Both read fixed grid column indexes, and each query is
' limited to the fiscal year and company codes held in set_data.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports calriro.DateFunction
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.Windows.Forms
Imports System.Data

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the cheque receipt report for the grid's current row. A failed check usually ends with
    ''' an error box, but an empty grid, a non-positive amount and a missing sanad2 row each end
    ''' with no message.
    ''' </summary>
    Private Sub ResidChek2()

        ' CheckBox2 marks the document as registered. When it is unchecked, the user only gets an
        ' error naming the number in TextBox1.
        If Me.CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & Me.TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else


            If (Me.DataGridView1.Rows.Count > 0) Then
                ' CurrentCell is Nothing when no cell has focus, so the Catch covers that case and
                ' shows the same message as an unselected cell.
                Try
                    If Me.DataGridView1.CurrentCell.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                Try
                    ' Column 13 goes into the class field chek. Any failure while reading or
                    ' assigning it, such as having no current row, leaves chek False and lets the
                    ' report continue.
                    chek = Me.DataGridView1.CurrentRow.Cells(13).Value
                Catch ex As Exception
                    chek = False
                End Try

                ' Non-empty column 6 text must be numeric; CDec throws on anything else. Empty, zero
                ' or negative amounts end the method with no message.
                Dim amountText As String = Convert.ToString(Me.DataGridView1.CurrentRow.Cells(6).Value)
                If amountText.Trim() <> "" AndAlso CDec(amountText) > 0 Then

                    ' The cheque row is matched by document number and by the row key in column
                    ' 18, and only the first match is used. The number is Val of TextBox1, so "15"
                    ' gives 15 and empty or non-numeric text gives 0.
                    Dim dt_chek As DataTable = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from sanad2 where salmali=" & set_data.id_salmali.ToString() & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and r=" & Val(Me.DataGridView1.CurrentRow.Cells(18).Value.ToString()) & " and code_s=" & Val(Me.TextBox1.Text) & "", ClsFunction.DataType.DataTable)

                    If dt_chek.Rows.Count > 0 Then

                        ' Bank details are keyed by the row's account codes: column 8 is code_g, 9
                        ' is code_k, 10 is code_m, 11 is code_t and 16 is code_t2. The menu
                        ' handler copies the same mapping into the review form. In this view, the
                        ' branch and bank codes are named Expr1 and Expr2.
                        Dim dt_bank As DataTable = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab from moshakhasat_bank_show where salmali=" & Trim(set_data.id_salmali.ToString()) & " and  code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString()) & " and code_a='" & set_data.code_a & "'  and Expr1='" & set_data.code_sh & "' and Expr2='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dt_bank.Rows.Count < 1 Then
                            Pmsgbox.ShowMessage(1, "مشخصات بانک ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                        Dim txt As String = ""

                        txt = "در مورخه : " & Mid(Trim(dt_chek.Rows(0).Item("dae_ch").ToString()), 9, 2) & "/" & Mid(Trim(dt_chek.Rows(0).Item("dae_ch").ToString()), 6, 2) & "/" & Mid(Trim(dt_chek.Rows(0).Item("dae_ch").ToString()), 1, 4) & " مبلغ : " & Trim(dt_chek.Rows(0).Item("mab_bas").ToString) & " ریال بحروف : " & DateFunction.mablaghorofi((Trim(dt_chek.Rows(0).Item("mab_bas").ToString()))) & " طی چک شماره : " & Trim(dt_chek.Rows(0).Item("shomare").ToString()) & " بانک " & Trim(dt_bank.Rows(0).Item("name_b").ToString()) & " شعبه " & Trim(dt_bank.Rows(0).Item("NSameShobe").ToString()) & " جاری " & Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString()) & " در وجه : " & Trim(dt_chek.Rows(0).Item("vagh").ToString()) & " مدیر عامل / نماینده / شرکت / رئیس                                    رسیده"
                        ' A new report object is built on each call. Its parameters come from the
                        ' first sanad2 row, the first bank row, the company name in set_data, and
                        ' the document number and date text boxes. The mab_h parameter carries the
                        ' amount written out in words by DateFunction.mablaghorofi.
                        Dim Re_taed_c As New taed_chek
                        rep_set.seting(Re_taed_c)
                        Re_taed_c.SetParameterValue("date", Trim(dt_chek.Rows(0).Item("dae_ch").ToString))
                        Re_taed_c.SetParameterValue("mab_a", Trim(dt_chek.Rows(0).Item("mab_bas").ToString))
                        Re_taed_c.SetParameterValue("mab_h", (DateFunction.mablaghorofi(Trim(dt_chek.Rows(0).Item("mab_bas").ToString))))
                        Re_taed_c.SetParameterValue("sh_chek", Trim(dt_chek.Rows(0).Item("shomare").ToString))
                        Re_taed_c.SetParameterValue("name_b", Trim(dt_bank.Rows(0).Item("name_b").ToString))
                        Re_taed_c.SetParameterValue("shobe", Trim(dt_bank.Rows(0).Item("NSameShobe").ToString))
                        Re_taed_c.SetParameterValue("shomare", Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString))
                        Re_taed_c.SetParameterValue("darvagh", Trim(dt_chek.Rows(0).Item("vagh").ToString))
                        Re_taed_c.SetParameterValue("sherkat", set_data.name_shercat)
                        Re_taed_c.SetParameterValue("ShSanad", TextBox1.Text.Trim)
                        Re_taed_c.SetParameterValue("dates", TextBox2.Text.Trim)

                        Form_gozaresh.CrystalReportViewer1.ReportSource = Re_taed_c
                        Form_gozaresh.ShowDialog()
                        ' The viewer's ReportSource is cleared after the dialog closes and before
                        ' the report is closed and disposed. This way the shared Form_gozaresh
                        ' keeps no reference to a disposed report.
                        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                        Re_taed_c.Close()
                        Re_taed_c.Dispose()
                    End If

                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the cheque-book review for the current row's bank account. If TestShartBank returns
    ''' False or any step throws, for example with no current row, the form's five account codes are
    ''' zeroed and its first two text boxes cleared. The form is then still shown, with those fields
    ''' empty.
    ''' </summary>
    Private Sub مروردستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مروردستهچکToolStripMenuItem.Click
        Try
            If TestShartBank() Then
                Form_Morore_Daste_Cheka.code_g = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString())
                Form_Morore_Daste_Cheka.code_k = Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString())
                Form_Morore_Daste_Cheka.code_m = Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString())
                Form_Morore_Daste_Cheka.code_t = Val(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString())
                Form_Morore_Daste_Cheka.code_t2 = Val(Me.DataGridView1.CurrentRow.Cells(16).Value.ToString())
                Form_Morore_Daste_Cheka.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString())
                Dim dt_name_hesab As New DataTable
                ' Column 1 holds the account code. If it is not found, TextBox2 stays empty, as the
                ' form is disposed after each review.
                dt_name_hesab = objDbfunctions.FunQry(" select name_m from code_hasab where code_h='" & SqlText(Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString())) & "' and salmali=" & set_data.id_salmali.ToString() & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt_name_hesab.Rows.Count > 0 Then
                    Form_Morore_Daste_Cheka.TextBox2.Text = Trim(dt_name_hesab.Rows(0).Item(0).ToString())
                End If
                ' The cheque book is found by the same five account codes, the cheque number from
                ' column 7 and a vazeat other than 2. Here the numbers are sent inside quotes, so
                ' Val of "0012" is sent as '12'.
                Dim dt_dasta_chek As DataTable = objDbfunctions.FunQry("select code_d,name_d from moror_dasta_chek  where code_gb ='" & Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString()) & "'  and  code_kb ='" & Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString()) & "'and code_mb ='" & Val(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString()) & "' and  code_tb ='" & Val(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString()) & "'  and  code_t2b ='" & Val(Me.DataGridView1.CurrentRow.Cells(16).Value.ToString()) & "'  and  salmali='" & (set_data.id_salmali) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sh_chek='" & Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString()) & "' and vazeat <> 2 ", ClsFunction.DataType.DataTable)
                ' data_show runs only when a cheque book is found, after TextBox3 and TextBox4
                ' hold its code and name. With no match, the form opens with the account filled in
                ' but no cheque book loaded.
                If dt_dasta_chek.Rows.Count > 0 Then
                    Form_Morore_Daste_Cheka.TextBox4.Text = ""
                    Form_Morore_Daste_Cheka.TextBox3.Text = Trim(dt_dasta_chek.Rows(0).Item(0).ToString())
                    Form_Morore_Daste_Cheka.TextBox4.Text = Trim(dt_dasta_chek.Rows(0).Item(1).ToString())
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
            Form_Morore_Daste_Cheka.code_g = 0
            Form_Morore_Daste_Cheka.code_k = 0
            Form_Morore_Daste_Cheka.code_m = 0
            Form_Morore_Daste_Cheka.code_t = 0
            Form_Morore_Daste_Cheka.code_t2 = 0
            Form_Morore_Daste_Cheka.TextBox1.Text = ""
            Form_Morore_Daste_Cheka.TextBox2.Text = ""
        End Try
        ' ShowDialog and Dispose run on every path, including after the Catch.
        ' Form_Morore_Daste_Cheka is used through its default instance, so after disposal the next
        ' access creates a new form.
        Form_Morore_Daste_Cheka.ShowDialog()
        Form_Morore_Daste_Cheka.Dispose()
    End Sub

    ''' <summary>
    ''' Escapes text for a single-quoted SQL literal by doubling each apostrophe, so ab'c becomes
    ''' ab''c, and Nothing returns an empty string. Of the queries here, only the account-name
    ''' lookup passes its value through it.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        Try

        Catch ex As Exception

        End Try
    End Sub
End Class
