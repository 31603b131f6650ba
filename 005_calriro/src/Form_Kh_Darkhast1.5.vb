' Drives the toolbar of a form that edits a darkhast1 record keyed by t1, links it to a sanad1
' document whose code is held in t4, and prints the rows of DataGridView1. Every query is narrowed
' to one scope built from the shared values id_salmali, code_a, code_sh, code_b, code_da and
' code_dy, so records outside that scope are never read or changed. The save and undo handlers
' both run test_shabake and look for sanad rows with noe '1' or '2'; either check can block the
' change. Undo deletes the linked sanad2 rows and clears darkhast1.sanad in one transaction, then
' calls set_sabt. Printing fills a DataSetDaryaft table and shows it through a Darkhast report in
' Form_gozaresh.
Option Compare Text
Imports calriro.Public_class
Imports calriro.fensaroTexbox.TextboxX_fensaro
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Darkhast1
    Inherits System.Windows.Forms.Form


    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        Try
            ' Returns early when the button is disabled, so the handler does nothing if it is
            ' raised while saving is turned off.
            If SaveToolStripButton.Enabled = False Then
                Exit Sub
            End If

            ' When test_shabake fails, the message names t1 and namekarbar, and focus returns to
            ' t1 without saving.
            If test_shabake() = False Then
                Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
            Dim dt As New DataTable

            ' Any matching sanad row in the current scope blocks the save before anything is
            ' written.
            dt = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Commits a pending cell edit so that sabt_ereor sees the latest grid values; an
            ' exception from EndEdit is ignored and the save goes on.
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception

            End Try
            ' When sabt_ereor returns False, the save stops before the header update.
            If Not sabt_ereor() Then
                Exit Sub
            End If
            Dim cmdUpdate As New SqlClient.SqlCommand
            cmdUpdate.Connection = setcon()
            ' Only date and sharh are parameters; t1 goes through Val, so "12a" matches
            ' code_d='12' and non-numeric text matches code_d='0'.
            cmdUpdate.CommandText = " update darkhast1 set date=@date, sharh=@sharh where code_d='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            cmdUpdate.CommandType = CommandType.Text
            cmdUpdate.Parameters.AddWithValue("@date", Trim(t2.Text))
            cmdUpdate.Parameters.AddWithValue("@sharh", Trim(t3.Text))
            cmdUpdate.ExecuteNonQuery()

            ' Form_sabt_sanada opens modally only after the header update succeeds; any earlier
            ' exception, including SQL errors, lands in the Catch below as a message box.
            Form_sabt_sanada.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same two guards as the save handler but in the reverse order: the sanad check
    ''' first, then test_shabake.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If ToolStripButton1.Enabled = False Then
            Exit Sub
        End If
        Dim dt As New DataTable

        dt = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        Else

            Try


                ' A blank t4 means no linked document, which leads to the Else branch: it shows a
                ' message and still calls set_sabt.
                If Not Trim(t4.Text) = "" Then

                    Dim Sda As New SqlDataAdapter
                    Dim Ds As New DataSet
                    Sda.SelectCommand = New SqlCommand
                    Sda.SelectCommand.Connection = setconsys()
                    ' Reads FrmFlagShow through setconsys; a row for Form_sanad_h with this code
                    ' means the document is held open, and the message shows NameKarbar from the
                    ' first row.
                    Sda.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =" & Val(t4.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
                    Sda.SelectCommand.CommandType = CommandType.Text
                    ' A failed Fill is ignored; the "sanad1" table then does not exist, and the
                    ' lookup on the next line throws into the outer Catch.
                    Try
                        Sda.Fill(Ds, "sanad1")
                    Catch ex As Exception

                    End Try
                    If Ds.Tables("sanad1").Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, " سند شماره " & t4.Text & " توسط کاربر " & Trim(Ds.Tables("sanad1").Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    Dim dt_code_s As New DataTable
                    dt_code_s = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(t4.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                    ' When no sanad1 row matches t4 in this scope, the handler exits without a
                    ' message.
                    If dt_code_s.Rows.Count < 1 Then
                        Exit Sub
                    End If
                    ' When sabt_m is True, only an information message is shown and nothing is
                    ' deleted.
                    If dt_code_s.Rows(0)(0) = True Then
                        Pmsgbox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        Dim ans As DialogResult
                        ' Nothing changes unless the user answers Yes.
                        ans = Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        If ans = Windows.Forms.DialogResult.Yes Then
                            Dim Cmd_del As New SqlClient.SqlCommand
                            Cmd_del.Connection = setcon()
                            ' Both commands share one connection and transaction, so the sanad2
                            ' deletion and the darkhast1 unlink commit or roll back together.
                            Dim tr As SqlTransaction = Cmd_del.Connection.BeginTransaction()
                            Cmd_del.Transaction = tr
                            ' Deletes only sanad2 rows for this document whose sh_atf equals t1
                            ' and whose noe_atf matches the literal passed through toPersianSQL.
                            Cmd_del.CommandText = " delete from  sanad2  where code_s=" & Val(t4.Text) & " and  sh_atf=@sh_atf and  " & toPersianSQL(" noe_atf=N'درخواست' ") & " and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            Cmd_del.CommandType = CommandType.Text
                            Cmd_del.Parameters.AddWithValue("@sh_atf", t1.Text)

                            Dim Cmd_up As New SqlClient.SqlCommand
                            Cmd_up.Connection = Cmd_del.Connection
                            Cmd_up.Transaction = tr
                            ' Setting sanad to an empty string removes the link from this
                            ' darkhast1 record to the document.
                            Cmd_up.CommandText = " update darkhast1 set sanad=@sanad where code_d=@code_d and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            Cmd_up.CommandType = CommandType.Text
                            Cmd_up.Parameters.AddWithValue("@sanad", "")
                            Cmd_up.Parameters.AddWithValue("@code_d", t1.Text)
                            Try
                                Cmd_del.ExecuteNonQuery()
                                Cmd_up.ExecuteNonQuery()
                                tr.Commit()
                            Catch ex As Exception
                                ' After a rollback the handler exits, so t4 keeps its value and
                                ' set_sabt is not called.
                                tr.Rollback()
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End Try

                            ' t4 is cleared only after a successful commit, and set_sabt then
                            ' refreshes the form.
                            t4.Text = ""
                            set_sabt()
                        End If
                    End If
                Else
                    Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    set_sabt()
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
            Try
                ' Clears the grid's current cell; any exception is ignored.
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' The document form opens only when t4 holds a positive code. The Visible check avoids
        ' calling ShowDialog on a form already on screen, which WinForms rejects.
        If Val(t4.Text) > 0 Then
            If Not Form_sanad_ha1a.Visible Then
                Form_sanad_ha1a.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Printing needs a linked document; a zero or blank t4 shows a message and stops.
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dsdaryaft As New DataSetDaryaft
        Dim i As Integer

        ' Adds one report row per grid row, numbered from 1 with i + 1.
        For i = 0 To DataGridView1.Rows.Count - 1
            Dim name_goroh As String = ""
            ' Maps the numeric code in cell 9 to a label: 1, 2, 3 and 0 each get their own text,
            ' and any other value leaves name_goroh empty.
            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 1 Then
                name_goroh = "هزینه ای"
            End If

            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 2 Then
                name_goroh = "تملک دارایی های سرمایه ای"
            End If
            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 3 Then
                name_goroh = "تملک دارای های مالی"
            End If
            If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 0 Then
                name_goroh = "تعهدات قطعی  شده سنواتی"
            End If
            Dim dt_Bud As New DataTable
            Dim Val_Bud As Double = 0

            ' Sums mab over darkhast2 rows whose codes match cells 8 to 17 of this grid row and
            ' whose code_d is not greater than t1, so the total covers this record and the earlier
            ' ones in scope. t1 has its quotes doubled before it goes into the literal.
            dt_Bud = objDbfunctions.FunQry("select sum(mab)  from darkhast2  where code_g='" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "' and  code_k='" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' and   code_m='" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "' and   code_t2='" & Val(DataGridView1.Rows(i).Cells(12).Value.ToString) & "'  and code_goroh='" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "' and code_zirgoroh='" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "'  and code_m1='" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "'   and code_m2='" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "'  and code_m3='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'     and   code_d<='" & t1.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            ' SUM over no matching rows still returns one row holding NULL; ToString then gives ""
            ' and Val gives 0, so Val_Bud stays 0.
            If dt_Bud.Rows.Count > 0 Then
                Val_Bud = Val(dt_Bud.Rows(0)(0).ToString)
            End If
            ' Column order is: row number, label, cells 3 and 4 as trimmed text, cell 6 as a
            ' number, the cumulative sum, then cell 5.
            dsdaryaft.Tables("Darkhast").Rows.Add(i + 1, name_goroh, DataGridView1.Rows(i).Cells(3).Value.ToString.Trim, DataGridView1.Rows(i).Cells(4).Value.ToString.Trim, Val(DataGridView1.Rows(i).Cells(6).Value.ToString.Trim), Val_Bud, DataGridView1.Rows(i).Cells(5).Value.ToString.Trim)

        Next
        Dim doc As New Darkhast
        doc.SetDataSource(dsdaryaft)
        ' chap_samat is True only while seting formats the report, and is reset straight after.
        chap_samat = True
        seting(doc)
        chap_samat = False

        ' The report header parameters come from the form fields t1, t2 and t5 and from the shared
        ' salmali and name_shercat values.
        doc.SetParameterValue("shomare", t1.Text.Trim)
        doc.SetParameterValue("date", t2.Text.Trim)
        doc.SetParameterValue("sal", salmali)
        doc.SetParameterValue("mab", t5.Text.Trim)
        doc.SetParameterValue("name_sh", name_shercat)

        ' The viewer on Form_gozaresh gets the filled report, which is then shown modally.
        Form_gozaresh.CrystalReportViewer1.ReportSource = doc

        Form_gozaresh.ShowDialog()
    End Sub

End Class
