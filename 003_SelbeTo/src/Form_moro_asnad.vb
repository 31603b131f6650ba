' Lists grouped records from the sanad table for the current salmali and
' code_a/code_sh/code_b/code_da/code_dy values, shows totals, and opens Form_sanad_h to add or
' view one. db_show runs the query, binds dt to DataGridView1, fills the unbound status column and
' writes the totals into TextBoxX4, X6, X7 and X8, whose TextChanged handlers add thousands
' separators. The fields s1 to s8 are shared with db_show as HAVING fragments: when all are empty
' the query is unfiltered. Shown and bar reset them, and bar then calls db_show.
Option Explicit On
Imports System
Imports System.Data
Imports System.Data.SqlClient

Public Class Form_moro_asnad



    ''' <summary>
    ''' Holds the last db_show result. Its rows are read by position in step with the grid's rows,
    ''' so both must keep the same order.
    ''' </summary>
    Public dt As New DataTable()
    ''' <summary>
    ''' HAVING fragments joined in order with no separator between them. Each must carry its own
    ''' AND/OR, and any non-empty one switches db_show to the grouped query that also has ekhtalaf.
    ''' </summary>
    Dim s1, s2, s3, s4, s5, s6, s7, s8 As String

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets Form_sanad_h's inputs to a blank state, with TextBox2 set to date_roze, before
    ''' showing it modally. The reset is needed because the same form instance keeps values from its
    ''' last use.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Form_sanad_h.TextBox2.Text = date_roze
        Form_sanad_h.TextBox3.Clear()
        Form_sanad_h.CheckBox1.Checked = False
        Form_sanad_h.CheckBox2.Checked = False
        Form_sanad_h.CheckBox3.Checked = False
        Form_sanad_h.DataGridView1.DataSource = Nothing
        Form_sanad_h.TextBox4.Clear()
        Form_sanad_h.TextBox5.Clear()
        Form_sanad_h.TextBox11.Clear()
        Form_sanad_h.TextBoxX1.Clear()
        Form_sanad_h.TextBox1.Clear()
        Form_sanad_h.ShowDialog()

    End Sub

    ''' <summary>
    ''' The total boxes are filled only by db_show. Moving focus to the grid on Enter keeps the user
    ''' from typing into them.
    ''' </summary>
    Private Sub TextBoxX8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter, TextBoxX6.Enter, TextBoxX7.Enter, TextBoxX8.Enter

        Me.ActiveControl = DataGridView1
    End Sub

    ''' <summary>
    ''' Strips commas, parses the text as a decimal and reformats it, so "1234567" becomes
    ''' "1,234,567". Setting Text here raises this event again, but the nested pass yields the same
    ''' string. The caret is then moved to the end, because replacing Text resets it.
    ''' </summary>
    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged

        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub


    Private Sub TextBoxX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace(TextBoxX8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)

    End Sub
    ''' <summary>
    ''' The unfiltered query yields columns code_s, date_s, sharh, sum_bad, sum_bas, ekhtalaf1, r,
    ''' taraz, sabt_m, sabt_g at positions 0 to 9. The filtered query adds ekhtalaf at position 10,
    ''' so the positional reads below work for both queries.
    ''' </summary>
    Public Sub db_show()
        Dim style As New DataGridViewCellStyle()
        style.Alignment = DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke

        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        Dim s_bad, s_bas, ekhtalaf As Decimal
        If (s1 = "") And (s2 = "") And (s3 = "") And (s4 = "") And (s5 = "") And (s6 = "") And (s7 = "") And (s8 = "") Then

            ' The global values are joined into the SQL text, and the fragment from
            ' ClsFunction.SetSelectDeh is appended before GROUP BY.
            dt = objDbfunctions.FunQry(" select  code_s,date_s,sharh,sum( mab_bad) as sum_bad,sum( mab_bas) as sum_bas,sum( mab_bad)- sum( mab_bas) as   ekhtalaf1, count (r) as r ,taraz,sabt_m,sabt_g from sanad where  salmali=" & CDec(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & ClsFunction.SetSelectDeh("sanad") & " GROUP BY code_s,date_s,sharh,taraz,sabt_m,sabt_g ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry(" select  code_s,date_s,sharh,sum( mab_bad) as sum_bad,sum( mab_bas) as sum_bas,sum( mab_bad)- sum( mab_bas) as   ekhtalaf1, count (r) as r ,taraz,sabt_m,sabt_g, ekhtalaf from sanad where  salmali=" & CDec(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & ClsFunction.SetSelectDeh("sanad") & " GROUP BY code_s,date_s,sharh,taraz,sabt_m,sabt_g,ekhtalaf HAVING " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8, ClsFunction.DataType.DataTable)
        End If


        ' Unbinding first and turning off auto-generation keeps only the designer's columns. Grid
        ' column 2 is left unbound so it can take the status text set below.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False

        DataGridView1.DataSource = dt

        DataGridView1.Columns.Item(0).DataPropertyName = "code_s"
        DataGridView1.Columns.Item(1).DataPropertyName = "date_s"
        DataGridView1.Columns.Item(3).DataPropertyName = "sharh"
        DataGridView1.Columns.Item(4).DataPropertyName = "sum_bad"
        DataGridView1.Columns.Item(5).DataPropertyName = "sum_bas"
        DataGridView1.Columns.Item(6).DataPropertyName = "ekhtalaf1"
        DataGridView1.Columns.Item(7).DataPropertyName = "r"
        DataGridView1.Columns.Item(8).DataPropertyName = "taraz"
        s_bad = 0
        s_bas = 0
        ekhtalaf = 0

        ' Clears the default highlight on the first row, then sums dt columns 3, 4 and 5 row by
        ' row. For example, sum_bad values 100 and 250 give s_bad = 350. Each Try skips only the
        ' value it wraps, so a null sum (empty text, which CDec rejects) adds nothing.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.CurrentRow.Selected = False
            For i = 0 To DataGridView1.Rows.Count() - 1
                Try
                    s_bad = s_bad + CDec(dt.Rows(i).Item(3).ToString)

                Catch ex As Exception
                End Try
                Try
                    s_bas = s_bas + CDec(dt.Rows(i).Item(4).ToString)

                Catch ex As Exception

                End Try

                Try

                    ekhtalaf = ekhtalaf + CDec(dt.Rows(i).Item(5).ToString)

                Catch ex As Exception

                End Try

                Try

                    ' Both sabt_m and sabt_g True gives " قطعی". Otherwise, because VB converts
                    ' True to -1, a True sabt_m gives "موقت", and anything else gives "پیش نویس".
                    ' A null flag throws, and the catch leaves the cell empty.
                    If (dt.Rows(i).Item(8) = True) And CDec(dt.Rows(i).Item(9) = True) Then
                        DataGridView1.Rows(i).Cells(2).Value = " قطعی"
                    ElseIf CDec(dt.Rows(i).Item(8)) = -1 Then
                        DataGridView1.Rows(i).Cells(2).Value = "موقت"
                    Else
                        DataGridView1.Rows(i).Cells(2).Value = "پیش نویس"
                    End If

                Catch ex As Exception
                End Try
            Next i
        End If
        ' Each assignment raises the matching TextChanged handler, which adds the thousands
        ' separators.
        TextBoxX4.Text = DataGridView1.Rows.Count()
        TextBoxX7.Text = CStr(s_bad)
        TextBoxX6.Text = CStr(s_bas)
        TextBoxX8.Text = CStr(ekhtalaf)
    End Sub

    ''' <summary>
    ''' Clears the grid and totals so the reused form instance opens empty the next time.
    ''' </summary>
    Private Sub Form_moro_asnad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        DataGridView1.DataSource = Nothing
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX6.Clear()
        TextBoxX4.Clear()


    End Sub

    ''' <summary>
    ''' Resets the filters and clears the display. No query runs until ButtonX2 calls bar.
    ''' </summary>
    Private Sub Form_moro_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        s1 = ""
        s2 = ""
        s3 = ""

        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""

        s8 = ""

        DataGridView1.DataSource = Nothing
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        TextBoxX6.Clear()
        TextBoxX4.Clear()

    End Sub

    ''' <summary>
    ''' Clears every HAVING fragment, so db_show runs the unfiltered query.
    ''' </summary>
    Public Sub bar()

        s1 = ""
        s2 = ""
        s3 = ""

        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""

        s8 = ""

        db_show()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        bar()
    End Sub
    ''' <summary>
    ''' Returns 0 if no grid row has cell 9 ticked. For ticked rows it reads sabt_m and id from
    ''' sanad1 by code_s and the global codes. sabt_m True returns 3 at once. Otherwise an id of "1"
    ''' returns 2 at once, and any other id sets 1 and moves on to the next row.
    ''' </summary>
    Private Function shariyed() As Integer
        Try

            ' Clearing the current cell ends any edit in progress, so a checkbox just clicked is
            ' committed before cell 9 is read.
            DataGridView1.CurrentCell = Nothing

        Catch ex As Exception
        End Try
        Dim state As Integer


        state = 0
        For i = 0 To DataGridView1.Rows.Count() - 1
            If DataGridView1.Rows.Item(i).Cells.Item(9).Value = True Then

                Dim da As New SqlClient.SqlDataAdapter
                Dim ds As New DataSet

                da.SelectCommand = New SqlClient.SqlCommand
                da.SelectCommand.Connection = con
                da.SelectCommand.CommandText = " SELECT  sabt_m,id  from sanad1 where code_s=@code_s and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString))
                da.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", CStr(code_a))
                da.SelectCommand.Parameters.AddWithValue("@code_sh", CStr(code_sh))
                da.SelectCommand.Parameters.AddWithValue("@code_b", CStr(code_b))
                da.SelectCommand.Parameters.AddWithValue("@code_da", CStr(code_da))
                da.SelectCommand.Parameters.AddWithValue("@code_dy", CStr(code_dy))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sabt")

                If ds.Tables("sabt").Rows(0).Item(0) <> True Then
                    If Trim(ds.Tables("sabt").Rows(0).Item(1).ToString) <> "1" Then
                        state = 1
                    Else
                        state = 2
                        Exit For
                    End If

                Else
                    state = 3
                    Exit For
                End If
                ds = Nothing
            End If

        Next
        Return state

    End Function
    Private Sub del()

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    ''' <summary>
    ''' Clears Form_sanad_h as the New button does, then passes the current row's code_s through
    ''' CDec, so "0012" becomes "12". If there is no current row or the code is not numeric, the
    ''' catch swallows the error and the dialog never opens.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        Try
            Form_sanad_h.TextBox2.Text = date_roze
            Form_sanad_h.TextBox3.Clear()
            Form_sanad_h.CheckBox1.Checked = False
            Form_sanad_h.CheckBox2.Checked = False
            Form_sanad_h.CheckBox3.Checked = False
            Form_sanad_h.DataGridView1.DataSource = Nothing
            Form_sanad_h.TextBox4.Clear()
            Form_sanad_h.TextBox5.Clear()
            Form_sanad_h.TextBox11.Clear()
            Form_sanad_h.TextBoxX1.Clear()
            Form_sanad_h.TextBox1.Clear()

            Form_sanad_h.TextBox1.Text = CDec(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Form_sanad_h.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub print()

    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' Also handles ButtonX2's KeyUp. F2 shows Form_sanad_h without resetting it, so it keeps
    ''' whatever it held from its last use.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, ButtonX2.KeyUp

        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.F5 Then
        End If
        If e.KeyCode = Keys.F2 Then

            Form_sanad_h.ShowDialog()

        End If


        If e.KeyCode = Keys.F3 Then
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

    End Sub
End Class
