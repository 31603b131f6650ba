' Runs a three-tab form where each tab has its own table and its own grid, and which tab is
' selected decides which routine a key or event reaches. Function keys go to per-tab routines,
' clicking a tab moves focus to that tab's grid, and changing tabs seeds an empty table with a
' starting row. Tabs are always identified by their Name strings, so renaming a tab item silently
' stops every branch below from matching it.
Imports System.Data.SqlClient
Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem

    ''' <summary>
    ''' Each key is tested on its own, and each tab test within a key is separate. Only one tab can
    ''' be selected, so at most one routine runs per press: F4 runs sabt*, F8 runs b_sabt*, F5 runs
    ''' del* and F6 runs print*, each with the suffix of the current tab. Keys other than these four
    ''' do nothing.
    ''' </summary>
    Private Sub key_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp, BindingNavigator1.KeyUp, Button10.KeyUp, TabControl1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, TextBox10.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp
        If e.KeyCode = Keys.F4 Then

            If TabControl1.SelectedTab.Name = "TabItem1" Then
                sabt()
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                sabt_1()
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                sabt_2()
            End If
        End If

        If e.KeyCode = Keys.F8 Then

            If TabControl1.SelectedTab.Name = "TabItem1" Then
                b_sabt()
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                b_sabt_1()
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                b_sabt_2()
            End If
        End If

        If e.KeyCode = Keys.F5 Then

            If TabControl1.SelectedTab.Name = "TabItem1" Then
                del1()
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                del2()
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                del3()
            End If
        End If

        If e.KeyCode = Keys.F6 Then

            If TabControl1.SelectedTab.Name = "TabItem1" Then
                print1()
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                print2()
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                print3()
            End If
        End If

    End Sub


    ''' <summary>
    ''' A single handler serves all three tab clicks and focuses the grid that belongs to whichever
    ''' tab is selected after the click.
    ''' </summary>
    Private Sub TabItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabItem3.Click, TabItem2.Click, TabItem1.Click

        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Me.ActiveControl = DataGridView1
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Me.ActiveControl = DataGridView2
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            Me.ActiveControl = DataGridView3
        End If

    End Sub
    ''' <summary>
    ''' On every tab change, the handler checks whether the selected tab's table has any row for the
    ''' year held in codesalmali. If the table has none, it inserts one starting row, reloads the
    ''' grid and puts the cursor in the new row.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged

        Dim dt As New DataTable

        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ' Single quotes in codesalmali are doubled before being placed in the literal. The
            ' query result is used only for its row count.
            dt = CType(objDbfunctions.FunQry("SELECT *FROM check_avaldore_moshtary_nazdesandog  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.DataTable), DataTable)
            If dt.Rows.Count < 1 Then
                ' The seed row has r = 1 and code_chek from min_code_chek(). Its salmali comes
                ' from Form_main.TextBox5 rather than codesalmali. The command runs on the shared
                ' Form_voroda.con, which must already be open.
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into check_avaldore_moshtary_nazdesandog(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd.Parameters.AddWithValue("@r", 1)
                cmd.Parameters.AddWithValue("@code_chek", min_code_chek())
                cmd.ExecuteNonQuery()
                ' The grid is reloaded so it shows the inserted row. Rows(0).Cells(1) needs at
                ' least one row and two columns, otherwise setting CurrentCell throws.
                data_show()
                Me.ActiveControl = DataGridView1
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            End If
        End If

        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ' Same seeding steps as the first tab, applied to the second tab's table and
            ' DataGridView2 via data_show1.
            dt = CType(objDbfunctions.FunQry("SELECT *FROM check_avaldore_moshtary_nazdebank  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.DataTable), DataTable)
            If dt.Rows.Count < 1 Then
                Dim cmd1 As New SqlCommand
                cmd1.Connection = Form_voroda.con
                cmd1.CommandText = "insert into check_avaldore_moshtary_nazdebank(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd1.Parameters.AddWithValue("@r", 1)
                cmd1.Parameters.AddWithValue("@code_chek", min_code_chek())
                cmd1.ExecuteNonQuery()
                data_show1()
                Me.ActiveControl = DataGridView2
                DataGridView2.Focus()
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(1)
            End If

        End If

        If TabControl1.SelectedTab.Name = "TabItem3" Then
            ' Same seeding steps, applied to the third tab's table and DataGridView3 via
            ' data_show2.
            dt = CType(objDbfunctions.FunQry("SELECT *FROM check_avaldore_moshtary_vagozarshode  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.DataTable), DataTable)
            If dt.Rows.Count < 1 Then
                Dim cmd2 As New SqlCommand
                cmd2.Connection = Form_voroda.con
                cmd2.CommandText = "insert into check_avaldore_moshtary_vagozarshode(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd2.Parameters.AddWithValue("@r", 1)
                cmd2.Parameters.AddWithValue("@code_chek", min_code_chek())
                cmd2.ExecuteNonQuery()
                data_show2()
                Me.ActiveControl = DataGridView3
                DataGridView3.Focus()
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(1)
            End If
        End If

        ' All three j counters are reset to -1 on every tab change, whichever tab was chosen and
        ' whether or not a row was inserted.
        j = -1
        j1 = -1
        j2 = -1
    End Sub


End Class
