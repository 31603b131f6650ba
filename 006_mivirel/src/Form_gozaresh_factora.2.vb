' Drives keyboard entry on a report filter form. Up, Down and Return move focus through a fixed
' chain of text boxes that ends on the print button. F1 on some boxes stores a number in a shared
' field (anbar, groh, kala or code_m) and then opens a modal picker dialog. Each code box's
' TextChanged handler queries the database through the shared connection Form_voroda.con, filtered
' by codesalmali, and shows the matching name in a neighbouring box. Many handlers then copy their
' code into a paired box, so typing in the first box fills both and, where the second box has a
' handler here, runs its lookup too.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Windows
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.AdvTree


Partial Public Class Form_gozaresh_factora
    Inherits System.Windows.Forms.Form

#Region "Textbox KeyDown  "
    '.............................................................................
    Private Sub TextBox40_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox40.KeyDown
        ' F1 stores 3 in the shared anbar field and opens Form_entakhab_anbar_a1 modally.
        ' TextBox38 opens the same dialog with 4, so that value is the only thing that differs
        ' between the two boxes. ShowDialog blocks until the dialog closes.
        If e.KeyCode = Keys.F1 Then
            anbar = 3
            Form_entakhab_anbar_a1.ShowDialog()
        End If
        ' Down and Return both advance focus. This box starts the chain and has no Up branch.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox38.Focus()
        End If
    End Sub
    '.............................................................................
    Private Sub TextBox38_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox38.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox40.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox36.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            ' Same dialog as TextBox40, but with anbar set to 4.
            anbar = 4
            Form_entakhab_anbar_a1.ShowDialog()
        End If
    End Sub
    '.............................................................................
    Private Sub TextBox36_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox36.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox38.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox34.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            ' F1 opens Form_list_groha with groh set to 3 here and to 4 from TextBox34.
            groh = 3
            Form_list_groha.ShowDialog()
        End If
    End Sub

    Private Sub TextBox34_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox34.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox36.Focus()
        End If
        ' Focus goes from TextBox34 to TextBox35, not to TextBox33, so the chain order does not
        ' follow the box numbering. Up on TextBox35 returns to TextBox34.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox35.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            groh = 4
            Form_list_groha.ShowDialog()
        End If
    End Sub

    Private Sub TextBox35_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox35.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox34.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox33.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            ' F1 opens Form_entakhab_kala with kala set to 3 here and to 4 from TextBox33.
            kala = 3
            Form_entakhab_kala.ShowDialog()
        End If
    End Sub

    Private Sub TextBox33_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox33.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox35.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox32.Focus()

        End If
        If e.KeyCode = Keys.F1 Then
            kala = 4
            Form_entakhab_kala.ShowDialog()
        End If
    End Sub

    Private Sub TextBox32_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox32.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox33.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox30.Focus()
        End If
    End Sub

    Private Sub TextBox30_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox30.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox32.Focus()
        End If
        ' TextBox30 moves on to TextBox31, and TextBox31 moves to TextBox29. The chain here runs
        ' 32, 30, 31, 29, 28.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox31.Focus()
        End If
    End Sub

    Private Sub TextBox31_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox31.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox30.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox29.Focus()
        End If
    End Sub

    Private Sub TextBox29_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox29.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox31.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox28.Focus()
        End If
    End Sub

    Private Sub TextBox28_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox28.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox29.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox24.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            ' TextBox28, TextBox24, TextBox26 and TextBox22 all open Form_entakhab_hasab_a. They
            ' differ only in code_m, which is 5, 6, 7 and 8 in that order.
            code_m = 5
            Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub

    Private Sub TextBox24_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox24.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox28.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox26.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            code_m = 6
            Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub

    Private Sub TextBox26_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox26.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox24.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox22.Focus()
        End If

        If e.KeyCode = Keys.F1 Then
            code_m = 7
            Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub

    Private Sub TextBox22_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox22.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox26.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            ' Down or Return leaves the text boxes for ComboBox3, the last field before the print
            ' button.
            ComboBox3.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            code_m = 8
            Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox22.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            ' A ToolStripButton is not a control and cannot be ActiveControl. Focus therefore goes
            ' first to the BindingNavigator1 strip that hosts it, and Select then highlights
            ' PrintToolStripButton.
            Me.ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()
        End If
    End Sub
    '.............................................................................
    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up reassigns focus to CheckBox1 itself, so focus does not move.
            Me.ActiveControl = CheckBox1
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            ' As with ComboBox3, Down or Return jumps to the print button on the navigator strip.
            Me.ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()
        End If
    End Sub

