' Lists rows of tafsili_hasab joined to moein_hasab and kol_hasab for the current salmali, code_da
' and code_dy, and writes the picked row back into whichever calling form is visible. On Shown,
' ch1 is preset and db_goroh_show builds the query, loads dtab and binds it to the grid by column
' position. Enter, double-click, F12 or ToolStripButton1 then run entakab, which copies cells 0, 1
' and 6–9 into Form_MororHesab2 or Form_Daftare_Tafsili and closes the form. Option Compare Text
' makes the string comparison in the Shown handler case-insensitive.
Option Compare Text

Public Class Form_entakhab_hasab_t
    ''' <summary>
    ''' Holds the table bound to DataGridView1; db_goroh_show replaces it on each reload.
    ''' </summary>
    Dim dtab As New DataTable
    Dim s1, s2 As String
    Public shart, noe_entakhab As String

    ''' <summary>
    ''' Any key that is neither numeric nor backspace is replaced by ChrW(0), so only digits and
    ''' backspace get through.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
    ''' <summary>
    ''' Every key is replaced by ChrW(0), so nothing can be typed into the combo's text.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ChrW(0)
    End Sub
    ''' <summary>
    ''' This handles BindingNavigator1.KeyUp despite its name. Escape closes the form; F12 runs
    ''' entakab, which already closes the form.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Call entakab()
            Me.Close()
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub

    Private Sub ch1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch1.Click
        db_goroh_show()
    End Sub

    Private Sub ch1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch1.KeyUp
        If e.KeyCode = Keys.Space Then db_goroh_show()
    End Sub
    ''' <summary>
    ''' When Form_Daftare_Tafsili is visible and ch1 is unchecked, the correlated subquery keeps an
    ''' account only if sanad2 has at least one row with the same salmali and g/k/m/t codes. For
    ''' example, an account with no sanad2 rows in this year drops out. When ch1 is checked, every
    ''' matching account is listed.
    ''' </summary>
    Private Sub db_goroh_show()
        Dim shart_sanad As String = ""
        If Form_Daftare_Tafsili.Visible Then
            If ch1.Checked = False Then
                shart_sanad = " and a.code_g in(select top(1) code_g from sanad2  where salmali=" & Trim(set_data.id_salmali) & " and a.code_dy=code_dy  and a.salmali=salmali and a.code_g=code_g and a.code_k=code_k and a.code_m=code_m and a.code_t=code_t  and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' ) "
            End If
        End If
        ' Filters are cleared before rebinding. Errors are ignored, for instance when the filter
        ' row has fewer cells.
        Me.DataGridView1.RootTable.FilterCondition = Nothing
        Try
            Me.DataGridView1.FilterRow.Cells(0).Value = ""
            Me.DataGridView1.FilterRow.Cells(1).Value = ""
            Me.DataGridView1.FilterRow.Cells(2).Value = ""
            Me.DataGridView1.FilterRow.Cells(3).Value = ""
            Me.DataGridView1.FilterRow.Cells(4).Value = ""
            Me.DataGridView1.FilterRow.Cells(5).Value = ""
            Me.DataGridView1.FilterRow.Cells(6).Value = ""
            Me.DataGridView1.FilterRow.Cells(7).Value = ""
            Me.DataGridView1.FilterRow.Cells(8).Value = ""
            Me.DataGridView1.FilterRow.Cells(9).Value = ""
        Catch ex As Exception

        End Try
        ' If unbinding fails, the method exits and the previous data stays shown.
        Try
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' The table is rebuilt from scratch on every call. En is cast from '0', so each row starts
        ' unmarked. code_t > '0' is a string comparison. Rows come ordered by code_g, code_k,
        ' code_m, code_t.
        dtab = objDbfunctions.FunQry("select  DISTINCT  a.code_h as  code_ht,a.name_t,b.code_h as code_hm,b.name_m,c.code_h as code_hk,c.name_k,a.code_g,a.code_k,a.code_m,a.code_t,cast('0'  as bit) as En" & " FROM            kol_hasab  as c INNER JOIN  moein_hasab as b ON c.salmali = b.salmali AND c.code_g = b.code_g AND c.code_k = b.code_k AND     c.code_a = b.code_a AND c.code_sh = b.code_sh AND c.code_b = b.code_b AND     c.code_da = b.code_da AND c.code_dy = b.code_dy INNER JOIN  tafsili_hasab AS a ON b.salmali = a.salmali AND b.code_g = a.code_g AND b.code_k = a.code_k AND b.code_m = a.code_m AND     b.code_a = a.code_a AND b.code_sh = a.code_sh AND b.code_b = a.code_b AND b.code_da = a.code_da AND b.code_dy = a.code_dy    where a.salmali=" & Trim(set_data.id_salmali) & "  " + shart_sanad + "  and a.code_da='" + set_data.code_da + "' and a.code_dy='" + set_data.code_dy + "' and a.code_t > '0' order by a.code_g,a.code_k,a.code_m,a.code_t", ClsFunction.DataType.DataTable)

        ' Grid columns are mapped by index to the query aliases. entakab and
        ' CheckBoxX1_CheckedChanged read cells 0, 1 and 6–10 by these same indexes, so reordering
        ' the columns here breaks them.
        Me.DataGridView1.DataSource = Me.dtab
        Me.DataGridView1.RootTable.Columns(0).DataMember = "code_ht"
        Me.DataGridView1.RootTable.Columns(1).DataMember = "name_t"
        Me.DataGridView1.RootTable.Columns(2).DataMember = "code_hm"
        Me.DataGridView1.RootTable.Columns(3).DataMember = "name_m"
        Me.DataGridView1.RootTable.Columns(4).DataMember = "code_hk"
        Me.DataGridView1.RootTable.Columns(5).DataMember = "name_k"
        Me.DataGridView1.RootTable.Columns(6).DataMember = "code_g"
        Me.DataGridView1.RootTable.Columns(7).DataMember = "code_k"
        Me.DataGridView1.RootTable.Columns(8).DataMember = "code_m"
        Me.DataGridView1.RootTable.Columns(9).DataMember = "code_t"
        Me.DataGridView1.RootTable.Columns(10).DataMember = "En"


        Try
            ' This gives the grid focus with column 1 (name_t) current. Any failure is ignored.
            Me.DataGridView1.Focus()
            Me.DataGridView1.Row = -2
            Me.DataGridView1.CurrentColumn = Me.DataGridView1.RootTable.Columns(1)
        Catch ex As Exception

        End Try

        ' Sort keys are cleared so the SQL order is what shows. Filters are cleared again after
        ' the rebind.
        Me.DataGridView1.RootTable.SortKeys.Clear()
        Me.DataGridView1.RootTable.FilterCondition = Nothing
        Try
            Me.DataGridView1.FilterRow.Cells(0).Value = ""
            Me.DataGridView1.FilterRow.Cells(1).Value = ""
            Me.DataGridView1.FilterRow.Cells(2).Value = ""
            Me.DataGridView1.FilterRow.Cells(3).Value = ""
            Me.DataGridView1.FilterRow.Cells(4).Value = ""
            Me.DataGridView1.FilterRow.Cells(5).Value = ""
            Me.DataGridView1.FilterRow.Cells(6).Value = ""
            Me.DataGridView1.FilterRow.Cells(7).Value = ""
            Me.DataGridView1.FilterRow.Cells(8).Value = ""
            Me.DataGridView1.FilterRow.Cells(9).Value = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On closing, the grid is given focus again with column 1 current. Errors are swallowed so
    ''' closing is never blocked.
    ''' </summary>
    Private Sub Form_entakhab_hasab_t_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.DataGridView1.Focus()
            Me.DataGridView1.Row = -2
            Me.DataGridView1.CurrentColumn = Me.DataGridView1.RootTable.Columns(1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When Form_MororHesab2 is visible, the En column is hidden and column 5 widens from 130 to
    ''' 170.
    ''' </summary>
    Private Sub Form_entakhab_hasab_t_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form_MororHesab2.Visible Then
            Me.DataGridView1.RootTable.Columns(10).Visible = False
            Me.DataGridView1.RootTable.Columns(5).Width = 170

        Else

            Me.DataGridView1.RootTable.Columns(10).Visible = True

            Me.DataGridView1.RootTable.Columns(5).Width = 130

        End If

    End Sub

    ''' <summary>
    ''' ch1 is checked only when name_shercat equals the fixed literal, compared case-insensitively,
    ''' so that case lists all accounts without the sanad2 filter. Resetting CheckBoxX1 afterwards
    ''' fires CheckedChanged only if it was checked, which then clears En on every loaded row.
    ''' </summary>
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        s1 = ""
        s2 = ""
        If Fensaro.set_data.name_shercat = "مشتری نمونه" Then
            ch1.Checked = True
        Else
            ch1.Checked = False
        End If

        Call db_goroh_show()
        CheckBoxX1.Checked = False

    End Sub
    ''' <summary>
    ''' All reads use CurrentRow. With no current row, the exception is caught and the form still
    ''' closes. If both caller forms are visible, both are updated.
    ''' </summary>
    Private Sub entakab()
        Try

        Catch ex As Exception

        End Try
        Try

            If Form_MororHesab2.Visible And Form_MororHesab2.noe > 0 Then
                ' noe 1 fills th1 and any other positive noe fills th2, each as "code - name". For
                ' example, code 102 with name Cash gives "102 - Cash".
                If Form_MororHesab2.noe = 1 Then
                    Form_MororHesab2.th1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) + " - " + Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Else
                    Form_MororHesab2.th2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) + " - " + Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If
                ' The numeric codes are passed only when c1 is on index 2. Val turns an empty cell
                ' into 0.
                If Form_MororHesab2.c1.SelectedIndex = 2 Then
                    If Form_MororHesab2.noe = 1 Then
                        Form_MororHesab2.g1 = Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_MororHesab2.k1 = Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_MororHesab2.m1 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_MororHesab2.t11 = Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Else
                        Form_MororHesab2.g2 = Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_MororHesab2.k2 = Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_MororHesab2.m2 = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_MororHesab2.t12 = Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    End If
                End If

            End If

            If Form_Daftare_Tafsili.Visible Then

                Form_Daftare_Tafsili.g = Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_Daftare_Tafsili.k = Val(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_Daftare_Tafsili.m = Val(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_Daftare_Tafsili.t = Val(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_Daftare_Tafsili.TextBox5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_Daftare_Tafsili.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                ' This marks the picked row, but the form closes right after.
                Me.DataGridView1.CurrentRow.Cells(10).Value = True
            End If

        Catch ex As Exception

        End Try
        ' Runs even after a caught error, so every selection path ends by closing the form.
        Me.Close()
    End Sub

    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        ' F12 is also caught on KeyDown, alongside the KeyUp handler above.
        If e.KeyCode = Keys.F12 Then
            Call entakab()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call entakab()
    End Sub

    ''' <summary>
    ''' Each row is made current in turn and its En cell is set to CheckBoxX1's state. An empty grid
    ''' is skipped. Sort keys are cleared afterwards.
    ''' </summary>
    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        Try
            If Me.DataGridView1.RowCount > 0 Then
                For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                    Me.DataGridView1.Row = i
                    Me.DataGridView1.SetValue(10, Me.CheckBoxX1.Checked)
                Next
                Me.DataGridView1.RootTable.SortKeys.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter on the grid selects the current row. Errors from entakab are suppressed.
        If e.KeyCode = Keys.Enter Then
            Try

                Call entakab()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' A double-click selects that row through the same entakab path.
    ''' </summary>
    Private Sub DataGridView1_RowDoubleClick(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView1.RowDoubleClick
        Try

            Call entakab()
        Catch ex As Exception

        End Try

    End Sub
End Class
