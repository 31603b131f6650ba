' Handles part of a purchase-request form, whose header is keyed by t1 and codesalmali in
' Darkhastkharid1 and whose numbered detail rows are in Darkhastkharid2, with g_anbar2 rows
' pointing back to those rows through rKh. Deleting a detail row refuses rows that g_anbar2
' already uses, then shifts every later row number down by one in both tables before calling
' db_show. Several handlers first compare t1 with TextBox22 and stop with an error naming
' namekarbar when they differ. TextBox10 acts as the registered marker: the delete path runs only
' while Val(TextBox10) is 0, and the navigation buttons and Timer1 treat an empty TextBox10 with a
' filled t1 and grid rows as an unregistered request. Typing account codes into t3 and t5 looks
' them up in hasab_moein, filling t4 and t6 and the shared fields Code1D/Code2D and Code1M/Code2M.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fensaro


Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Guard shared with the menu handlers below: when the code in t1 differs from TextBox22,
        ' the request is refused with an error naming namekarbar.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Commits any cell still being edited so the row values read below are current; a failure
        ' here is ignored.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' Val of an empty TextBox10 is 0, so an empty or zero marker allows deletion; any other
        ' value falls through to the registered message at the end.
        If Val(TextBox10.Text) = 0 Then
            Try
                ' CurrentRow is Nothing when the grid has no current row, so reading Selected
                ' throws, and the Catch shows the same select-a-row error.
                Dim R1 As Boolean = DataGridView1.CurrentRow.Selected
                If R1 = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End Try

            ' Nothing happens unless the grid holds more than one row.
            If DataGridView1.Rows.Count > 1 Then

                Dim dbread As New DataTable
                ' Looks in g_anbar2 for rows whose rKh, salmaliKh and code_gKh match this row
                ' number, request code and codesalmali; any match blocks the delete.
                dbread = objDbfunctions.FunQry("select * from g_anbar2 where rKh='" + CStr(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)) + "'and salmaliKh='" + codesalmali + "' and code_gKh='" + CStr(Val(t1.Text)) + "' ", ClsFunction.DataType.DataTable)
                If dbread.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    Dim dbcmd As New SqlCommand
                    dbcmd.Connection = Form_voroda.con
                    ' The row number is the first grid cell passed through Val, so a non-numeric
                    ' cell becomes row 0.
                    dbcmd.CommandText = " delete from Darkhastkharid2 where r=@rowno and code_g=@code_g and  salmali=@salmali"
                    dbcmd.Parameters.AddWithValue("@rowno", CStr(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)))
                    dbcmd.Parameters.AddWithValue("@code_g", CStr(Val(t1.Text)))
                    dbcmd.Parameters.AddWithValue("@salmali", codesalmali)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.ExecuteNonQuery()

                    Dim dbad As New SqlDataAdapter
                    Dim dbcb As New DataSet
                    ' Closes the gap left by the delete. The upper bound is read once and still
                    ' counts the deleted row. Example: deleting row 3 with 6 grid rows gives r = 4
                    ' to 6, moving 4→3, 5→4, 6→5. Going upward means each target number has just
                    ' been freed, so no two rows ever share a number.
                    For r = CInt(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString()) + 1) To DataGridView1.Rows.Count
                        Dim dbcmd1 As New SqlCommand
                        dbcmd1.Connection = Form_voroda.con
                        dbcmd1.CommandText = " update Darkhastkharid2 set r=@r  where  code_g=@code_g and salmali=@salmali and r=@oldr"
                        dbcmd1.CommandType = CommandType.Text
                        dbcmd1.Parameters.AddWithValue("@r", r - 1)
                        dbcmd1.Parameters.AddWithValue("@code_g", CStr(Val(t1.Text)))
                        dbcmd1.Parameters.AddWithValue("@salmali", codesalmali)
                        dbcmd1.Parameters.AddWithValue("@oldr", CStr(r))

                        dbcmd1.ExecuteNonQuery()
                        ' Reuses the same command and parameters, so g_anbar2 references get the
                        ' same shift and stay aligned with the renumbered Darkhastkharid2 rows.
                        dbcmd1.CommandText = " update g_anbar2 set rKh=@r  where  code_gKh=@code_g and salmaliKh=@salmali and rKh=@oldr"
                        dbcmd1.ExecuteNonQuery()


                    Next
                    ' Runs only after every renumbering update, so the reload sees the final
                    ' numbers.
                    db_show()



                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
    End Sub


    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
        ' Enter in a non-empty t1 opens the request, or writes it when it is new (insert1_aval).
        If e.KeyCode = Keys.Enter And Trim(t1.Text) <> "" Then
            insert1_aval()

        End If
    End Sub

    ''' <summary>
    ''' Each F-key check is a separate If, so a key runs at most its own handler: F4 sabt_a, F5 del,
    ''' F2 ne, F8 b_sabt, F6 print.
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
        ' Same t1/TextBox22 guard as the delete handler, applied before opening the
        ' goods-definition dialog.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_kala_a.ShowDialog()
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        ' Same t1/TextBox22 guard, applied before opening the warehouse-definition dialog.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Lets only digits and backspace through; every other key press is replaced.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Timer1 disables t1 while the current request is unregistered, so this exit and the check
        ' below block moving away from it.
        If t1.Enabled = False Then
            Exit Sub
        End If
        ' The empty branch is the allowed case, which is the same condition Timer1 uses to enable
        ' t1: TextBox10 filled, t1 empty, or an empty grid.
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Jumps to the lowest request code for codesalmali. A failing query clears t1 instead
            ' of leaving the old code in place.
            t1.Text = CStr(Val(objDbfunctions.FunQry("SELECT min(code_g) FROM  Darkhastkharid1  where   salmali='" + codesalmali + "'", ClsFunction.DataType.Int16).ToString()))
        Catch ex As Exception
            t1.Clear()
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If t1.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Same as the first-record button, but takes the highest code for codesalmali.
            t1.Text = CStr(Val(objDbfunctions.FunQry("SELECT max(code_g) FROM  Darkhastkharid1  where   salmali='" + codesalmali + "'", ClsFunction.DataType.Int16).ToString()))
        Catch ex As Exception
            t1.Clear()
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Re-evaluated on every tick, so t1 locks as soon as rows exist for an unregistered
        ' request and unlocks once TextBox10 is filled or the grid empties.
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            t1.Enabled = True
        Else
            t1.Enabled = False
        End If
    End Sub

    Private Sub Form_Gabz_Anbar_riyali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ta1.BackColor = Color.PowderBlue
        ta2.BackColor = Color.PowderBlue
        ta3.BackColor = Color.PowderBlue
        ta4.BackColor = Color.PowderBlue
        If (set_data.name_shercat = "شرکت نمونه") Then

        Else

        End If

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Launches the help program from the application directory; if it is missing or fails
            ' to start, nothing is reported.
            Process.Start(Form_voroda.directory + "\help\Page2060.exe")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        Try
            ' Prepares the kardex form from the current grid row: cell 1 as text, cells 12 and 13
            ' as integer codes, and t4 from this form.
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 0
            Form_kardaks_kalaa1.TextBox6.Text = t4.Text
            Form_kardaks_kalaa1.TextBox7.Text = DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim
            Form_kardaks_kalaa1.c_g_k = CInt(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim)

            Form_kardaks_kalaa1.c_m_k = CInt(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim)

            Form_kardaks_kalaa1.BazsaziKala()


            Form_kardaks_kalaa1.showprint = True
            Form_kardaks_kalaa1.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' Clear raises TextChanged again, so a nested run handles the empty text first; the outer
        ' run then continues with the cleared text and finds no match.
        If Trim(t3.Text) = "0" Then
            t3.Clear()
        End If
        ' Reset before the lookup, so a code that is not found leaves Code1D and Code2D at 0 while
        ' t4 is blank.
        Code1D = 0
        Code2D = 0
        Dim da As New SqlDataAdapter
        Dim Ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Loads every hasab_moein row for codesalmali on each keystroke and matches the text on
        ' the client, not in SQL.
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(Ds, "hasab_moein")
        Dim satr As Integer = 0
        Dim found As Integer = 0
        For i = 0 To Ds.Tables("hasab_moein").Rows.Count - 1
            ' The match compares the two code columns joined as text with the entered code, so
            ' codes 12 and 3 and codes 1 and 23 both match "123". When several rows match, the
            ' last one wins, because satr is overwritten.
            If Trim(Trim(Ds.Tables("hasab_moein").Rows(i).Item(0).ToString) + Trim(Ds.Tables("hasab_moein").Rows(i).Item(1).ToString)) = Trim(t3.Text) Then
                found = 1
                satr = i
            End If
        Next
        ' No matching row: t4 is cleared, and the reset codes stay at 0.
        If found = 0 Then
            t4.Text = ""
            Exit Sub
        End If

        t4.Text = Trim(Ds.Tables("hasab_moein").Rows(satr).Item(2).ToString)
        ' The first two columns of the matched row become Code1D and Code2D through Val, so
        ' non-numeric content gives 0.
        Code1D = CInt(Val(Ds.Tables("hasab_moein").Rows(satr).Item(0).ToString))
        Code2D = CInt(Val(Ds.Tables("hasab_moein").Rows(satr).Item(1).ToString))

        Ds = Nothing

    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        ' Mirror of t3_TextChanged for the second account: it fills t6 and Code1M/Code2M. It uses
        ' the same "0" clearing and re-entry.
        If Trim(t5.Text) = "0" Then
            t5.Clear()
        End If
        Code1M = 0
        Code2M = 0
        Dim da As New SqlDataAdapter
        Dim Ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(Ds, "hasab_moein")
        Dim satr As Integer = 0
        Dim found As Integer = 0
        ' Same joined-text matching as in t3: the two code columns are joined as text, and the
        ' last match wins. Codes 12 and 3 and codes 1 and 23 both match "123".
        For i = 0 To Ds.Tables("hasab_moein").Rows.Count - 1
            If Trim(Trim(Ds.Tables("hasab_moein").Rows(i).Item(0).ToString) + Trim(Ds.Tables("hasab_moein").Rows(i).Item(1).ToString)) = Trim(t5.Text) Then
                found = 1
                satr = i
            End If
        Next
        ' Without a match, t6 is blanked and Code1M and Code2M stay at the 0 set above.
        If found = 0 Then
            t6.Text = ""
            Exit Sub
        End If

        t6.Text = Trim(Ds.Tables("hasab_moein").Rows(satr).Item(2).ToString)
        Code1M = CInt(Val(Ds.Tables("hasab_moein").Rows(satr).Item(0).ToString))
        Code2M = CInt(Val(Ds.Tables("hasab_moein").Rows(satr).Item(1).ToString))

        Ds = Nothing

    End Sub

End Class
