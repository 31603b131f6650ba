' Maintains a five-level chart of accounts: group, kol, moein, tafsili and tafsili2, with one tab
' per level, and the selected tab's Name decides which level every handler works on. The parent
' codes of the current level are held in code_g, code_k, code_m and code_t. Double-clicking a grid
' row sets one of them and opens the next tab, so levels must be chosen top-down. Typing a code
' into TextBoxX1 looks up that code under the current parents and the set_data scope, fills the
' edit controls, then refreshes the bank-account form. The delete button dispatches to a
' level-specific routine.
Imports DevComponents.DotNetBar.Controls
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the selected tab's Name. On the group tab it only shows an error box and
    ''' deletes nothing. On any tab not named here it does nothing.
    ''' </summary>
    Private Sub del_kol()
        If Me.TabControl1.SelectedTab.Name = "TabItem1" Then
            Pmsgbox.ShowMessage(1, "حساب گروه قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
        If Me.TabControl1.SelectedTab.Name = "TabItem2" Then
            del_k()
        End If
        If Me.TabControl1.SelectedTab.Name = "TabItem3" Then
            del_m()
        End If
        If Me.TabControl1.SelectedTab.Name = "TabItem5" Then
            del_t()
        End If
        If Me.TabControl1.SelectedTab.Name = "TabItem22" Then
            del_t2()
        End If

    End Sub


    ''' <summary>
    ''' The toolbar delete button shares the tab dispatch with the other delete paths.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        del_kol()
    End Sub

    ''' <summary>
    ''' These boxes are filled only from grid double-clicks with the chosen parent codes and names.
    ''' Pushing focus back to the tab control keeps the user from editing them.
    ''' </summary>
    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.Enter, TextBoxX7.Enter, TextBoxX11.Enter, TextBoxX12.Enter, TextBoxX3.Enter, TextBoxX10.Enter, TextBoxX9.Enter, TextBoxX4.Enter
        Me.ActiveControl = Me.TabControl1
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        del_kol()
    End Sub
    ''' <summary>
    ''' Clears the Sagf box first so a value from the last record cannot linger. The group branch
    ''' never refills it, so it stays empty there.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextboxX_chekad1.Clear()
        Dim dt As DataTable
        Dim i As Integer
        Dim a As String
        Dim ii As Integer
        Dim aT As String
        Dim aK As String
        Dim iK As Integer
        Dim aKM As String
        Dim iKM As Integer
        ' An empty code blanks the shared edit controls. The level lookup below still runs with
        ' Val("") = 0, which normally finds nothing and clears the rest.
        If Me.TextBoxX1.Text = "" Then
            Me.TextBoxX2.Text = ""
            Me.TextBoxX13.Text = ""
            Me.ComboBoxEx1.Text = ""
            Me.ComboBoxEx3.Text = ""
            Me.CheckBoxX7.Checked = False
        End If
        ' Every branch scopes its query by the five set_data codes. String values have single
        ' quotes doubled by Replace, and numeric values are inserted through Val, so non-numeric
        ' typing becomes 0.
        dt = New DataTable
        ' Group level: reads goroh_hasab by code_g and fills name, description and account type by
        ' column position.
        If Me.TabControl1.SelectedTab.Name = "TabItem1" Then
            dt = objDbfunctions.FunQry(" select name_g,sharh,noe_h from goroh_hasab where code_g=" & Val(Me.TextBoxX1.Text) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX2.Text = Trim(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX13.Text = Trim(dt.Rows(0).Item(1).ToString)
                Me.ComboBoxEx1.Text = Trim(dt.Rows(0).Item(2).ToString)
                ' Group rows have no code_boje column, so TextBoxX14 is always emptied here.
                Me.TextBoxX14.Text = ""
            Else
                Me.TextBoxX14.Text = ""
                Me.TextBoxX2.Text = ""
                Me.TextBoxX13.Text = ""
                Me.ComboBoxEx1.Text = ""
            End If
            ' Group codes are at most two digits. MaxLength stops longer typing, and the Val > 99
            ' check clears any longer value that still reaches the box, e.g. "150".
            Me.TextBoxX1.MaxLength = 2
            Me.TextBoxX6.MaxLength = 2
            If Val(Me.TextBoxX1.Text) > 99 Then
                Me.TextBoxX1.Clear()
            End If
        End If
       
        ' Kol level: reads kol_hasab under the selected code_g and fiscal year
        ' set_data.id_salmali. It also loads the ceiling (Sagf), code_boje and the
        ' NoeEtebar/NoeMasraf codes.
        If Me.TabControl1.SelectedTab.Name = "TabItem2" Then
            Me.TextBoxX14.Text = ""
            dt = objDbfunctions.FunQry(" select name_k,sharh,mahiat_h,Sagf,code_boje,NoeEtebar,NoeMasraf" & _
              "  from kol_hasab where code_k=" & Val(Me.TextBoxX1.Text) & " and code_g=" & code_g & " and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX2.Text = Trim(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX13.Text = Trim(dt.Rows(0).Item(1).ToString)
                Me.ComboBoxEx3.Text = Trim(dt.Rows(0).Item(2).ToString)
                Me.TextboxX_chekad1.Text = Trim(dt.Rows(0).Item("Sagf").ToString)
                Me.TextBoxX14.Text = Trim(dt.Rows(0).Item("code_boje").ToString)
                ' The stored numbers are used directly as item indexes, so they must lie within
                ' the combos' item ranges or setting SelectedIndex throws.
                Me.ComboBoxEx4.SelectedIndex = Val(dt.Rows(0).Item("NoeEtebar").ToString)
                Me.ComboBoxEx5.SelectedIndex = Val(dt.Rows(0).Item("NoeMasraf").ToString)

            Else
                Me.TextBoxX2.Text = ""
                Me.TextBoxX13.Text = ""
                Me.ComboBoxEx3.Text = ""
                Me.TextBoxX14.Text = ""
                ' An unknown code resets both combos to their first item, matching a new account's
                ' defaults.
                Me.ComboBoxEx4.SelectedIndex = 0
                Me.ComboBoxEx5.SelectedIndex = 0

            End If
            ' The digit width comes from TedadKol. The loop builds an all-nines upper bound, e.g.
            ' TedadKol = 3 gives "999", so 1000 or more clears the box.
            Me.TextBoxX1.MaxLength = TedadKol
            Me.TextBoxX6.MaxLength = TedadKol
            aK = ""
            For iK = 0 To TedadKol - 1
                aK = aK & "9"
            Next

            If Val(Me.TextBoxX1.Text) > Val(aK) Then
                Me.TextBoxX1.Clear()
            End If
        End If
        ' Moein level: additionally scoped by code_k. Column 3 (g_fahal) becomes the checkbox
        ' through CBool(Val(...)), so any nonzero value checks it.
        If Me.TabControl1.SelectedTab.Name = "TabItem3" Then
            dt = objDbfunctions.FunQry(" select name_m,sharh,maheat_h,g_fahal,code_boje,Sagf,NoeEtebar,NoeMasraf from moein_hasab where code_m=" & Val(Me.TextBoxX1.Text) & "and code_k=" & code_k & " and code_g=" & code_g & " and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX2.Text = Trim(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX13.Text = Trim(dt.Rows(0).Item(1).ToString)
                Me.ComboBoxEx3.Text = Trim(dt.Rows(0).Item(2).ToString)
                Me.CheckBoxX7.Checked = CBool(Val(dt.Rows(0).Item(3)))
                Me.TextBoxX14.Text = Trim(dt.Rows(0).Item("code_boje").ToString)
                Me.TextboxX_chekad1.Text = Trim(dt.Rows(0).Item("Sagf").ToString)
                Me.ComboBoxEx4.SelectedIndex = Val(dt.Rows(0).Item("NoeEtebar").ToString)
                Me.ComboBoxEx5.SelectedIndex = Val(dt.Rows(0).Item("NoeMasraf").ToString)
            Else
                Me.TextBoxX2.Text = ""
                Me.TextBoxX13.Text = ""
                Me.ComboBoxEx3.Text = ""
                Me.TextBoxX14.Text = ""
                Me.CheckBoxX7.Checked = False
                Me.ComboBoxEx4.SelectedIndex = 0
                Me.ComboBoxEx5.SelectedIndex = 0

            End If
            Me.TextBoxX1.MaxLength = TedadMoein
            Me.TextBoxX6.MaxLength = TedadMoein
            a = ""
            For i = 0 To TedadMoein - 1
                a = a & "9"
            Next

            If Val(Me.TextBoxX1.Text) > Val(a) Then
                Me.TextBoxX1.Clear()
            End If
        End If
        ' Tafsili level selects g_fahal before maheat_h, so the positional reads at indexes 2 and
        ' 3 are swapped compared with the moein branch.
        If Me.TabControl1.SelectedTab.Name = "TabItem5" Then
            dt = objDbfunctions.FunQry(" select name_t,sharh,g_fahal,maheat_h,code_boje,Sagf,NoeEtebar,NoeMasraf from tafsili_hasab where code_t=" & Val(Me.TextBoxX1.Text) & "and code_m=" & code_m & "and code_k=" & code_k & " and code_g=" & code_g & " and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX2.Text = Trim(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX13.Text = Trim(dt.Rows(0).Item(1).ToString)
                Me.CheckBoxX7.Checked = CBool(Val(dt.Rows(0).Item(2)))
                Me.ComboBoxEx3.Text = Trim(dt.Rows(0).Item(3).ToString)
                Me.TextBoxX14.Text = Trim(dt.Rows(0).Item("code_boje").ToString)
                Me.TextboxX_chekad1.Text = Trim(dt.Rows(0).Item("Sagf").ToString)
                Me.ComboBoxEx4.SelectedIndex = Val(dt.Rows(0).Item("NoeEtebar").ToString)
                Me.ComboBoxEx5.SelectedIndex = Val(dt.Rows(0).Item("NoeMasraf").ToString)

            Else
                Me.TextBoxX2.Text = ""
                Me.TextBoxX13.Text = ""
                ' For a tafsili code not yet stored, the nature combo defaults to ComboItem9's
                ' text instead of staying blank.
                Me.ComboBoxEx3.Text = Trim(Me.ComboItem9.Text)
                Me.CheckBoxX7.Checked = False
                Me.TextBoxX14.Text = ""
                Me.ComboBoxEx4.SelectedIndex = 0
                Me.ComboBoxEx5.SelectedIndex = 0

            End If
            Me.TextBoxX1.MaxLength = TedadT1
            Me.TextBoxX6.MaxLength = TedadT1
            aT = ""
            For ii = 0 To TedadT1 - 1
                aT = aT & "9"
            Next

            If Val(Me.TextBoxX1.Text) > Val(aT) Then
                Me.TextBoxX1.Clear()
            End If
        End If
        ' Tafsili2 level: same columns and defaults as tafsili, with code_t added as a parent in
        ' the filter.
        If Me.TabControl1.SelectedTab.Name = "TabItem22" Then
            dt = objDbfunctions.FunQry(" select name_t2,sharh,g_fahal,maheat_h,code_boje,Sagf,NoeEtebar,NoeMasraf" & _
                     " from tafsili_hasab2 where code_t2=" & Val(Me.TextBoxX1.Text) & "and code_t=" & code_t & "and code_m=" & code_m & "and code_k=" & code_k & " and code_g=" & code_g & " and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX2.Text = Trim(dt.Rows(0).Item(0).ToString)
                Me.TextBoxX13.Text = Trim(dt.Rows(0).Item(1).ToString)
                Me.CheckBoxX7.Checked = CBool(Val(dt.Rows(0).Item(2)))
                Me.ComboBoxEx3.Text = Trim(dt.Rows(0).Item(3).ToString)
                Me.TextBoxX14.Text = Trim(dt.Rows(0).Item("code_boje").ToString)
                Me.TextboxX_chekad1.Text = Trim(dt.Rows(0).Item("Sagf").ToString)
                Me.ComboBoxEx4.SelectedIndex = Val(dt.Rows(0).Item("NoeEtebar").ToString)
                Me.ComboBoxEx5.SelectedIndex = Val(dt.Rows(0).Item("NoeMasraf").ToString)

            Else
                Me.TextBoxX2.Text = ""
                Me.TextBoxX13.Text = ""
                Me.ComboBoxEx3.Text = Trim(Me.ComboItem9.Text)
                Me.CheckBoxX7.Checked = False
                Me.TextBoxX14.Text = ""

                Me.ComboBoxEx4.SelectedIndex = 0
                Me.ComboBoxEx5.SelectedIndex = 0

            End If
            Me.TextBoxX1.MaxLength = TedadT2
            Me.TextBoxX6.MaxLength = TedadT2
            aKM = ""
            For iKM = 0 To TedadT2 - 1
                aKM = aKM & "9"
            Next

            If Val(Me.TextBoxX1.Text) > Val(aKM) Then
                Me.TextBoxX1.Clear()
            End If
        End If
        ' Runs after the lookup, so the query above used the previous code_t. The typed tafsili
        ' code becomes the current code_t, and code_t2 is reset to 0 so a sub-detail chosen under
        ' another tafsili does not carry over.
        If Me.TabControl1.SelectedTab.Name = "TabItem5" Then
            code_t = CInt(Val(Me.TextBoxX1.Text))
            code_t2 = 0
        End If
        If Me.TabControl1.SelectedTab.Name = "TabItem22" Then
            code_t2 = CInt(Val(Me.TextBoxX1.Text))
        End If
        ' The bank-account form is reset and reloaded after every code change on every tab, so it
        ' always reflects the current code values.
        reset_Form_tarif_hasab_Bank()
        My.Forms.Form_tarif_hasab_Bank.DbShow()

    End Sub

    ''' <summary>
    ''' Shortcut keys shared by the code boxes: F2 new, F4 save, F6 print, F3 search. F5 (delete) is
    ''' left to the form's KeyDown handler (KeyPreview), which sends it to del_kol for the open tab.
    ''' </summary>
    Private Sub TextBoxX1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyUp, TextBoxX6.KeyUp, TextBoxX5.KeyUp
        If e.KeyCode = Keys.F2 Then
            Call reset_k()
        End If
        If e.KeyCode = Keys.F4 Then
            Call sabt_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
        If e.KeyCode = Keys.F3 Then
            My.Forms.Form_Search_Hesab.ShowDialog()
        End If

        ' Runs after any key, including the shortcuts. Text whose Val is 0, such as "0", "abc" or
        ' "", is cleared, so zero never stays as a code. Clearing raises TextChanged again, which
        ' reruns the lookup with an empty code.
        If Val(Me.TextBoxX1.Text) = 0 Then
            Me.TextBoxX1.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Group grid: cell 0 is the code and cell 1 the name. It stores code_g, shows both in the
    ''' read-only header boxes and opens the kol tab. Any exception, for example from a cell whose
    ''' Value is Nothing, is caught and ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            If Me.DataGridView1.Rows.Count > 0 Then
                Me.TextBoxX4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.TextBoxX3.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)

                code_g = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.TabControl1.SelectedTab = Me.TabItem2
                Me.TextBoxX2.Focus()

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Kol grid: stores code_k. TextBoxX9 shows the composite code from code_hasab with the lower
    ''' levels passed as 0. This relies on code_g already set by a group selection.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            If Me.DataGridView2.Rows.Count > 0 Then

                code_k = Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)

                Me.TextBoxX9.Text = Trim(code_hasab(code_g, code_k, 0, 0, 0))
                Me.TextBoxX10.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                Me.TabControl1.SelectedTab = Me.TabItem3

            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Moein grid: stores code_m and shows the composite code down to moein, built from the
    ''' previously chosen code_g and code_k.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        Try
            If Me.DataGridView3.Rows.Count > 0 Then

                code_m = Val(Me.DataGridView3.CurrentRow.Cells(0).Value.ToString)

                Me.TextBoxX8.Text = Trim(code_hasab(code_g, code_k, code_m, 0, 0))
                Me.TextBoxX7.Text = Trim(Me.DataGridView3.CurrentRow.Cells(1).Value.ToString)
                Me.TabControl1.SelectedTab = Me.TabItem5

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Tafsili grid: stores code_t and shows the composite code down to tafsili, then opens the
    ''' tafsili2 tab where code_t becomes the parent filter.
    ''' </summary>
    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick
        Try
            If Me.DataGridView4.Rows.Count > 0 Then

                code_t = Val(Me.DataGridView4.CurrentRow.Cells(0).Value.ToString)

                Me.TextBoxX12.Text = Trim(code_hasab(code_g, code_k, code_m, code_t, 0))
                Me.TextBoxX11.Text = Trim(Me.DataGridView4.CurrentRow.Cells(1).Value.ToString)
                Me.TabControl1.SelectedTab = Me.TabItem22

            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
