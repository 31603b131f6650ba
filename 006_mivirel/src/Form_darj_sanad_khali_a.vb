' Opens a gap of blank document numbers for the current codesalmali. The user types a starting
' number in TextBox1 and a count in TextBox3, and ButtonX1 raises every document numbered above
' the start by that count. Before the shift, shariyed refuses the run if a document at or above
' the start has falag '1', and a max(code_s) check refuses any shift past 999999. The shift runs
' in one transaction on Form_voroda.con and rewrites the number in sanad1, sanad2 and every listed
' table that stores a document number. Closing the form by any route calls Form_moro_asnad_a.bar.
Imports System.Data.SqlClient

Public Class Form_darj_sanad_khali_a

    ''' <summary>
    ''' Built from the trimmed text of Form_main.TextBox1 when this form instance is created. The
    ''' queries below use Form_voroda.con instead.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the form is shown, both inputs are emptied and focus goes to the start number, so
    ''' values from an earlier use never carry over.
    ''' </summary>
    Private Sub Form_darj_sanad_khali_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.ActiveControl = TextBox1
        TextBox1.Clear()
        TextBox3.Clear()
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both inputs. Any key IsNumeric rejects, except Backspace, is swallowed by
    ''' replacing it with Chr(0). Pasted text is not filtered here, which is why later code reads
    ''' the boxes through Val.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox3.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)

    End Sub

    ''' <summary>
    ''' Enter or Down moves to the count box. F1 opens Form_entakhab_shand_a modally, so this
    ''' handler waits until that dialog closes.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox3
        If e.KeyCode = Keys.F1 Then Form_entakhab_shand_a.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter or Down moves to the run button and Up goes back to the start number, giving
    ''' keyboard-only entry.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = ButtonX1
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox1

    End Sub
    ''' <summary>
    ''' Returns 2 if any sanad1 row for this codesalmali has code_s at or above the start number and
    ''' falag '1', otherwise 1. ButtonX1_Click subtracts 1, so 0 means the shift may go ahead and 1
    ''' means it is blocked.
    ''' </summary>
    Private Function shariyed() As Integer
        Dim shariyedi As Integer = 0

        Dim sqlAdapter1 As New SqlClient.SqlDataAdapter
        Dim DataSet1 As New DataSet
        sqlAdapter1.SelectCommand = New SqlClient.SqlCommand
        sqlAdapter1.SelectCommand.Connection = Form_voroda.con
        ' The start number is put through Val and pasted into the SQL as a quoted literal. Only
        ' the codesalmali value is sent as a parameter.
        sqlAdapter1.SelectCommand.CommandText = "SELECT falag  FROM sanad1 where salmali=@salmali and  (code_s  >= '" & Val(TextBox1.Text) & "') and falag='1'    "
        ' A Nothing codesalmali is sent as an empty string. The same substitution is made in every
        ' parameterised query in this file.
        sqlAdapter1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        sqlAdapter1.SelectCommand.CommandType = CommandType.Text
        ' Fill opens the connection itself if it is closed and closes it again afterwards, so this
        ' works whatever state Form_voroda.con is in.
        sqlAdapter1.Fill(DataSet1, "anbar")
        If DataSet1.Tables("anbar").Rows.Count > 0 Then
            shariyedi = 2
        Else
            shariyedi = 1
        End If
        DataSet1 = Nothing
        Return shariyedi
    End Function

    ''' <summary>
    ''' Runs however the form closes: Button18, ButtonX2, the window close box, or the Me.Close
    ''' after a successful shift.
    ''' </summary>
    Private Sub Form_darj_sanad_khali_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form_moro_asnad_a.bar()

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim sharyedi As Integer = 0
        ' Maps shariyed's 1 or 2 to Case 0 (free to shift) or Case 1 (blocked). No other value can
        ' reach the Select.
        sharyedi = shariyed() - 1
        Select Case sharyedi
            Case 0
                ' Both boxes must hold something after trimming. A count that Val reads as 0 still
                ' passes this test.
                If Trim(TextBox1.Text) <> "" And Trim(TextBox3.Text) <> "" Then

                    Dim adad_sanad As Integer
                    Try
                        ' The highest number for the whole year is used, not just those above the
                        ' start, because that document is the one the shift pushes furthest. Any
                        ' failure here, including a conversion error, is treated as 0.
                        adad_sanad = Val(objDbfunctions.FunQry("select max(code_s) from sanad1 where salmali=" & codesalmali & "", ClsFunction.DataType.Int16).ToString)
                    Catch ex As Exception
                        adad_sanad = 0
                    End Try

                    ' Six digits is the ceiling. For example, a maximum of 999990 with a count of
                    ' 15 gives 1000005, which is refused before any row changes; a count of 9
                    ' gives exactly 999999 and is allowed.
                    If adad_sanad + Val(TextBox3.Text) > 999999 Then

                        Pmsgbox.ShowMessage(PMSgBox.MsgType.TypeOK, "شماره سند از شش رقم بیشتر می شود", "خطا ", System.Windows.Forms.MessageBoxButtons.OK _
                            , Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1 _
                            , Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Select

                    End If


                    ' Nothing is written unless the user answers Yes. Any other answer leaves the
                    ' data untouched and keeps the form open.
                    If Pmsgbox.ShowMessage(PMSgBox.MsgType.TypeOK, "آیا می خواهید اسناد خالی درج شوند؟ ", "پیغام ", System.Windows.Forms.MessageBoxButtons.YesNo _
                        , Windows.Forms.MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button1 _
                        , Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                        Dim sqlAdapter1 As New SqlClient.SqlDataAdapter
                        Dim DataSet1 As New DataSet
                        sqlAdapter1.SelectCommand = New SqlClient.SqlCommand
                        sqlAdapter1.SelectCommand.Connection = Form_voroda.con
                        ' Strictly greater than the start, so the start document keeps its number
                        ' and the blank range begins right after it. Rows come back in ascending
                        ' code_s order, which the reverse loop below relies on. If no rows
                        ' qualify, the If below is skipped: nothing is written, no message appears
                        ' and the form stays open.
                        sqlAdapter1.SelectCommand.CommandText = "SELECT code_s  FROM sanad1 where salmali=@salmali and  (code_s  > '" & Val(TextBox1.Text) & "') order by code_s   "
                        sqlAdapter1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        sqlAdapter1.SelectCommand.CommandType = CommandType.Text
                        sqlAdapter1.Fill(DataSet1, "anbar")
                        If DataSet1.Tables("anbar").Rows.Count > 0 Then
                            ' BeginTransaction needs Form_voroda.con to be open at this point. The
                            ' earlier Fill calls leave the connection in whatever state they found
                            ' it.
                            Dim tran As SqlTransaction = Form_voroda.con.BeginTransaction()
                            Try
                            ' Walks from the highest number down so a raised number never lands on
                            ' one not yet moved. With 5, 6, 7 and a count of 2, the order is 7→9,
                            ' 6→8, 5→7. In ascending order, 5 would become 7, and the later update
                            ' for 7 would then move both rows to 9.
                            For i As Integer = DataSet1.Tables("anbar").Rows.Count - 1 To 0 Step -1

                                ' One command object carries every statement for this row. @old
                                ' holds the trimmed original number and @salmali limits each
                                ' update to the current year.
                                Dim cmmand As New SqlClient.SqlCommand
                                cmmand.Connection = Form_voroda.con
                                cmmand.Transaction = tran
                                cmmand.Parameters.AddWithValue("@old", Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString))
                                cmmand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                                ' New number = Val(old) + Val(count), written as a quoted literal.
                                ' For example, old '12' with count 3 becomes '15'.
                                cmmand.CommandText = " update sanad1 set code_s='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where code_s=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                ' Header rows in sanad1 and line rows in sanad2 are both
                                ' renumbered, so lines stay attached to their document.
                                cmmand.CommandText = " update sanad2 set code_s='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where code_s=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                ' Each invoice and voucher table keeps its own document-number
                                ' column, named sh_sanad or sanad. Each one is rewritten with the
                                ' same old-to-new mapping.
                                cmmand.CommandText = " update factor_kharid1 set sh_sanad='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sh_sanad=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update factor_forosh1 set sanad='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update factor_b_kharid1 set sh_sanad='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sh_sanad=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update factor_b_forosh1 set sh_sanad='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sh_sanad=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update havala_masraf_dakhali1 set sanad='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update daryaft1 set sanad='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                ' This update matches the stored value against Val of the old
                                ' number as a quoted literal, not the trimmed @old text used by
                                ' the other statements.
                                cmmand.CommandText = " update pardakht1 set sanad='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad='" & Val(DataSet1.Tables("anbar").Rows(i).Item(0).ToString) & "' and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                ' Several tables store a document number in more than one column,
                                ' one column per stage. Each column gets its own update so that
                                ' every stage reference follows the document.
                                cmmand.CommandText = " update chek_nazde_sandog set sanad_daryaft='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_daryaft=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_nazde_bank set sanad_daryaft='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_daryaft=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_nazde_bank set sanad_darjaryan='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_darjaryan=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vagozarshode_moshtary set sanad_daryaft='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_daryaft=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vagozarshode_moshtary set sanad_pay='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_pay=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vosoly_moshtary set sanad_daryaft='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_daryaft=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vosoly_moshtary set sanad_darjaryan='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_darjaryan=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vosoly_moshtary set sanad_nagde='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_nagde=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vosoly_moshtary set sanad_vosol='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_vosol=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_bargashty set sanad_daryaft='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_daryaft=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_bargashty set sanad_darjaryan='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_darjaryan=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_bargashty set sanad_pardakht='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_pardakht=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_bargashty set sanad_bargasht='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_bargasht=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vosolnashode_shercat set sanad_pay='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_pay=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vosolshode_shercat set sanad_pay='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_pay=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_vosolshode_shercat set sanad_vosol='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_vosol=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_bargashty_shercat set sanad_pay='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_pay=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                                cmmand.CommandText = " update chek_bargashty_shercat set sanad_bargasht='" & (Val(Trim(DataSet1.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)) & "' where sanad_bargasht=@old and salmali=@salmali"
                                cmmand.CommandType = CommandType.Text
                                cmmand.ExecuteNonQuery()

                            Next
                                ' The commit happens only after every row and every table has been
                                ' updated, so the renumbering is all or nothing.
                                tran.Commit()
                            Catch
                                ' Any failure rolls back all changes made so far and rethrows the
                                ' error. The success message and the Close below are then skipped,
                                ' and the form stays open.
                                tran.Rollback()
                                Throw
                            End Try
                            Pmsgbox.ShowMessage(PMSgBox.MsgType.TypeOK, "سند خالی ایجاد شد", "پیغام ", System.Windows.Forms.MessageBoxButtons.OK _
                            , Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1 _
                            , Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            ' Closing triggers FormClosed, which calls Form_moro_asnad_a.bar.
                            Me.Close()
                        End If

                    End If
                Else
                    ' Shown when either box is blank after trimming. Nothing is queried beyond
                    ' shariyed.
                    Pmsgbox.ShowMessage(PMSgBox.MsgType.TypeOK, "لطفا اطلاعات را صحیح وارد کنید", "خطا ", System.Windows.Forms.MessageBoxButtons.OK _
                            , Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1 _
                            , Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If

            Case 1
                ' Reached when shariyed found a falag '1' row at or above the start number. The
                ' message names the start number, and nothing is changed.
                Pmsgbox.ShowMessage(PMSgBox.MsgType.TypeOK, "از اسناد بعد از شماره " & Trim(TextBox1.Text) & "  توسط کاربر دیگری باز شده است ", "خطا ", System.Windows.Forms.MessageBoxButtons.OK _
                            , Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1 _
                            , Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Select
    End Sub

    ''' <summary>
    ''' Closes without changes. FormClosed still calls Form_moro_asnad_a.bar.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub
End Class
