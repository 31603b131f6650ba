' Partial form that looks up and shows monthly records for one employment code (t1), Shamsi year
' (t3), month (c1) and person code (t6). Every query is also filtered by the code_a, code_sh,
' code_b, code_da and code_dy values. Changing t1 refreshes t2 and clears t6 and t7. Leaving t1
' checks that a work calendar exists for the month. Cell edits consult FrmFlagShow for a lock held
' by another user. test_tagvim and the cell-edit handler both write to the shared dt rather than a
' local table. Function keys route to Delete, reset, sabt and edite, and closing is blocked while
' t1 is disabled.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills columns 3 and 4 from stored magdar and moavage. Rows are matched on the first
    ''' character of column 0 and the trimmed name in column 2. The loop runs only when the grid has
    ''' rows.
    ''' </summary>
    Public Sub load_data()
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Each row gets its own query, and the Try swallows any error for that row. A
                ' failing row, for example one with a Nothing cell value, keeps its old values,
                ' and the loop moves on.
                Dim dt As New DataTable
                Try
                    ' The month is SelectedIndex + 1, so index 2 queries mah_jari 3. Only the
                    ' first character of column 0 is compared with the first character of noe.
                    dt = objDbfunctions.FunQry(" SELECT magdar,moavage from p_Ev_Etelaate_Mahane where " & _
                                               "code_estakhdam=" & Val(t1.Text) & " and code_a='" + code_a & "' " & _
                                               " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "' " & _
                                               "  and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' and substring(noe,1,1)  ='" & Replace(Mid(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), 1, 1), "'", "''") & "' and  name=N'" + Replace(Trim(DataGridView1.Rows(i).Cells(2).Value.ToString), "'", "''") & "'", DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        ' Only the first matching row is used. Val turns an empty or non-numeric
                        ' value into 0.
                        DataGridView1.Rows(i).Cells(3).Value = Val(dt.Rows(0).Item(0).ToString)
                        DataGridView1.Rows(i).Cells(4).Value = Val(dt.Rows(0).Item(1).ToString)
                    End If
                Catch ex As Exception

                End Try


            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns True without querying when t1 is 0. Otherwise it returns False only when no calendar
    ''' row is found for the chosen month.
    ''' </summary>
    Private Function test_tagvim() As Boolean
        test_tagvim = True
        If Val(t1.Text) = 0 Then Exit Function
        ' Finds the fiscal year whose shoro–payan range contains the first day of the selected
        ' month. The dates are compared as "year/month/01" strings.
        dt = objDbfunctions.FunQry("select code from p_sal_mali where shoro<='" & Replace(Trim(t3.Text), "'", "''") & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/01' and payan>='" & Replace(Trim(t3.Text), "'", "''") & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/01'" & "and code_a='" + code_a & "' " & _
           " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "'  ", DataType.DataTable)
        ' When no fiscal year matches, sal_mali stays 0, and the next query then looks for salmali
        ' '0'.
        Dim sal_mali As Integer = 0
        If dt.Rows.Count > 0 Then sal_mali = Val(dt.Rows(0).Item(0).ToString)

        ' The calendar row must also have saat or dagige above '0'. Its salmali must belong to a
        ' fiscal year lying inside t3's year, from yyyy/01/01 to yyyy/12/30.
        dt = objDbfunctions.FunQry("select salmali from p_tagvim_datagrid where  salmali='" & sal_mali & "' and code_estekhdam = '" & Val(t1.Text) & "' and code_a='" + code_a & "' " & _
           " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "'   and mah='" & Val(c1.SelectedIndex + 1).ToString & "' and (saat> '0' or  dagige> '0' )   and salmali in (select code from p_sal_mali where  shoro>='" & Replace(Trim(t3.Text), "'", "''") & "/01/01' and  payan<='" & Replace(Trim(t3.Text), "'", "''") & "/12/30' )" & "and code_a='" + code_a & "' " & _
           " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "'    ", DataType.DataTable)

        If dt.Rows.Count < 1 Then
            PMsgBox.ShowMessage(1, "برای ماه فوق تقویم کاری ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            ' Clearing a non-empty t1 raises t1_TextChanged, which empties t2, t6 and t7 and calls
            ' dg_show.
            t1.Clear()
            test_tagvim = False
            t1.Focus()


        Else
        End If
    End Function
  
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "' and code_a='" + code_a & "' " & _
        " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "'    and code_a='" + code_a & "' " & _
        " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "' " & _
           " ", DataType.DataTable)
        ' The calendar check runs only when the employment code exists in p_estekhdam. An unknown
        ' code passes silently.
        If dt.Rows.Count > 0 Then

            If test_tagvim() = False Then Exit Sub
        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim dt As New DataTable

        ' Val makes non-numeric input 0, so typing letters looks up code '0'.
        dt = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "' and code_a='" + code_a & "' " & _
        " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "'    ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t2.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            t2.Clear()
        End If
        ' A new employment code invalidates the person fields before dg_show runs.
        t7.Text = ""
        t6.Text = ""
        dg_show()
    End Sub


    Private Sub F_Frm_Ev_Etelaate_Mahane_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A disabled t1 marks an entry in progress, so the close is cancelled.
        If t1.Enabled = False Then
            PMsgBox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            e.Cancel = True
        Else
            ' t6 is cleared only when the close goes ahead.
            t6.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Each key is tested separately. Escape goes through Me.Close, so FormClosing can still refuse
    ''' it.
    ''' </summary>
    Private Sub F_Frm_Ev_Etelaate_Mahane_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Delete()
        End If
        If e.KeyCode = Keys.F2 Then
            e.Handled = True
            reset()
        End If
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyCode = Keys.F4 Then
            e.Handled = True
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            e.Handled = True
            edite()
        End If
    End Sub
    Private Sub F_Frm_Ev_Etelaate_Mahane_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
        t3.Focus()
        ' Characters 1–4 of the Shamsi date are the year and 6–7 the month. For "1402/05/17", t3
        ' becomes "1402" and the month index becomes 4.
        t3.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        c2.SelectedIndex = 4
        ' reset runs after the current year and month are set and before any prefill.
        reset()
        t3.SelectAll()
        ' Prefill happens only when both forms are visible. t6 is assigned after t1 because
        ' setting t1 fires TextChanged, which clears t6.
        If M_Frm_As_Asnad_Riz.Visible = True And M_Frm_personel_sabtnashode.Visible = True Then
            t1.Text = M_Frm_As_Asnad_Riz.t1.Text
            t3.Text = M_Frm_As_Asnad_Riz.t3.Text
            c1.SelectedIndex = M_Frm_As_Asnad_Riz.c2.SelectedIndex
            t6.Text = Trim(M_Frm_personel_sabtnashode.DataGridView1.CurrentRow.Cells(0).Value.ToString)

            t6.Focus()
            ' Focus ends on the toolbar button rather than on t6.
            Me.ActiveControl = BindingNavigator1
            ToolStripButton4.Select()


        End If
    End Sub
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' The lock key joins t1, t3, the month number and t6 with "/", for example "25/1402/3/P1".
        ' Only rows owned by other users (CodeKarbar <> code_karbar) count.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code ='" & Replace(t1.Text & "/" & t3.Text & "/" & Trim(c1.SelectedIndex + 1).ToString & "/" & Trim(t6.Text), "'", "''") & "' and salmali='0' " & _
                                      "and code_a='" + code_a & "' " & _
       " and code_sh='" + code_sh & "' and code_b='" + code_b & "' and code_da='" + code_da & "' and code_dy='" + code_dy & "'  ", DataType.DataTable)
        ' And evaluates both sides. A lock held by another user blocks only outside edit_mode, and
        ' the form is reset instead of cancelling the edit.
        If dt.Rows.Count > 0 And edit_mode = False Then
            PMsgBox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            reset()
        Else
        End If
    End Sub

End Class
