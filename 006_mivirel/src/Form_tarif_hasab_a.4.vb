' Event handlers for a two-tab account form, driven by the toolbar, function keys and search
' boxes. Each handler picks a routine from TabControl1.SelectedTab.Name: "TabItem1" runs sabt1,
' ne1, del1 or print_a, and any other tab runs sabt2, ne2, del2 or print. TextBox19 and TextBox20
' form a pair in which entering one clears the other, and TextBox17 and TextBox18 do the same.
' Typing in TextBox19 queries hasab_kol again and rebinds DataGridView1.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem

    ''' <summary>
    ''' Runs on every keystroke. Non-empty text is matched as a substring of name, with single
    ''' quotes doubled (O'Neil becomes like N'%O''Neil%') and the clause passed through
    ''' ClsFunction.toPersianSQL. Both branches keep rows of the current codesalmali plus the row
    ''' with id=1.
    ''' </summary>
    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If TextBox19.Text <> "" Then
            da.SelectCommand.CommandText = "SELECT * FROM hasab_kol where " & ClsFunction.toPersianSQL(" name like N'%" & TextBox19.Text.Replace("'", "''") & "%' ") & _
            " and (salmali='" & codesalmali & "' or id=1)"
        Else
            da.SelectCommand.CommandText = "SELECT *  FROM hasab_kol   where (salmali='" & codesalmali & "' or id=1)"
        End If

        da.SelectCommand.CommandType = CommandType.Text
        ' "groh_kala" is only the local table name that the DataView below reads from.
        da.Fill(ds, "groh_kala")
        Dim view1 As New DataView(ds.Tables("groh_kala"))
        view1.Sort = "code"
        Me.DataGridView1.DataSource = view1
        ' Columns are bound by position, so the grid's first three columns must stay in the order
        ' code, name, sharh.
        DataGridView1.Columns.Item(0).DataPropertyName = "code"
        Me.DataGridView1.Columns.Item(1).DataPropertyName = "name"
        Me.DataGridView1.Columns.Item(2).DataPropertyName = "sharh"
        ' Removes the default highlight so no row looks chosen. The guard matters because
        ' CurrentRow is Nothing when no rows are shown.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            Me.DataGridView1.CurrentRow.Selected = False
        End If
        ds = Nothing
        ' The three fields are emptied after every new filter, so nothing from a row selected
        ' earlier stays in them.
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
    End Sub
    ''' <summary>
    ''' F4, F5 and F2 call the second-tab routines, and F6 opens a moein1 report. db_show runs after
    ''' every key release, whatever the key, so the display is redrawn after any of those actions.
    ''' </summary>
    Private Sub TextBox14_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyUp

        If e.KeyCode = Keys.F4 Then
            sabt2()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del2()
        End If
        If e.KeyCode = Keys.F6 Then

            Dim rep1 As New moein1
            rep_set.seting(rep1, "", "", "", "")

            ' The report is limited to the current codesalmali only while TextBox1 has text. The
            ' value is joined without quotes, so the formula compares it as a number.
            If TextBox1.Text <> "" Then
                rep1.RecordSelectionFormula = "{hasab_moein.salmali}=" & codesalmali & ""
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep1
            ' ShowDialog blocks until the viewer closes, and only then does db_show below run.
            Form_gozaresh.ShowDialog()

        End If
        If e.KeyCode = Keys.F2 Then
            ne2()
        End If
        db_show()
        If e.KeyCode = Keys.F1 Then
            Me.ActiveControl = TextBox18
        End If
        If e.KeyCode = Keys.F11 Then
            TextBox18.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Left clears this box and jumps to TextBox19, and Enter hands focus to the grid. This mirrors
    ''' TextBox19_KeyDown, which handles Right.
    ''' </summary>
    Private Sub TextBox20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox20.Clear()
            Me.ActiveControl = TextBox19
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
        End If
    End Sub
    Private Sub TextBox19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBox19.Clear()
            Me.ActiveControl = TextBox20
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
        End If
    End Sub

    ''' <summary>
    ''' Shared by TextBox5, TextBox6 and TextBox8. Only digits, Backspace and "-" pass through; any
    ''' other typed character is overwritten. "-" is accepted at any position, not just first.
    ''' </summary>
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> ControlChars.Back And e.KeyChar <> "-" Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Entering either search box clears its partner, so only one filter text is present at a time.
    ''' </summary>
    Private Sub TextBox20_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.Enter
        TextBox19.Clear()
    End Sub

    Private Sub TextBox19_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.Enter
        TextBox20.Clear()
    End Sub

    Private Sub TextBox18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18.Enter
        TextBox17.Clear()
    End Sub

    Private Sub TextBox17_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.Enter
        TextBox18.Clear()
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            sabt1()
        Else
            sabt2()
        End If
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ne1()
        Else
            ne2()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            del1()
        Else
            del2()
        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            print_a()
        Else
            print()
        End If
    End Sub

    ''' <summary>
    ''' Switching tabs resets that tab through ne1 or ne2 and then focuses its first input field.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ne1()
            Me.TextBox1.Focus()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ne2()
            Me.TextBox14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same keys as TextBox14, except that F6 calls print directly, db_show is not called,
    ''' and Delete clears the combo text.
    ''' </summary>
    Private Sub ComboBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt2()
        End If
        If e.KeyCode = Keys.F5 Then
            del2()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.F2 Then
            ne2()
        End If
        If e.KeyCode = Keys.F1 Then
            Me.ActiveControl = TextBox18
        End If
        If e.KeyCode = Keys.F11 Then
            TextBox18.Focus()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is overwritten, so the combo cannot be typed into; the Delete handling
    ''' in KeyUp is the only keyboard way to empty it.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub TabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Me.TextBox1.Focus()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Me.TextBox14.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Opens Form_moshakhasat_bank only when the first cell of the current DataGridView2 row
    ''' evaluates to 103; otherwise it shows an error message. The empty Catch means that with no
    ''' current row nothing happens at all.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) = 103 Then
                Form_moshakhasat_bank.ShowDialog()

            Else
                Pmsgbox.ShowMessage(1, "کد مورد نظر کد بانک نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts the help executable under Form_voroda.directory. If it fails to start, for example
    ''' because the file is missing, nothing is shown.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Process.Start(Form_voroda.directory & "\help\Page2056.exe")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

End Class
