' Runs a payment-record form whose handlers are tied to its grid, text boxes and toolbar. Most
' grid menu handlers first check that the current grid row is selected. They then set the shared
' Noe value and open one ledger dialog, chosen by which numeric cells of that row are filled. When
' the code box t1 loses focus, the FrmFlagShow table is checked for another user holding the same
' code, and insert runs only if none is found. Other handlers reformat a date box, open settings,
' help, print and attachment dialogs, and renumber stored code_d values. Option Compare Text makes
' every = and <> on strings here case-insensitive.
Option Compare Text
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    Private edite_vabste As Boolean = False
    Public dtab1 As New DataTable
    Public dtab2 As New DataTable
    Public dtab3 As New DataTable
    Public dtab4 As New DataTable
    Public dtab5 As New DataTable
    Private sabtdaramad As Boolean = True

    ''' <summary>
    ''' If the ledger viewer Form_Show_Dafater is already visible, nothing happens. If CurrentCell
    ''' is Nothing, reading Selected throws, and the Catch shows the same "select a row" message.
    ''' Noe is set to 5 before any dialog opens.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then

            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)
                    Exit Sub
                End If
            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
    vbOKOnly)
                Exit Sub
            End Try
            Noe = 5
            ' Val returns 0 for blank or non-numeric text, so an empty cell counts as zero. If
            ' cells 21–24 hold 3, 7, 12, 9, all are positive and the detailed ledger opens.
            If Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) > 0 And _
           Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) > 0 And _
           Val(DataGridView1.CurrentRow.Cells(23).Value.ToString) > 0 And _
           Val(DataGridView1.CurrentRow.Cells(24).Value.ToString) > 0 Then
                If Form_Daftare_Tafsili.Visible = False Then

                    Form_Daftare_Tafsili.ShowDialog()
                    ' Disposing after ShowDialog means the next use of the default instance gets a
                    ' new form, not the old one with its state.
                    Form_Daftare_Tafsili.Dispose()


                End If
            End If
            ' This opens only when cell 24 is exactly 0. For example, 3, 7, 12, 0 opens
            ' Form_Daftare_Moen. A negative cell 24 matches neither branch, so no dialog opens.
            If Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) > 0 And _
          Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) > 0 And _
          Val(DataGridView1.CurrentRow.Cells(23).Value.ToString) > 0 And _
          Val(DataGridView1.CurrentRow.Cells(24).Value.ToString) = 0 Then
                If Form_Daftare_Moen.Visible = False Then
                    Form_Daftare_Moen.ShowDialog()

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Uses the same selection guard. It sets Noe to 3 and opens Form_Daftare_Vabaste1 only when
    ''' cell 26 holds a positive number.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then

            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)
                    Exit Sub
                End If
            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
    vbOKOnly)
                Exit Sub
            End Try
            Noe = 3
            If Val(DataGridView1.CurrentRow.Cells(26).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()


                End If
            End If


        End If
    End Sub

    ''' <summary>
    ''' Same routing as the handler above, but with Noe = 7 and cell 23 deciding whether the
    ''' dependent-account ledger opens.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then

            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)
                    Exit Sub
                End If
            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
    vbOKOnly)
                Exit Sub
            End Try
            Noe = 7
            If Val(DataGridView1.CurrentRow.Cells(23).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()


                End If
            End If


        End If
    End Sub

    ''' <summary>
    ''' Same routing again, with Noe = 8 and cell 30 as the deciding value.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then

            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)
                    Exit Sub
                End If
            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
    vbOKOnly)
                Exit Sub
            End Try
            Noe = 8
            If Val(DataGridView1.CurrentRow.Cells(30).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()


                End If
            End If


        End If
    End Sub

    ''' <summary>
    ''' After each key release, focus stays on t1 and the caret moves to the end, so typing always
    ''' appends.
    ''' </summary>
    Private Sub t1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
        Me.ActiveControl = t1
        t1.SelectionStart = Len(t1.Text)
    End Sub

    ''' <summary>
    ''' Entering this list box sends focus straight to BindingNavigator1, so the list never keeps
    ''' keyboard focus.
    ''' </summary>
    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>
    ''' Works like ToolStripMenuItem3 but reads cells 11–14. Noe is 3, the same value
    ''' ToolStripMenuItem4 uses. When all four cells are positive, the detailed ledger opens. When
    ''' cell 14 is zero, Form_Daftare_Moen opens.
    ''' </summary>
    Private Sub دفتردرآمدچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then

            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)
                    Exit Sub
                End If
            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
    vbOKOnly)
                Exit Sub
            End Try
            Me.Noe = 3
            If Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0 And _
           Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) > 0 And _
           Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) > 0 And _
           Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) > 0 Then
                If Form_Daftare_Tafsili.Visible = False Then

                    Form_Daftare_Tafsili.ShowDialog()
                    Form_Daftare_Tafsili.Dispose()


                End If
            End If
            If Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0 And _
          Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) > 0 And _
          Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) > 0 And _
          Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) = 0 Then
                If Form_Daftare_Moen.Visible = False Then
                    Form_Daftare_Moen.ShowDialog()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the account definition dialog modally, then disposes it so the next open starts fresh.
    ''' The next two handlers do the same for dependent accounts and banks.
    ''' </summary>
    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    Private Sub تعریفحسابوابستهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_tarif_hasab_Vabaste.ShowDialog()
        Form_tarif_hasab_Vabaste.Dispose()
    End Sub

    Private Sub تعریفبانکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_Tarif_Bank.ShowDialog()
        Form_Tarif_Bank.Dispose()
    End Sub

    ''' <summary>
    ''' Same focus redirection as ListBox3.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub
    ''' <summary>
    ''' Returns True when t1 is blank. Otherwise it returns False only if two things hold:
    ''' FrmFlagShow has a row for this form name, this code, this fiscal year and the same
    ''' organisation codes but a different user; and t1 differs from TextBox22. On False, that row's
    ''' NameKarbar is stored in namekarbar for the caller's message. Example: t1 = "45", another
    ''' user's row has code 45, TextBox22 = "12", so the result is False.
    ''' </summary>
    Private Function test_shabake() As Boolean
        Dim res As Boolean = True
        If Not Trim(t1.Text) = "" Then
            Dim utab As New DataTable
            ' Because the code is passed through Val, a non-numeric t1 is looked up as code 0.
            ' Text values are concatenated into the SQL inside single quotes.
            utab = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "' " & _
                                " and   CodeKarbar <>" & set_data.code & " and code =" & Val(t1.Text) & _
                                " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "' " & _
                                " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If utab.Rows.Count > 0 Then
                ' When t1 equals TextBox22, another user's row for that code does not block this
                ' form.
                If Not Trim(t1.Text) = Trim(TextBox22.Text) Then
                    namekarbar = Trim(utab.Rows(0).Item("NameKarbar").ToString)
                    res = False
                End If
            End If

        End If
        Return res
    End Function
    ''' <summary>
    ''' test_shabake must run before the message is built, because it fills namekarbar. On a
    ''' conflict, focus returns to t1 and insert is skipped.
    ''' </summary>
    Private Sub t1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.Leave
        If Not test_shabake() Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, _
  MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
  vbOKOnly)
            t1.Focus()
            Exit Sub


        End If

        ' A blank code never triggers insert, even though test_shabake returns True for blank
        ' input.
        If Not Trim(t1.Text) = "" Then
            Call insert()
        End If

    End Sub

    ''' <summary>
    ''' Needs a selected row and a non-blank check date in cell 4 before the date-change dialog
    ''' opens. Unlike the ledger handlers, it does not check Form_Show_Dafater.
    ''' </summary>
    Private Sub تغییراتتاریختوافقشدهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataGridView1.Rows.Count > 0 Then

            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)
                    Exit Sub
                End If
            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
    vbOKOnly)
                Exit Sub
            End Try
            If Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) = "" Then
                Pmsgbox.ShowMessage(1, "تاریخ چک وارد نشده است", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)
                Exit Sub

            End If

            ' Any exception raised while the dialog is shown or disposed is discarded, and the
            ' grid form stays open.
            Try
                Form_Kh_Takhertarikhdaryafy.ShowDialog()
                Form_Kh_Takhertarikhdaryafy.Dispose()

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Strips slashes, converts with Val and reformats to ####/##/##, filling digits from the
    ''' right. Typing 14020315 gives "1402/03/15", and 14 gives "//14". Setting Text raises this
    ''' handler again, but formatting an already formatted value returns the same string.
    ''' </summary>
    Private Sub t24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t24.TextChanged
        ' If every digit is removed, Format of 0 gives "//", and the Else branch clears the box.
        If Not Trim(t24.Text) = "//" And Not Trim(t24.Text) = "" Then
            t24.Text = Format(Val(Replace(t24.Text, "/", "")), "####/##/##")
            t24.SelectionStart = Len(t24.Text)
        Else
            t24.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' noe_print is set to "m" before print is called.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        noe_print = "m"

        Call print()

    End Sub

    ''' <summary>
    ''' Opens a help page under the folder in set_data.buffer. Any failure to start it is ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Call System.Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2257.htm")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers every pardakht1 code_d for salmali '2', in ORDER BY code_d order, to consecutive
    ''' values from 131. The matching pardakht2 rows with the current noepay are renumbered too.
    ''' Example: stored codes 5, 9 and 20 become 131, 132 and 133.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tab As New DataTable

        tab = objDbfunctions.FunQry("select code_d from pardakht1 where  " & _
        "        salmali='2' ORDER BY code_d ", ClsFunction.DataType.DataTable)
        If tab.Rows.Count > 0 Then


            For i As Integer = 0 To tab.Rows.Count - 1
                ' Detail rows are matched by the old code_d taken from tab and limited to the
                ' current noepay type. The header row with the same old code is updated next.
                ' A temporary negative code is set first so that no old code can clash with a new
                ' number; the second loop sets the final codes.
                objDbfunctions.FunQry("update pardakht2 set  code_d='-" & (i + 1 + 130).ToString & "' where code_d='" & Trim(tab.Rows(i)(0).ToString) & "' and  noe='" & noepay & "'  and salmali='2'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update pardakht1 set  code_d='-" & (i + 1 + 130).ToString & "' where code_d='" & Trim(tab.Rows(i)(0).ToString) & "' and salmali='2' ", ClsFunction.DataType.DataTable)
            Next
            ' Second pass: each temporary negative code, such as -131, becomes its positive value,
            ' 131, in both tables.
            For i As Integer = 0 To tab.Rows.Count - 1
                objDbfunctions.FunQry("update pardakht2 set  code_d='" & (i + 1 + 130).ToString & "' where code_d='-" & (i + 1 + 130).ToString & "' and  noe='" & noepay & "'  and salmali='2'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update pardakht1 set  code_d='" & (i + 1 + 130).ToString & "' where code_d='-" & (i + 1 + 130).ToString & "' and salmali='2' ", ClsFunction.DataType.DataTable)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Val(t4.Text) = 0 means the record has not been saved, so attachments are refused until it
    ''' has a number.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Val(t4.Text) = 0 Then

            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, _
 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
 vbOKOnly)

            Exit Sub

        End If
        Form_zamayemD1.ShowDialog()
        Form_zamayemD1.Dispose()

    End Sub

    ''' <summary>
    ''' After the settings dialog closes, sh is reloaded from samat for the current organisation
    ''' codes. If the kotrol_sh_chek flag is set, sh is replaced by h_ch. Otherwise it keeps the
    ''' kotrol_sh_chek value.
    ''' </summary>
    Private Sub تنضیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنضیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
        sh = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & set_data.code_a & "' " & _
                            " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Byte)
        If sh = True Then
            sh = objDbfunctions.FunQry("select h_ch from samat where code_a='" & set_data.code_a & "' " & _
                            " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Byte)

        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first, so that the controls used by the handlers above exist.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub
End Class
