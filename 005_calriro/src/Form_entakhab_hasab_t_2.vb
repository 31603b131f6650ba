' Shows detail accounts in a grid so the user can pick one, then copies the chosen row's code,
' name and code parts into whichever calling form is open. Shown sets the layout and calls
' db_goroh_show, which runs a four-table join for the current salmali, code_da and code_dy and
' binds the result. Enter, double-click, F12 or ToolStripButton1 call entakab, which writes the
' current row into Form_MororHesab2, Form_Daftare_Tafsili or Form_Taraze_Tafzili and closes the
' form. Callers set shart and noe_entakhab before the form is shown. Option Compare Text makes the
' string tests here, such as those on noe_entakhab and the company name, ignore case.
Option Compare Text
Imports Fensaro

Public Class Form_entakhab_hasab_t_2
    ''' <summary>
    ''' Holds the last query result as the grid's DataSource. Each reload replaces it.
    ''' </summary>
    Dim dtab As New DataTable
    Dim s1, s2 As String
    ''' <summary>
    ''' SQL text added as-is to the WHERE clause after Form_sanad_ha1a.s3. It must be empty or start
    ''' with " and ", because nothing is added between the fragments.
    ''' </summary>
    Public shart As String
    ''' <summary>
    ''' Only "Form_Taraze_Tafzili1" or "Form_Taraze_Tafzili2" make entakab fill one of the two field
    ''' sets on Form_Taraze_Tafzili. Any other value leaves that form unchanged.
    ''' </summary>
    Public noe_entakhab As String
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only HandledChar if entry is numeric or Backspace.
        If (Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack) Then
            ' A KeyChar of ChrW(0) makes the control drop the keystroke.
            e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Drops every typed character, so the combo cannot be changed from the keyboard.
        e.KeyChar = ChrW(0)
    End Sub
    ''' <summary>
    ''' Handles key-up on the navigator. Escape closes the form. F12 selects and then closes, and it
    ''' closes even if entakab showed an error. BindingNavigator1_KeyDown also reacts to F12 and
    ''' calls entakab first.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            entakab()
            Me.Close()
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the grid. It clears the filters, unbinds, queries, rebinds, maps the columns by
    ''' position, then clears the sort and filters again so rows keep the query's order.
    ''' </summary>
    Private Sub db_goroh_show()
        Dim shart_sanad As String = ""
        ' Applies only while Form_Daftare_Tafsili is open and ch1 is unchecked. It keeps accounts
        ' that have at least one sanad2 row with the same salmali, code_da, code_dy and full code
        ' path.
        If Form_Daftare_Tafsili.Visible = True Then
            If ch1.Checked = False Then
                shart_sanad = " and EXISTS (select top(1) code_g from sanad2  where salmali=" & Trim(id_salmali) & " and d.code_dy=code_dy  and d.salmali=salmali  and d.code_g=code_g and d.code_k=code_k and d.code_m=code_m and d.code_t=code_t and d.code_t2=code_t2  and code_da='" & code_da & "' and code_dy='" & code_dy & "' ) "
            End If
        End If
        DataGridView1.RootTable.FilterCondition = Nothing
        ' Filter errors, such as a missing filter row, are ignored so the reload can go on.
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
            ' If unbinding fails, the reload stops and the grid keeps its old rows.
            DataGridView1.DataSource = Nothing

        Catch ex As Exception
            Exit Sub
        End Try
        ' Joins kol_hasab, moein_hasab, tafsili_hasab and tafsili_hasab2 on salmali and every code
        ' column. It then adds shart_sanad, Form_sanad_ha1a.s3 and shart in that order. For
        ' example, shart " and d.code_g=1" gives "where d.salmali=N  and d.code_g=1 and
        ' d.code_da=...". code_t2>'0' is a string comparison. En is a constant false bit that
        ' holds the row check marks.
        dtab = objDbfunctions.FunQry("select     d.code_h,d.name_t2 as name_h,a.code_h as code_ht,a.name_t,b.code_h as code_hm,b.name_m,c.code_h as code_hk,c.name_k,d.code_g,d.code_k,d.code_m,d.code_t,d.code_t2,cast('0'  as bit) as En  FROM            kol_hasab AS c INNER JOIN       moein_hasab AS b ON c.salmali = b.salmali AND c.code_g = b.code_g AND c.code_k = b.code_k AND c.code_a = b.code_a AND c.code_sh = b.code_sh AND c.code_b = b.code_b AND c.code_da = b.code_da AND          c.code_dy = b.code_dy INNER JOIN         tafsili_hasab AS a ON b.salmali = a.salmali AND b.code_g = a.code_g AND b.code_k = a.code_k AND b.code_m = a.code_m AND b.code_a = a.code_a AND b.code_sh = a.code_sh AND b.code_b = a.code_b AND          b.code_da = a.code_da AND b.code_dy = a.code_dy INNER JOIN      tafsili_hasab2 as d ON a.salmali = d.salmali AND a.code_g = d.code_g AND a.code_k = d.code_k AND a.code_m = d.code_m AND          a.code_t = d.code_t AND a.code_a = d.code_a AND a.code_sh = d.code_sh AND a.code_b = d.code_b AND a.code_da = d.code_da AND       a.code_dy = d.code_dy  and d.code_da='" & code_da & "' and d.code_dy='" & code_dy & "' and   d.salmali=" & Trim(id_salmali) & "     where   d.salmali=" & Trim(id_salmali) & "  " & shart_sanad & Form_sanad_ha1a.s3 & shart & "  and d.code_da='" & code_da & "' and d.code_dy='" & code_dy & "' and d.code_t2>'0' order by d.code_g,d.code_k,d.code_m,d.code_t,d.code_t2", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = dtab

        ' Grid columns 0–13 are bound by position. entakab reads the same positions: 0 is the
        ' code, 1 the name, 8–12 the code parts and 13 En. Reordering these mappings means
        ' changing entakab too.
        DataGridView1.RootTable.Columns(0).DataMember = "code_h"
        DataGridView1.RootTable.Columns(1).DataMember = "name_h"
        DataGridView1.RootTable.Columns(2).DataMember = "code_ht"
        DataGridView1.RootTable.Columns(3).DataMember = "name_t"
        DataGridView1.RootTable.Columns(4).DataMember = "code_hm"
        DataGridView1.RootTable.Columns(5).DataMember = "name_m"
        DataGridView1.RootTable.Columns(6).DataMember = "code_hk"
        DataGridView1.RootTable.Columns(7).DataMember = "name_k"
        DataGridView1.RootTable.Columns(8).DataMember = "code_g"
        DataGridView1.RootTable.Columns(9).DataMember = "code_k"
        DataGridView1.RootTable.Columns(10).DataMember = "code_m"
        DataGridView1.RootTable.Columns(11).DataMember = "code_t"
        DataGridView1.RootTable.Columns(12).DataMember = "code_t2"
        DataGridView1.RootTable.Columns(13).DataMember = "En"

        Try
            ' Puts focus on the grid with column 1 (name_h) as the current column. Any failure is
            ' ignored.
            Me.DataGridView1.Focus()
            Me.DataGridView1.Row = -2
            Me.DataGridView1.CurrentColumn = Me.DataGridView1.RootTable.Columns(1)
        Catch ex As Exception
        End Try
        ' The second clearing covers all 14 filter cells, while the first covered only 0–9.
        DataGridView1.RootTable.SortKeys.Clear()
        Me.DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
            DataGridView1.FilterRow.Cells(10).Value = ""
            DataGridView1.FilterRow.Cells(11).Value = ""
            DataGridView1.FilterRow.Cells(12).Value = ""
            DataGridView1.FilterRow.Cells(13).Value = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets the grid position before closing. Errors are swallowed, so they never stop the form
    ''' from closing.
    ''' </summary>
    Private Sub Form_entakhab_hasab_t_2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Me.DataGridView1.Focus()
            Me.DataGridView1.Row = -2
            Me.DataGridView1.CurrentColumn = Me.DataGridView1.RootTable.Columns(1)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Hides En and widens column 7 when Form_MororHesab2 is open. Shown runs after Load and sets
    ''' these same properties again, so Shown's values are the ones that stay.
    ''' </summary>
    Private Sub Form_entakhab_hasab_t_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form_MororHesab2.Visible = True Then
            DataGridView1.RootTable.Columns(13).Visible = False
            DataGridView1.RootTable.Columns(7).Width = 190

        Else
            DataGridView1.RootTable.Columns(13).Visible = True
            DataGridView1.RootTable.Columns(7).Width = 150
        End If

    End Sub
    Private Sub ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged


    End Sub
    ''' <summary>
    ''' Order matters here. The layout and ch1 are set before db_goroh_show, because the query reads
    ''' ch1. CheckBoxX1 is cleared after loading.
    ''' </summary>
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Form_Daftare_Tafsili.Visible = False Then
            CheckBoxX1.Visible = False
            DataGridView1.RootTable.Columns(13).Visible = False
            DataGridView1.RootTable.Columns(7).Width = 160
        Else
            CheckBoxX1.Visible = True
            DataGridView1.RootTable.Columns(13).Visible = True
            DataGridView1.RootTable.Columns(7).Width = 120
        End If
        ' Checks whether the company name equals a fixed literal. A checked ch1 removes the sanad2
        ' restriction in db_goroh_show.
        If set_data.name_shercat = "سازمان نمونه" Then
            ch1.Checked = True
        Else
            ch1.Checked = False

        End If
        s1 = ""
        s2 = ""
        db_goroh_show()
        ' If CheckBoxX1 was checked, this fires CheckedChanged, which clears En on every loaded
        ' row.
        CheckBoxX1.Checked = False
    End Sub
    ''' <summary>
    ''' Copies the current row into each open target. One pick can fill more than one form if
    ''' several conditions are true. Any exception, such as no current row or a null cell, shows a
    ''' message and keeps this form open.
    ''' </summary>
    Private Sub entakab()
        Try
        Catch ex As Exception
        End Try
        Try
            ' A noe of 1 fills th1; any other positive value fills th2. A noe of zero or less
            ' skips Form_MororHesab2. The text is "code - name", so code 1001 with name A gives
            ' "1001 - A".
            If Form_MororHesab2.Visible = True And Form_MororHesab2.noe > 0 Then
                If Form_MororHesab2.noe = 1 Then
                    Form_MororHesab2.th1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & " - " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Else
                    Form_MororHesab2.th2.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) & " - " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                End If

                ' Code parts are copied only when c1's index is 3. Val reads leading digits, so
                ' "12x" becomes 12 and "" becomes 0.
                If Form_MororHesab2.c1.SelectedIndex = 3 Then
                    If Form_MororHesab2.noe = 1 Then
                        Form_MororHesab2.g1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_MororHesab2.k1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_MororHesab2.m1 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_MororHesab2.t11 = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
                        Form_MororHesab2.t21 = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)

                    Else
                        Form_MororHesab2.g2 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_MororHesab2.k2 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_MororHesab2.m2 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_MororHesab2.t12 = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
                        Form_MororHesab2.t22 = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)

                    End If
                End If
            End If

            ' Stores all five code parts plus the code and name, and ticks En on the chosen row.
            If Form_Daftare_Tafsili.Visible = True Then
                Form_Daftare_Tafsili.g = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_Daftare_Tafsili.k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_Daftare_Tafsili.m = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                Form_Daftare_Tafsili.t = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
                Form_Daftare_Tafsili.t2 = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)


                Form_Daftare_Tafsili.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_Daftare_Tafsili.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                DataGridView1.CurrentRow.Cells(13).Value = True
            End If

            ' Only code_t2 is stored for Form_Taraze_Tafzili, together with the code and name in
            ' the matching pair of text boxes.
            If noe_entakhab = "Form_Taraze_Tafzili1" Then
                Form_Taraze_Tafzili.t12 = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)
                Form_Taraze_Tafzili.TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_Taraze_Tafzili.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If
            If noe_entakhab = "Form_Taraze_Tafzili2" Then
                Form_Taraze_Tafzili.t22 = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)
                Form_Taraze_Tafzili.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_Taraze_Tafzili.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If
        Catch ex As Exception
            ' Shows the error and returns before Me.Close, so the user can pick again.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Me.Close()
    End Sub
    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

    End Sub
    ''' <summary>
    ''' Sets En on every row by moving the current Row and writing column 13, then clears the sort
    ''' keys. An exception stops the loop part-way, so some rows may not be updated.
    ''' </summary>
    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        Try
            If DataGridView1.RowCount > 0 Then


                Dim i As Integer
                For i = 0 To DataGridView1.RowCount - 1
                    DataGridView1.Row = i
                    DataGridView1.SetValue(13, CheckBoxX1.Checked)

                Next
                DataGridView1.RootTable.SortKeys.Clear()
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' entakab handles its own errors. This Try also catches anything else the selection raises.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                entakab()
            Catch ex As Exception
            End Try

        End If
    End Sub
    Private Sub DataGridView1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView1.RowDoubleClick
        Try
            entakab()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Reloads so the ch1 state takes effect in the sanad2 restriction.
    ''' </summary>
    Private Sub ch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.Click
        db_goroh_show()
    End Sub
    Private Sub ch1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch1.KeyUp
        ' The Space key also reloads the grid from the checkbox.
        If e.KeyCode = Keys.Space Then
            db_goroh_show()
        End If
    End Sub
End Class
