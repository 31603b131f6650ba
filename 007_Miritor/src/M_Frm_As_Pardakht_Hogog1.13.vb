' Builds a text transfer file of monthly payments for one bank from the database, for the header
' code in t1, the year in t6 and the month chosen in c1. The handler resolves the bank first,
' loads each employee's total for that header, and checks every employee's account before the user
' picks a folder. It then clears a year-and-month subfolder and writes one header line and one
' line per employee. The bank row in dt6, the employee rows in dt1 and the totals in dt5 are read
' in that order and used together when the file is written.
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks the bank and every employee's account before touching the file system, then writes
    ''' the transfer file. Any exception is caught by the outer Catch, which shows its
    ''' message.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click

        Try

            Dim dt1 As New DataTable
            Dim dt6 As New DataTable


            ' Only the first matching bank row is used: column 0 is the bank code that filters the
            ' account lookups below, and column 1 is the account number placed in the file's
            ' header line.
            dt6 = objDbfunctions.FunQry("SELECT code_sazeman,Shomarehesab  from p_sazeman_show where name_sazeman like  N'%مهر%' and noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt6.Rows.Count > 0 Then

            Else
                ' With no bank row nothing else is queried, so no account can be looked up.
                PmsgBox.ShowMessage(1, "بانک مهر تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            ' Each row carries the employee code in column 0 and mablag_k, the sum of seven
            ' payment columns for that employee under the header matched by t1, year, month
            ' (c1.SelectedIndex + 1) and fiscal year.
            dt1 = objDbfunctions.FunQry("SELECT     a.code_p, (select  name_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) + ' ' + (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as name, (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  family_p, ''code_h," & _
                "'' name_h,0 code_g, 0code_k,0 code_m,0 code_t, a. azafekari+ a.mamoriat+ a.jime+ a.eidi+ a.mabalg_joze+a.payanKar+a.refahi as mablag_k,0 code_t2" & _
               " FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code " & _
                  " where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & set_data.id_salmali & " '       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' No payment rows ends the handler silently, with no message and no folder prompt.
            If dt1.Rows.Count < 1 Then Return

            ' This first pass only checks accounts, so a missing account stops the handler before
            ' the folder prompt and before any existing files are deleted.
            For i As Integer = 0 To dt1.Rows.Count - 1
                Dim shoma_hesab As String = ""
                Dim meghdar As Long = 0

                Dim dt2 As New DataTable

                ' A null amount gives an empty string, which Val turns into 0.
                meghdar = Val(dt1.Rows(i)("mablag_k").ToString)

                ' The subquery keeps only the record with the latest tarikh_ejra that is not after
                ' the text built as year + "/" + set_mah(month) + "/01", so the account in force
                ' at the start of the month is used. The comparison is between strings, so it
                ' depends on both sides having the same date format.
                dt2 = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where  code_sazeman='" & Trim(dt6.Rows(0)(0).ToString) & "' and   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1).ToString() & "/01") & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where  code_sazeman='" & Trim(dt6.Rows(0)(0).ToString) & "' and    NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1).ToString() & "/01") & "' )", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    shoma_hesab = Trim(dt2.Rows(0)(0).ToString)
                End If
                ' A missing row and a blank account number are treated alike and abort the whole
                ' run.
                If shoma_hesab = "" Then
                    PmsgBox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return
                End If


            Next

            Dim dt5 As New DataTable

            ' Count and sum use the same filters as dt1, so the header's employee count and total
            ' match the detail lines written below.
            dt5 = objDbfunctions.FunQry("SELECT    count( code_p), sum( azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi) as mablag_k" & _
               " FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code " & _
                  " where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & set_data.id_salmali & " '       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
            Dim fbd As New FolderBrowserDialog()
            ' Cancelling the dialog ends the handler with no message and no file.
            If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try

                    ' The subfolder name is the trimmed year text followed by this other form's
                    ' set_mah result for the month. Failures here are swallowed, and the
                    ' StreamWriter below then raises an error that the outer Catch shows.
                    System.IO.Directory.CreateDirectory(fbd.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString())
                Catch ex As Exception

                End Try

                Try
                    System.IO.File.Delete(fbd.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString() & "\*.*")

                Catch ex As Exception

                End Try

                Try
                    ' Kill removes every file in the subfolder. This is needed because the writer
                    ' below opens ListBankMehr.TXT in append mode, and an older file would
                    ' otherwise be extended. An empty folder makes Kill throw, which is ignored.
                    Kill(fbd.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString() & "\*.*")

                Catch ex As Exception

                End Try

                Dim DataSet1 As New DataSet1

                Dim jam As Double = 0

                ' The account is looked up again for each row. A Return inside this loop leaves
                ' the lines already written in the file.
                For i As Integer = 0 To dt1.Rows.Count - 1
                    Dim shoma_hesab As String = ""
                    Dim meghdar As Long = 0

                    Dim dt2 As New DataTable

                    meghdar = Val(dt1.Rows(i)("mablag_k").ToString)


                    dt2 = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where  code_sazeman='" & Trim(dt6.Rows(0)(0).ToString) & "' and   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1).ToString() & "/01") & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where  code_sazeman='" & Trim(dt6.Rows(0)(0).ToString) & "' and    NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1).ToString() & "/01") & "' )", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        shoma_hesab = Trim(dt2.Rows(0)(0).ToString)
                    End If
                    If shoma_hesab = "" Then
                        PmsgBox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Return
                    End If
                    ' The file is opened in append mode with UTF-16 (Unicode) encoding on every
                    ' row, so rows accumulate in one file.
                    Dim sw As New System.IO.StreamWriter(fbd.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString() & "\ListBankMehr.TXT", True, System.Text.Encoding.Unicode)
                    If i = 0 Then
                        ' The header is written only before the first detail line. For example,
                        ' three employees totalling 4500000 give "N 3", then the bank's account
                        ' number, then "4500000".
                        sw.WriteLine("N " & dt5.Rows(0)(0).ToString.Trim & " " & dt6.Rows(0)(1).ToString.Trim & " " & dt5.Rows(0)(1).ToString.Trim)
                    End If
                    ' Each detail line is the account number and the amount as a Long. Converting
                    ' Val's Double to Long rounds half to even, so 1250.5 is written as 1250 and
                    ' 1251.5 as 1252.
                    sw.WriteLine(dt2.Rows(0)(0).ToString.Trim & " " & meghdar.ToString.Trim & "")
                    sw.Flush()
                    ' Closing the writer releases the file so the next iteration can open it
                    ' again.
                    sw.Close()
                Next

                ' The success message appears only after every row has been written.
                PmsgBox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' Errors from the queries, from reading rows, or from writing the file all end up
            ' here.
            PmsgBox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
