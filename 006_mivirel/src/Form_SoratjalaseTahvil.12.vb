' A Windows Forms screen for a numbered document: its lines are stored in SoratjalaseTahvil2 and
' its headers in SoratjalaseTahvil1, keyed by code_a (TextBox7), code_g (TextBox1) and noe='b'.
' The insert and delete handlers keep the line numbers in column r contiguous by shifting
' neighbouring rows with one UPDATE per row, then call db_show to reload the grid. Most editing
' handlers first require TextBox1 to match TextBox22, and they change data only while TextBox10 is
' zero. Load sets shartsalmalideh, which every query splices in. Timer1 locks TextBox1 while an
' unregistered document with rows is open, and the navigation buttons check that lock.
Imports System.Data.SqlClient
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts an empty line (tadad and mab_v zero) at the selected row's number, after pushing
    ''' that row and every later row down by one.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' When TextBox1 differs from TextBox22, the message says the code is open by user
        ' namekarbar and nothing is changed; the same check guards the other editing handlers and
        ' both definition dialogs.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است" _
           , "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits any pending cell edit so the grid values read below are current; a failure
            ' here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Trim(TextBox1.Text) <> "" Then
            ' A nonzero TextBox10 means the document is already registered, so only the
            ' information message below is shown and the lines stay untouched.
            If (Val(TextBox10.Text) = 0) Then
                If DataGridView1.Rows.Count > 0 Then
                    Try
                        ' If there is no current row, CurrentRow is Nothing and this line throws;
                        ' the Catch shows the same "select a row" message.
                        If DataGridView1.CurrentRow.Selected = False Then
                            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد" _
                            , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub

                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد" _
                         , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try


                    Dim radif As Integer
                    ' The grid's row count is used as the highest r value in the database, so r is
                    ' assumed to run 1..count without gaps.
                    Dim radif_akhar As Integer = DataGridView1.Rows.Count
                    Dim radif_jari As Integer = DataGridView1.CurrentRow.Cells(0).Value
                    For radif = radif_akhar To radif_jari Step -1

                        Dim command As New SqlClient.SqlCommand
                        command.Connection = Form_voroda.con
                        ' shartsalmalideh is either empty or a fiscal-year filter that already
                        ' ends in "and", which is why it sits directly before code_a.
                        command.CommandText = " update SoratjalaseTahvil2 set r=@r  where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "' " & " and r='" & radif & "'"
                        command.CommandType = CommandType.Text
                        command.Parameters.AddWithValue("@r", radif + 1)
                        command.ExecuteNonQuery()


                    Next

                    Dim commandF As New SqlClient.SqlCommand
                    commandF.Connection = Form_voroda.con
                    ' The new line takes the number the shift just freed (3 in the example above),
                    ' so numbering stays contiguous.
                    commandF.CommandText = "insert into SoratjalaseTahvil2(salmali,code_g,r,tadad,mab_v,code_a,noe)" & _
                        "values(@salmali,@code_g,@r,@tadad,@mab_v,@code_a,@noe)"
                    commandF.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)

                    commandF.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                    commandF.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    commandF.Parameters.AddWithValue("@tadad", 0)
                    commandF.Parameters.AddWithValue("@mab_v", 0)
                    commandF.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                    commandF.Parameters.AddWithValue("@noe", "b")
                    commandF.ExecuteNonQuery()
                    ' Reloads the grid from the database so it shows the new numbering.
                    db_show()
                End If

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت شده است" _
               , "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected line after confirmation, then pulls every later line up by one.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The whole body is inside one Try with an empty Catch, so any exception ends the handler
        ' without a message, and any statements already executed stay in the database.
        Try
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است" _
               , "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            If (Val(TextBox10.Text) = 0) Then
                ' At least two rows are required, so the last remaining line cannot be removed
                ' here.
                If DataGridView1.Rows.Count > 1 Then
                    Try
                        If DataGridView1.CurrentRow.Selected = False Then
                            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد" _
                           , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد" _
                        , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                    If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟" _
               , "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                        Dim commend As New SqlClient.SqlCommand
                        commend.Connection = Form_voroda.con
                        ' Removes only the line with the selected r in this document (same code_g,
                        ' code_a, noe and year filter).
                        commend.CommandText = " delete from SoratjalaseTahvil2 where noe='b' and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'and code_g='" & Val(TextBox1.Text) & "' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " "
                        commend.CommandType = CommandType.Text
                        commend.ExecuteNonQuery()


                        Dim adapter As New SqlClient.SqlDataAdapter
                        Dim ds As New DataSet

                        Dim radif As Integer
                        ' The grid is not reloaded until db_show, so the deleted row's number can
                        ' still be read here. For example, deleting 3 of 5 gives radif_aval = 4
                        ' and radif_akhar = 5.
                        Dim radif_aval As Integer = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) + 1
                        Dim radif_akhar As Integer = DataGridView1.Rows.Count
                        ' This loop must run upward: 4→3 first, then 5→4. Each target number is
                        ' already free when its step runs.
                        For radif = radif_aval To radif_akhar
                            Dim command As New SqlClient.SqlCommand
                            command.Connection = Form_voroda.con
                            command.CommandText = " update SoratjalaseTahvil2 set r=@r  where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "' " & " and r='" & radif & "'"
                            command.CommandType = CommandType.Text
                            command.Parameters.AddWithValue("@r", radif - 1)
                            command.ExecuteNonQuery()


                        Next
                        db_show()

                    End If
                End If

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت شده است" _
               , "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Each key release in TextBox1 calls insert1_aval, as long as the code is not blank.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(TextBox1.Text) <> "" Then
            insert1_aval()
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the form: F2 calls ne, F4 sabt_a, F5 del, F6 print and F8 b_sabt.
    ''' </summary>
    Private Sub me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Keys.F8 Then

            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است" _
           , "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_kala_a.ShowDialog()
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است" _
           , "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the typed character unless it is a digit or Backspace.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Timer1 disables TextBox1 while an unregistered document with lines is open, which also
        ' blocks this navigation.
        If TextBox1.Enabled = False Then Exit Sub

        ' The empty Then branch lets navigation continue when the document is registered, the code
        ' is blank or the grid is empty; otherwise the "not registered" message is shown and the
        ' handler exits.
        If (Trim(TextBox10.Text) <> "") Or Trim(TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' Jumps to the lowest code_g among headers for this code_a and year filter. Any
            ' failure clears TextBox1 instead.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_g) FROM  SoratjalaseTahvil1  where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If TextBox1.Enabled = False Then Exit Sub
        If (Trim(TextBox10.Text) <> "") Or Trim(TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Same rule as the previous button, but jumps to the highest code_g.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_g) FROM  SoratjalaseTahvil1  where  noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        ' Only Enter acts; the order is insert1, focus the grid's first cell, then sabt1.
        If e.KeyCode = Keys.Enter Then

            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است" _
               , "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            insert1()
            Try
                Me.ActiveControl = Me.DataGridView1
                ' Rows(0) throws when the grid is empty; that is swallowed, and sabt1 still runs.
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
            sabt1()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' TextBox1 stays editable only when the document is registered, no code is entered or the
        ' grid has no rows. The check repeats on every tick.
        If (Trim(TextBox10.Text) <> "") Or Trim(TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            TextBox1.Enabled = True
        Else : TextBox1.Enabled = False
        End If
    End Sub

    Private Sub Form_Gabz_Anbar_riyali_amval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shows the extra label, text box, button, group box and grid columns (14–17 of the first
        ' grid, 8–9 of the second) on every load.
        Label8.Visible = True
        TextBox9.Visible = True
        ButtonX6.Visible = True
        Me.DataGridView1.Columns(14).Visible = True
        Me.DataGridView1.Columns(15).Visible = True
        Me.DataGridView1.Columns(16).Visible = True
        Me.DataGridView1.Columns(17).Visible = True
        Me.DataGridView2.Columns(8).Visible = True
        Me.DataGridView2.Columns(9).Visible = True
        GroupBox2.Visible = True
        Try
            ' Switches the shared connection to the warehouse database; if this fails, the error
            ' is ignored and later queries run on whatever database the connection already uses.
            Form_voroda.con.ChangeDatabase(Fensaro.set_data.DatabaseNameAnbar)
        Catch ex As Exception
        End Try
        Dim mydt As New DataTable
        ' The user must have a row in vorod; otherwise Rows(0) throws. If the gabz_amval flag is
        ' false, the form is marked here and closed once it has been shown.
        mydt = CType(objDbfunctions.FunQry("SELECT gabz_amval FROM vorod where code ='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable), DataTable)
        ' Reads the current user's gabz_amval flag from vorod.
        dastresi_gabz_amval = (mydt.Rows(0)(0) <> False)
        shartsalmalideh = ""
        ' When NoeMali is 3, every query is limited to fiscal years whose code_dy matches
        ' Classfrm.code_dy. Otherwise the filter is empty and adds nothing.
        If Fensaro.set_narmafzar.NoeMali = 3 Then shartsalmalideh = "  salmali in(select code from  sal_mali where  code_dy='" & Classfrm.code_dy & "') and  "
    End Sub
    ''' <summary>
    ''' Starts as True and is overwritten in Load from the vorod table.
    ''' </summary>
    Private dastresi_gabz_amval As Boolean = True

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Starts the help program from the help folder under Form_voroda.directory; a launch
            ' failure is ignored.
            System.Diagnostics.Process.Start(Form_voroda.directory & "\help\Page2081.exe")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        ' Any failure, such as having no current row, is swallowed and the card dialog is not
        ' shown.
        Try
            ' new1 runs first so the fields set next are not reset afterwards; BazsaziAmval runs
            ' only after all inputs, including cells 3, 12 and 13 of the current row, are in
            ' place.
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 1

            Form_kardaks_kalaa1.TextBox6.Text = TextBox7.Text
            Form_kardaks_kalaa1.TextBox7.Text = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim
            Form_kardaks_kalaa1.c_g_k = DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim
            Form_kardaks_kalaa1.c_m_k = DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim

            Form_kardaks_kalaa1.BazsaziAmval()
            Form_kardaks_kalaa1.showprint = True

            Form_kardaks_kalaa1.ShowDialog()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' Opens the voucher form only for a positive number in TextBox9.
        If Val(TextBox9.Text) > 0 Then
            calriro.set_data.code_s = Val(TextBox9.Text.Trim)
            calriro.set_data.id_salmali = codesalmali
            calriro.set_data.date_roze = RTrim(Form_main.data1)
            ' All other selector codes are zeroed, so only code_s, the fiscal year and the date go
            ' to the voucher form.
            calriro.set_data.code_b = 0
            calriro.set_data.code_a = 0
            calriro.set_data.code_da = 0
            calriro.set_data.code_dy = 0
            calriro.set_data.code_sh = 0
            Dim frm As New calriro.Form_sanad_ha1a
            frm.ShowDialog()
            ' code_s is reset once the dialog closes, so the next opener does not inherit this
            ' voucher number.
            calriro.set_data.code_s = 0
        End If
    End Sub

    Private Sub Form_Gabz_Anbar_riyali_amvalSanad_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ParentChanged

    End Sub
End Class