#End Region

#Region "groh_kala "

    ''' <summary>
    ''' This method has no Handles clause, so it runs only when attached with AddHandler. It calls
    ''' ne1 and then ne12.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs)


        ne1()
        ne12()
    End Sub

#End Region


#Region "hasab moein"
    '.............................................................................................
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged


        ' Each change to TextBox1, including every keystroke, runs this query again. Fill opens
        ' the shared connection if it is closed and returns it to its earlier state afterwards.
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim data_set_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT * from anbar   where code=@code and  salmali=@salmali"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
        ' If(codesalmali, "") substitutes an empty string when codesalmali is Nothing, so the
        ' parameter always carries a value. A Nothing value would make SqlCommand report the
        ' parameter as not supplied.
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(data_set_hasab, "anbar")

        ' Only the first returned row is used, and its name is read by position from Item(1). When
        ' no row matches the code and codesalmali, the name box is cleared so it never keeps a
        ' stale name.
        If (data_set_hasab.Tables("anbar").Rows.Count > 0) Then
            TextBox2.Text = Trim(data_set_hasab.Tables("anbar").Rows(0).Item(1))
        Else
            TextBox2.Text = ""
        End If

        data_set_hasab = Nothing
        ' Copying into TextBox4 raises TextBox4_TextChanged, which repeats the anbar lookup for
        ' TextBox3. If TextBox4 already holds the same text, no event fires and TextBox3 is left
        ' unchanged.
        TextBox4.Text = TextBox1.Text
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged



        ' Same query as TextBox1, but it fills TextBox3 and copies nowhere, so editing TextBox4
        ' directly affects only its own pair.
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim data_set_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT * from anbar   where code=@code and  salmali=@salmali"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@code", TextBox4.Text)
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(data_set_hasab, "anbar")

        If (data_set_hasab.Tables("anbar").Rows.Count > 0) Then
            TextBox3.Text = Trim(data_set_hasab.Tables("anbar").Rows(0).Item(1))
        Else
            TextBox3.Text = ""
        End If

        data_set_hasab = Nothing
    End Sub
    '...........................................................................
    Private Sub TextBox40_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox40.TextChanged


        ' Same anbar lookup as TextBox1, this time for TextBox40, with the name shown in
        ' TextBox39.
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim data_set_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT * from anbar   where code=@code and  salmali=@salmali"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@code", TextBox40.Text)
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(data_set_hasab, "anbar")

        If (data_set_hasab.Tables("anbar").Rows.Count > 0) Then
            TextBox39.Text = Trim(data_set_hasab.Tables("anbar").Rows(0).Item(1))
        Else
            TextBox39.Text = ""
        End If

        data_set_hasab = Nothing
        ' Mirroring into TextBox38 runs TextBox38_TextChanged, which fills TextBox37.
        TextBox38.Text = TextBox40.Text
    End Sub
    Private Sub TextBox38_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox38.TextChanged


        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim data_set_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT * from anbar   where code=@code and  salmali=@salmali"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@code", TextBox38.Text)
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(data_set_hasab, "anbar")

        If (data_set_hasab.Tables("anbar").Rows.Count > 0) Then
            TextBox37.Text = Trim(data_set_hasab.Tables("anbar").Rows(0).Item(1))
        Else
            TextBox37.Text = ""
        End If

        data_set_hasab = Nothing
    End Sub
    '.................................................................................................'
    Private Sub TextBox28_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        ' Unlike the anbar lookups, this loads every hasab_moein row for codesalmali and matches
        ' in memory. It has to, because the typed code is compared against two columns joined
        ' together.
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")
        Dim k As Integer
        Dim L As Integer
        k = 0
        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            ' Columns 0 and 1 are each trimmed and concatenated, then compared with the trimmed
            ' box text. For example, a row holding "12" and "034" matches a typed "12034". The
            ' loop never exits early, so if several rows join to the same text (such as "1" +
            ' "2034" and "12" + "034"), L ends on the last one.
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox28.Text)) Then
                k = 1
                L = I
            End If
        Next
        ' k stays 0 when no row matched, including when the table is empty, and the name box is
        ' then cleared. Otherwise column 2 of row L supplies the name.
        If (k = 0) Then
            TextBox27.Text = ""
        Else
            TextBox27.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
        ' Copies the code into TextBox24, whose handler runs the same match to fill TextBox23.
        TextBox24.Text = TextBox28.Text
    End Sub

    Private Sub TextBox24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        ' Second box of the TextBox28 pair. It runs the same in-memory match and fills TextBox23,
        ' but copies nowhere.
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")
        Dim k As Integer
        Dim L As Integer
        k = 0

        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox24.Text)) Then
                k = 1
                L = I
            End If
        Next
        If (k = 0) Then
            TextBox23.Text = ""
        Else
            TextBox23.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub TextBox26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox26.TextChanged
        Dim dataTable_hasab As New DataTable
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        ' Same match as TextBox28, here for the TextBox26 and TextBox22 pair, with the name shown
        ' in TextBox25.
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where   ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")
        Dim k As Integer
        Dim L As Integer
        k = 0

        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox26.Text)) Then
                k = 1
                L = I
            End If
        Next
        If (k = 0) Then
            TextBox25.Text = ""
        Else
            TextBox25.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
        ' Mirroring into TextBox22 runs its handler, which fills TextBox21.
        TextBox22.Text = TextBox26.Text
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")
        Dim k As Integer
        Dim L As Integer
        k = 0
        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox22.Text)) Then
                k = 1
                L = I
            End If
        Next
        If (k = 0) Then
            TextBox21.Text = ""
        Else
            TextBox21.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        ' TextBox16 and TextBox18 form another pair using the same two-column match, with names
        ' going to TextBox15 and TextBox17.
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")
        Dim k As Integer
        Dim L As Integer
        k = 0
        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox16.Text)) Then
                k = 1
                L = I
            End If
        Next
        If (k = 0) Then
            TextBox15.Text = ""
        Else
            TextBox15.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
        ' Copies into TextBox18 so its handler fills TextBox17.
        TextBox18.Text = TextBox16.Text
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")
        Dim k As Integer
        Dim L As Integer
        k = 0
        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox18.Text)) Then
                k = 1
                L = I
            End If
        Next
        If (k = 0) Then
            TextBox17.Text = ""
        Else
            TextBox17.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
    End Sub

    Private Sub TextBox20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        ' TextBox20 and TextBox14 form the last pair of this kind. The name goes to TextBox19, and
        ' the copy into TextBox14 fills TextBox13.
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where     ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")
        Dim k As Integer
        Dim L As Integer
        k = 0
        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox20.Text)) Then
                k = 1
                L = I
            End If
        Next
        If (k = 0) Then
            TextBox19.Text = ""
        Else
            TextBox19.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
        TextBox14.Text = TextBox20.Text
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        Dim oledbAdapter_tarh As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter_tarh.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter_tarh.SelectCommand.Connection = Form_voroda.con
        oledbAdapter_tarh.SelectCommand.CommandText = "SELECT *FROM hasab_moein where   ( salmali=@salmali)"
        oledbAdapter_tarh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter_tarh.SelectCommand.CommandType = CommandType.Text
        oledbAdapter_tarh.Fill(dataSet_hasab, "hasab_moein")

        Dim k As Integer
        Dim L As Integer
        k = 0
        For I As Integer = 0 To dataSet_hasab.Tables("hasab_moein").Rows.Count - 1
            If (Trim(Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(0).ToString) + Trim(dataSet_hasab.Tables("hasab_moein").Rows(I).Item(1).ToString)) = Trim(TextBox14.Text)) Then
                k = 1
                L = I
            End If
        Next
        If (k = 0) Then
            TextBox13.Text = ""
        Else
            TextBox13.Text = Trim(dataSet_hasab.Tables("hasab_moein").Rows(L).Item(2).ToString)
        End If
        dataSet_hasab = Nothing
    End Sub
#End Region

#Region "كالا - گروه "

    Private Sub TextBox36_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox36.TextChanged
        Dim oledbAdapter As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter.SelectCommand.Connection = Form_voroda.con
        ' Only the name column is selected, so Item(0) is the name. "groh_kala1" is just the name
        ' of the DataTable inside the DataSet, not a database table.
        oledbAdapter.SelectCommand.CommandText = "SELECT name FROM groh_kala  where code=@code and salmali=@salmali"
        oledbAdapter.SelectCommand.Parameters.AddWithValue("@code", TextBox36.Text)
        oledbAdapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter.SelectCommand.CommandType = CommandType.Text
        oledbAdapter.Fill(dataSet_hasab, "groh_kala1")
        If (dataSet_hasab.Tables("groh_kala1").Rows.Count > 0) Then
            ' Unlike the anbar lookups, the value is assigned without Trim, so any padding stored
            ' in the column is kept.
            TextBox45.Text = dataSet_hasab.Tables("groh_kala1").Rows(0).Item(0)
        Else
            TextBox45.Text = ""
        End If
        ' Copies the code into TextBox34.
        TextBox34.Text = TextBox36.Text
        ' Clearing TextBox35 raises TextBox35_TextChanged if the box held text. That handler
        ' reruns the kala lookup under the new TextBox36 value, so a name that belonged to the
        ' previous code is dropped.
        TextBox35.Clear()
    End Sub


    Private Sub TextBox35_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox35.TextChanged
        Dim oledbAdapter As New SqlClient.SqlDataAdapter
        Dim dataSet_hasab As New DataSet
        oledbAdapter.SelectCommand = New SqlClient.SqlCommand
        oledbAdapter.SelectCommand.Connection = Form_voroda.con
        ' The kala row is matched on both codes: code1 comes from TextBox36 and code2 from
        ' TextBox35. Changing TextBox36 after TextBox35 wipes TextBox35, so TextBox36 has to be
        ' filled first.
        oledbAdapter.SelectCommand.CommandText = "SELECT name2 FROM kala  where code1=@code1 and   code2=@code2 and salmali=@salmali"
        oledbAdapter.SelectCommand.Parameters.AddWithValue("@code1", TextBox36.Text)
        oledbAdapter.SelectCommand.Parameters.AddWithValue("@code2", TextBox35.Text)
        oledbAdapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        oledbAdapter.SelectCommand.CommandType = CommandType.Text
        oledbAdapter.Fill(dataSet_hasab, "groh_kala1")
        If (dataSet_hasab.Tables("groh_kala1").Rows.Count > 0) Then
            TextBox46.Text = dataSet_hasab.Tables("groh_kala1").Rows(0).Item(0)
        Else
            TextBox46.Text = ""
        End If
        dataSet_hasab = Nothing
        ' Copies into TextBox33.
        TextBox33.Text = TextBox35.Text
    End Sub

    '.......................................................................
    Private Sub TextBox32_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox32.TextChanged
        ' Copies TextBox32 into TextBox30 with no lookup.
        TextBox30.Text = TextBox32.Text
    End Sub
    '.......................................................................
    Private Sub TextBox31_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox31.TextChanged
        ' Removes slashes, reads the leading numeric part with Val, and lays the number out with
        ' the "####/##/##" pattern. For example, typing 14020101 gives "1402/01/01". Reassigning
        ' Text raises this handler once more, but that pass produces the same text. Assigning an
        ' unchanged Text raises no further event, so the recursion stops there.
        TextBox31.Text = Format(Val(Replace(TextBox31.Text, "/", "")), "####/##/##")
        ' Rewriting Text moves the caret to the start, so it is placed back at the end to let
        ' typing continue after the last digit.
        TextBox31.SelectionStart = Len(TextBox31.Text)
        ' Copies the formatted date into TextBox29.
        TextBox29.Text = TextBox31.Text
    End Sub
#End Region


End Class
