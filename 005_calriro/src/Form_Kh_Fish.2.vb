' Drives a record-entry form in which keyboard shortcuts call Save, Delete, reset, Edite and
' print, and text boxes reformat themselves as the user types. On Shown, the row-limit choice is
' read from Vorod_mali into c1, reset reloads GridEX1 from FishShow filtered by the set_data
' codes, and TId is then filled from whichever other open form is visible. Closing is refused
' while TId is disabled. max_code gives the next Id in the same set_data scope. Option Compare
' Text makes string comparisons in this file case-insensitive, including the "<>" test in Shown.
Option Compare Text

Partial Public Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing is cancelled whenever TId is disabled. The message is shown and e.Cancel keeps the
    ''' form open, and this includes closes started by Escape or by Load.
    ''' </summary>
    Private Sub Form_Kh_Fish_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TId.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    Private Sub Form_Kh_Fish_KeyDown(ByVal sender As system.object, ByVal e As system.windows.forms.keyeventargs) handles Me.KeyDown
        ' Each shortcut fires only while its toolbar button is enabled, so the button states set
        ' at the end of reset also gate F4, F5, F2, F8 and F6.
        if e.KeyCode = Keys.Escape then me.Close()
        If e.KeyCode = Keys.F4 And SaveToolStripButton.Enabled = True Then Call Save()
        If e.KeyCode = Keys.F5 And DeleteBtn.Enabled = True Then Call Delete()
        If e.KeyCode = Keys.F2 And NewToolStripButton.Enabled = True Then Call reset()
        If e.KeyCode = Keys.F8 And EditeBtn.Enabled = True Then Call Edite()

        If e.KeyCode = Keys.F6 And PrintToolStripButton.Enabled = True Then Call print()

    End Sub

    Private Sub Tdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tdate.TextChanged
        ' Slashes are stripped and the digits are regrouped, e.g. 12345678 becomes "1234/56/78".
        ' Assigning Text raises TextChanged again, but the second pass produces the same text, so
        ' it settles.
        Tdate.Text = Format(Val(Replace(Tdate.Text, "/", "")), "####/##/##")
        ' Assigning Text resets the caret, so it is moved back to the end to let typing continue.
        Tdate.SelectionStart = Len(Tdate.Text)
    End Sub

    Private Sub TDateFish_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDateFish.TextChanged
        TDateFish.Text = Format(Val(Replace(TDateFish.Text, "/", "")), "####/##/##")
        TDateFish.SelectionStart = Len(TDateFish.Text)
    End Sub
    Private Sub TId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TId.KeyPress
        ' When the whole text is selected and a digit is typed, the box is emptied first so the
        ' digit replaces the old value.
        If (Trim(TId.SelectedText) = Trim(TId.Text)) And (IsNumeric(e.KeyChar)) Then TId.Clear()
        ' Any key that is neither a digit nor Backspace is swallowed by turning it into ChrW(0).
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
    End Sub
    Private Sub TMab_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMab.Leave
        ' TMab.Tag keeps the amount from the last time the box was left. When the new amount
        ' differs, the FishDaramad rows for this Id and set_data scope are deleted and Tag is
        ' updated. Tag must not be Nothing here, or ToString throws.
        If Val(Replace(TMab.Text, ",", "")) <> Val(TMab.Tag.ToString) Then
            objDbfunctions.FunQry(" delete from FishDaramad where salmali=" & Trim(set_data.id_salmali.ToString) & " and Id=" & Val(TId.Text) & "  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            TMab.Tag = Val(Replace(TMab.Text, ",", ""))
        End If
    End Sub
    Private Sub TMab_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMab.TextChanged
        ' Commas are removed and the number is regrouped in threes, e.g. typing 1234567 shows
        ' "1,234,567".
        TMab.Text = Format(Val(Replace(TMab.Text, ",", "")), "###,###,###,###,###,###")
        TMab.SelectionStart = Len(TMab.Text)
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        ' Each row's first cell, bound to the constant column "a", is set to the checkbox state by
        ' moving GridEX1.Row. Afterwards the last row is left current.
        If GridEX1.RowCount > 0 Then
            Dim _row As Integer
            For _row = 0 To GridEX1.RowCount - 1

                GridEX1.Row = _row
                GridEX1.CurrentRow.Cells(0).Value = CheckBox1.Checked
            Next
        End If
        If TId.Enabled = True Then
            TId.Clear()
        End If
    End Sub



    Private Sub Form_Kh_Fish_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' The fish flag of the user matching set_data.code and ramz decides access, and False
        ' closes the form during Load. If no row matches, the form stays open.
        dt = objDbfunctions.FunQry_sys(" SELECT fish  FROM Vorod_mali where code='" & Replace(set_data.code, "'", "''") & "'  and ramze='" & Replace(set_data.ramz, "'", "''") & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = False Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub Form_Kh_Fish_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TId.Enabled = True
        Dim dt As New DataTable
        ' This must run before reset, because reset reads c1.SelectedIndex to choose its filter.
        ' If there is no matching row, the index falls back to 0.
        dt = objDbfunctions.FunQry_sys(" select NomayeshFish from  Vorod_mali  where code='" & Replace(set_data.code, "'", "''") & "'  and ramze='" & Replace(set_data.ramz, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            c1.SelectedIndex = Val(dt.Rows(0).Item(0).ToString)
        Else
            c1.SelectedIndex = 0
        End If
        Call reset()
        ' Each visible source form in turn overwrites TId, so when several are open the last one
        ' checked wins.
        If Form_sanad_ha1a.Visible = True Then
            TId.Text = " "
            TId.Clear()
            TId.Focus()
            TId.Text = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(17).Value.ToString)
        End If
        ' Errors are swallowed here, e.g. when GridEX1 has no current row.
        Try
            If Form_Kh_moro_Daramad1.Visible = True And Trim(Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(6).Value.ToString) <> "درآمد" Then

                TId.Text = " "
                TId.Clear()

                TId.Text = Val(Form_Kh_moro_Daramad1.GridEX1.CurrentRow.Cells(0).Value.ToString)

            End If
        Catch ex As Exception

        End Try

        If Form_Kh_moro_DaramadRiz.Visible = True Then
            TId.Text = " "
            TId.Clear()
            TId.Text = Val(Form_Kh_moro_DaramadRiz.GridEX1.CurrentRow.Cells(1).Value.ToString)

        End If
        If Form_Kh_Daftar_As_Daryaftani.Visible = True Then
            TId.Text = " "
            TId.Clear()
            ' Tab 0 takes the id from DataGridView1's current cell, and any other tab takes it
            ' from DataGridView11.
            If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                TId.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView1.CurrentCell.Value.ToString)
            Else
                TId.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView11.CurrentCell.Value.ToString)
            End If
        End If
    End Sub

    Private Sub reset()
        N = False
        Try
            ' If the grid refuses to unbind, reset stops before any filter, query or button state
            ' changes.
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Filter cells 0 to 17 are cleared, and any failure is ignored so the reload still runs.
        GridEX1.RootTable.FilterCondition = Nothing
        Try
            GridEX1.FilterRow.Cells(0).Value = Nothing
            GridEX1.FilterRow.Cells(1).Value = Nothing
            GridEX1.FilterRow.Cells(2).Value = Nothing
            GridEX1.FilterRow.Cells(3).Value = Nothing
            GridEX1.FilterRow.Cells(4).Value = Nothing
            GridEX1.FilterRow.Cells(5).Value = Nothing
            GridEX1.FilterRow.Cells(6).Value = Nothing
            GridEX1.FilterRow.Cells(7).Value = Nothing
            GridEX1.FilterRow.Cells(8).Value = Nothing
            GridEX1.FilterRow.Cells(9).Value = Nothing
            GridEX1.FilterRow.Cells(10).Value = Nothing
            GridEX1.FilterRow.Cells(11).Value = Nothing
            GridEX1.FilterRow.Cells(12).Value = Nothing
            GridEX1.FilterRow.Cells(13).Value = Nothing
            GridEX1.FilterRow.Cells(14).Value = Nothing
            GridEX1.FilterRow.Cells(15).Value = Nothing
            GridEX1.FilterRow.Cells(16).Value = Nothing
            GridEX1.FilterRow.Cells(17).Value = Nothing
        Catch ex As Exception

        End Try

        Dim dt As New DataTable
        Dim w As String = ""
        Dim w_top As String = ""
        ' Index 0 keeps only rows whose Date equals set_data.date_roze. Indexes 1 to 4 add a row
        ' limit instead, e.g. index 2 builds "select top(100) ...". Any other index applies
        ' neither. Because rows are ordered by Id ascending, a limit keeps the lowest Ids.
        If c1.SelectedIndex = 0 Then w = " and Date ='" & Replace(set_data.date_roze, "'", "''") & "' "

        If c1.SelectedIndex = 1 Then w_top = " top(50)  "
        If c1.SelectedIndex = 2 Then w_top = " top(100)  "
        If c1.SelectedIndex = 3 Then w_top = " top(500)  "
        If c1.SelectedIndex = 4 Then w_top = " top(1000)  "

        ' The constant column a gives every row an unchecked flag, which grid column 0 and
        ' CheckBox1 work on.
        dt = objDbfunctions.FunQry(" select " & w_top & "  CAST(0 AS bit) AS a,FishShow.* from FishShow where salmali='" & set_data.id_salmali & "'  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  " & w & " order by Id   ", ClsFunction.DataType.DataTable)
        Try
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        GridEX1.DataSource = dt
        ' These positions tie grid columns to FishShow fields. Code elsewhere in the form reads
        ' and writes cells by index, such as filter cells 0 to 17 and Cells(0), so reordering
        ' columns shifts what they touch.
        GridEX1.RootTable.Columns(0).DataMember = "a"
        GridEX1.RootTable.Columns(1).DataMember = "vosol"

        GridEX1.RootTable.Columns(2).DataMember = "Id"
        GridEX1.RootTable.Columns(3).DataMember = "Date"
        GridEX1.RootTable.Columns(4).DataMember = "MablageFish"
        GridEX1.RootTable.Columns(5).DataMember = "ShomareFish"
        GridEX1.RootTable.Columns(6).DataMember = "DateFish"
        GridEX1.RootTable.Columns(7).DataMember = "name_hb"
        GridEX1.RootTable.Columns(8).DataMember = "name_hd"
        GridEX1.RootTable.Columns(9).DataMember = "VarizKOnan"
        GridEX1.RootTable.Columns(10).DataMember = "Sharh"
        GridEX1.RootTable.Columns(11).DataMember = "IdSanad"
        GridEX1.RootTable.Columns(12).DataMember = "code_hb"
        GridEX1.RootTable.Columns(13).DataMember = "code_gb"
        GridEX1.RootTable.Columns(14).DataMember = "code_kb"
        GridEX1.RootTable.Columns(15).DataMember = "code_mb"
        GridEX1.RootTable.Columns(16).DataMember = "code_tb"
        GridEX1.RootTable.Columns(17).DataMember = "code_t2b"

        GridEX1.RootTable.Columns(18).DataMember = "CodeMeli"
        GridEX1.RootTable.Columns(19).DataMember = "Tel"
        If GridEX1.RootTable.SortKeys.Count > 0 Then GridEX1.RootTable.SortKeys.Clear()

        ' The total adds MablageFish through Val, so an empty or non-numeric value counts as 0,
        ' and it is shown with thousands separators.
        Dim sum_sood As Double = 0
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                sum_sood += Val(dt.Rows(i)("MablageFish").ToString)
            Next
        End If
        TextBoxX1.Text = sum_sood.ToString("N0")
        TextBoxX2.Text = GridEX1.RowCount
        ' After a reload, Save, Delete and New are enabled, while Print and Edit are disabled
        ' along with their F6 and F8 shortcuts.
        SaveToolStripButton.Enabled = True
        PrintToolStripButton.Enabled = False
        EditeBtn.Enabled = False
        DeleteBtn.Enabled = True
        NewToolStripButton.Enabled = True
        Try
            GridEX1.Row = -3
        Catch ex As Exception


        End Try


        ' When the id box is editable, it is emptied and focus moves to the amount box for a new
        ' entry.
        If TId.Enabled = True Then
            TId.Text = " "
            TId.Clear()
            TMab.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns the largest Id in Fish for the current salmali and code scope plus one. With no
    ''' rows, MAX yields NULL, Val of its empty text is 0, and the result is 1.
    ''' </summary>
    Private Function max_code() As Integer
        Dim dt_code As New DataTable
        dt_code = objDbfunctions.FunQry("SELECT max(Id) as [max] FROM  Fish  where salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If dt_code.Rows.Count > 0 Then
            Return Val(dt_code.Rows(0)(0).ToString) + 1
        Else
            Return 1
        End If
    End Function

End Class
