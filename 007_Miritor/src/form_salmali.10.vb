' Form that looks up a sal_mali record by the number typed in TextBoxX1, filtered by code_a,
' code_sh, code_b, code_da and code_dy, and shows it in the other boxes. F2, F4, F5 and F6 call
' new1, sabt, del and print, and the delete toolbar button also calls del.
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click


    End Sub


    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Val turns non-numeric text into 0, and single quotes in the string codes are doubled
        ' before they go into the SQL.
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT * FROM sal_mali  where code=" & Val(TextBoxX1.Text) & " and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' Columns 1–4 of the first matching row fill the boxes, and ComboBox1 stays disabled
            ' while an existing record is shown.
            Me.TextBoxX2.Text = Trim(dt.Rows(0).Item(1).ToString)
            Me.TextBoxX3.Text = Trim(dt.Rows(0).Item(2).ToString)
            Me.TextBoxX4.Text = Trim(dt.Rows(0).Item(3).ToString)
            Me.ComboBox1.Text = Trim(dt.Rows(0).Item(4).ToString)
            Me.ComboBox1.Enabled = False

        Else

            ' With no match, the fields are cleared and ComboBox1 is enabled again.
            Me.ComboBox1.Enabled = True
            Me.TextBoxX3.Clear()
            Me.TextBoxX2.Clear()
            Me.TextBoxX4.Clear()
            Me.ComboBox1.Text = ""

        End If

        ' Input such as "abc" or "1000000" is cleared, which raises TextChanged again and runs one
        ' more lookup with code=0.
        If Val(Me.TextBoxX1.Text) > 999999 Or Val(Me.TextBoxX1.Text) = 0 Then

            Me.TextBoxX1.Clear()

        End If
    End Sub

    Private Sub print()


    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click


        del()

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        Me.Close()


    End Sub




    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Any error opening the help page is caught and ignored, so nothing is shown.
            System.Diagnostics.Process.Start(set_data.buffer & "\help\help_Dehyari_files\Page413.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_salmali_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            new1()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()

        End If
    End Sub
End Class
