''' <summary>
''' A lookup dialog that lists bank-account rows from p_bank_show for fiscal year id_salmali and the
''' shared code_a, code_sh, code_b, code_da and code_dy values, and returns the picked account code
''' to a calling form. Typing in t1 or t2 rebuilds the filter fragment s1, which dg_show appends to
''' its query before rebinding the grid. Enter, a double click, F12 and ToolStripButton1 all lead to
''' selection. selection re-checks the row's code_bank, then writes column 0 into t9 of the form
''' named by active_form and closes. F2 and ToolStripButton15 open A_Frm_Bank modally and reload the
''' grid afterwards.
''' </summary>
Public Class M_Frm_As_Pardakht_Hogog_f1
    
    ''' <summary>
    ''' Holds the last query result; selection overwrites it with its check query, so it matches the
    ''' grid again only after dg_show runs.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Either empty or a condition starting with " and ", so dg_show can append it right after
    ''' "code_g &gt; 0".
    ''' </summary>
    Dim s1 As String = ""
    ''' <summary>
    ''' Compared in selection against four literal names; any other value writes nothing and just
    ''' closes the dialog.
    ''' </summary>
    Public active_form As String

    Public Sub dg_show()
        Try
            ' If unbinding throws, the reload is skipped entirely.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Example: t2 holding "ali" makes s1 " and  " plus toPersianSQL(" name_h like N'%ali%' "),
        ' narrowing these rows.
        dt = objDbfunctions.FunQry("SELECT code_bank, name_sazeman,name_shobe,code_h,name_h,salmali from p_bank_show " & _
        " where  salmali='" & id_salmali & "'  " & _
                " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_g > 0" & s1 & " order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)

        ' The designer columns are mapped by position: selection reads code_h from column 0 and
        ' code_bank from column 4, so reordering them changes what is returned.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_h"
        DataGridView1.Columns(2).DataPropertyName = "name_sazeman"
        DataGridView1.Columns(3).DataPropertyName = "name_shobe"
        DataGridView1.Columns(4).DataPropertyName = "code_bank"
        Try
            ' With no current cell no row is selected, so selection exits until the user picks a
            ' row.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub
    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            ' F10 is only marked handled; nothing else happens for it.
            e.Handled = True
        End If

        If e.KeyCode = Keys.F12 Then

            selection()
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If

        If e.KeyCode = Keys.F2 Then
            ' Disposing the default instance makes the next My.Forms access create a fresh form;
            ' the reload shows any edits.
            My.Forms.A_Frm_Bank.ShowDialog()
            My.Forms.A_Frm_Bank.Dispose()
            dg_show()
        End If

    End Sub

    ''' <summary>
    ''' Despite its name it handles Load; Rows(0) throws on an empty result, and the exception is
    ''' ignored.
    ''' </summary>
    Private Sub Form_F1_keshvar_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dg_show()

        Me.ActiveControl = DataGridView1
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try

        ' s1 is reset after the first load so that the form starts unfiltered.
        s1 = ""

        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Enter selects the first row so that a second Enter in the grid picks it; on an empty
        ' grid this is skipped.
        If e.KeyCode = Keys.Enter Then

            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Left Then

            ' Left here and Right in t2 swap between the two boxes.
            t2.Focus()

        End If

    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Trim(t1.Text) <> "" Then
            ' Single quotes are doubled so that a typed quote stays inside the literal;
            ' whitespace-only text clears the filter.
            s1 = " and  " & ClsFunction.toPersianSQL(" code_h like N'%" & Replace(Trim(t1.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If

        dg_show()

    End Sub

    Private Sub t1_enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Enter
        ' Clearing t2 fires t2_TextChanged, which resets s1 and reloads, so only one box filters
        ' at a time.
        t2.Clear()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Right Then
            t1.Focus()
        End If
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged


        If Trim(t2.Text) <> "" Then

            ' Same as t1_TextChanged but matches name_h instead of code_h.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_h like N'%" & Replace(Trim(t2.Text), "'", "''") & "%' ")

        Else

            s1 = ""
        End If

        dg_show()

    End Sub

    Private Sub t2_enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Enter
        t1.Clear()
    End Sub

    Private Sub selection()
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        ' The check uses code_bank with the organisational codes, but not salmali.
        dt = objDbfunctions.FunQry("SELECT * from p_bank_show where code_bank='" & Replace(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString), "'", "''") & "'  " & _
                " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

        ' No row means the code was removed after the grid loaded; the grid is refreshed to drop
        ' it.
        If dt.Rows.Count < 1 Then

            Pmsgbox.ShowMessage(1, "کد  فوق حذف شده است", "خطا", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg_show()
            Exit Sub
        End If

        Try

            If active_form = "Form_As_Pardakht_Hogog" Then
                ' Blanking first makes TextChanged fire on the target even when the same code is
                ' chosen again.
                M_Frm_As_Pardakht_Hogog1A.t9.Text = ""
                M_Frm_As_Pardakht_Hogog1A.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

            If active_form = "Form_As_Pardakht_Vam" Then
                M_Frm_As_Pardakht_Vam.t9.Text = ""
                M_Frm_As_Pardakht_Vam.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

            If active_form = "Form_As_Kasregeste_Vam" Then
                M_Frm_As_Kasregeste_Vam.t9.Text = ""
                M_Frm_As_Kasregeste_Vam.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If active_form = "Form_As_Pardakht_alalhasab" Then
                M_Frm_As_Pardakht_alalhasab.t9.Text = ""
                M_Frm_As_Pardakht_alalhasab.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If

            ' Closing happens only when no exception occurred; on failure the dialog stays open.
            Me.Close()
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        selection()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Handled on KeyUp, after the grid's own arrow movement; focus goes back to t2.
        If e.KeyCode = Keys.Right Then

            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

            t2.Focus()

        End If
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' Clears the selection that sorting leaves behind, so selection needs a fresh pick.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click

        ' Same as the F2 path in the form's KeyDown handler.
        My.Forms.A_Frm_Bank.ShowDialog()
        My.Forms.A_Frm_Bank.Dispose()
        dg_show()


    End Sub

End Class
