' Builds a bank transfer text file for one payment batch from the benefit payment tables. The
' click handler finds the active bank organization row for the current organization keys, loads
' each person's total for the batch code, year and month on the form, and checks that every person
' has a personal account at that bank before any file is touched. Only then does it ask for a
' folder, empty a year-month subfolder and append one dollar-separated line per person to a
' Unicode text file. The code_g to code_t2 values and the set_data keys filter every query.
Imports System.IO

Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole export: bank lookup, batch load, account validation, folder preparation and
    ''' file writing, in that order, with any exception shown as a message.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try

            Dim tbl_baymeh, tbl_sepah As New DataTable

            ' Looks up the bank organization by a name pattern, a fixed type value and geyre_faal
            ' = '0'; only the first row's code_sazeman is used afterwards, in every account
            ' lookup.
            tbl_sepah = objDbfunctions.FunQry("SELECT code_sazeman,Shomarehesab " & _
                                         " from p_sazeman_show where name_sazeman like  N'%سپه%' and noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "' " & _
                                         " and code_k='" & code_k & "' " & _
                                         " and code_m='" & code_m & "' " & _
                                         " and code_t='" & code_t & "'" & _
            " and code_t2='" & code_t2 & "'" & _
                                         "      and code_a='" & set_data.code_a & "' " & _
                                         " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Without a bank row there is no code_sazeman to match accounts against, so the export
            ' stops with an error before anything else runs.
            If tbl_sepah.Rows.Count <= 0 Then
                Pmsgbox.ShowMessage(1, "بانک سپه تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

                Exit Sub
            End If


            ' Returns one row per person in batch header code Val(t1.Text), year Val(t6.Text) and
            ' month SelectedIndex + 1 (index 0 is month 1). mablag_k is the sum of the seven
            ' payment columns, so 100 + 50 + 0 + 0 + 20 + 0 + 30 gives 200; the zero and
            ' empty-string columns are fixed placeholders, and column 0 (code_p) is the key used
            ' for account lookups.
            tbl_baymeh = objDbfunctions.FunQry("SELECT     a.code_p, (select  name_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) + ' ' + (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as name, (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  family_p, ''code_h,'' name_h,0 code_g, 0code_k,0 code_m,0 code_t," & _
                               " a. azafekari+ a.mamoriat+ a.jime+ a.eidi+ a.mabalg_joze+a.payanKar+a.refahi as mablag_k," & _
                               "0 code_t2" & _
                               " FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code " & _
                               " where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & set_data.id_salmali & " '" & _
                                "       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)

            ' An empty batch ends silently, with no message and no folder prompt.
            If tbl_baymeh.Rows.Count < 1 Then
                Exit Sub
            End If


            ' Validation pass: every person must have an account before the folder dialog appears,
            ' so a missing account aborts with no file written.
            For i As Integer = 0 To tbl_baymeh.Rows.Count - 1
                Dim shomare_hesab_param As String
                shomare_hesab_param = ""


                Dim jam_mablagk As Long = 0
                Dim tbl_shomare_hesab As New DataTable
                ' Val returns a Double and assigning it to a Long rounds to even, so a total of
                ' 1500.5 becomes 1500 and 1501.5 becomes 1502.
                jam_mablagk = Val(tbl_baymeh.Rows(i)("mablag_k").ToString())

                ' Takes the account whose tarikh_ejra is the latest one not after the first day of
                ' the chosen month, built as year/month/01 from t6 and set_mah. If t6 is 1399 and
                ' set_mah gives 03, the cutoff is 1399/03/01, so an account dated 1399/02/15 is
                ' picked over one dated 1398/11/01. The dates are compared as text, so both sides
                ' need the same fixed-width format.
                tbl_shomare_hesab = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where " & _
                " code_sazeman='" & Trim(tbl_sepah.Rows(0)(0).ToString()) & "'" & _
                " and   NoeHesab=N'حساب شخص'" & _
                "  and  code_p='" & Trim(tbl_baymeh.Rows(i)(0).ToString()) & "'" & _
                " and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") + "/" + set_mah(Val(c1.SelectedIndex) + 1)).ToString() & "/01'" & _
                       "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                       "  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where " & _
                " code_sazeman='" & Trim(tbl_sepah.Rows(0)(0).ToString()) & "'" & _
                " and    NoeHesab=N'حساب شخص'" & _
                "  and  code_p='" & Trim(tbl_baymeh.Rows(i)(0).ToString()) & "'" & _
                      "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                "  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") + "/" + set_mah(Val(c1.SelectedIndex) + 1)).ToString() & "/01' )", ClsFunction.DataType.DataTable)

                ' If several accounts share the latest date, the first row returned is used.
                If tbl_shomare_hesab.Rows.Count > 0 Then
                    shomare_hesab_param = Trim(tbl_shomare_hesab.Rows(0)(0).ToString())
                End If

                If shomare_hesab_param = "" Then
                    Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

                    Exit Sub

                End If

            Next

            Dim tbl_ghest As New DataTable
            tbl_ghest = objDbfunctions.FunQry("SELECT    count( code_p), sum( azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi) as mablag_k" & _
                           " FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code " & _
                           " where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & set_data.id_salmali & " '" & _
                           "       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)


            Dim dlg As New FolderBrowserDialog

            ' Cancelling the folder dialog ends the handler with no file and no message.
            If dlg.ShowDialog = DialogResult.OK Then

                Try
                    ' Creates a subfolder named year followed by month under the chosen folder. An
                    ' existing folder is not an error, and any failure here is ignored.
                    System.IO.Directory.CreateDirectory(dlg.SelectedPath & "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString())
                Catch ex As Exception
                End Try

                Try
                    System.IO.File.Delete(dlg.SelectedPath & "\" & t6.Text.Trim() & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString() & "\*.*")
                Catch ex As Exception
                End Try

                Try
                    ' Kill accepts the *.* wildcard and removes every file in the subfolder. The
                    ' later writes open the file in append mode, so this clearing keeps lines from
                    ' an earlier run out of the new file; errors such as finding no files to
                    ' delete are ignored.
                    Kill(dlg.SelectedPath & "\" & t6.Text.Trim() & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString() & "\*.*")
                Catch ex As Exception

                End Try

                Dim myds As New DataSet1

                Dim jam As Double = 0

                ' Writing pass: it repeats the same account lookup per person and writes each line
                ' as soon as that person is processed.
                For i As Integer = 0 To tbl_baymeh.Rows.Count - 1
                    Dim shomare_hesab_param As String
                    shomare_hesab_param = ""


                    Dim jam_mablagk As Long = 0
                    Dim tbl_shomare_hesab As New DataTable
                    jam_mablagk = Val(tbl_baymeh.Rows(i)("mablag_k").ToString())

                    tbl_shomare_hesab = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where " & _
                    " code_sazeman='" & Trim(tbl_sepah.Rows(0)(0).ToString()) & "'" & _
                    " and   NoeHesab=N'حساب شخص'" & _
                    "  and  code_p='" & Trim(tbl_baymeh.Rows(i)(0).ToString()) & "'" & _
                    " and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") + "/" + set_mah(Val(c1.SelectedIndex) + 1)).ToString() & "/01'" & _
                           "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                           "  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where " & _
                    " code_sazeman='" & Trim(tbl_sepah.Rows(0)(0).ToString()) & "'" & _
                    " and    NoeHesab=N'حساب شخص'" & _
                    "  and  code_p='" & Trim(tbl_baymeh.Rows(i)(0).ToString()) & "'" & _
                          "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                    "  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") + "/" + set_mah(Val(c1.SelectedIndex) + 1)).ToString() & "/01' )", ClsFunction.DataType.DataTable)

                    If tbl_shomare_hesab.Rows.Count > 0 Then
                        shomare_hesab_param = Trim(tbl_shomare_hesab.Rows(0)(0).ToString())
                    End If

                    If shomare_hesab_param = "" Then
                        Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

                        Exit Sub

                    End If

                    ' The file is opened in append mode and closed again for every person. With
                    ' Unicode (UTF-16) encoding, StreamWriter writes the byte-order mark only when
                    ' the file starts out empty, so it appears just once, at the top.
                    Dim FV As StreamWriter = New StreamWriter(dlg.SelectedPath & "\" & t6.Text.Trim() & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString() & "\banksepah.TXT", True, System.Text.Encoding.Unicode)
                    ' Line format is account$amount$+$9, for example account 123456 and total
                    ' 2500000 give 123456$2500000$+$9.
                    FV.WriteLine(tbl_shomare_hesab.Rows(0)(0).ToString().Trim() & "$" & jam_mablagk.ToString().Trim() & "$" & "+$9")
                    FV.Flush()
                    FV.Close()

                Next


                ' Shown only after every person in the batch has been written.
                Pmsgbox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

            End If

        Catch ex As Exception
            ' Covers query failures, invalid paths and write errors alike, showing the exception
            ' text.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
        End Try

    End Sub


End Class
