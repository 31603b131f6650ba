' Lets the user pick one account row from a grid and hands the pick back to Form_MororHesab2 or
' Form_Daftare_Moen, whichever is open. db_goroh_show queries hasab_kol for distinct rows in the
' current fiscal year, filtered by code_da, code_dy and any extra SQL fragments, binds them to the
' grid and resets sorting and filtering. entakab reads the current row's codes and labels into
' fields on the open caller form and then closes this form. Text comparison makes string checks
' here, such as the company-name test in Shown, case-insensitive.
Option Compare Text

Public Class Form_entakhab_hasab_moein
    ''' <summary>
    ''' Holds the last query result and is the grid's data source; each reload replaces it.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' Extra SQL fragments appended to the query; Shown sets both to empty before the first load.
    ''' </summary>
    Dim s1, s2 As String

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Any key other than a digit or backspace is swallowed by replacing its character.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Wired to BindingNavigator1's KeyUp. Escape closes the form and F12 selects the current row.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp

        If e.KeyCode = Keys.Escape Then Me.Close()

        If e.KeyCode = Keys.F12 Then entakab() : Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When either caller form is visible and ch1 is unchecked, the extra condition keeps only
    ''' accounts with at least one sanad2 row for the same year, the same code_g/code_k/code_m and
    ''' the same code_da/code_dy. When ch1 is checked, all matching accounts are listed.
    ''' </summary>
    Private Sub db_goroh_show()
        Dim str_shart As String = ""
        If (Form_Daftare_Moen.Visible) Or (Form_MororHesab2.Visible) Then
            If ch1.Checked = False Then str_shart = " and code_g in(select code_g from sanad2 where salmali=" & Trim(id_salmali) & " and a.code_g=code_g and a.code_k=code_k and a.code_m=code_m   and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ) "
        End If
        ' Old filter text is cleared before unbinding so it does not apply to the new rows. An
        ' exception at any cell skips the remaining cells.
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

        Try
            ' If the grid cannot be unbound, the reload is abandoned and the old data stays.
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Fragments are appended in the order s1, s2, the sanad2 condition, Form_sanad_ha1a.s3,
        ' then shart, straight after the salmali test, so each non-empty one must begin with its
        ' own "and". En is a constant false bit, so every row starts unchecked. Single quotes in
        ' code_da/code_dy are doubled to keep the literals valid.
        dtab = objDbfunctions.FunQry("select  DISTINCT  code_hm,name_m,code_hk,name_k,code_g,code_k,code_m,cast('0'  as bit) as En from hasab_kol  as a  where salmali=" & Trim(id_salmali) & "  " & s1 & s2 & str_shart & Form_sanad_ha1a.s3 & shart & "  and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and code_m >'0' order by code_g,code_k,code_m ", ClsFunction.DataType.DataTable)
        Me.DataGridView1.DataSource = dtab
        ' Grid columns are bound by position. entakab relies on 0=code_hm, 1=name_m,
        ' 4-6=code_g/k/m and 7=En.
        Me.DataGridView1.RootTable.Columns.Item(0).DataMember = "code_hm"
        Me.DataGridView1.RootTable.Columns.Item(1).DataMember = "name_m"
        Me.DataGridView1.RootTable.Columns.Item(2).DataMember = "code_hk"
        Me.DataGridView1.RootTable.Columns.Item(3).DataMember = "name_k"
        Me.DataGridView1.RootTable.Columns.Item(4).DataMember = "code_g"
        Me.DataGridView1.RootTable.Columns.Item(5).DataMember = "code_k"
        Me.DataGridView1.RootTable.Columns.Item(6).DataMember = "code_m"
        Me.DataGridView1.RootTable.Columns.Item(7).DataMember = "En"
        Try
            Me.DataGridView1.Focus()
            ' Focus goes to the grid at row position -2 with the name column current. Any failure
            ' is ignored.
            Me.DataGridView1.Row = -2
            Me.DataGridView1.CurrentColumn = Me.DataGridView1.RootTable.Columns(1)
        Catch ex As Exception
        End Try
        ' Sorts and filters are cleared again after binding, so the list opens in the query's code
        ' order.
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

    Private Sub Form_entakhab_hasab_moein_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.DataGridView1.Focus()
            Me.DataGridView1.Row = -2
            Me.DataGridView1.CurrentColumn = Me.DataGridView1.RootTable.Columns(1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' With Form_MororHesab2 open, the En checkbox column is hidden and column 3 widens from 130 to
    ''' 170.
    ''' </summary>
    Private Sub Form_entakhab_hasab_moein_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Form_MororHesab2.Visible Then
            Me.DataGridView1.RootTable.Columns.Item(7).Visible = False
            Me.DataGridView1.RootTable.Columns.Item(3).Width = 170
        Else
            Me.DataGridView1.RootTable.Columns.Item(7).Visible = True
            Me.DataGridView1.RootTable.Columns.Item(3).Width = 130
        End If
    End Sub
    ''' <summary>
    ''' shart is set from outside and goes last among the extra SQL conditions.
    ''' </summary>
    Public shart, noe_entakhab As String
    ''' <summary>
    ''' Shown assigns ch1, so this fires whenever that assignment changes the value, and Shown then
    ''' loads again itself.
    ''' </summary>
    Private Sub ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        db_goroh_show()
    End Sub

    Private Sub Form_entakhab_hasab_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        s1 = ""
        ' The default for ch1 depends on the company name held in the settings.
        If Fensaro.set_data.name_shercat = "شهرداری اهر" Then
            ch1.Checked = True
        Else
            ch1.Checked = False
        End If
        s2 = ""

        db_goroh_show()
        CheckBoxX1.Checked = False
    End Sub
    ''' <summary>
    ''' For Form_MororHesab2 with noe = 1, it fills th1 and g1/k1/m1. Any other positive noe fills
    ''' th2 and g2/k2/m2. A noe of 0 or less writes nothing. The label is "code_hm - name_m", e.g.
    ''' "1010" and "Cash" give "1010 - Cash". Val turns codes into numbers, so "12a" gives 12 and
    ''' blank gives 0.
    ''' </summary>
    Private Sub entakab()
        Try

        Catch ex As Exception

        End Try
        Try
            If Form_MororHesab2.Visible And Form_MororHesab2.noe > 0 Then
                If Form_MororHesab2.noe = 1 Then
                    Form_MororHesab2.th1.Text = Trim((DataGridView1.CurrentRow.Cells(0).Value).ToString) & " - " & Trim((DataGridView1.CurrentRow.Cells(1).Value).ToString)

                Else
                    Form_MororHesab2.th2.Text = Trim((DataGridView1.CurrentRow.Cells(0).Value).ToString) & " - " & Trim((DataGridView1.CurrentRow.Cells(1).Value).ToString)

                End If
                If Form_MororHesab2.noe = 1 Then
                    Form_MororHesab2.g1 = Val((DataGridView1.CurrentRow.Cells(4).Value).ToString)
                    Form_MororHesab2.k1 = Val((DataGridView1.CurrentRow.Cells(5).Value).ToString)
                    Form_MororHesab2.m1 = Val((DataGridView1.CurrentRow.Cells(6).Value).ToString)
                Else
                    Form_MororHesab2.g2 = Val((DataGridView1.CurrentRow.Cells(4).Value).ToString)

                    Form_MororHesab2.k2 = Val((DataGridView1.CurrentRow.Cells(5).Value).ToString)

                    Form_MororHesab2.m2 = Val((DataGridView1.CurrentRow.Cells(6).Value).ToString)

                End If

            End If
            ' Checked separately, so both callers are filled if both are visible.
            If (Form_Daftare_Moen.Visible) Then
                Form_Daftare_Moen.g = Val((DataGridView1.CurrentRow.Cells(4).Value).ToString)
                Form_Daftare_Moen.k = Val((DataGridView1.CurrentRow.Cells(5).Value).ToString)
                Form_Daftare_Moen.m = Val((DataGridView1.CurrentRow.Cells(6).Value).ToString)
                Form_Daftare_Moen.TextBox5.Text = Trim((DataGridView1.CurrentRow.Cells(0).Value).ToString)

                Form_Daftare_Moen.TextBox6.Text = Trim((DataGridView1.CurrentRow.Cells(1).Value).ToString)
                ' Marks the chosen row in this grid's En column.
                Me.DataGridView1.CurrentRow.Cells(7).Value = True

            End If
        Catch ex As Exception

        End Try
        ' Reached even when reading the row failed, for example with no current row, so the form
        ' always closes.
        Me.Close()

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        entakab()
    End Sub

    ''' <summary>
    ''' Together with the KeyUp handler, one F12 press reaches entakab on both key down and key up.
    ''' </summary>
    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        If e.KeyCode = Keys.F12 Then entakab()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub


    ''' <summary>
    ''' Walks the current row through every index to set En, leaving the last row current. Shown's
    ''' reset only fires if the box was checked.
    ''' </summary>
    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        Try
            If Me.DataGridView1.RowCount > 0 Then
                For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                    Me.DataGridView1.Row = i
                    DataGridView1.SetValue(7, CheckBoxX1.Checked)
                Next
                Me.DataGridView1.RootTable.SortKeys.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter selects the current row. Errors are swallowed so the grid keeps working.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                entakab()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row selects it, the same as Enter or the toolbar button.
    ''' </summary>
    Private Sub DataGridView1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView1.RowDoubleClick
        Try
            entakab()
        Catch ex As Exception
        End Try
    End Sub
End Class
