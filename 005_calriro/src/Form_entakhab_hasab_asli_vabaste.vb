' Lets the user pick a linked account from one of two tabbed views and hands the chosen codes back
' to whichever calling form is open. Option Compare Text makes every string comparison in the file
' case-insensitive, including the combo-text checks that choose which SQL filter to build. The
' text and combo boxes write SQL fragments into the shared fields s1 to s4. The loaders
' db_goroh_show, db2_show and dv_show splice those fragments into their queries and rebind a grid.
' entakab reads the current row of DataGridView3 and pushes its values into the visible caller
' forms, then closes this form.
Option Compare Text
Public Class Form_entakhab_hasab_asli_vabaste
    ''' <summary>
    ''' Holds the last result of db_goroh_show or db2_show. Both loaders reuse it, so each reload
    ''' replaces the table the other grid was bound to.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' WHERE-clause fragments, each starting with " and ", or empty when no filter applies. Both
    ''' tabs share s1 and s2 even though the fragments name different columns, which is why each tab
    ''' reset clears them before reloading.
    ''' </summary>
    Dim s1, s2, s3, s4, s5 As String
    Public active_form As String
    ''' <summary>
    ''' Chooses how entakab delivers the row. With 1 it fills the header fields of Form_soratvazyat,
    ''' Form_sorataglam2 or Form_DaramadTax. With 2 it writes into the current row of
    ''' Form_soratvazyat's grid.
    ''' </summary>
    Public noe As Integer
    Public name_form As String
    ''' <summary>
    ''' Entering one group search box empties the other. Its TextChanged handler then clears its
    ''' fragment, so only a code filter or a name filter limits DataGridView2, never both.
    ''' </summary>
    Private Sub TextBoxX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.Enter
        TextBoxX1.Clear()
    End Sub

    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter
        TextBoxX2.Clear()
    End Sub

    ''' <summary>
    ''' Lets only digits and Backspace through. Any other key character is overwritten with an empty
    ''' char before the box sees it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBoxX2.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Blanks every typed character, so the search-mode combos change only by picking from their
    ''' lists.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEx1.KeyPress, ComboBoxEx2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills DataGridView1 from hasab_kol. The fiscal-year id and the five location codes are
    ''' always applied. The typed filters s1 and s2 are added when set. Rows are ordered by the
    ''' account code hierarchy.
    ''' </summary>
    Private Sub db_goroh_show()

        dtab = objDbfunctions.FunQry("select * from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & s5 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)

        ' Unbinding first and turning off auto-generation makes the grid keep its designer
        ' columns. Each column is then mapped by index. Columns 6 to 10 must stay code_g to
        ' code_t2, because dv_show reads them by those positions.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_h"

        DataGridView1.Columns(2).DataPropertyName = "code_hm"
        DataGridView1.Columns(3).DataPropertyName = "name_m"

        DataGridView1.Columns(4).DataPropertyName = "code_hk"
        DataGridView1.Columns(5).DataPropertyName = "name_k"

        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"

        ' Leaves no cell current after a reload, so nothing looks chosen until the user moves into
        ' the grid. Any exception from this is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F2 opens the account definition form modally, then re-queries so any account added there
    ''' appears at once. Esc closes the form, and F12 confirms the current choice.
    ''' </summary>
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            Form_tarif_hasab.ShowDialog()
            db_goroh_show()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub
    ''' <summary>
    ''' Prepares the first tab. It drops all four filter fragments before reloading DataGridView1,
    ''' so fragments built on the other tab never reach the hasab_kol query.
    ''' </summary>
    Private Sub reset1()
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        db_goroh_show()
        TextBox1.Clear()
        TextBox2.Clear()
        ' Resets the search modes to their default items. Changing ComboBoxEx1's text also clears
        ' both account search boxes through its TextChanged handler.
        ComboBoxEx1.Text = Trim(ComboItem1.Text)

        ComboBoxEx2.Text = Trim(ComboItem4.Text)
        ' Focus lands on the first row only when there are rows. On an empty result, focus stays
        ' where it was.
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' Fills DataGridView3 from serch_hasab_vabaste. The view is limited to rows with a code_m
    ''' above '0'. Each row must also have either a sub-group above '0' or no group at all, where
    ''' code_groh is '0' or null.
    ''' </summary>
    Private Sub db2_show()
        Dim s_mali As String
        s_mali = ""
        ' When NoeMali is 1, accounts whose code_g is 6 are left out of the list.
        If NoeMali = 1 Then s_mali = " and  code_g <> 6  "

        dtab = objDbfunctions.FunQry("select * from serch_hasab_vabaste where  code_m>'0' and (code_zirgroh>'0' or code_groh='0' or code_groh is null) and  salmali=" & id_salmali & "  " & s1 & s2 & s5 & s_mali & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh ", ClsFunction.DataType.DataTable)

        ' Columns are mapped by fixed index. entakab reads codes at the even indexes 0, 2, 4, 6,
        ' 8, 10, 12 and 14. Reordering this mapping changes which value each caller form receives.
        DataGridView3.DataSource = Nothing
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dtab
        DataGridView3.Columns(0).DataPropertyName = "code_hv"
        DataGridView3.Columns(1).DataPropertyName = "name_hv"
        DataGridView3.Columns(2).DataPropertyName = "code_zirgroh"
        DataGridView3.Columns(3).DataPropertyName = "name_zirgroh"
        DataGridView3.Columns(4).DataPropertyName = "code_groh"
        DataGridView3.Columns(5).DataPropertyName = "name_groh"
        DataGridView3.Columns(6).DataPropertyName = "code_t2"
        DataGridView3.Columns(7).DataPropertyName = "name_t2"
        DataGridView3.Columns(8).DataPropertyName = "code_t"
        DataGridView3.Columns(9).DataPropertyName = "name_t"
        DataGridView3.Columns(10).DataPropertyName = "code_m"
        DataGridView3.Columns(11).DataPropertyName = "name_m"
        DataGridView3.Columns(12).DataPropertyName = "code_k"
        DataGridView3.Columns(13).DataPropertyName = "name_k"
        DataGridView3.Columns(14).DataPropertyName = "code_g"
        DataGridView3.Columns(15).DataPropertyName = "name_g"
        Try
            DataGridView3.CurrentCell = Nothing
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Prepares the second tab. It clears the shared s1 and s2 fragments and sets the search mode
    ''' to index 7, which is account code and name. It then reloads and focuses the first row. Any
    ''' exception, such as ComboBox1 holding fewer than eight items, is swallowed and the rest of
    ''' the reset is skipped.
    ''' </summary>
    Private Sub reset2()

        s1 = ""
        s2 = ""
        Try

            ComboBox1.SelectedIndex = 7
            db2_show()
            t1.Clear()
            t2.Clear()
            If DataGridView3.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView3
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)

            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' On first display the form opens on TabItem12 with search mode 7, loads DataGridView3 and
    ''' puts the cursor in the name box t2. One alternating-row style object is shared by all three
    ''' grids.
    ''' </summary>
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ComboBox1.SelectedIndex = 7
        t1.Clear()
        t2.Clear()

        TabControl1.SelectedTab = TabItem12
        db2_show()
        t2.Focus()

        Dim datagridDS1 As New DataGridViewCellStyle
        datagridDS1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = datagridDS1
        DataGridView2.AlternatingRowsDefaultCellStyle = datagridDS1
        DataGridView3.AlternatingRowsDefaultCellStyle = datagridDS1
    End Sub
    ''' <summary>
    ''' An emptied combo falls back to its first item, so a search mode is always named. Clearing
    ''' both search boxes stops an old search term from running against the newly chosen column.
    ''' </summary>
    Private Sub ComboBoxEx1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.TextChanged
        If Trim(ComboBoxEx1.Text) = "" Then ComboBoxEx1.Text = Trim(ComboItem1.Text)
        TextBox1.Clear()
        TextBox2.Clear()

    End Sub

    ''' <summary>
    ''' Fills DataGridView2 with the distinct linked groups and sub-groups of the account in
    ''' DataGridView1's current row. It keeps only rows with ertabat '1' and gofl not '1', plus the
    ''' group filters s3 and s4.
    ''' </summary>
    Private Sub dv_show()
        Try
            DataGridView2.DataSource = Nothing
            Dim dv As New DataTable

            ' Each code is passed through Val, so a cell holding "05" is matched as '5'. With no
            ' current row, CurrentRow is Nothing and the call throws. The catch then leaves
            ' DataGridView2 unbound and empty.
            dv = objDbfunctions.FunQry("select distinct  code_groh,name_groh,code_zirgroh,name_m from  ertabat_zirgroh_vabaste_show where gofl<>'1'and salmali=" & id_salmali & "  " & Me.s3 & Me.s4 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_g='" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and code_t='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  and ertabat='1' order by code_groh,code_zirgroh ", ClsFunction.DataType.DataTable)

            DataGridView2.AutoGenerateColumns = False
            DataGridView2.DataSource = dv
            DataGridView2.Columns(0).DataPropertyName = "code_zirgroh"
            DataGridView2.Columns(1).DataPropertyName = "name_m"
            DataGridView2.Columns(2).DataPropertyName = "code_groh"
            DataGridView2.Columns(3).DataPropertyName = "name_groh"
        Catch ex As Exception
        End Try

        Try
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Runs on every cell entry, even when the user only moves between columns of the same row.
    ''' Each time it re-queries the linked groups for that row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        dv_show()
    End Sub


    ''' <summary>
    ''' Left moves from the code box to the name box, and Enter jumps into the account grid when it
    ''' has rows.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2

        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Right Then
            Me.ActiveControl() = TextBox1

        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handles KeyDown for DataGridView1. Right returns to the name box.
    ''' </summary>
    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try

            Me.ActiveControl = TextBox2
        End If
        ' Enter goes into the linked groups when the account has any, so a group can be picked.
        ' Otherwise the selection is finished straight away. Handled stops the grid's own Enter
        ' from also moving down a row.
        If (e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0) Then
            If DataGridView2.Rows.Count > 0 Then
                e.Handled = True
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
            Else
                entakab()
            End If
        End If
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False

                Me.ActiveControl() = TextBox2
            Catch ex As Exception

            End Try

        End If
        ' Left moves into the linked-group grid and selects its first row. Nothing happens when
        ' that grid is empty.
        If e.KeyCode = Keys.Left And DataGridView2.Rows.Count > 0 Then
            e.Handled = True
            Me.ActiveControl = DataGridView2
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
            DataGridView2.CurrentRow.Selected = True


        End If
    End Sub
    ''' <summary>
    ''' Delivers the current DataGridView3 row to every visible target form. Each target is checked
    ''' on its own, so more than one can receive the same row. Form_Kh_Fish and
    ''' Form_Tarife_Gharardad are filled whatever noe holds.
    ''' </summary>
    Private Sub entakab()
        ' Any exception, such as DataGridView3 having no current row, jumps past Me.Close. The
        ' form then stays open, and targets already written keep their new values.
        Try
            If Form_Kh_Fish.Visible Then Form_Kh_Fish.TvarizKonande.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
            If Form_soratvazyat.Visible And noe = 1 Then
                Form_soratvazyat.TIdBank.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                Form_soratvazyat.TNameBank.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                ' Cell 14 is code_g, 12 code_k, 10 code_m, 8 code_t, 6 code_t2, 4 code_groh and 2
                ' code_zirgroh. Here they are copied as trimmed text.
                Form_soratvazyat.g1 = Trim(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                Form_soratvazyat.k1 = Trim(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                Form_soratvazyat.m1 = Trim(DataGridView3.CurrentRow.Cells(10).Value.ToString)
                Form_soratvazyat.t1 = Trim(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                Form_soratvazyat.t2 = Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString)
                Form_soratvazyat.code_goroh = Trim(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                Form_soratvazyat.code_zirgoroh = Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString)
            End If
            ' The place of receipt of the procurement and taxpayer sheets (their TIdBank F1), as above.
            If Form_sorataglam2.Visible And noe = 1 Then
                Form_sorataglam2.TIdBank.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                Form_sorataglam2.TNameBank.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                ' This target gets the codes through Val, so a cell holding "012" arrives as the
                ' number 12 rather than as text.
                Form_sorataglam2.g1 = Val(DataGridView3.CurrentRow.Cells(14).Value.ToString) : Form_sorataglam2.k1 = Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                Form_sorataglam2.m1 = Val(DataGridView3.CurrentRow.Cells(10).Value.ToString) : Form_sorataglam2.t1 = Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                Form_sorataglam2.t2 = Val(DataGridView3.CurrentRow.Cells(6).Value.ToString) : Form_sorataglam2.gv = Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                Form_sorataglam2.zv = Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)
            End If
            If Form_DaramadTax.Visible And noe = 1 Then
                Form_DaramadTax.TIdBank.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                Form_DaramadTax.TNameBank.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                Form_DaramadTax.g1 = Val(DataGridView3.CurrentRow.Cells(14).Value.ToString) : Form_DaramadTax.k1 = Val(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                Form_DaramadTax.m1 = Val(DataGridView3.CurrentRow.Cells(10).Value.ToString) : Form_DaramadTax.t1 = Val(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                Form_DaramadTax.t2 = Val(DataGridView3.CurrentRow.Cells(6).Value.ToString) : Form_DaramadTax.gv = Val(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                Form_DaramadTax.zv = Val(DataGridView3.CurrentRow.Cells(2).Value.ToString)
            End If
            ' With noe 2 the codes go into cells 2 and 8 to 14 of Form_soratvazyat's current grid
            ' row. Its enter_moshkhat and sabt2 then run, in that order, on the updated row.
            If Form_soratvazyat.Visible And noe = 2 Then
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView3.CurrentRow.Cells(10).Value.ToString)
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(12).Value = Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString)
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(13).Value = Trim(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                Form_soratvazyat.DataGridView1.CurrentRow.Cells(14).Value = Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString)
                Form_soratvazyat.enter_moshkhat()
                Form_soratvazyat.sabt2()

            End If
            If (Form_Tarife_Gharardad.Visible) Then
                Form_Tarife_Gharardad.TIdPamankar.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                Form_Tarife_Gharardad.code_g = Trim(DataGridView3.CurrentRow.Cells(14).Value.ToString)
                Form_Tarife_Gharardad.code_k = Trim(DataGridView3.CurrentRow.Cells(12).Value.ToString)
                Form_Tarife_Gharardad.code_m = Trim(DataGridView3.CurrentRow.Cells(10).Value.ToString)
                Form_Tarife_Gharardad.code_t = Trim(DataGridView3.CurrentRow.Cells(8).Value.ToString)
                Form_Tarife_Gharardad.code_t2 = Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString)
                Form_Tarife_Gharardad.code_groh = Trim(DataGridView3.CurrentRow.Cells(4).Value.ToString)
                Form_Tarife_Gharardad.code_zirgroh = Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString)
                Form_Tarife_Gharardad.TNamePamankar.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
            End If
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A double-click on an account that has linked groups is refused with an error message, so a
    ''' group must be picked in DataGridView2. Accounts without groups are selected directly.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            entakab()
        End If
    End Sub

    ''' <summary>
    ''' Builds a substring filter on code_h or code_hk, depending on the search mode, and doubles
    ''' single quotes. For example, typing 12 in the code_h mode gives " and code_h like '%12%' ".
    ''' If the combo text matches neither item, s1 keeps its previous value.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s1 = " and code_h like '%" + Replace(Trim(TextBox1.Text), "'", "''") + "%' "
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s1 = " and code_hk like '%" + Replace(Trim(TextBox1.Text), "'", "''") + "%' "

        End If

        db_goroh_show()
    End Sub

    ''' <summary>
    ''' Same as the code filter, but on name_h or name_k. The condition is passed through
    ''' toPersianSQL before it is appended.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s2 = " and " & toPersianSQL("name_h like '%" + Replace(Trim(TextBox2.Text), "'", "''") + "%' ")
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s2 = " and " & toPersianSQL("name_k like '%" + Replace(Trim(TextBox2.Text), "'", "''") + "%' ")

        End If
        db_goroh_show()
    End Sub


    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown, ComboBoxEx1.KeyDown
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    ''' <summary>
    ''' The define form is opened inside Try, so the account list is still re-queried even if
    ''' opening it fails.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Try
            Form_tarif_hasab.ShowDialog()

        Catch ex As Exception

        End Try
        db_goroh_show()
    End Sub

    ''' <summary>
    ''' Filters the linked groups by group or sub-group code, depending on ComboBoxEx2. The list
    ''' then re-queries for the account current in DataGridView1.
    ''' </summary>
    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        If Trim(TextBoxX2.Text) = "" Then
            s3 = ""
        Else
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem3.Text) Then s3 = " and code_groh like '%" + Replace(Trim(TextBoxX2.Text), "'", "''") + "%' "
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem4.Text) Then s3 = " and code_zirgroh like '%" + Replace(Trim(TextBoxX2.Text), "'", "''") + "%' "

        End If
        dv_show()
    End Sub

    ''' <summary>
    ''' Name counterpart of the group code filter, using name_groh or name_m. Unlike the account
    ''' name filters, it is not passed through toPersianSQL.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Trim(TextBoxX1.Text) = "" Then
            s4 = ""
        Else
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem3.Text) Then s4 = " and name_groh like '%" + Replace(Trim(TextBoxX1.Text), "'", "''") + "%' "
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem4.Text) Then s4 = " and name_m like '%" + Replace(Trim(TextBoxX1.Text), "'", "''") + "%' "

        End If

        dv_show()

    End Sub


    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Call entakab()

    End Sub

    ''' <summary>
    ''' Enter finishes the selection. Right returns to the group name box and clears the grid's
    ''' selection so no row stays highlighted.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If (e.KeyCode = Keys.Enter And DataGridView2.Rows.Count > 0) Then

            Call entakab()
        End If
        If e.KeyCode = Keys.Right Then
            TextBoxX1.Focus()
            DataGridView2.CurrentRow.Selected = False
            DataGridView2.CurrentCell = Nothing
        End If
        ' Left moves back to the account grid and re-highlights its current row. Handled keeps the
        ' grid from also acting on the key.
        If e.KeyCode = Keys.Left And DataGridView1.Rows.Count > 0 Then
            Try
                e.Handled = True
                DataGridView2.CurrentRow.Selected = False
                Me.ActiveControl = DataGridView1

                DataGridView1.CurrentRow.Selected = True
                DataGridView2.CurrentCell = Nothing
                DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown


        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBoxX1

        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentRow.Selected = True

            End If
        End If
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown

        If e.KeyCode = Keys.Right Then
            Me.ActiveControl() = TextBoxX2

        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentRow.Selected = True

            End If
        End If
    End Sub

    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        If e.KeyCode = Keys.Left Then
            Try
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Switching tabs resets the tab being entered. The first tab is recognised only by the name
    ''' TabItem7, and any other tab runs reset2.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(sender As System.Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem7" Then
            reset1()
        Else
            reset2()
        End If
    End Sub

    ''' <summary>
    ''' Left moves to the name box, and Enter jumps to the first row of DataGridView3 when there is
    ''' one.
    ''' </summary>
    Private Sub t1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Left Then
            t2.Focus()

        End If
        If e.KeyCode = Keys.Enter And DataGridView3.Rows.Count > 0 Then
            Try
                Me.ActiveControl = DataGridView3
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Entering either search box empties the other one and clears the grid's selection. This way
    ''' only one of the two fragments filters the list.
    ''' </summary>
    Private Sub t2_Enter(sender As Object, e As System.EventArgs) Handles t2.Enter
        t1.Clear()
        Try
            DataGridView3.CurrentRow.Selected = False
            DataGridView3.CurrentCell = Nothing


        Catch ex As Exception

        End Try

    End Sub
    Private Sub t1_Enter(sender As Object, e As System.EventArgs) Handles t1.Enter
        t2.Clear()
        Try
            DataGridView3.CurrentRow.Selected = False
            DataGridView3.CurrentCell = Nothing


        Catch ex As Exception

        End Try

    End Sub

    Private Sub t2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Right Then
            t1.Focus()

        End If
        If e.KeyCode = Keys.Enter And DataGridView3.Rows.Count > 0 Then
            Try
                Me.ActiveControl = DataGridView3
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds s1 from the search mode chosen in ComboBox1. It is rebuilt from empty each time, so
    ''' an empty box or an index outside 0 to 7 removes the filter.
    ''' </summary>
    Private Sub t1_TextChanged(sender As System.Object, e As System.EventArgs) Handles t1.TextChanged

        s1 = ""
        If Not (Trim(t1.Text) = "") Then

            Select Case ComboBox1.SelectedIndex
                ' Modes 0 to 6 are exact matches on Val of the text. For example, typing 007 in
                ' mode 0 gives " and code_g='7'".
                Case 0
                    s1 = " and code_g='" & Val(t1.Text) & "'"
                Case 1
                    s1 = " and code_k='" & Val(t1.Text) & "'"
                Case 2
                    s1 = " and code_m='" & Val(t1.Text) & "'"
                Case 3
                    s1 = " and code_t1='" & Val(t1.Text) & "'"
                Case 4
                    s1 = " and code_t2='" & Val(t1.Text) & "'"
                Case 5
                    s1 = " and code_groh='" & Val(t1.Text) & "'"
                Case 6
                    s1 = " and code_zirgroh='" & Val(t1.Text) & "'"
                ' Mode 7 alone is a substring match on the account code, with single quotes
                ' doubled.
                Case 7
                    s1 = " and code_hv like '%" & Replace(Trim(t1.Text), "'", "''") & "%'"
            End Select

        End If
        db2_show()
    End Sub

    Private Sub t2_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyUp
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView3.CurrentRow.Selected = False
                DataGridView3.CurrentCell = Nothing

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Name counterpart of t1, using the same mode indexes. Each condition is wrapped by
    ''' toPersianSQL.
    ''' </summary>
    Private Sub t2_TextChanged(sender As System.Object, e As System.EventArgs) Handles t2.TextChanged
        s2 = ""
        If Not (Trim(t2.Text) = "") Then

            Select Case ComboBox1.SelectedIndex
                Case 0
                    s2 = " and " & toPersianSQL(" name_g like '%" & Replace(Trim(t2.Text), "'", "''") & "%'")
                Case 1
                    s2 = " and  " & toPersianSQL(" name_k like '%" & Replace(Trim(t2.Text), "'", "''") & "%'")
                Case 2
                    s2 = " and  " & toPersianSQL(" name_m like '%" & Replace(Trim(t2.Text), "'", "''") & "%'")
                Case 3
                    s2 = " and  " & toPersianSQL(" name_t1 like '%" & Replace(Trim(t2.Text), "'", "''") & "%'")
                Case 4
                    s2 = " and  " & toPersianSQL(" name_t2 like '%" & Replace(Trim(t2.Text), "'", "''") & "%'")
                Case 5
                    s2 = " and  " & toPersianSQL(" name_groh like '%" & Replace(Trim(t2.Text), "'", "''") & "%'")
                Case 6
                    s2 = " and  " & toPersianSQL(" name_zirgroh like '%" & Replace(Trim(t2.Text), "'", "''") & "%'")
                ' Only the account-name mode writes the pattern as an N'' Unicode literal.
                Case 7
                    s2 = " and  " & toPersianSQL(" name_hv like N'%" & Replace(Trim(t2.Text), "'", "''") & "%'")
            End Select

        End If
        db2_show()
    End Sub

    ''' <summary>
    ''' Entering any cell highlights its whole row.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        DataGridView3.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Right returns to the name search box, and Enter delivers the current row through entakab.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                t2.Focus()
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Enter Then
            entakab()
        End If
    End Sub

    Private Sub DataGridView3_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        entakab()
    End Sub

    Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
        Form_tarif_hasab_Vabaste.ShowDialog()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub
End Class
