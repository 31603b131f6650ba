' Runs a search form: its Shown event selects the first tab and resets the criteria boxes to their
' defaults, filling the two range boxes from the first and last rows of
' Form_moro_asnad_a.DataGridView1. ShamsiToMiladi turns a slash-separated Persian calendar date
' into short Gregorian date text and returns "0" for bad input. Key handlers move focus between
' entry boxes, and F1 in TextBox6 opens Form_list_hasab_kola modally. Button2 closes the form.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_search_sanad_kol_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    ''' <summary>
    ''' Bound to Button2.Click through the Handles clause, whatever the method name says.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Expects exactly ten characters as yyyy/MM/dd and reads year, month and day from offsets 0, 5
    ''' and 8. For example, "1399/01/01" gives 20 March 2020, returned as short date text in the
    ''' current culture, such as "3/20/2020" under en-US. Each failure returns 0, which the String
    ''' return type passes back as "0".
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Slashes are removed only for this digit check, so a date with another separator, such as
        ' "1399-01-01", fails here.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0
        End If

        'if it not equale 10 then it is false format date 
        Try
            If Not ShamsiDate.Length = 10 Then
                Return 0
            End If

            'Initialize the farsi parsian calander object 
            Dim _persianCalendar As New System.Globalization.PersianCalendar
            Dim miladiDate As DateTime
            ' Out-of-range parts such as month 13 or day 32 make ToDateTime throw, and the Catch
            ' below turns that into "0".
            miladiDate = _persianCalendar.ToDateTime(ShamsiDate.Substring(0, 4), _
                                                               ShamsiDate.Substring(5, 2), _
                                                               ShamsiDate.Substring(8, 2), _
                                                               0, _
                                                               0, _
                                                               0, _
                                                               0, _
                                                               System.Globalization.PersianCalendar.PersianEra)

            Return miladiDate.ToShortDateString
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Unchecking and then checking RadioButton4 makes its CheckedChanged event fire even when it
    ''' was already checked, because WinForms raises that event only when the value changes.
    ''' </summary>
    Private Sub ne1()
        RadioButton4.Checked = False
        RadioButton4.Checked = True
        ComboBox7.Text = "مطابق باسند"

    End Sub
    ''' <summary>
    ''' Clears the criteria boxes, restores the combo defaults, enables the TextBox16/TextBox15
    ''' range pair, and empties and disables TextBox17 and TextBox3.
    ''' </summary>
    Private Sub ne2()
        TextBox1.Clear()
        TextBox2.Clear()
        ComboBox1.Text = "همه"
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox11.Clear()
        TextBox12.Clear()
        TextBox13.Clear()
        TextBox18.Clear()
        ComboBox3.Text = "هردو"
        ComboBox2.Text = "همه"
        ComboBox4.Text = "مطابق باسند"
        TextBox16.Enabled = True
        TextBox15.Enabled = True
        TextBox17.Enabled = False
        TextBox3.Enabled = False
        TextBox3.Text = ""
        TextBox17.Text = ""
        Try
            RadioButton1.Checked = True
            ' Val keeps only the leading number of the cell text, so "125" and "125 x" both give
            ' 125. An empty grid or an empty first or last cell throws, and the Catch clears both
            ' boxes together so that no half-filled range is left.
            TextBox16.Text = Val(Form_moro_asnad_a.DataGridView1.Rows(0).Cells(0).Value.ToString)
            TextBox15.Text = Val(Form_moro_asnad_a.DataGridView1.Rows(Form_moro_asnad_a.DataGridView1.Rows.Count - 1).Cells(0).Value.ToString)

        Catch ex As Exception
            TextBox16.Clear()
            TextBox15.Clear()
        End Try
        ' Focus lands on the start box with its text selected, so typing replaces the filled-in
        ' value.
        Me.ActiveControl = TextBox16
        TextBox16.SelectAll()
    End Sub

    ''' <summary>
    ''' Runs each time the form is shown, so reopening it discards the earlier criteria and reads
    ''' the grid again.
    ''' </summary>
    Private Sub Formجستجو_سند17_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TabControl1.SelectedTab = TabItem1
        ne2()
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox13
        If e.KeyCode = Keys.F1 Then
            ' TextBox14 is set to "1" before the modal list opens. ShowDialog blocks this handler
            ' until Form_list_hasab_kola closes.
            TextBox14.Text = "1"

            Form_list_hasab_kola.ShowDialog()

        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        ' Up goes back to TextBox6, and Enter or Down moves on to TextBox13, the same forward step
        ' TextBox6 takes.
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox6
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox13
    End Sub

End Class
