' Handles keyboard, text, scroll and menu events for a form that lists rows in DataGridView1, with
' DataGridView2 scrolled in step beside it. Typing in t6 or t7 rebuilds the SQL LIKE fragments
' held in s_code_p and s_name, then reloads the grid through add_avamel_toDG. Changing t3 wipes
' the rows and columns of both grids. ButtonX1 and every menu item share one pattern: save the
' five set_data codes, open another form modally, write the saved codes back, call
' set_data.setSalmali with DateSalentekhabi, and in most cases redraw with dg_show.
Imports Miritor.modPublic
Imports calriro.libDateFa

Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Left arrow hops to t7 and Right arrow in t7 hops back, so the two filter boxes act as a
    ''' pair.
    ''' </summary>
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        Dim ex As Exception
        If e.KeyCode = Keys.Left Then
            t7.Focus()
        End If
        ' Enter leaves the filter boxes and lands on column 7 of row index 1. If the grid has
        ' fewer than two rows or eight columns, the assignment throws and is swallowed, leaving
        ' rdif unchanged.
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(1).Cells(7)
                rdif = -1
            Catch ex
            End Try
        End If
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        Dim ex As Exception
        If e.KeyCode = Keys.Right Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(1).Cells(7)
                rdif = -1
            Catch ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Doubling single quotes keeps the typed text inside the N'...' literal, so O'Neil becomes
    ''' O''Neil. An all-blank box clears the fragment, and the reload then runs with no code filter.
    ''' </summary>
    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        s_code_p = ""
        If Trim(t6.Text) <> "" Then
            s_code_p = "  and  code_p  like N'%" & Trim(t6.Text).Replace("'", "''") & "%' "
        Else
            s_code_p = ""
        End If
        Call add_avamel_toDG()

    End Sub
    ''' <summary>
    ''' Unlike t6, only the LIKE clause goes through ClsFunction.toPersianSQL; the leading "and" is
    ''' added outside that call.
    ''' </summary>
    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(t7.Text) <> "" Then
            s_name = "  and " & ClsFunction.toPersianSQL("  name_k  like N'%" & Trim(t7.Text).Replace("'", "''") & "%' ")
        Else
            s_name = ""
        End If
        Call add_avamel_toDG()
    End Sub
    ''' <summary>
    ''' Checking CheckBox1 and clearing rows and columns happen in separate Try blocks, so a failure
    ''' in the first still lets the column clearing run.
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        Try
            CheckBox1.Checked = True
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns.Clear()
            DataGridView2.Columns.Clear()
        Catch ex As Exception
        End Try

        ' And binds tighter than Or, so CheckBox1 shows when the year in t3 is later than the year
        ' in DateH, or is the same year with the chosen month (c1 index plus one) at or after the
        ' month in DateH. For example, with DateH month 05 in the same year, index 3 gives 4 and
        ' hides it, while index 4 gives 5 and shows it. A non-numeric t3 yields Val 0.
        If Val(t3.Text) = Val(DateH.Substring(0, 4)) And c1.SelectedIndex + 1 >= Val(DateH.Substring(5, 2)) _
        Or Val(t3.Text) > Val(DateH.Substring(0, 4)) Then
            CheckBox1.Visible = True
        Else
            CheckBox1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The clipboard is emptied on every click in the grid; any error from the clipboard or the
    ''' style change is ignored.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        Try
            Clipboard.Clear()
        Catch ex As Exception

        End Try
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' DataGridView2 copies DataGridView1's horizontal offset so their columns stay aligned. Its
    ''' "end" column is shown only while DataGridView1 is scrolled away from offset 0.
    ''' </summary>
    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        Try
            DataGridView2.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
            If DataGridView1.HorizontalScrollingOffset = 0 Then
                DataGridView2.Columns("end").Visible = False
            Else
                DataGridView2.Columns("end").Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub
 
    ''' <summary>
    ''' ButtonX3 is always the opposite of EditToolStripButton, so only one of the two can be used
    ''' at a time.
    ''' </summary>
    Private Sub EditToolStripButton_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.EnabledChanged
        ButtonX3.Enabled = Not EditToolStripButton.Enabled
    End Sub
    ''' <summary>
    ''' With no columns loaded there is nothing to work on, so the dialog is not opened. Unlike the
    ''' menu items, this path neither disposes the dialog nor calls dg_show.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If DataGridView1.Columns.Count < 1 Then Exit Sub

        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        ' The dialog may change the shared set_data codes, so the values captured above are
        ' written back once it closes.
        F1_Frm_AvamelHogog.ShowDialog()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        ' Runs after the codes are restored, so setSalmali sees this form's codes and
        ' DateSalentekhabi again.
        set_data.setSalmali(DateSalentekhabi)
    End Sub

    Private Sub گزارشلیستحقوقToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گزارشلیستحقوقToolStripMenuItem.Click
        ' Val returns 0 for empty or non-numeric text, so those cases also show the error and put
        ' focus on t1.
        If Val(t1.Text) < 1.0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        ' Cells 3 to 7 of the current row feed the report as the five set_data codes. A missing
        ' row or a null cell throws at that point, skipping the later assignments. The report then
        ' opens with partly updated codes, and everything is still restored afterwards.
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            set_data.code_sh = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)
            set_data.code_b = Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString)
            set_data.code_da = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            set_data.code_dy = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
        Catch ex As Exception
        End Try
        ' The report form is disposed after closing, so the next call to it gets a fresh instance.
        G_Frm_M_gozaresh_Hogog01a.ShowDialog()
        G_Frm_M_gozaresh_Hogog01a.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub

    ''' <summary>
    ''' After the dialog closes, the saved codes are restored and setSalmali is called before
    ''' dg_show, so the grid is redrawn with this form's own codes and period.
    ''' </summary>
    Private Sub تقویمکاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تقویمکاریToolStripMenuItem.Click
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        A_Frm_Tagvim.ShowDialog()
        A_Frm_Tagvim.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        dg_show()
    End Sub

    Private Sub تعریفکارکردToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکارکردToolStripMenuItem.Click
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        D_Frm_Av_Marefi_karkard.ShowDialog()
        D_Frm_Av_Marefi_karkard.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        dg_show()
    End Sub

    Private Sub تعریفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفToolStripMenuItem.Click
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        D_Frm_Av_Marefi_Mazaya1.ShowDialog()
        D_Frm_Av_Marefi_Mazaya1.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        dg_show()
    End Sub

    Private Sub تعریفکسوراتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکسوراتToolStripMenuItem.Click
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        D_Frm_Av_marefi_Kosorat1.ShowDialog()
        D_Frm_Av_marefi_Kosorat1.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        dg_show()
    End Sub

    Private Sub تعریفتعهداتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفتعهداتToolStripMenuItem.Click
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        D_Frm_Av_marefi_Taahodat_karfarma11.ShowDialog()
        D_Frm_Av_marefi_Taahodat_karfarma11.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        dg_show()
    End Sub

    Private Sub احکامپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles احکامپرسنلToolStripMenuItem.Click
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        ' Frm_Main_payroll.SetNoeNarmafzar runs before the dialog opens, so F_Frm_Ev_Ahkam starts
        ' with whatever state that call sets.
        Frm_Main_payroll.SetNoeNarmafzar()
        F_Frm_Ev_Ahkam.ShowDialog()
        F_Frm_Ev_Ahkam.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        dg_show()
    End Sub

    ''' <summary>
    ''' Follows the same save, show, dispose, restore, setSalmali and dg_show order as the other
    ''' menu handlers, so changes made in the dialog appear in the grid.
    ''' </summary>
    Private Sub اطلاعاتپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اطلاعاتپرسنلToolStripMenuItem.Click
        Dim code_a, code_sh, code_b, code_da, code_dy As String
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy

        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        dg_show()
    End Sub
End Class
