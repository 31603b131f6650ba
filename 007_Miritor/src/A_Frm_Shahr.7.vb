' Handles searching, keyboard navigation and tab switching on a form that edits three linked
' levels of records: countries in DataGridView2, provinces in DataGridView3 and shahr records in
' DataGridView1. Each level has a code box (TextboxX_fensaroAll1, 4 and 6). When a code box is
' disabled, searches for its level stop, moves to other tabs are refused, and sorting leaves that
' box alone. Search boxes write SQL filter fragments into search_keshvar, search_ostan and
' search_shahr, call the matching dg_show routine, and then empty that level's code box. In the
' shahr entry, the country and province code boxes look up their names on each change, and a
' changed parent code clears the levels below it.
Partial Public Class A_Frm_Shahr
    Inherits System.Windows.Forms.Form

#Region "search"
    ''' <summary>
    ''' search_keshvar starts with " where" because it is the only condition on its query, while
    ''' search_ostan and search_shahr start with " and" and must follow a condition that is already
    ''' there; an empty string means no filter.
    ''' </summary>
    Dim search_keshvar As String
    Dim search_ostan As String
    Dim search_shahr As String

    ''' <summary>
    ''' Left and Right move between this box and TextBoxX13. Enter hands focus to DataGridView1 with
    ''' its first row selected and current, since dg_select reads CurrentRow (the current cell is
    ''' the name, as the code column is hidden).
    ''' </summary>
    Private Sub TextboxX_fensaroAll12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll12.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.TextBoxX13.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Try
                ' The old current row is unhighlighted first so that afterwards only row 0 shows
                ' as selected; when there is no current row, the exception is ignored.
                Me.DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.DataGridView1
            Try
                ' An empty grid makes Rows(0) throw, and the Catch swallows it, so the grid gets
                ' focus with nothing selected.
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
                Me.DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX13_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX13.Enter
        ' This box and TextboxX_fensaroAll12 both write search_shahr, so emptying the prefix box
        ' on entry (its TextChanged sets search_shahr to "" and reloads) drops the prefix filter
        ' before a name search begins.
        Me.TextboxX_fensaroAll12.Clear()
    End Sub

    Private Sub TextBoxX13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX13.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.TextboxX_fensaroAll12.Focus()
        End If
        ' Enter performs the same hand-off to DataGridView1 as in TextboxX_fensaroAll12_KeyDown.
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.DataGridView1
            Try
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
                Me.DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextboxX_fensaroAll9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll9.TextChanged
        ' While the country code box is disabled, nothing runs and search_keshvar keeps its
        ' previous fragment.
        If Me.TextboxX_fensaroAll1.Enabled = False Then Exit Sub
        If Trim(Me.TextboxX_fensaroAll9.Text) <> "" Then
            ' Single quotes are doubled so the typed text stays inside the N'...' literal, so
            ' typing O'Ha gives like N'%O''Ha%'. The % on both sides matches the text anywhere in
            ' pish_shomare_keshvar.
            search_keshvar = " where pish_shomare_keshvar like N'%" & Replace(Trim(Me.TextboxX_fensaroAll9.Text), "'", "''") & "%' "
        Else
            search_keshvar = ""
        End If
        dg_show_keshvar()
        ' The country code box is emptied after every reload, so the list changes without an old
        ' code left beside it.
        Me.TextboxX_fensaroAll1.Clear()
    End Sub
    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Me.TextboxX_fensaroAll1.Enabled = False Then Exit Sub
        If Trim(Me.TextBoxX4.Text) <> "" Then
            ' The name condition goes through ClsFunction.toPersianSQL before " where " is joined
            ' to it; this box and TextboxX_fensaroAll9 overwrite the same search_keshvar, so the
            ' last one edited decides the filter.
            search_keshvar = " where  " & ClsFunction.toPersianSQL(" name_keshvar like N'%" & Replace(Trim(Me.TextBoxX4.Text), "'", "''") & "%' ")
        Else
            search_keshvar = ""
        End If
        dg_show_keshvar()
        Me.TextboxX_fensaroAll1.Clear()
    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        ' Province searches are guarded by the province code box TextboxX_fensaroAll4 rather than
        ' the country one.
        If Me.TextboxX_fensaroAll4.Enabled = False Then Exit Sub
        If Trim(Me.TextBoxX9.Text) <> "" Then
            search_ostan = " and  " & ClsFunction.toPersianSQL(" name_ostan like N'%" & Replace(Trim(Me.TextBoxX9.Text), "'", "''") & "%' ")
        Else
            search_ostan = ""
        End If
        dg_show_ostan()
        Me.TextboxX_fensaroAll4.Clear()
    End Sub

    Private Sub TextboxX_fensaroAll12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll12.TextChanged
        If Me.TextboxX_fensaroAll6.Enabled = False Then Exit Sub
        If Trim(Me.TextboxX_fensaroAll12.Text) <> "" Then
            ' The shahr fragment starts with " and" and uses the same quote doubling and %
            ' wildcards as the country search.
            search_shahr = " and pish_shomare_shahr like N'%" & Replace(Trim(Me.TextboxX_fensaroAll12.Text), "'", "''") & "%' "
        Else
            search_shahr = ""
        End If
        dg_show_shahr()
        Me.TextboxX_fensaroAll6.Clear()
    End Sub
    Private Sub TextBoxX13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX13.TextChanged
        If Me.TextboxX_fensaroAll6.Enabled = False Then Exit Sub
        If Trim(Me.TextBoxX13.Text) <> "" Then
            search_shahr = " and  " & ClsFunction.toPersianSQL(" name_shahr like N'%" & Replace(Trim(Me.TextBoxX13.Text), "'", "''") & "%' ")
        Else
            search_shahr = ""
        End If
        dg_show_shahr()
        Me.TextboxX_fensaroAll6.Clear()
    End Sub

#End Region


#Region "keshvar"

    Private Sub TextboxX_fensaroAll10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll10.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' TextBoxX11 holds the name found by TextChanged. An empty name with a code above 0
            ' means the lookup found nothing, an empty name with a code below 1 means nothing
            ' usable was typed, and only a resolved name moves focus on to TextboxX_fensaroAll5.
            If Trim(Me.TextBoxX11.Text) = "" And Val(Me.TextboxX_fensaroAll10.Text) > 0 Then
                Pmsgbox.ShowMessage(1, "کد کشور " & Val(Me.TextboxX_fensaroAll10.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_fensaroAll10.Focus()
            ElseIf Trim(Me.TextBoxX11.Text) = "" And Val(Me.TextboxX_fensaroAll10.Text) < 1 Then
                Me.TextboxX_fensaroAll10.Focus()
                Pmsgbox.ShowMessage(1, "لطفا کشور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Me.TextboxX_fensaroAll5.Focus()
            End If
        End If
        ' And binds tighter than Or, so F1 opens the picker by itself, while Down or Enter open it
        ' only when the box is empty; an empty box with Enter therefore shows the select message
        ' first and then the picker.
        If Trim(Me.TextboxX_fensaroAll10.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Or e.KeyCode = Keys.F1 Then
            ' frm_name is set on every opening because the default instance is disposed after
            ' ShowDialog and My.Forms creates a new one on the next access.
            My.Forms.F1_Frm_keshva1.frm_name = "form_shahr"
            My.Forms.F1_Frm_keshva1.ShowDialog()
            My.Forms.F1_Frm_keshva1.Dispose()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll10.TextChanged
        ' Both tests are needed: "12a" has Val 12 but is not numeric, and "0" is numeric with Val
        ' 0. Either case empties both boxes, and the Clear raises TextChanged once more on an
        ' already empty box.
        If Val(Me.TextboxX_fensaroAll10.Text) <> 0 And IsNumeric(Trim(Me.TextboxX_fensaroAll10.Text)) Then
            ' The code goes into the query as Val's number, so typing "012" looks up '12'.
            dt = objDbfunctions.FunQry("SELECT name_keshvar from p_keshvar where code_keshvar = '" & Val(Me.TextboxX_fensaroAll10.Text) & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX11.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX11.Clear()
            End If
        Else
            Me.TextboxX_fensaroAll10.Clear()
            Me.TextBoxX11.Clear()
        End If

        'reset mahal
        Me.TextboxX_fensaroAll4.Text = " "
        ' Together with the space assigned just above, this Clear changes the province code box's
        ' text even when it was already empty, so its TextChanged handling runs on every country
        ' change.
        Me.TextboxX_fensaroAll4.Clear()
        Me.TextboxX_fensaroAll11.Clear()
        Me.TextBoxX9.Clear()

        ' The province filter is dropped and the province grid reloaded, so the list follows the
        ' new country.
        search_ostan = ""
        dg_show_ostan()
        Try
            Me.DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "ostan"
    Private Sub TextboxX_fensaroAll11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll11.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Same checks as the country box, using TextBoxX7 for the name and moving on to
            ' TextboxX_fensaroAll7.
            If Trim(Me.TextBoxX7.Text) = "" And Val(Me.TextboxX_fensaroAll11.Text) > 0 Then
                Pmsgbox.ShowMessage(1, "کد استان " & Val(Me.TextboxX_fensaroAll11.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_fensaroAll11.Focus()
            ElseIf Trim(Me.TextBoxX7.Text) = "" And Val(Me.TextboxX_fensaroAll11.Text) < 1 Then
                Me.TextboxX_fensaroAll11.Focus()
                Pmsgbox.ShowMessage(1, "لطفا استان را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Me.TextboxX_fensaroAll7.Focus()
            End If
        End If
        ' The same And/Or precedence applies: F1 always opens the province picker, while Down or
        ' Enter open it only with an empty box.
        If Trim(Me.TextboxX_fensaroAll11.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Or e.KeyCode = Keys.F1 Then
            My.Forms.F1_Frm_ostan.frm_name = "form_shahr"
            My.Forms.F1_Frm_ostan.ShowDialog()
            My.Forms.F1_Frm_ostan.Dispose()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll11.TextChanged
        If Val(Me.TextboxX_fensaroAll11.Text) <> 0 And IsNumeric(Trim(Me.TextboxX_fensaroAll11.Text)) Then
            ' The province lookup also matches the code in TextboxX_fensaroAll10, so the same
            ' province code resolves only under the selected country. An empty country box gives
            ' Val 0.
            dt = objDbfunctions.FunQry("SELECT name_ostan from p_ostan where code_ostan = '" & Val(Me.TextboxX_fensaroAll11.Text) & "' and code_keshvar = '" & Val(Me.TextboxX_fensaroAll10.Text) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Me.TextBoxX7.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                Me.TextBoxX7.Clear()
            End If
        Else
            Me.TextboxX_fensaroAll11.Clear()
            Me.TextBoxX7.Clear()
        End If

        ' reset_shahr runs on every change, including a code that resolves to no name.
        reset_shahr()

        ' Focus and the caret are put back at the end of the text, so typing continues after the
        ' box's text has been replaced or cleared.
        Me.TextboxX_fensaroAll11.Focus()
        Me.TextboxX_fensaroAll11.SelectionStart = Len(Me.TextboxX_fensaroAll11.Text)
    End Sub


#End Region

#Region "tabitem"
    Private Sub TabItem2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabItem2.MouseDown
        ' The checks run in country, province, shahr order, and each refusal returns the user to
        ' the tab whose code box is disabled.
        If Me.TextboxX_fensaroAll1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextboxX_fensaroAll1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TabControl1.SelectedTab = TabItem1
            Exit Sub
        End If
        ' A disabled province code box exits without a message and without reset_ostan.
        If Me.TextboxX_fensaroAll4.Enabled = False Then
            Exit Sub
        End If
        If Me.TextboxX_fensaroAll6.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextboxX_fensaroAll6.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TabControl1.SelectedTab = TabItem3
            Exit Sub
        End If
        ' keshvar_select runs before the grid check, so the check sees the grid's state after the
        ' selection.
        keshvar_select()
        Try
            ' An empty grid leaves CurrentRow as Nothing. The exception path then moves focus to
            ' TextboxX_fensaroAll2 instead of the country code.
            If Me.DataGridView2.CurrentRow.Selected = False Then
                Me.TextboxX_fensaroAll10.Clear()
                Me.TextboxX_fensaroAll10.Focus()
            End If

        Catch ex As Exception
            Me.TextboxX_fensaroAll2.Focus()
        End Try
        ' reset_ostan runs on every path that gets past the three guards, including the exception
        ' path.
        reset_ostan()

    End Sub

    Private Sub TabItem3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabItem3.MouseDown
        If Me.TextboxX_fensaroAll1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextboxX_fensaroAll1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TabControl1.SelectedTab = TabItem1
            Exit Sub
        End If
        ' This mirrors TabItem2: here the province level sends the user back to TabItem2, while
        ' the shahr level exits silently.
        If Me.TextboxX_fensaroAll4.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextboxX_fensaroAll4.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TabControl1.SelectedTab = TabItem2
            Exit Sub
        End If
        If Me.TextboxX_fensaroAll6.Enabled = False Then
            Exit Sub
        End If
        ostan_select()
        Try
            ' This uses CurrentCell where TabItem2 uses CurrentRow; with an empty grid the
            ' exception is ignored and focus stays where it was.
            If Me.DataGridView3.CurrentCell.Selected = False Then
                Me.TextboxX_fensaroAll11.Clear()
                Me.TextboxX_fensaroAll11.Focus()
            End If

        Catch ex As Exception

        End Try
        reset_shahr()

    End Sub

    Private Sub TabItem1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabItem1.MouseDown
        ' A disabled country code box leaves this tab without calling reset_keshvar.
        If Me.TextboxX_fensaroAll1.Enabled = False Then
            Exit Sub
        End If
        reset_keshvar()

    End Sub
#End Region

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' The current row is unhighlighted after a sort, so no row looks chosen.
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If Me.TextboxX_fensaroAll6.Enabled = False Then
                Exit Sub
            End If
            ' The shahr code box is emptied whenever its list is re-sorted, as after a search,
            ' unless the box is disabled.
            Me.TextboxX_fensaroAll6.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            ' DataGridView2 pairs with the country code box TextboxX_fensaroAll1 in the same way.
            Me.DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If Me.TextboxX_fensaroAll1.Enabled = False Then
                Exit Sub
            End If
            Me.TextboxX_fensaroAll1.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            ' DataGridView3 pairs with the province code box TextboxX_fensaroAll4 in the same way.
            Me.DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If Me.TextboxX_fensaroAll4.Enabled = False Then
                Exit Sub
            End If
            Me.TextboxX_fensaroAll4.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts in TextboxX_fensaroAll2 with no grid row shown as selected.
    ''' </summary>
    Private Sub Frm_Shahr_a_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.TextboxX_fensaroAll2.Focus()

        Try
            Me.DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextboxX_fensaroAll10_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll10.KeyUp
        ' Each key release in this box makes it the active control again and puts the caret after
        ' the last character, so text replaced during TextChanged still leaves typing at the end.
        Me.ActiveControl = Me.TextboxX_fensaroAll10
        Me.TextboxX_fensaroAll10.SelectionStart = Len(Me.TextboxX_fensaroAll10.Text)
    End Sub
End Class
