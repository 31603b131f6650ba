' Inserts a run of empty receipt or payment sheet numbers into the current fiscal year's
' numbering. The user enters a start number in TextBox1 and a count in TextBox3. The selected tab
' on Form_moro_daryaft_pardakhta decides whether receipts (daryaft) or payments (pardakht) are
' affected. shariyed first checks that no sheet from the start number onward has falag='1'.
' Button1_Click then shifts every later sheet number up by the count in each linked table, inside
' one transaction on Form_voroda.con, and refreshes the list form.
Imports System.Data.SqlClient
Imports System.Data

Public Class Form_darg_dar_pay
    ''' <summary>
    ''' Built from the connection-string text held in Form_main.TextBox1 when this form is created;
    ''' the queries below use Form_voroda.con instead.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Button18 and ButtonX2 both close the form without changing anything.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click, ButtonX2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs each time the form is shown: it puts the cursor in the start-number box and empties
    ''' both inputs, so values from an earlier use never carry over.
    ''' </summary>
    Private Sub Form_darj_sanad_khali_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        With Me
            .ActiveControl = TextBox1
        End With
        TextBox1.Clear()
        TextBox3.Clear()

        Try
            
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shared by both inputs: only digits and Backspace reach the box, and any other key has its
    ''' KeyChar replaced so it is not typed.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox3.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves from the start number to the count field.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            With Me
                .ActiveControl = TextBox3
            End With
        End If
        If e.KeyCode = Keys.F1 Then
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves on to the confirm button, and Up returns to the start-number box.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            With Me
                .ActiveControl = Button1
            End With
        End If
        If e.KeyCode = Keys.Up Then
            With Me
                .ActiveControl = TextBox1
            End With
        End If
        If e.KeyCode = Keys.F1 Then
        End If
    End Sub
    'tedad sanad haye bad az sanad khali ya mored nazar ra chak mikonad
    Private Function shariyed() As Integer
        ' Returns 2 when any sheet numbered at or above the start number carries falag='1', and 1
        ' otherwise; Button1_Click refuses to renumber on 2. The check uses >=, so the start sheet
        ' itself counts, while the shift later uses >.
        Dim tedad As Integer
        tedad = 0

        Dim dput As New SqlDataAdapter
        Dim dset As New DataSet
        dput.SelectCommand = New SqlCommand
        dput.SelectCommand.Connection = Form_voroda.con
        ' TabItem1 is the receipts view, checked against daryaft1.code_d; TabItem2 is the payments
        ' view, checked against pardakht1.code_p.
        If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem1" Then 'moro dariaft
            dput.SelectCommand.CommandText = "SELECT falag  FROM  daryaft1 where salmali=@salmali and  (code_d  >= @code) and falag='1'    "
        End If
        If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem2" Then 'ِmoro parkdaht
            dput.SelectCommand.CommandText = "SELECT falag  FROM  pardakht1 where salmali=@salmali and  (code_p  >= @code) and falag='1'    "
        End If
        ' When codesalmali is Nothing, an empty string is passed in its place so the parameter
        ' still has a value.
        dput.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' Val followed by CStr normalises the typed text, so "0012" is sent as "12".
        dput.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
        dput.SelectCommand.CommandType = CommandType.Text
        dput.Fill(dset, "anbar")
        ' Only whether rows exist matters here; their values are never read.
        If dset.Tables("anbar").Rows.Count > 0 Then
            tedad = 2
        Else
            tedad = 1
        End If
        dset = Nothing
        Return tedad
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Both the start number and the count must be non-blank; otherwise the error at the end of
        ' this handler is shown.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox3.Text) <> "" Then
            Dim dput As New SqlDataAdapter
            Dim dset As New DataSet
            ' 1 means no flagged sheet follows the start, so renumbering may go ahead after the
            ' user confirms; 2 shows an error and changes nothing.
            Select Case shariyed()
                Case 1 'bad az sanad khali ya vared sanad hich seri sanad bazi nadrad

                    If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه های خالی درج شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                        dput.SelectCommand = New SqlCommand
                        dput.SelectCommand.Connection = Form_voroda.con
                        If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem1" Then 'moro dariaft
                            Dim shomare_max As Integer
                            Try
                                ' Takes the highest receipt number in this fiscal year. A failed
                                ' query, or an empty result that Val turns into 0, makes the
                                ' maximum 0.
                                shomare_max = Val(objDbfunctions.FunQry("select max(code_d) from daryaft1 where salmali=" & codesalmali & "", ClsFunction.DataType.Int16).ToString)

                            Catch ex As Exception
                                shomare_max = 0

                            End Try
                            ' Stops before any update if shifting would pass six digits; for
                            ' example, a maximum of 999998 plus a count of 5 gives 1000003, which
                            ' is over 999999.
                            If shomare_max + Val(TextBox3.Text) > 999999 Then
                                Pmsgbox.ShowMessage(1, "شماره برگه از شش رقم بیشتر می شود", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If

                            ' Uses a strict >, so the start sheet keeps its number. With start 10
                            ' and count 3, sheets 11 and 12 become 14 and 15, leaving 11 to 13
                            ' empty.
                            dput.SelectCommand.CommandText = "SELECT code_d  FROM daryaft1 where salmali=@salmali and  (code_d  > @code) order by code_d   "
                            dput.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            dput.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
                            dput.SelectCommand.CommandType = CommandType.Text
                            dput.Fill(dset, "anbar")
                            If dset.Tables("anbar").Rows.Count > 0 Then
                                ' Every update for every sheet shares this transaction, so either
                                ' all sheets and their references move or none do.
                                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                                Try
                                ' Walks from the highest number down. Going upward, old 11 moved
                                ' to 12 would later be matched again by the "where ...=@old"
                                ' updates for 12 and merged into 13. Going downward, each target
                                ' number is already free.
                                For i As Integer = dset.Tables("anbar").Rows.Count - 1 To 0 Step -1
                                    Dim dput_vagozari As New SqlCommand

                                    dput_vagozari.Connection = Form_voroda.con
                                    dput_vagozari.Transaction = tr
                                    ' The new number is the trimmed old number plus the count; for
                                    ' example, " 12" with a count of 3 gives "15".
                                    dput_vagozari.Parameters.AddWithValue("@new", CStr(Val(Trim(dset.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)))
                                    dput_vagozari.Parameters.AddWithValue("@old", Trim(dset.Tables("anbar").Rows(i).Item(0).ToString))
                                    dput_vagozari.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

                                    ' The same command object runs once per table with the same
                                    ' @new, @old and @salmali values. It moves the header row and
                                    ' every receipt reference: detail rows, sanad2 links whose
                                    ' noe_atf marks a receipt, and the cheque tables.
                                    dput_vagozari.CommandText = " update daryaft1 set code_d=@new where code_d=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update daryaft2 set code_d=@new where code_d=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update sanad2 set sh_atf=@new where sh_atf=@old and noe_atf='دريافت' and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_nazde_sandog set daryaft=@new where daryaft=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_nazde_bank set daryaft=@new where daryaft=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_vagozarshode_moshtary set daryaft=@new where daryaft=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_vosoly_moshtary set dryaft=@new where dryaft=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_bargashty set daryaft=@new where daryaft=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()



                                Next
                                    ' Committed only after every sheet has been moved.
                                    tr.Commit()
                                Catch
                                    ' On any failure all updates are undone and the exception is
                                    ' rethrown, so the success message and the close below are
                                    ' skipped.
                                    tr.Rollback()
                                    Throw
                                End Try
                                ' Refreshes the receipts list on the browsing form so it shows the
                                ' new numbers.
                                Form_moro_daryaft_pardakhta.data_show() 'barname khali ra beroz rasani mikonad

                            End If

                        End If

                        ' The payment branch mirrors the receipt one. It uses pardakht1 to
                        ' pardakht3, sanad2 links marked as payments, and the cheque columns pay
                        ' or pardakht; the tab name makes it exclusive with the receipt branch.
                        If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem2" Then 'moro parkdht                            
                            Dim shomare_max As Integer
                            Try
                                ' Same rule as for receipts: the maximum of code_p for this fiscal
                                ' year, and 0 when the query fails.
                                shomare_max = Val(objDbfunctions.FunQry("select max(code_p) from pardakht1 where salmali=" & codesalmali & "", ClsFunction.DataType.Int16).ToString)

                            Catch ex As Exception
                                shomare_max = 0

                            End Try
                            ' The same six-digit limit, checked before any payment row is touched.
                            If shomare_max + Val(TextBox3.Text) > 999999 Then
                                Pmsgbox.ShowMessage(1, "شماره برگه از شش رقم بیشتر می شود", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub

                            End If
                            ' Sheets strictly above the start, sorted ascending so the loop below
                            ' can walk them from the top.
                            dput.SelectCommand.CommandText = "SELECT code_p  FROM pardakht1 where salmali=@salmali and  (code_p  > @code) order by code_p   "
                            dput.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            dput.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))
                            dput.SelectCommand.CommandType = CommandType.Text
                            dput.Fill(dset, "anbar")
                            If dset.Tables("anbar").Rows.Count > 0 Then
                                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                                Try
                                ' Runs in descending order for the same reason as the receipt
                                ' loop: no sheet is ever moved onto a number a later sheet still
                                ' holds.
                                For i As Integer = dset.Tables("anbar").Rows.Count - 1 To 0 Step -1
                                    Dim dput_vagozari As New SqlCommand

                                    dput_vagozari.Connection = Form_voroda.con
                                    dput_vagozari.Transaction = tr
                                    dput_vagozari.Parameters.AddWithValue("@new", CStr(Val(Trim(dset.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)))
                                    dput_vagozari.Parameters.AddWithValue("@old", Trim(dset.Tables("anbar").Rows(i).Item(0).ToString))
                                    dput_vagozari.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                                    dput_vagozari.CommandText = " update pardakht1 set code_p=@new where code_p=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update pardakht2 set code_p=@new where code_p=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update pardakht3 set code_p=@new where code_p=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update sanad2 set sh_atf=@new where sh_atf=@old and noe_atf='پرداخت' and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_vagozarshode_moshtary set pay=@new where pay=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_bargashty set pardakht=@new where pardakht=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_bargashty_shercat set pay=@new where pay=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_vosolshode_shercat set pay=@new where pay=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                    dput_vagozari.CommandText = " update chek_vosolnashode_shercat set pay=@new where pay=@old and salmali=@salmali"
                                    dput_vagozari.CommandType = CommandType.Text
                                    dput_vagozari.ExecuteNonQuery()
                                Next
                                    ' Commits the payment renumbering only after every sheet has
                                    ' been shifted; the Catch rolls it all back and rethrows.
                                    tr.Commit()
                                Catch
                                    tr.Rollback()
                                    Throw
                                End Try
                                ' Refreshes the payments list on the browsing form.
                                Form_moro_daryaft_pardakhta.data_show1()

                            End If
                        End If


                        ' Shown whenever the user confirmed and no limit or exception stopped the
                        ' run, including when no sheet followed the start and nothing moved.
                        Pmsgbox.ShowMessage(1, "برگه خالی ایجاد شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Me.Close()
                    End If
                ' Sheets after the start are flagged, so the user is told and the form stays open
                ' for another entry.
                Case 2
                    Pmsgbox.ShowMessage(1, "از برگه های بعد از شماره " & Trim(TextBox1.Text) & "  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End Select
            dset = Nothing
        Else
            ' Reached when either input is blank.
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

    ''' <summary>
    ''' On closing, resets Form_moro_asnad_a.TextBox5 to 1; the Integer is converted implicitly to
    ''' the text "1".
    ''' </summary>
    Private Sub Form_darj_sanad_khali_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Form_moro_asnad_a.TextBox5.Clear()
        Form_moro_asnad_a.TextBox5.Text = 1

    End Sub

End Class
