' Saves and reverses a payment form against accounting documents, with a Save button, a reversal
' button (ToolStripButton3) and a document viewer. sabt checks the state, validates, writes the
' form through insert and sabt1, then stamps the date into pardakht2. b_sabt undoes the posting by
' deleting the matching sanad2 rows and clearing the sanad link in pardakht1. The enabled state of
' the toolbar buttons is the shared mode switch between the two paths: each path flips it when it
' succeeds, and each refuses to run when its own button is disabled. Every SQL statement here is
' filtered by salmali and the five code fields from set_data.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    Private Sub sabt()

        ' After a save with noepay other than 1, this button is disabled, so a second click does
        ' nothing until b_sabt enables it again.
        If Me.SaveToolStripButton.Enabled = False Then Exit Sub

        If Form_Main_mali_a1.TestDaryaft() = False Then

            Exit Sub

        End If
        ' When test_shabake fails, the message shows the t1 code and namekarbar, and the form
        ' switches to the first tab so t1 can take focus.
        If test_shabake() = False Then

            PmsgBox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Tab2.SelectedTabIndex = 0 : Me.t1.Focus()
            Exit Sub
        End If

        Dim dt1 As New DataTable
        ' Any sanad row for the current scope whose noe is noepay or '2' blocks the save. For
        ' example, with noepay=1 a row with noe '1' or '2' stops it.
        dt1 = objDbfunctions.FunQry("select  * from  sanad where  (noe='" & noepay & "'  or noe='2') " _
                                    & " AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " _
                                            & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            PmsgBox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' Commits a pending grid cell edit so that sabt_ereor and insert read the edited
            ' value. Any error from this is ignored.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' If validation returns False, the method stops before anything is written.
        If Me.sabt_ereor() = False Then Exit Sub
       
        ' Val reads leading digits, so empty or non-numeric text gives 0 and insert is skipped,
        ' while "12abc" gives 12. If insert fails, the message is shown and sabt1 never runs.
        If Val(Me.t17.Text) > 0 Then
            Try
                insert()
            Catch ex As Exception
                PmsgBox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If


        ' sabt1 runs whether or not insert ran.
        sabt1()

        ' The date from t2 is trimmed and its single quotes are doubled. The target rows are the
        ' ones with code_d = Val(t1) and noe = noepay.
        objDbfunctions.FunQry(" update pardakht2 set  date_daryaft='" & Replace(Trim(t2.Text), "'", "''") & "' " _
                              & " where code_d=" & Val(t1.Text) & " and salmali='" & set_data.id_salmali & "' and  noe='" & noepay & "'  " _
                                    & " and code_a='" & set_data.code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " _
                                            & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' If this second check fails, the method exits after the writes are done and the toolbar
        ' stays unchanged.
        If Form_Main_mali_a1.TestDaryaft() = False Then
            Exit Sub
        End If

        ' For noepay 1 the document dialog opens. For other values the toolbar moves into saved
        ' mode: Save off, reversal on, ToolStripButton1 off.
        If noepay = 1 Then
            Form_sabt_sanada.ShowDialog()
        Else
            Me.SaveToolStripButton.Enabled = False
            Me.ToolStripButton3.Enabled = True
            Me.ToolStripButton1.Enabled = False
        End If
       

    End Sub


    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        Call sabt()
    End Sub

    Private Sub b_sabt()
        ' Same guard as in sabt, applied to the reversal button.
        If Me.ToolStripButton3.Enabled = False Then Exit Sub

        Dim dt1 As New DataTable
        ' The closed-accounts check runs before the lock check here, the reverse of the order in
        ' sabt.
        dt1 = objDbfunctions.FunQry("select  * from  sanad where  (noe='" & noepay & "'  or noe='2') " _
                                    & " AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " _
                                            & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            PmsgBox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If test_shabake() = False Then

            ' Unlike sabt, a lock failure here only focuses t1 and does not switch tabs.
            PmsgBox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Me.t1.Focus()
            Exit Sub
        End If

        Try

            If Trim(Me.t4.Text) <> "" Or noepay <> 1 Then


                Dim SDA As New SqlDataAdapter
                Dim dbDataSet As New DataSet

                SDA.SelectCommand = New SqlClient.SqlCommand


                ' Reads FrmFlagShow through setconsys rather than setcon. Any row for Form_sanad_h
                ' with this document code means the document is open, and the NameKarbar of the
                ' first row is reported.
                SDA.SelectCommand.Connection = ClsFunction.setconsys()
                SDA.SelectCommand.CommandText = " select * from FrmFlagShow where FrmName='Form_sanad_h'  and code =" & Val(Me.t4.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " _
                                            & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

                SDA.SelectCommand.CommandType = CommandType.Text
                Try
                    SDA.Fill(dbDataSet, "sanad1")
                Catch ex As Exception
                    PmsgBox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try


                If dbDataSet.Tables("sanad1").Rows.Count > 0 Then
                    PmsgBox.ShowMessage(1, " سند شماره " & t4.Text & " توسط کاربر " + Trim(dbDataSet.Tables("sanad1").Rows(0).Item("NameKarbar").ToString) + " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                Dim dt10 As New DataTable
                ' Reads the sabt_m flag of the sanad1 header whose code_s equals t4.
                dt10 = objDbfunctions.FunQry("select sabt_m from sanad1 where  code_s =" & Val(Me.t4.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " _
                                            & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                ' With no header row there is nothing to reverse. For noepay other than 1 the
                ' toolbar returns to unsaved mode before the exit.
                If dt10.Rows.Count < 1 Then

                        If noepay <> 1 Then
                            Me.SaveToolStripButton.Enabled = True
                            Me.ToolStripButton3.Enabled = False
                            Me.ToolStripButton1.Enabled = True

                        End If

                        Exit Sub
                End If

                    ' A document with sabt_m True must be reversed first, so only a message is
                    ' shown and nothing changes.
                    If dt10.Rows(0).Item(0) = True Then
                        PmsgBox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Else 'اگر قبلا سندهای فرم فوق ثبت شده باشد

                        ' Only a Yes answer deletes anything.
                        If PmsgBox.ShowMessage(1, "آیا می خواهید فرم شماره " & Me.t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                            Dim Comm0 As New SqlClient.SqlCommand
                            Comm0.Connection = ClsFunction.setcon()
                            Comm0.CommandText = " delete from  sanad2  where code_s=" & Val(Me.t4.Text) & " and  sh_atf=@sh_atf and  " & ClsFunction.toPersianSQL(" noe_atf=N'پرداخت' ") & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " _
                                            & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

                            Comm0.CommandType = CommandType.Text
                            Comm0.Parameters.AddWithValue("@sh_atf", Me.t1.Text)
                            Comm0.ExecuteNonQuery()

                            Dim Comm10 As New SqlClient.SqlCommand
                            Comm10.Connection = ClsFunction.setcon()
                            ' Sets the sanad column of the pardakht1 row for this form to an empty
                            ' string, which removes its link to the document.
                            Comm10.CommandText = " update pardakht1 set sanad=@sanad where code_d=@code_d and salmali='" & set_data.id_salmali & "' " _
                                          & " and code_a='" & set_data.code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " _
                                            & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

                            Comm10.CommandType = CommandType.Text
                            Comm10.Parameters.AddWithValue("@sanad", "")
                            Comm10.Parameters.AddWithValue("@code_d", Me.t1.Text)
                            ' If this update fails, the message is shown and the method exits
                            ' before t4 is cleared and the buttons change.
                            Try

                                Comm10.ExecuteNonQuery()
                            Catch ex As Exception
                                PmsgBox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End Try

                            Me.t4.Text = ""
                            If noepay <> 1 Then
                                Me.SaveToolStripButton.Enabled = True
                                Me.ToolStripButton3.Enabled = False
                                Me.ToolStripButton1.Enabled = True


                            End If

                        End If


                    End If

            Else
                PmsgBox.ShowMessage(1, " فرم شماره " & Me.t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        Catch ex As Exception
            PmsgBox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


        Try
            ' Clears the grid selection and ignores any error. Paths that leave through Exit Sub
            ' skip this step.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try


    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call b_sabt()
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' Val of a blank t4 is 0, so the viewer opens only for a positive document code, and only
        ' if it is not already visible.
        If Val(t4.Text) > 0 Then
            If Form_sanad_ha1a.Visible = False Then
                Form_sanad_ha1a.ShowDialog()

            End If

        End If
    End Sub


End Class
