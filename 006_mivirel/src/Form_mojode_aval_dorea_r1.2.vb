' Manages the rows of one code in the mojode_aval_dore table, where each row is identified by code
' (TextBox1), salmali and a row number r shown in grid column 0. Insert and delete from the
' context menu renumber r directly in the database and then call db_show to reload the grid.
' Function keys, toolbar buttons and menu items hand off to sabt, del, ne, b_sabt, print and
' several modal dialogs. Insert, delete, first/last navigation and two of the menu dialogs first
' require TextBox1 to equal TextBox22; otherwise they report that the code is open by namekarbar.
' TextBox10 controls editing: zero leaves the grid editable, anything else makes it read-only, and
' an editable form with rows blocks navigation and closing.
Imports System
Imports System.Data
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class Form_mojode_aval_dorea_r1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the code_a value of every inserted row and the value copied into the kardex form;
    ''' it is enabled only while TextBox10 reads zero.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Supplies the date value of inserted rows; TextBox10_TextChanged disables it in both of its
    ''' branches.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

#Region "راست کلیک محصولات"
    ''' <summary>
    ''' Opens a gap at the selected row's number by shifting it and every later row up by one, then
    ''' inserts a new row into that freed number.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ' A mismatch between TextBox1 and TextBox22 is treated as another user holding the code,
        ' so nothing is changed.
        If (Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text)) Then

            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Try
                ' Commits any pending cell edit before renumbering; a failure is ignored and the
                ' insert continues.
                Me.DataGridView1.EndEdit()
            Catch ex As Exception

            End Try

            ' The grid is writable only when TextBox10 is zero, so a form with a nonzero TextBox10
            ' gets the message below instead.
            If Me.DataGridView1.ReadOnly = False Then
                If Me.DataGridView1.Rows.Count > 0 Then

                    Try
                        ' CurrentRow can be Nothing, which throws; the Catch shows the same
                        ' prompt, so both cases stop here.
                        If Me.DataGridView1.CurrentRow.Selected = False Then
                            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                    Dim c As New SqlClient.SqlCommand
                    Dim c7 As Integer = Me.DataGridView1.Rows.Count
                    ' Column 0 holds the row's r value; the loop below assumes rows are numbered 1
                    ' through Rows.Count with no gaps.
                    Dim current As Integer = Me.DataGridView1.CurrentRow.Cells(0).Value

                    ' Runs from the highest number downward so each target number is already free,
                    ' e.g. with rows 1..5 and row 3 selected: 5→6, 4→5, 3→4. Ascending order would
                    ' move row 3 to 4 and then move both rows numbered 4 to 5.
                    For i = c7 To current Step -1
                        Dim c0 As New SqlClient.SqlCommand
                        c0.Connection = Form_voroda.con
                        c0.CommandText = " update mojode_aval_dore set r=@r  where code=@code and salmali=@salmali and r=@r_old"
                        c0.CommandType = CommandType.Text
                        c0.Parameters.AddWithValue("@r", i + 1)
                        c0.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                        ' If substitutes an empty string when codesalmali is Nothing.
                        c0.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        c0.Parameters.AddWithValue("@r_old", CStr(i))
                        c0.ExecuteNonQuery()

                    Next

                    c.Connection = Form_voroda.con
                    c.CommandText = "insert into mojode_aval_dore(salmali,code,date,code_a,r)values(@salmali,@code,@date,@code_a,@r)"
                    c.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    c.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                    c.Parameters.AddWithValue("@date", Me.TextBox2.Text)
                    c.Parameters.AddWithValue("@code_a", Me.TextBox6.Text)


                    ' The new row takes the selected row's original number, which the shift above
                    ' has just vacated.
                    c.Parameters.AddWithValue("@r", Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))

                    c.ExecuteNonQuery()
                    ' Reloads the grid so the new row and shifted numbers appear.
                    db_show()

                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected row after confirmation, then shifts every later row down by one so r
    ''' stays contiguous.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        If (Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text)) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Try
                Me.DataGridView1.EndEdit()
            Catch ex As Exception

            End Try

            If Me.DataGridView1.ReadOnly = False Then
                If Me.DataGridView1.Rows.Count > 0 Then

                    Try
                        If Me.DataGridView1.CurrentRow.Selected = False Then
                            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                    ' Only a Yes answer deletes; any other answer leaves the data untouched.
                    Dim re1 As DialogResult = Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & Me.DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    If (re1 = DialogResult.Yes) Then
                        Dim dAdapter As New SqlClient.SqlDataAdapter
                        dAdapter.SelectCommand = New SqlClient.SqlCommand
                        dAdapter.SelectCommand.Connection = Form_voroda.con
                        Dim dset As New DataSet
                        Dim c4 As New SqlClient.SqlCommand
                        c4.Connection = Form_voroda.con
                        c4.CommandText = " delete from mojode_aval_dore where r=@r and code=@code and salmali=@salmali"
                        c4.CommandType = CommandType.Text
                        c4.Parameters.AddWithValue("@r", Convert.ToString(Me.DataGridView1.CurrentRow.Cells(0).Value))
                        c4.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                        c4.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        c4.ExecuteNonQuery()
                        ' Starts renumbering at the row just after the deleted one.
                        Dim current As Integer = Me.DataGridView1.CurrentRow.Cells(0).Value + 1

                        ' Read before db_show, so the count still includes the deleted row and
                        ' equals the highest old number.
                        Dim c7 As Integer = Me.DataGridView1.Rows.Count

                        ' Ascending order fills each freed number in turn, e.g. rows 1..5 with row
                        ' 3 deleted: 4→3, then 5→4.
                        For i = current To c7 Step 1


                            Dim c3 As New SqlClient.SqlCommand
                            c3.Connection = Form_voroda.con
                            c3.CommandText = " update mojode_aval_dore set r=@r  where code=@code and salmali=@salmali and r=@r_old"
                            c3.CommandType = CommandType.Text
                            c3.Parameters.AddWithValue("@r", i - 1)
                            c3.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                            c3.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            c3.Parameters.AddWithValue("@r_old", CStr(i))
                            c3.ExecuteNonQuery()

                        Next
                        ' Reloads so the grid matches the renumbered rows.
                        db_show()
                    End If


                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the lock check, opens Form_tarif_kala_a modally.
    ''' </summary>
    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        If (Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text)) Then

            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Form_tarif_kala_a.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' After the lock check, opens Form_vahad_kala_a modally.
    ''' </summary>
    Private Sub جایگذاریسندToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسندToolStripMenuItem.Click
        If (Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text)) Then

            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Form_vahad_kala_a.ShowDialog()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Shared shortcut map for several controls: F4 sabt, F5 del, F2 ne, F8 b_sabt, F6 print.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp, TextBox4.KeyUp, TextBox7.KeyUp, TextBox2.KeyUp, TextBox10.KeyUp, TextBox22.KeyUp, Button7.KeyUp, BindingNavigator1.KeyUp

        If e.KeyCode = Keys.F4 Then
            sabt()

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

    ''' <summary>
    ''' Gives TextBox1 the same five shortcuts as the shared handler above.
    ''' </summary>
    Private Sub TextBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp

        If e.KeyCode = Keys.F4 Then
            sabt()

        End If

        If e.KeyCode = Keys.F5 Then
            del()

        End If

        If e.KeyCode = Keys.F8 Then
            b_sabt()

        End If

        If e.KeyCode = Keys.F2 Then
            ne()

        End If
        If e.KeyCode = Keys.F6 Then
            print()

        End If
    End Sub

    ''' <summary>
    ''' Blocks closing while an editable form with rows and a nonempty TextBox1 is open, and
    ''' otherwise clears the open flag for the code before the form goes.
    ''' </summary>
    Private Sub Form_mojode_aval_dore_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The empty Then branch lets closing proceed; e.g. TextBox10 "0", TextBox1 "12" and three
        ' grid rows fall to Else and cancel the close.
        If Val(Me.TextBox10.Text) <> 0 Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then

        Else

            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        Dim c As New SqlClient.SqlCommand
        c.Connection = Form_voroda.con
        ' Resets falag for the code held in TextBox22 rather than TextBox1, within the current
        ' salmali.
        c.CommandText = " update mojode_aval_dore set falag='0' where code=@code and salmali=@salmali"
        c.CommandType = CommandType.Text
        c.Parameters.AddWithValue("@code", Me.TextBox22.Text)
        c.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        c.ExecuteNonQuery()
        Me.TextBox22.Clear()
        ' TextBox22 is cleared before TextBox1 is set to "-1".
        Me.TextBox1.Text = "-1"
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Gives TextBox6 the same five shortcuts as the other key handlers.
    ''' </summary>
    Private Sub TextBox6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp


        If e.KeyCode = Keys.F4 Then
            sabt()

        End If

        If e.KeyCode = Keys.F5 Then
            del()

        End If

        If e.KeyCode = Keys.F8 Then
            b_sabt()

        End If

        If e.KeyCode = Keys.F2 Then
            ne()

        End If
        If e.KeyCode = Keys.F6 Then
            print()

        End If
    End Sub

    ''' <summary>
    ''' Non-numeric input in a grid cell raises DataError; the user is told to enter numbers and the
    ''' edit is rolled back.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, so its unsaved-form check and flag reset also apply here.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches the grid and inputs between the editable state (TextBox10 zero) and the read-only
    ''' state.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Val(Me.TextBox10.Text) = 0 Then
            Me.DataGridView1.ReadOnly = False
            ' Columns 0, 2, 3 and 6 stay locked; column 0 is the r number maintained by the insert
            ' and delete handlers.
            Me.DataGridView1.Columns(0).ReadOnly = True
            Me.DataGridView1.Columns(2).ReadOnly = True
            Me.DataGridView1.Columns(3).ReadOnly = True
            Me.DataGridView1.Columns(6).ReadOnly = True
            Me.TextBox2.Enabled = False
            TextBox6.Enabled = True
            ' Clears the filter string and disables the filter button while the form is editable.
            Form_filter_Mojodiavaldorea.s = ""
            Me.ToolStripButton3.Enabled = False

        Else
            Me.DataGridView1.ReadOnly = True
            Me.TextBox2.Enabled = False
            TextBox6.Enabled = False
            Me.ToolStripButton3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the smallest code in the current salmali.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If (Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text)) Then

            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Same condition as FormClosing: an editable form with rows and a nonempty TextBox1
            ' shows the message and stays put.
            If Val(Me.TextBox10.Text) <> 0 Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then

            Else

                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Try
                ' Val turns the query result into a number; if the query throws, TextBox1 is
                ' cleared instead.
                Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code) FROM  mojode_aval_dore  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
            Catch ex As Exception
                Me.TextBox1.Clear()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Jumps to the largest code in the current salmali, with the same checks as the first-code
    ''' button.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If (Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text)) Then

            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            If Val(Me.TextBox10.Text) <> 0 Or Trim(Me.TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then

            Else

                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            Try
                ' A query failure clears TextBox1 rather than leaving the previous code in place.
                Me.TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM  mojode_aval_dore  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
            Catch ex As Exception
                Me.TextBox1.Clear()
            End Try


        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()

    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        Form_tarif_anbar_a1.ShowDialog()

    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged

    End Sub

    ''' <summary>
    ''' Launches the help page executable from the help folder under Form_voroda.directory; a
    ''' failure to start is ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(Form_voroda.directory & "\help\" & "Page2093.exe")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the kardex form for the selected grid row, taking the item from column 1 and further
    ''' values from columns 7 and 8.
    ''' </summary>
    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        Try
            ' new1 runs before any fields are set, so the values assigned below are applied after
            ' it.
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 0
            Form_kardaks_kalaa1.TextBox6.Text = Me.TextBox6.Text
            Form_kardaks_kalaa1.TextBox7.Text = Me.DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim


            Form_kardaks_kalaa1.c_g_k = Me.DataGridView1.CurrentRow.Cells(7).Value.ToString.Trim
            Form_kardaks_kalaa1.c_m_k = Me.DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim

            ' BazsaziKala runs after every value is assigned, just before the dialog is shown.
            Form_kardaks_kalaa1.BazsaziKala()
            Form_kardaks_kalaa1.showprint = True
            ' Any exception, such as no current row, is swallowed and the kardex form is not
            ' shown.
            Form_kardaks_kalaa1.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the filter string and reloads the grid unfiltered.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Form_filter_Mojodiavaldorea.s = ""
        db_show()
    End Sub

    ''' <summary>
    ''' Opens the filter dialog; this button is enabled only while TextBox10 is nonzero.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_filter_Mojodiavaldorea.ShowDialog()
    End Sub


End Class
