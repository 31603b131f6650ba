' Builds a comma-separated bank transfer text file for one payment batch. The click handler first
' finds one bank organisation row for the current organisational codes. It then loads each person
' in the batch with the sum of seven payment columns, and checks that every person has an account
' dated on or before the first day of the selected period. Only after every check passes does it
' ask for a folder, clear a subfolder named from the year text and set_mah, and write one header
' pair plus one credit line per person to ListBankShahr.TXT. All outcomes and errors are shown as
' message boxes.
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Try


            Dim dt, dt_listhboankShar, dt_bank As New DataTable

            ' Only the first matching row is used later: column 0 (code_sazeman) keys every
            ' account lookup, and column 1 (Shomarehesab) becomes the debit account in the file.
            ' Only rows with geyre_faal='0' count, and the module-level code_g through code_t2
            ' values filter them alongside the set_data codes.
            dt_listhboankShar = objDbfunctions.FunQry("SELECT code_sazeman,Shomarehesab  from p_sazeman_show where name_sazeman like  N'%شهر%' and noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' With no matching organisation the handler stops before any per-person query runs.
            If dt_listhboankShar.Rows.Count > 0 Then
            Else
                Pmsgbox.ShowMessage(1, "بانک شهر تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Each row is one person in the batch. mablag_k adds azafekari, mamoriat, jime, eidi,
            ' mabalg_joze, payanKar and refahi, so a NULL in any of them makes the sum NULL. The
            ' batch is chosen by Val(t1.Text) as code, the year text, SelectedIndex + 1 as mah,
            ' and id_salmali.
            dt_bank = objDbfunctions.FunQry("SELECT     a.code_p, (select  name_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) + ' ' + (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as name, (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  family_p, ''code_h,'' name_h,0 code_g, 0code_k,0 code_m,0 code_t, a. azafekari+ a.mamoriat+ a.jime+ a.eidi+ a.mabalg_joze+a.payanKar+a.refahi as mablag_k,0 code_t2 FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code  where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & id_salmali & " '       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' An empty batch exits silently, with no message and no file.
            If dt_bank.Rows.Count < 1 Then
                Exit Sub
            End If
            ' This first pass only validates. If any person lacks an account, the handler aborts
            ' before a folder is requested, so no file is touched.
            For i As Integer = 0 To dt_bank.Rows.Count - 1
                Dim shomare_hesab As String = ""
                Dim mablagk As Long = 0

                Dim dt_shomarehesab As New DataTable
                mablagk = CLng(Val((dt_bank.Rows(i)("mablag_k").ToString)))
                ' Picks the account with the latest tarikh_ejra that is not after the text year +
                ' "/" + set_mah(month) + "/01". Among several accounts for one person, only the
                ' latest one on or before that bound is returned. The dates are compared as
                ' strings, so the order holds only when stored dates use the same text layout.
                dt_shomarehesab = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where  code_sazeman='" & Trim(dt_listhboankShar.Rows(0)(0).ToString) & "' and   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt_bank.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(CDbl(Val(c1.SelectedIndex)) + 1).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where  code_sazeman='" & Trim(dt_listhboankShar.Rows(0)(0).ToString) & "' and    NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt_bank.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(CDbl(Val(c1.SelectedIndex)) + 1).ToString & "/01' )", ClsFunction.DataType.DataTable)
                If dt_shomarehesab.Rows.Count > 0 Then
                    shomare_hesab = Trim(dt_shomarehesab.Rows(0)(0).ToString)
                End If
                ' An empty or whitespace-only account counts as missing.
                If shomare_hesab = "" Then
                    Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            Next
            Dim dt_sazman As New DataTable
            ' Gives the count and total for the same batch filter as dt_bank, and both feed the
            ' header lines. For example, two people at 100 and 250 give the row (2, 350).
            dt_sazman = objDbfunctions.FunQry("SELECT    count( code_p), sum( azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi) as mablag_k    FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code  where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & id_salmali & " '       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            Dim objfolder As New FolderBrowserDialog
            ' Cancelling the dialog ends the handler without a message.
            If objfolder.ShowDialog() = DialogResult.OK Then
                Try
                    ' The subfolder name is the trimmed year text followed directly by set_mah's
                    ' text, with no separator between them.
                    Directory.CreateDirectory(objfolder.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
                Catch ex As Exception

                End Try
                Try
                    IO.File.Delete(objfolder.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Try
                    ' Clearing old files matters because the writer below appends. Kill raises an
                    ' error when no file matches, and the empty Catch absorbs it.
                    Kill(objfolder.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try

                Dim cr As New DataSet1
                Dim p_ez As Double = 0
                ' The second pass repeats the account lookup so the written account comes from a
                ' fresh query.
                For i As Integer = 0 To dt_bank.Rows.Count - 1
                    Dim shomare_hesab As String = ""
                    Dim mablagk As Long = 0

                    Dim dt_shomarehesab As New DataTable
                    ' Val reads the leading numeric part of the text and CLng rounds it, so
                    ' "1250000.00" gives 1250000. A NULL sum turns into an empty string and so
                    ' becomes 0.
                    mablagk = CLng(Val((dt_bank.Rows(i)("mablag_k").ToString)))
                    dt_shomarehesab = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where  code_sazeman='" & Trim(dt_listhboankShar.Rows(0)(0).ToString) & "' and   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt_bank.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(CDbl(Val(c1.SelectedIndex)) + 1).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where  code_sazeman='" & Trim(dt_listhboankShar.Rows(0)(0).ToString) & "' and    NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt_bank.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(CDbl(Val(c1.SelectedIndex)) + 1).ToString & "/01' )", ClsFunction.DataType.DataTable)
                    If dt_shomarehesab.Rows.Count > 0 Then
                        shomare_hesab = Trim(dt_shomarehesab.Rows(0)(0).ToString)
                    End If
                    If shomare_hesab = "" Then
                        Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    Dim wfile As StreamWriter
                    ' The file is opened in append mode for each row and closed after writing, so
                    ' rows accumulate. Encoding is UTF-16, and the byte-order mark is written only
                    ' when the file is new.
                    wfile = New StreamWriter(objfolder.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\ListBankShahr.TXT", True, System.Text.Encoding.Unicode)
                    ' The header lines are written once, before the first credit line:
                    ' "1,count,total" and then "bank account,total,D". For the 100 and 250
                    ' example, the file lines are 1,2,350 then ACC,350,D then A1,100,C then
                    ' A2,250,C.
                    If i = 0 Then
                        wfile.WriteLine("1," & dt_sazman.Rows(0)(0).ToString.Trim & "," & dt_sazman.Rows(0)(1).ToString.Trim)

                        wfile.WriteLine(dt_listhboankShar.Rows(0)(1).ToString.Trim & "," & dt_sazman.Rows(0)(1).ToString.Trim & ",D")
                    End If
                    ' Writes one credit line per person, using the whole-number amount from the
                    ' CLng conversion.
                    wfile.WriteLine(dt_shomarehesab.Rows(0)(0).ToString.Trim & "," & mablagk.ToString.Trim & ",C")
                    wfile.Flush()
                    wfile.Close()
                Next
                ' Shown only after every row has been written.
                Pmsgbox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception
            ' Any error, including file I/O failures, is shown as its message and ends the click,
            ' and lines already written stay in the file.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
