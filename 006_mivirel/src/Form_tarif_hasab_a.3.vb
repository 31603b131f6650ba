' Maintains two related tables, hasab_kol and hasab_moein, always scoped to the shared codesalmali
' value and queried through Form_voroda.con. Typing in the code boxes runs a lookup that fills the
' edit fields. Search boxes rebind DataGridView1 and DataGridView2, and picking a grid row copies
' its codes back into those code boxes, which starts the same lookups. Function keys on the edit
' controls call the save, delete, new and print routines. Printing shows a Crystal report in
' Form_gozaresh, filtered by a record selection formula built from codesalmali and, for
' hasab_moein, the code in TextBox14.
Imports System.Data.SqlClient

Partial Public Class Form_tarif_hasab_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem

#Region "prints"
    ''' <summary>
    ''' Builds the same hasab_kol report that F6 opens in Button10_KeyUp; ShowDialog blocks until
    ''' the viewer form is closed.
    ''' </summary>
    Private Sub print_a()
        Dim objreport As New hasabkol


        rep_set.seting(objreport, "", "", "", "")

        ' Rows with id '1' are included whatever codesalmali holds; the hasab_kol queries below
        ' use the same id-or-salmali rule, so these rows appear for every salmali.
        objreport.RecordSelectionFormula = " {hasab_kol.id}='1' or {hasab_kol.salmali}=" & codesalmali & " "
        Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
        Form_gozaresh.ShowDialog()
    End Sub


#End Region

