' A search dialog that lists linked account-code rows together with the cheque amount of one
' record, and narrows them by a code or name typed by the user. db_show picks its data source by
' which calling form is currently visible, joins serch_hasab_vabaste to that form's record table
' and appends the filter fragments held in s1 and s2. Typing in TextBox1 (codes) or TextBox2
' (names) rebuilds those fragments for the column level chosen in ComboBox1 and then requeries, so
' the grid refreshes on every keystroke. Entering one textbox clears the other, and changing the
' combo clears both, so normally only one filter is active at a time. Option Compare Text makes
' the ComboBox1.Text comparisons below case-insensitive.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlClient
Imports Janus.Data
Imports DevComponents.DotNetBar

Public Class Form_Search_HesabD

    ''' <summary>
    ''' Rows currently bound to DataGridView1; db_show replaces it on each query.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' SQL fragment from the code textbox, appended to the WHERE clause after the salmali
    ''' condition; an empty string adds no condition.
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' SQL fragment from the name textbox, appended right after s1, so both can narrow the same
    ''' query.
    ''' </summary>
    Dim s2 As String
    Dim s3 As String
    Dim s4 As String

    ''' <summary>
    ''' Reloads the grid. Exactly one source is used, chosen by the first visible form in the order
    ''' tested, then the designer columns are rebound by index to the result's column names.
    ''' </summary>
    Private Sub db_show()
        Dim CellStyle_101_0_ As DataGridViewCellStyle
        ' The TavizList path neither uses s1 and s2 nor filters on id_chek, so typing in the
        ' textboxes does not narrow its rows here.
        If Form_Ep_Taviz_Cod_V2.Visible = True Then
            dt = TavizList()
        ElseIf Form_entakhab_hasab_daramadFish.Visible = True Then
            ' Join on salmali, every code level and code_a through code_dy ties each account row
            ' to the FishDaramad record whose id is this form's id_chek, so mablag_chek is that
            ' record's amount repeated on each matching row. The result is ordered by the code
            ' hierarchy from code_g down to code_zirgroh.
            dt = objDbfunctions.FunQry(" SELECT        serch_hasab_vabaste.code_g, serch_hasab_vabaste.name_g, serch_hasab_vabaste.code_hk, serch_hasab_vabaste.name_k, serch_hasab_vabaste.code_hm, " & _
                       "  serch_hasab_vabaste.name_m, serch_hasab_vabaste.code_ht, serch_hasab_vabaste.name_t, serch_hasab_vabaste.code_h_t2, serch_hasab_vabaste.name_t2, " & _
                       "  serch_hasab_vabaste.code_groh, serch_hasab_vabaste.name_groh, serch_hasab_vabaste.code_zirgroh, serch_hasab_vabaste.name_zirgroh, FishDaramad.id,  " & _
                       "  FishDaramad.mablag_chek" & _
                       " FROM            serch_hasab_vabaste INNER JOIN " & _
                       " FishDaramad ON serch_hasab_vabaste.salmali = FishDaramad.salmali AND serch_hasab_vabaste.code_g = FishDaramad.code_g_daramad AND " & _
                       " serch_hasab_vabaste.code_k = FishDaramad.code_k_daramad AND serch_hasab_vabaste.code_m = FishDaramad.code_m_daramad AND " & _
                       "    serch_hasab_vabaste.code_t = FishDaramad.code_t_daramad AND serch_hasab_vabaste.code_t2 = FishDaramad.code_t2_daramad AND " & _
                       "    serch_hasab_vabaste.code_a = FishDaramad.code_a AND serch_hasab_vabaste.code_sh = FishDaramad.code_sh AND " & _
                       "   serch_hasab_vabaste.code_b = FishDaramad.code_b AND serch_hasab_vabaste.code_da = FishDaramad.code_da AND " & _
                       "    serch_hasab_vabaste.code_dy = FishDaramad.code_dy AND serch_hasab_vabaste.code_groh = FishDaramad.code_gv_daramad AND " & _
                       "    serch_hasab_vabaste.code_zirgroh = FishDaramad.code_zv_daramad where FishDaramad.id='" & Form_entakhab_hasab_daramadFish.id_chek & "'  and serch_hasab_vabaste.salmali=" & Trim(id_salmali.ToString) & s1 & s2 & " and serch_hasab_vabaste.code_a='" & code_a & "'  and serch_hasab_vabaste.code_sh='" & code_sh & "' and serch_hasab_vabaste.code_b='" & code_b & "' and serch_hasab_vabaste.code_da='" & code_da & "' and serch_hasab_vabaste.code_dy='" & code_dy & "'  order by serch_hasab_vabaste.code_g,serch_hasab_vabaste.code_k,serch_hasab_vabaste.code_m,serch_hasab_vabaste.code_t,serch_hasab_vabaste.code_t2,serch_hasab_vabaste.code_groh,serch_hasab_vabaste.code_zirgroh", ClsFunction.DataType.DataTable)
        ElseIf Form_entakhab_hasab_daryaft1.Visible = True Then
            ' Same join and filters as the branch above, but against daryaft_daramad and the
            ' id_chek of Form_entakhab_hasab_daryaft1.
            dt = objDbfunctions.FunQry(" SELECT        serch_hasab_vabaste.code_g, serch_hasab_vabaste.name_g, serch_hasab_vabaste.code_hk, serch_hasab_vabaste.name_k, serch_hasab_vabaste.code_hm, " & _
                       "  serch_hasab_vabaste.name_m, serch_hasab_vabaste.code_ht, serch_hasab_vabaste.name_t, serch_hasab_vabaste.code_h_t2, serch_hasab_vabaste.name_t2, " & _
                       "  serch_hasab_vabaste.code_groh, serch_hasab_vabaste.name_groh, serch_hasab_vabaste.code_zirgroh, serch_hasab_vabaste.name_zirgroh, daryaft_daramad.id,  " & _
                       "  daryaft_daramad.mablag_chek" & _
                       " FROM            serch_hasab_vabaste INNER JOIN " & _
                       " daryaft_daramad ON serch_hasab_vabaste.salmali = daryaft_daramad.salmali AND serch_hasab_vabaste.code_g = daryaft_daramad.code_g_daramad AND " & _
                       " serch_hasab_vabaste.code_k = daryaft_daramad.code_k_daramad AND serch_hasab_vabaste.code_m = daryaft_daramad.code_m_daramad AND " & _
                       "    serch_hasab_vabaste.code_t = daryaft_daramad.code_t_daramad AND serch_hasab_vabaste.code_t2 = daryaft_daramad.code_t2_daramad AND " & _
                       "    serch_hasab_vabaste.code_a = daryaft_daramad.code_a AND serch_hasab_vabaste.code_sh = daryaft_daramad.code_sh AND " & _
                       "   serch_hasab_vabaste.code_b = daryaft_daramad.code_b AND serch_hasab_vabaste.code_da = daryaft_daramad.code_da AND " & _
                       "    serch_hasab_vabaste.code_dy = daryaft_daramad.code_dy AND serch_hasab_vabaste.code_groh = daryaft_daramad.code_gv_daramad AND " & _
                       "    serch_hasab_vabaste.code_zirgroh = daryaft_daramad.code_zv_daramad where daryaft_daramad.id='" & Form_entakhab_hasab_daryaft1.id_chek & "'  and serch_hasab_vabaste.salmali=" & Trim(id_salmali.ToString) & s1 & s2 & " and serch_hasab_vabaste.code_a='" & code_a & "'  and serch_hasab_vabaste.code_sh='" & code_sh & "' and serch_hasab_vabaste.code_b='" & code_b & "' and serch_hasab_vabaste.code_da='" & code_da & "' and serch_hasab_vabaste.code_dy='" & code_dy & "'  order by serch_hasab_vabaste.code_g,serch_hasab_vabaste.code_k,serch_hasab_vabaste.code_m,serch_hasab_vabaste.code_t,serch_hasab_vabaste.code_t2,serch_hasab_vabaste.code_groh,serch_hasab_vabaste.code_zirgroh", ClsFunction.DataType.DataTable)
        Else
            ' Fallback when neither form above is visible: joins daramad_daramad and takes id_chek
            ' from Form_entakhab_hasab_daramad1 without testing whether that form is shown.
            dt = objDbfunctions.FunQry(" SELECT        serch_hasab_vabaste.code_g, serch_hasab_vabaste.name_g, serch_hasab_vabaste.code_hk, serch_hasab_vabaste.name_k, serch_hasab_vabaste.code_hm, " & _
                           "  serch_hasab_vabaste.name_m, serch_hasab_vabaste.code_ht, serch_hasab_vabaste.name_t, serch_hasab_vabaste.code_h_t2, serch_hasab_vabaste.name_t2, " & _
                           "  serch_hasab_vabaste.code_groh, serch_hasab_vabaste.name_groh, serch_hasab_vabaste.code_zirgroh, serch_hasab_vabaste.name_zirgroh, daramad_daramad.id,  " & _
                           "  daramad_daramad.mablag_chek" & _
                           " FROM            serch_hasab_vabaste INNER JOIN " & _
                           " daramad_daramad ON serch_hasab_vabaste.salmali = daramad_daramad.salmali AND serch_hasab_vabaste.code_g = daramad_daramad.code_g_daramad AND " & _
                           " serch_hasab_vabaste.code_k = daramad_daramad.code_k_daramad AND serch_hasab_vabaste.code_m = daramad_daramad.code_m_daramad AND " & _
                           "    serch_hasab_vabaste.code_t = daramad_daramad.code_t_daramad AND serch_hasab_vabaste.code_t2 = daramad_daramad.code_t2_daramad AND " & _
                           "    serch_hasab_vabaste.code_a = daramad_daramad.code_a AND serch_hasab_vabaste.code_sh = daramad_daramad.code_sh AND " & _
                           "   serch_hasab_vabaste.code_b = daramad_daramad.code_b AND serch_hasab_vabaste.code_da = daramad_daramad.code_da AND " & _
                           "    serch_hasab_vabaste.code_dy = daramad_daramad.code_dy AND serch_hasab_vabaste.code_groh = daramad_daramad.code_gv_daramad AND " & _
                           "    serch_hasab_vabaste.code_zirgroh = daramad_daramad.code_zv_daramad where daramad_daramad.id='" & Form_entakhab_hasab_daramad1.id_chek & "'  and serch_hasab_vabaste.salmali=" & Trim(id_salmali.ToString) & s1 & s2 & " and serch_hasab_vabaste.code_a='" & code_a & "'  and serch_hasab_vabaste.code_sh='" & code_sh & "' and serch_hasab_vabaste.code_b='" & code_b & "' and serch_hasab_vabaste.code_da='" & code_da & "' and serch_hasab_vabaste.code_dy='" & code_dy & "'  order by serch_hasab_vabaste.code_g,serch_hasab_vabaste.code_k,serch_hasab_vabaste.code_m,serch_hasab_vabaste.code_t,serch_hasab_vabaste.code_t2,serch_hasab_vabaste.code_groh,serch_hasab_vabaste.code_zirgroh", ClsFunction.DataType.DataTable)
        End If

        ' Clearing the source first and turning off AutoGenerateColumns before rebinding keeps the
        ' grid on its designer columns instead of adding one column per field of dt.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        ' Columns are mapped by position, so the grid needs at least 15 columns in this order; the
        ' id field of the query has no column and is not displayed.
        DataGridView1.Columns(0).DataPropertyName = "mablag_chek"
        DataGridView1.Columns(1).DataPropertyName = "code_g"
        DataGridView1.Columns(2).DataPropertyName = "name_g"

        DataGridView1.Columns(3).DataPropertyName = "code_hk"
        DataGridView1.Columns(4).DataPropertyName = "name_k"

        DataGridView1.Columns(5).DataPropertyName = "code_hm"
        DataGridView1.Columns(6).DataPropertyName = "name_m"

        DataGridView1.Columns(7).DataPropertyName = "code_ht"
        DataGridView1.Columns(8).DataPropertyName = "name_t"

        DataGridView1.Columns(9).DataPropertyName = "code_h_t2"
        DataGridView1.Columns(10).DataPropertyName = "name_t2"

        DataGridView1.Columns(11).DataPropertyName = "code_groh"
        DataGridView1.Columns(12).DataPropertyName = "name_groh"

        DataGridView1.Columns(13).DataPropertyName = "code_zirgroh"
        DataGridView1.Columns(14).DataPropertyName = "name_zirgroh"

        ' A new style is built on each reload and applied to alternate rows, giving every second
        ' row a WhiteSmoke background.
        CellStyle_101_0_ = New DataGridViewCellStyle
        CellStyle_101_0_.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = CellStyle_101_0_
    End Sub
    ''' <summary>
    ''' Each time the form is shown, the filters are reset and the level is set to the fourth combo
    ''' item before the first load, so a reopened dialog does not keep the previous search.
    ''' </summary>
    Private Sub Form_Search_Hesab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        TextBox2.Clear()
        TextBox1.Clear()
        ComboBox1.Text = Trim(ComboBox1.Items.Item(3))
        ' Called directly, because resetting the filters above does not by itself rerun the query
        ' when the textboxes were already empty.
        db_show()
        ComboBox1.Focus()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub print()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        print()
    End Sub
    ''' <summary>
    ''' One handler serves the grid, navigator, button and both textboxes, so F6 reaches print from
    ''' any of them.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, BindingNavigator1.KeyUp, Button1.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub ComboBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Delete does not erase the combo text; it puts the level back to the fourth item, the
            ' same default used when the form is shown.
            ComboBox1.Text = Trim(ComboBox1.Items.Item(3))
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Every typed character is cancelled, so the level can only be changed by picking from the
        ' list or with Delete.
        e.KeyChar = ""
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits and Backspace reach the code box; any other typed character is cancelled
        ' before it is inserted.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter moves from the level choice to the code box, starting the keyboard path combo,
        ' then code or name, then grid.
        If e.KeyCode = Keys.Enter Then
            TextBox1.Focus()
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox1.Focus()
        End If
        ' Left moves to the name box; its Enter handler then clears the code box, which drops the
        ' code filter and requeries.
        If e.KeyCode = Keys.Left Then
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter hands focus to the grid and puts the current cell on the first row. On an
            ' empty result Rows(0) throws, and the empty Catch leaves focus on the grid with no
            ' cell set.
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Both Up and Right go back to the code box, whose Enter handler clears this name box and
        ' its filter.
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' Same jump to the first grid row as Enter in the code box, with the same silent
            ' handling when no rows came back.
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clearing the other box fires its TextChanged, which empties s2 and requeries before the user
    ''' types a code, so the code and name filters do not stack.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub
    ''' <summary>
    ''' Mirror of the handler above: focusing the name box clears the code box, which empties s1 and
    ''' requeries.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' An empty or all-space box removes the code condition; db_show still runs below, so
        ' clearing the text restores the unfiltered list.
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
            s3 = ""
        Else
            ' The level is found by comparing the combo text with each trimmed item; item i maps
            ' to a code column, from code_g for item 0 to code_zirgroh for item 6. For example,
            ' with the fourth item chosen and 12 typed, s1 becomes a condition that code_ht
            ' contains 12. If the text matches no item, s1 keeps its previous value.
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then
                s1 = " and serch_hasab_vabaste.code_g like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then
                s1 = " and serch_hasab_vabaste.code_hk like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then
                s1 = " and serch_hasab_vabaste.code_hm like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then
                s1 = " and serch_hasab_vabaste.code_ht like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then
                s1 = " and serch_hasab_vabaste.code_h_t2 like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then
                s1 = " and serch_hasab_vabaste.code_groh like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then
                s1 = " and serch_hasab_vabaste.code_zirgroh like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            End If

            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then
                s3 = " and {serch_hasab.code_g} = " & Trim(TextBox1.Text) & " "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then
                s3 = " and {serch_hasab.code_hk} like '*" & Trim(TextBox1.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then
                s3 = " and {serch_hasab.code_hm} like '*" & Trim(TextBox1.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then
                s3 = " and {serch_hasab.code_ht} like '*" & Trim(TextBox1.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then
                s3 = " and {serch_hasab.code_h_t2} = " & Trim(TextBox1.Text) & " "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then
                s3 = " and {serch_hasab.code_groh} = " & Trim(TextBox1.Text) & " "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then
                s3 = " and {serch_hasab.code_zirgroh} = " & Trim(TextBox1.Text) & " "
            End If


        End If
        ' Runs on every change, including the ones caused by Clear, so each keystroke or reset
        ' issues a new query.
        db_show()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Same rule as the code box: blank text drops the name condition, and the requery below
        ' shows all rows again.
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
            s4 = ""
        Else
            ' Items 0 to 6 map to the name columns name_g through name_zirgroh in the same order
            ' as the codes. Single quotes are doubled before the text goes into the LIKE pattern,
            ' so a typed name with an apostrophe keeps the SQL literal closed; for O'Neil the
            ' pattern is the contains-match on O''Neil.
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then
                s2 = " and serch_hasab_vabaste.name_g like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then
                s2 = " and serch_hasab_vabaste.name_k like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then
                s2 = " and serch_hasab_vabaste.name_m like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then
                s2 = " and serch_hasab_vabaste.name_t like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then
                s2 = " and serch_hasab_vabaste.name_t2 like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then
                s2 = " and serch_hasab_vabaste.name_groh like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then
                s2 = " and serch_hasab_vabaste.name_zirgroh like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            End If


            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then
                s4 = " and {serch_hasab.name_g} like '*" & Trim(TextBox2.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then
                s4 = " and {serch_hasab.name_k} like '*" & Trim(TextBox2.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then
                s4 = " and {serch_hasab.name_m} like '*" & Trim(TextBox2.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then
                s4 = " and {serch_hasab.name_t} like '*" & Trim(TextBox2.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then
                s4 = " and {serch_hasab.name_t2} like '*" & Trim(TextBox2.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then
                s4 = " and {serch_hasab.name_groh} like '*" & Trim(TextBox2.Text) & "*' "
            End If
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then
                s4 = " and {serch_hasab.name_zirgroh} like '*" & Trim(TextBox2.Text) & "*' "
            End If

        End If
        ' Requeries with the new s2 together with whatever code condition is still held in s1.
        db_show()
    End Sub
    ''' <summary>
    ''' A new level makes the old search text meaningless for the new columns, so both boxes are
    ''' emptied; their TextChanged handlers reset s1 and s2 and reload the grid.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(ByVal sender As Object, _
                   ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles DataGridView1.CellEnter
        Try
            ' Highlights the whole row of the entered cell. CurrentRow can be Nothing while the
            ' grid is rebinding, and the empty Catch ignores that case.
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try

    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub
End Class
