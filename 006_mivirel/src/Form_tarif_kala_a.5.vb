' Code behind a Windows Forms screen that looks up and lists rows of the kala and groh_kala tables
' over the shared connection Form_voroda.con, with every query filtered on codesalmali. Typing a
' code in TextBox1, TextBox5 or TextBox7 looks up one row and fills the matching detail fields.
' TextBox15 to TextBox18 drive searches that rebind DataGridView1 (groups) or DataGridView2 (items
' joined to their group). Each lookup builds a fresh SqlDataAdapter and DataSet, binds the result
' through a sorted DataView, then drops the DataSet reference. Function keys on many controls lead
' to the same actions: F2 ne2, F4 sabt2, F5 del2, F6 the item report, and F11 moves focus to the
' code search box.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_kala_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Shown only while the mouse is over Button12; see the MouseEnter and MouseLeave handlers
    ''' below.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Rebinds DataGridView2 to items joined with their group. When TextBox5 holds a code, only
    ''' that group's items are listed; otherwise all items are listed. Val turns the text into a
    ''' number before it goes into the query, so "12x" becomes 12.
    ''' </summary>
    Sub db_show()
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        If Not Trim(TextBox5.Text) = "" Then
            sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala where (kala.code1='" & Val(TextBox5.Text) & "') and (kala.code1=groh_kala.code and groh_kala.salmali='" & codesalmali & "' and (kala.salmali='" & codesalmali & "') )"
        Else
            sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala   where kala.code1=groh_kala.code and  kala.salmali='" & codesalmali & "' and  groh_kala.salmali='" & codesalmali & "'"
        End If
        sdatapter.SelectCommand.CommandType = CommandType.Text
        ' The table name is only the key used to fetch the result back from the DataSet on the
        ' next line.
        sdatapter.Fill(dst, "hasab_moein1")
        Dim dw As New DataView(dst.Tables("hasab_moein1"))
        ' Orders rows by group code, then item code. For example, (2,5) comes before (10,1),
        ' provided these columns come back as numbers.
        dw.Sort = "code1 , code2"
        ' The grid uses its designer columns, so only the four mapped fields show. The vahad and
        ' groh_kala.code columns stay in the view unused.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dw
        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(1).DataPropertyName = "name"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"
        ' Clears the highlight that binding puts on the first row. The count check keeps
        ' CurrentRow from being used on an empty grid, where it has no row.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = False
        End If
        Me.ActiveControl = TextBox5
        ' The DataView still refers to the filled table, so the grid keeps its data after this
        ' reference is dropped.
        dst = Nothing
    End Sub
    ''' <summary>
    ''' Looks up the group whose code was typed and shows its name in TextBox4. ComboBox3 and
    ''' Label18 appear only when the group's amval column is True. TextBox7 is cleared first so that
    ''' no item from the previous group stays on screen.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        TextBox7.Clear()
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        sdatapter.SelectCommand.CommandText = "SELECT name ,amval FROM groh_kala  where code=@code and salmali='" & codesalmali & "'"
        sdatapter.SelectCommand.Parameters.AddWithValue("@code", TextBox5.Text)
        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "groh_kala1")
        ComboBox3.Visible = False
        Label18.Visible = False
        If dst.Tables("groh_kala1").Rows.Count > 0 Then
            TextBox4.Text = dst.Tables("groh_kala1").Rows(0).Item(0)
            If dst.Tables("groh_kala1").Rows(0).Item(1) = True Then
                ComboBox3.Visible = True
                Label18.Visible = True
            End If
        Else
            TextBox4.Text = ""
        End If
        dst = Nothing
        ' Keeps group codes from 1 to 999. Typing "1000" gives Val 1000, which is over the limit,
        ' so the box is emptied, and that change runs this handler again.
        If Val(TextBox5.Text) > 999 Or Val(TextBox5.Text) < 1 Then
            TextBox5.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Shows the groh report for the current codesalmali in Form_gozaresh as a modal dialog.
    ''' rep_set.seting is called first, before the filter is set.
    ''' </summary>
    Private Sub print1()
        Dim cbal As New groh
        rep_set.seting(cbal, "", "", "", "")
        ' Crystal selection formula. With codesalmali 3, this gives {groh_kala.salmali}=3.
        cbal.RecordSelectionFormula = "{groh_kala.salmali}=" & codesalmali & ""
        Form_gozaresh.CrystalReportViewer1.ReportSource = cbal
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' One key handler shared by the detail text boxes and Button12. It gives the same function
    ''' keys as the grid's KeyDown handler, so they work wherever focus is.
    ''' </summary>
    Private Sub Button11_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyUp, TextBox12.KeyUp, TextBox11.KeyUp, TextBox10.KeyUp, TextBox8.KeyUp, TextBox7.KeyUp, TextBox14.KeyUp, TextBox4.KeyUp, TextBox17.KeyUp, TextBox18.KeyUp, Button12.KeyUp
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

        If e.KeyCode = Keys.F11 Then
            Me.ActiveControl = TextBox18
        End If


    End Sub
    ''' <summary>
    ''' Shows the kala1 report, limited to the current codesalmali and, when TextBox5 holds a code,
    ''' to that group.
    ''' </summary>
    Private Sub print()
        Dim cbal As New kala1
        rep_set.seting(cbal, "", "", "", "")
        Dim code5 As String
        Dim code6 As String
        If Not Trim(TextBox5.Text) = "" Then
            ' With codesalmali 3 and TextBox5 "12", the full formula becomes {kala1.salmali}=3 and
            ' {kala1.code1}=12.
            code5 = " and {kala1.code1}=" & Val(TextBox5.Text) & ""
        Else
            code5 = ""
        End If
        If Not Trim(TextBox7.Text) = "" Then
            code6 = ""
        Else
            code6 = ""
        End If

        cbal.RecordSelectionFormula = "{kala1.salmali}=" & codesalmali & "" & code5 & code6
        Form_gozaresh.CrystalReportViewer1.ReportSource = cbal
        Form_gozaresh.ShowDialog()
    End Sub


    ''' <summary>
    ''' Loads the group typed in TextBox1 into the edit fields. It reads by column position from
    ''' SELECT *, so a change to the table's column order changes which values land where.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        sdatapter.SelectCommand.CommandText = "SELECT * from groh_kala   where code=@code and  salmali='" & codesalmali & "'"
        sdatapter.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "groh_kala")

        If dst.Tables("groh_kala").Rows.Count > 0 Then
            TextBox2.Text = Trim(dst.Tables("groh_kala").Rows(0).Item(1))
            TextBox3.Text = Trim(dst.Tables("groh_kala").Rows(0).Item(2))
            ' ComboBox2 index 1 when column 4 is True, index 2 when only column 5 is True,
            ' otherwise 0. Index 0 is also used when no group matches.
            If dst.Tables("groh_kala").Rows(0).Item(4) = True Then
                ComboBox2.SelectedIndex = 1
            ElseIf dst.Tables("groh_kala").Rows(0).Item(5) = True Then
                ComboBox2.SelectedIndex = 2
            Else
                ComboBox2.SelectedIndex = 0
            End If
        Else
            TextBox2.Text = ""
            TextBox3.Text = ""
            ComboBox2.SelectedIndex = 0
        End If
        dst = Nothing
        ' Same 1 to 999 range as the TextBox5 group code.
        If Val(TextBox1.Text) > 999 Or Val(TextBox1.Text) < 1 Then
            TextBox1.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Loads the item identified by the pair of group code (TextBox5) and item code (TextBox7).
    ''' Both values go through Val, so an empty box gives 0. Fields are filled by column position,
    ''' except Noe, which is read by name.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        sdatapter.SelectCommand.CommandText = "SELECT * FROM kala where code1=@code1 and code2=@code2  and salmali='" & codesalmali & "'"
        sdatapter.SelectCommand.Parameters.AddWithValue("@code1", Val(TextBox5.Text))
        sdatapter.SelectCommand.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "kala")


        If dst.Tables("kala").Rows.Count > 0 Then
            TextBox6.Text = Trim(dst.Tables("kala").Rows(0).Item(2))
            TextBox8.Text = Trim(dst.Tables("kala").Rows(0).Item(4))
            ComboBox1.Text = Trim(dst.Tables("kala").Rows(0).Item(3))
            TextBox10.Text = Trim(dst.Tables("kala").Rows(0).Item(5))
            TextBox11.Text = Trim(dst.Tables("kala").Rows(0).Item(6))
            TextBox12.Text = Trim(dst.Tables("kala").Rows(0).Item(7))
            TextBox13.Text = Trim(dst.Tables("kala").Rows(0).Item(9))
            TextBox14.Text = Trim(dst.Tables("kala").Rows(0).Item(8))
            ' Val turns the stored Noe value into the list index. For example, "2" selects the
            ' third entry.
            ComboBox3.SelectedIndex = Val(dst.Tables("kala").Rows(0).Item("Noe"))
        Else
            TextBox6.Clear()
            TextBox8.Text = ""
            ComboBox1.Text = ""
            TextBox10.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
        End If

        dst = Nothing
        ' Item codes are kept from 1 to 999999. A larger or non-positive value empties the box and
        ' runs this handler again.
        If Val(TextBox7.Text) > 999999 Or Val(TextBox7.Text) < 1 Then
            TextBox7.Text = ""
        End If
    End Sub


    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Opens Form_vahad_kala_a as a modal dialog. The unit list in ComboBox1 is read fresh on
        ' each drop-down, so changes made there show up the next time the list opens.
        Form_vahad_kala_a.ShowDialog()
    End Sub

    Private Sub Button12_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.MouseEnter
        TextBox9.Visible = True
    End Sub

    Private Sub Button12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.MouseLeave
        TextBox9.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the unit list from column 1 of vahed_kala each time the list opens. Items is
    ''' cleared first so that entries are not added twice.
    ''' </summary>
    Private Sub ComboBox1_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDown
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        sdatapter.SelectCommand.CommandText = "SELECT *FROM vahed_kala   where salmali='" & codesalmali & "'"
        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "vahed_kala")
        ComboBox1.Items.Clear()
        For i As Integer = 0 To dst.Tables("vahed_kala").Rows.Count - 1
            ComboBox1.Items.Add(Trim(dst.Tables("vahed_kala").Rows(i).Item(1)))
        Next
        dst = Nothing
    End Sub

    ''' <summary>
    ''' Function keys for the item grid, matching the text box handlers.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown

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
        If e.KeyCode = Keys.F11 Then
            Me.ActiveControl = TextBox18
        End If
        If e.KeyCode = Keys.End Then


        End If
        If e.KeyCode = Keys.Home Then

        End If
    End Sub

    ''' <summary>
    ''' Runs enter1 after every key released in the item grid, arrow keys included, so it follows
    ''' each move of the current row.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp

        Call enter1()
    End Sub


    ''' <summary>
    ''' Searches items by code. The typed number is matched as a substring of either code1 or code2,
    ''' so "12" matches group 112 or item 1205. Non-numeric text gives Val 0, which searches for
    ''' '%0%'.
    ''' </summary>
    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        If Not TextBox18.Text = "" Then
            sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala where (kala.code1 like '%" & Val(TextBox18.Text) & "%' or kala.code2 like '%" & Val(TextBox18.Text) & "%') and (kala.code1=groh_kala.code and groh_kala.salmali='" & codesalmali & "' and (kala.salmali='" & codesalmali & "') )"
        Else
            sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala   where kala.code1=groh_kala.code and  kala.salmali='" & codesalmali & "' and  groh_kala.salmali='" & codesalmali & "'"
        End If
        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "hasab_moein1")
        Dim dw As New DataView(dst.Tables("hasab_moein1"))
        dw.Sort = "code1 , code2"
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dw
        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(1).DataPropertyName = "name"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = False
        End If
        ' Focus goes back to the search box so that typing can continue after the rebind.
        Me.ActiveControl = TextBox18
        dst = Nothing
    End Sub
    ''' <summary>
    ''' Searches items by name. The text is matched against item name2 or group name, and quotes are
    ''' doubled so that the text stays inside the string literal. The match clause goes through
    ''' ClsFunction.toPersianSQL before it is joined into the query.
    ''' </summary>
    Private Sub serch_name_kale(ByVal name As String)
        name = Replace(name, "'", "''")
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        Dim s5 As String = ""
        ' When TextBox5 holds a positive group code, every branch below is narrowed to that group
        ' through s5.
        If (Val(TextBox5.Text)) > 0 Then
            s5 = " and kala.code1='" & Val(TextBox5.Text) & "' "
        End If
        ' Four cases: with or without a name, and with or without a group code in TextBox18. With
        ' a name and a code, results must match both. With no name, the name filter is dropped,
        ' and so is the TextBox18 code filter.
        If Trim(TextBox18.Text) = "" Then
            If Not name = "" Then
                sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala where " + ClsFunction.toPersianSQL("(kala.name2 like N'%" & Trim(name) & "%' or groh_kala.name like N'%" & Trim(name) & "%')") + " and (kala.code1=groh_kala.code and kala.salmali='" & codesalmali & "' and (groh_kala.salmali='" & codesalmali & "') )" & s5

            Else
                sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala   where kala.code1=groh_kala.code and  kala.salmali='" & codesalmali & "' and  (groh_kala.salmali='" & codesalmali & "' )" & s5
            End If
        Else
            If Not name = "" Then
                sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code " + _
            " FROM kala,groh_kala where kala.code1=" & Val(TextBox18.Text) & " and " + ClsFunction.toPersianSQL("(kala.name2 like N'%" & Trim(name) & "%' or groh_kala.name like N'%" & Trim(name) & "%')") + " and (kala.code1=groh_kala.code and kala.salmali='" & codesalmali & "' and (groh_kala.salmali='" & codesalmali & "') )" & s5
            Else
                sdatapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala   where kala.code1=groh_kala.code and  kala.salmali='" & codesalmali & "' and  groh_kala.salmali='" & codesalmali & "'" & s5
            End If
        End If
        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "hasab_moein2")
        Dim dw As New DataView(dst.Tables("hasab_moein2"))
        dw.Sort = "code1 , code2"

        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dw
        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(1).DataPropertyName = "name"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"
        dst = Nothing
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = False
        End If

    End Sub

    ''' <summary>
    ''' Searches on each change and then puts focus back on this box so that typing continues.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        serch_name_kale(Trim(TextBox17.Text))
        Me.ActiveControl = TextBox17
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.End Then

        End If
        If e.KeyCode = Keys.Home Then

        End If

    End Sub

    ''' <summary>
    ''' Rebinds the group grid, filtering by a code substring when TextBox16 has text. The CASE
    ''' expression replaces the amval column with one of three fixed labels: the first when khadamat
    ''' is '1', otherwise the second when amval is '0', otherwise the third.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        If Not TextBox16.Text = "" Then
            sdatapter.SelectCommand.CommandText = " SELECT  code, name, sharh, salmali, case when khadamat ='1' then N'خدمات' else case when amval ='0' then N'کالا' else N'اموال' end end as  amval FROM groh_kala where code like '%" & Val(TextBox16.Text) & "%' and salmali='" & codesalmali & "'"

        Else
            sdatapter.SelectCommand.CommandText = " SELECT  code, name, sharh, salmali, case when khadamat ='1' then N'خدمات' else case when amval ='0' then N'کالا' else N'اموال' end end as  amval FROM groh_kala   where salmali='" & codesalmali & "'"

        End If

        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "groh_kala")
        Dim dw As New DataView(dst.Tables("groh_kala"))
        ' The group grid is sorted by code only.
        dw.Sort = "code"

        DataGridView1.DataSource = dw
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "sharh"
        DataGridView1.Columns(3).DataPropertyName = "amval"
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
        dst = Nothing
        ' Clears the group edit fields. Clearing TextBox1 runs its TextChanged lookup, which
        ' resets ComboBox2.
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()

    End Sub
    ''' <summary>
    ''' Group counterpart of serch_name_kale. It matches the name with quotes doubled, and with no
    ''' text it lists all groups for the current codesalmali.
    ''' </summary>
    Private Sub serch_name_groh(ByVal name As String)
        name = Replace(name, "'", "''")
        Dim sdatapter As New SqlDataAdapter
        Dim dst As New DataSet
        sdatapter.SelectCommand = New SqlCommand
        sdatapter.SelectCommand.Connection = Form_voroda.con
        If Not name = "" Then
            sdatapter.SelectCommand.CommandText = " SELECT  code, name, sharh, salmali, case when khadamat ='1' then N'خدمات' else case when amval ='0' then N'کالا' else N'اموال' end end as  amval FROM groh_kala where  " + ClsFunction.toPersianSQL(" name like N'%" & name & "%' ") + " and salmali='" & codesalmali & "'"

        Else
            sdatapter.SelectCommand.CommandText = " SELECT  code, name, sharh, salmali, case when khadamat ='1' then N'خدمات' else case when amval ='0' then N'کالا' else N'اموال' end end as  amval FROM groh_kala   where salmali='" & codesalmali & "'"

        End If


        sdatapter.SelectCommand.CommandType = CommandType.Text
        sdatapter.Fill(dst, "groh_kala")
        Dim dw As New DataView(dst.Tables("groh_kala"))
        dw.Sort = "code"
        DataGridView1.DataSource = dw
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "sharh"
        DataGridView1.Columns(3).DataPropertyName = "amval"
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
        dst = Nothing
    End Sub
    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        serch_name_groh(Trim(TextBox15.Text))
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
    End Sub

    ''' <summary>
    ''' Runs the function-key action first, then refreshes the item grid through db_show on every
    ''' key release in the group code box.
    ''' </summary>
    Private Sub TextBox5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp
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
        ' db_show puts focus back on TextBox5, so the F11 check that follows then moves it on to
        ' TextBox18.
        db_show()
        If e.KeyCode = Keys.F11 Then
            Me.ActiveControl = TextBox18
        End If
    End Sub

    ''' <summary>
    ''' Left arrow clears the code search and switches to the name search box. Enter hands focus to
    ''' the group grid.
    ''' </summary>
    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox16.Clear()
            Me.ActiveControl = TextBox15
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
        End If

    End Sub

    ''' <summary>
    ''' Right arrow clears the name search and switches back to the code box. Enter hands focus to
    ''' the group grid.
    ''' </summary>
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBox15.Clear()
            Me.ActiveControl = TextBox16
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
        End If
    End Sub

    Private Sub TextBox18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox18.Clear()
            Me.ActiveControl = TextBox17
        End If
        If e.KeyCode = Keys.Enter Then
            ' load_row is set before enter1 is called, and then focus moves into the item grid.
            load_row = 1

            enter1()
            Me.ActiveControl = DataGridView2
        End If

    End Sub

    Private Sub TextBox17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox17.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBox17.Clear()
            Me.ActiveControl = TextBox18
        End If
        If e.KeyCode = Keys.Enter Then
            load_row = 1

            enter1()
            Me.ActiveControl = DataGridView2
        End If
    End Sub

    ''' <summary>
    ''' Entering either search box of a pair clears the other, so that only one filter applies at a
    ''' time.
    ''' </summary>
    Private Sub TextBox18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18.Enter
        TextBox17.Clear()
    End Sub

    Private Sub TextBox17_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.Enter
        TextBox18.Clear()
    End Sub

    Private Sub TextBox16_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.Enter
        TextBox15.Clear()
    End Sub

    Private Sub TextBox15_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.Enter
        TextBox16.Clear()
    End Sub

    ''' <summary>
    ''' Replacing every typed character with Chr(0) stops typed input, so the unit is chosen from
    ''' the list. Code can still set Text, as the item lookup does.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = Chr(0)
    End Sub
End Class