#Region "hasab_kol"

    ''' <summary>
    ''' Jumps from a hasab_kol row to the hasab_moein tab. Cell 0 goes through Val, so a cell
    ''' holding " 105" puts "105" in TextBox14. Cell 1 goes to TextBox13. ne2 runs after the tab
    ''' switch.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.Rows.Count > 0 Then
            TextBox14.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextBox13.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            TabControl1.SelectedTab = TabItem2
            ne2()
        End If
    End Sub


    ''' <summary>
    ''' Key handler shared by the hasab_kol edit boxes and DataGridView1: F4 calls sabt1, F5 calls
    ''' del1, F6 prints, F2 calls ne1 and F11 moves focus to the TextBox20 search box.
    ''' </summary>
    Private Sub Button10_KeyUp(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles TextBox3.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp, DataGridView1.KeyUp
        If e.KeyCode = Keys.F4 Then
            Call sabt1()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del1()
        End If
        If e.KeyCode = Keys.F6 Then

            Dim objreport As New hasabkol


            rep_set.seting(objreport, "", "", "", "")

            objreport.RecordSelectionFormula = " {hasab_kol.id}='1' or {hasab_kol.salmali}=" & codesalmali & " "
            Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
            Form_gozaresh.ShowDialog()
        End If
        If e.KeyCode = Keys.F2 Then
            Call ne1()
        End If
        If e.KeyCode = Keys.F11 Then
            Me.ActiveControl = TextBox20
        End If
    End Sub
    ''' <summary>
    ''' The hasab_moein counterpart of Button10_KeyUp, routing to sabt2, del2, print and ne2. F1 and
    ''' F11 both end with focus in the TextBox18 code search.
    ''' </summary>
    Private Sub Button6_KeyUp(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles TextBox4.KeyUp, TextBox11.KeyUp, TextBox13.KeyUp, TextBox7.KeyUp, TextBox12.KeyUp, TextBox9.KeyUp, TextBox8.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox15.KeyUp, TextBox10.KeyUp, TextBox17.KeyUp
        If e.KeyCode = Keys.F4 Then
            Call sabt2()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del2()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
        If e.KeyCode = Keys.F2 Then
            Call ne2()
        End If
        If e.KeyCode = Keys.F1 Then
            Me.ActiveControl = TextBox18
        End If
        If e.KeyCode = Keys.F11 Then
            TextBox18.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Filters the moein1 report by salmali and, when TextBox14 is not blank, also by code1. For
    ''' example, TextBox14 = "105" appends " and {moein.code1}=105"; a blank box prints every code1.
    ''' </summary>
    Private Sub print()
        Dim objreport As New moein1


        rep_set.seting(objreport, "", "", "", "")
        Dim s_code As String
        If Trim(TextBox14.Text) <> "" Then
            s_code = " and {moein.code1}=" & Val(TextBox14.Text) & ""
        Else
            s_code = ""
        End If

        objreport.RecordSelectionFormula = " {moein.salmali}=" & codesalmali & "" & s_code
        Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills TextBox2 and TextBox3 from the hasab_kol row whose code matches TextBox1, or blanks
    ''' them when no row or no text is found. It then applies the allowed range and decides whether
    ''' the two boxes can be edited.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            Dim cmd As New SqlDataAdapter
            Dim ds As New DataSet()
            cmd.SelectCommand = New SqlCommand
            cmd.SelectCommand.Connection = Form_voroda.con

            ' Val reads only the leading number, so "12a" queries code 12 and text with no leading
            ' digits queries code 0.
            cmd.SelectCommand.CommandText = "SELECT *FROM hasab_kol  where code=" & Val(TextBox1.Text) & " and (  id='1' or salmali='" & codesalmali & "')"

            cmd.SelectCommand.CommandType = System.Data.CommandType.Text


            cmd.Fill(ds, "hasab_kol")
            If ds.Tables("hasab_kol").Rows.Count > 0 Then
                ' Column 1 is always copied; column 2 may be DBNull and is checked first, because
                ' Trim of DBNull would throw.
                TextBox2.Text = Trim(ds.Tables("hasab_kol").Rows(0)(1))
                If Not IsDBNull(ds.Tables("hasab_kol").Rows(0)(2)) Then
                    TextBox3.Text = Trim(ds.Tables("hasab_kol").Rows(0)(2))
                Else
                    TextBox3.Text = ""
                End If

            Else
                TextBox2.Text = ""
                TextBox3.Text = ""

            End If
            ds = Nothing
        Else
            TextBox2.Text = ""
            TextBox3.Text = ""
        End If

        ' Keeps codes within 1..999. Clearing the text runs this handler again with an empty box,
        ' which blanks TextBox2 and TextBox3.
        If Val(TextBox1.Text) > 999 Or Val(TextBox1.Text) < 1 Then
            TextBox1.Text = ""
        End If
        ' Val("") is 0, so an empty box also locks the fields. For example, 50, 101 and 102 lock
        ' TextBox2 and TextBox3, while 103 unlocks them.
        If Val(TextBox1.Text) < 101 Or TextBox1.Text = "101" Or TextBox1.Text = "102" Then
            TextBox2.Enabled = False
            TextBox3.Enabled = False
        Else
            TextBox2.Enabled = True
            TextBox3.Enabled = True


        End If

    End Sub

    ''' <summary>
    ''' Loads one hasab_moein row by code1 from TextBox14 and code2 from TextBox11. TextBox14 must
    ''' already hold the right code1 when TextBox11 changes. Fields are read by column position (2
    ''' to 11, then 13), so the table's column order must not change.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet()
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = Form_voroda.con

        cmd.SelectCommand.CommandText = "SELECT * FROM hasab_moein where code1=@code1 and code2=@code2 and salmali='" & codesalmali & "'"

        cmd.SelectCommand.Parameters.AddWithValue("@code1", TextBox14.Text)
        cmd.SelectCommand.Parameters.AddWithValue("@code2", TextBox11.Text)
        cmd.SelectCommand.CommandType = System.Data.CommandType.Text


        cmd.Fill(ds, "hasab_moein")
        If ds.Tables("hasab_moein").Rows.Count > 0 Then
            TextBox4.Text = Trim(ds.Tables("hasab_moein").Rows(0)(2).ToString)
            TextBox6.Text = Trim(ds.Tables("hasab_moein").Rows(0)(3).ToString)
            TextBox5.Text = Trim(ds.Tables("hasab_moein").Rows(0)(4).ToString)
            TextBox8.Text = Trim(ds.Tables("hasab_moein").Rows(0)(5).ToString)
            ' A column 6 value that cannot convert to Boolean leaves the checkbox unchecked.
            Try
                ' Trim returns a string, and assigning it to Checked needs a string such as "True"
                ' or "False".
                RadioButton1.Checked = Trim((ds.Tables("hasab_moein").Rows(0)(6)))
            Catch ex As Exception
                RadioButton1.Checked = False
            End Try
            TextBox7.Text = Trim(ds.Tables("hasab_moein").Rows(0)(7).ToString)
            TextBox10.Text = Trim(ds.Tables("hasab_moein").Rows(0)(8).ToString)
            TextBox9.Text = Trim(ds.Tables("hasab_moein").Rows(0)(9).ToString)
            TextBox12.Text = Trim(ds.Tables("hasab_moein").Rows(0)(10).ToString)
            ComboBox1.Text = Trim(ds.Tables("hasab_moein").Rows(0)(11).ToString)
            TextBox15.Text = Trim(ds.Tables("hasab_moein").Rows(0)(13).ToString)
        Else
            TextBox4.Text = ""
            TextBox6.Text = ""
            TextBox5.Text = ""
            TextBox8.Text = ""
            RadioButton1.Checked = False
            TextBox7.Text = ""
            TextBox10.Text = ""
            TextBox9.Text = ""
            TextBox12.Text = ""
            ComboBox1.Text = ""
            TextBox15.Text = ""
        End If

        cmd = Nothing
        ds = Nothing

        ' Keeps code2 within 1..999999. Clearing runs the handler again with an empty code2, which
        ' finds no row and blanks every field.
        If Val(TextBox11.Text) > 999999 Or Val(TextBox11.Text) < 1 Then
            TextBox11.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' A lone "." becomes "0." with the caret moved to the end so typing can continue. Values over
    ''' 100 are wiped, so "100" stays but "100.5" is cleared.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        If TextBox12.Text = "." Then
            TextBox12.Text = "0."
            TextBox12.SelectionStart = Len(TextBox12.Text)
        End If
        If Val(TextBox12.Text) > 100 Then
            TextBox12.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies the hasab_kol row into TextBox1..3. Setting TextBox1 runs TextBox1_TextChanged, which
    ''' queries again and applies the range and enable rules. Any exception, such as no current row
    ''' or DBNull in cells 0 or 1, is swallowed and leaves the boxes partly filled.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter, DataGridView1.CellClick
        Try


            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            If Not IsDBNull(DataGridView1.CurrentRow.Cells(2).Value) Then
                TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
            Else
                TextBox3.Text = ""
            End If

            ' Selecting the code lets the next keystroke replace it.
            TextBox1.SelectAll()

            DataGridView1.CurrentRow.Selected = True
        Catch ex As System.Exception

        End Try



    End Sub

#End Region

#Region "hasab_moein"

    ''' <summary>
    ''' Copies the current DataGridView2 row into the hasab_moein code boxes. TextBox14 (code1) is
    ''' set before TextBox11 (code2) because TextBox11_TextChanged reads TextBox14 in its query;
    ''' reversing the order would look up the new code2 under the old code1.
    ''' </summary>
    Private Sub cell_enter()
        Try


            TextBox14.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' Cell 2 is bound to code2 in the search handlers.
            TextBox11.Text = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            If DataGridView2.DisplayedRowCount(True) > 0 Then
                DataGridView2.CurrentRow.Selected = True
            End If
        Catch ex As System.Exception

        End Try

    End Sub
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If load_row <> 0 Then
        End If


    End Sub

    ''' <summary>
    ''' F1 opens the selection dialog and Up moves to TextBox4. Enter or Down moves on only when
    ''' TextBox16 resolved a name or TextBox15 is blank; otherwise an error message is shown and
    ''' TextBox15 is cleared.
    ''' </summary>
    Private Sub TextBox15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.ShowDialog()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox4
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox16.Text) <> "" Or Trim(TextBox15.Text) = "" Then
                Me.ActiveControl = TextBox12
            Else
                Call Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox15.Clear()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter or Down moves on only when TextBox4 is not empty.
    ''' </summary>
    Private Sub TextBox16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox15
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And TextBox4.Text <> "" Then
            Me.ActiveControl = TextBox12
        End If

    End Sub

    ''' <summary>
    ''' Resolves TextBox15 against every hasab_moein row of the current salmali by joining columns 0
    ''' and 1 as text. For example, "105" and "3" match "1053". If more than one row matches, the
    ''' last one sets TextBox16, which shows column 2 or is blanked when nothing matches.
    ''' </summary>
    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        ' "0" is treated as no code. Clearing it runs this handler again with empty text, which
        ' matches nothing.
        If Trim(TextBox15.Text) = "0" Then
            TextBox15.Clear()
        End If

        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet()
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = Form_voroda.con

        cmd.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali='" & codesalmali & "')"
        cmd.SelectCommand.CommandType = System.Data.CommandType.Text


        cmd.Fill(ds, "hasab_moein")

        Dim flag As Integer = 0
        Dim s As Integer

        For i = 0 To ds.Tables("hasab_moein").Rows.Count - 1
            If Trim(Trim(ds.Tables("hasab_moein").Rows(i)(0).ToString) + Trim(ds.Tables("hasab_moein").Rows(i)(1).ToString)) = Trim(TextBox15.Text) Then
                flag = 1
                s = i
            End If
        Next
        If flag = 0 Then
            TextBox16.Text = ""
        Else
            TextBox16.Text = Trim(ds.Tables("hasab_moein").Rows(s)(2).ToString)
        End If



        ds = Nothing


    End Sub

    ''' <summary>
    ''' Rebinds DataGridView2 to hasab_moein rows joined to hasab_kol on code1 = code. A non-empty
    ''' box filters by substring on either code: for example, "12" matches code1 112 or code2 1205.
    ''' An empty box lists every row. Only columns 0, 2 and 3 are rebound, so the designer columns
    ''' must exist at those positions.
    ''' </summary>
    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet()
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = Form_voroda.con
        If TextBox18.Text <> "" Then
            cmd.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code FROM hasab_moein,hasab_kol where (hasab_moein.code1 like '%" & Val(TextBox18.Text) & "%' or hasab_moein.code2 like '%" & Val(TextBox18.Text) & "%') and (hasab_moein.code1=hasab_kol.code and hasab_moein.salmali='" & codesalmali & "' and (hasab_kol.salmali='" & codesalmali & "' or id='1') )"
        Else
            cmd.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code FROM hasab_moein,hasab_kol   where hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )"
        End If
        cmd.SelectCommand.CommandType = System.Data.CommandType.Text


        cmd.Fill(ds, "hasab_moein1")

        Dim dv = New DataView(ds.Tables("hasab_moein1"))
        dv.Sort = "code1 , code2"

        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dv


        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"

        ' Clears the automatic highlight so no row looks picked until the user moves into the
        ' grid.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = False
        End If


        ' Focus goes back to the search box so typing can continue after the rebind.
        Me.ActiveControl = TextBox18
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Name search for DataGridView2, with four query forms chosen by whether TextBox18 (code1) and
    ''' TextBox17 (name) are empty. When TextBox14 holds a positive code1, s adds that code1 to
    ''' every form as an extra filter.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet()
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = Form_voroda.con
        Dim s As String = ""
        If Val(TextBox14.Text) > 0 Then
            s = " and hasab_moein.code1='" & Val(TextBox14.Text) & "' "

        End If

        ' Quotes are doubled so a name such as a'b stays inside the N'...' literal as a''b.
        Dim searchText As String = Trim(TextBox17.Text).Replace("'", "''")

        If Trim(TextBox18.Text) = "" Then
            If TextBox17.Text <> "" Then


                cmd.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code FROM hasab_moein,hasab_kol where " & ClsFunction.toPersianSQL("(hasab_moein.name2 like N'%" & searchText & "%' or hasab_kol.name like N'%" & searchText & "%') ") & " and (hasab_moein.code1=hasab_kol.code and hasab_moein.salmali='" & codesalmali & "' and (hasab_kol.salmali='" & codesalmali & "' or id='1') )" & s
            Else
                cmd.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code FROM hasab_moein,hasab_kol   where hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )" & s


            End If
        Else
            If TextBox17.Text <> "" Then


                cmd.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code  FROM hasab_moein,hasab_kol where hasab_moein.code1=" & Val(TextBox18.Text) & " and " & ClsFunction.toPersianSQL("(hasab_moein.name2 like N'%" & searchText & "%' or hasab_kol.name like N'%" & searchText & "%') ") & " and (hasab_moein.code1=hasab_kol.code and hasab_moein.salmali='" & codesalmali & "' and (hasab_kol.salmali='" & codesalmali & "' or id='1') )" & s
            Else
                cmd.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code  FROM hasab_moein,hasab_kol where hasab_moein.code1=" & Val(TextBox18.Text) & " and  hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )" & s


            End If
        End If
        cmd.SelectCommand.CommandType = System.Data.CommandType.Text

        cmd.Fill(ds, "hasab_moein2")
        Dim dv = New DataView(ds.Tables("hasab_moein2"))


        dv.Sort = "code1 , code2"

        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dv


        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"
        ds = Nothing
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = False
        End If
        Me.ActiveControl = TextBox17

    End Sub

    ''' <summary>
    ''' Left clears the code search, which rebinds the grid to every row, and moves to the name
    ''' search. Enter sets load_row, copies the current row into the code boxes and moves focus to
    ''' the grid.
    ''' </summary>
    Private Sub TextBox18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.Left Then

            TextBox18.Clear()
            Me.ActiveControl = TextBox17
        End If
        If e.KeyCode = Keys.Enter Then
            load_row = 1

            cell_enter()

            Me.ActiveControl = DataGridView2

        End If

    End Sub

    ''' <summary>
    ''' Mirror of TextBox18_KeyDown: Right clears the name search and moves to the code search.
    ''' </summary>
    Private Sub TextBox17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox17.KeyDown
        If e.KeyCode = Keys.Right Then

            TextBox17.Clear()
            Me.ActiveControl = TextBox18
        End If
        If e.KeyCode = Keys.Enter Then
            load_row = 1

            cell_enter()

            Me.ActiveControl = DataGridView2

        End If

    End Sub

    ''' <summary>
    ''' Gives the grid the same F4, F5, F6 and F2 actions as the hasab_moein edit boxes.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.F4 Then
            Call sabt2()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del2()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
        If e.KeyCode = Keys.F2 Then
            Call ne2()
        End If
        If e.KeyCode = Keys.End Then

        End If
        If e.KeyCode = Keys.Home Then

        End If
    End Sub

    ''' <summary>
    ''' Runs on every key release, so arrow navigation in the grid keeps TextBox14, TextBox11 and
    ''' the detail fields in step with the current row. F11 sends focus to the code search.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        Call cell_enter()
        Me.ActiveControl = DataGridView2

        If e.KeyCode = Keys.F11 Then
            Me.ActiveControl = TextBox18
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.End Then

        End If
        If e.KeyCode = Keys.Home Then

        End If
    End Sub

    Private Sub CheckBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RadioButton1.BackColor = Color.Blue
    End Sub

    Private Sub CheckBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RadioButton1.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' Resets load_row and runs ne1 when the selected tab's name matches the literal, otherwise
    ''' ne2.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs)
        load_row = 0
        If TabControl1.SelectedTab.Name = "         حساب کل            " Then
            ne1()
        Else
            ne2()


        End If
    End Sub

    ''' <summary>
    ''' Rebinds DataGridView1 to hasab_kol rows of the current salmali plus id 1 rows, filtered by a
    ''' code substring when TextBox20 has text and sorted by code. "groh_kala" is only the DataSet
    ''' table key.
    ''' </summary>
    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet()
        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = Form_voroda.con
        If TextBox20.Text <> "" Then
            cmd.SelectCommand.CommandText = "SELECT * FROM hasab_kol where code like '%" & Val(TextBox20.Text) & "%' and (salmali='" & codesalmali & "' or id=1)"
        Else
            cmd.SelectCommand.CommandText = "SELECT *  FROM hasab_kol   where (salmali='" & codesalmali & "' or id=1)"

        End If
        cmd.SelectCommand.CommandType = CommandType.Text

        cmd.Fill(ds, "groh_kala")

        Dim dv = New DataView(ds.Tables("groh_kala"))
        dv.Sort = "code"

        DataGridView1.DataSource = dv


        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "sharh"
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
        ds = Nothing

        ' Clearing after the rebind discards any values copied into the edit boxes while the grid
        ' was being rebound.
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()


    End Sub
#End Region

End Class
