' Shows and edits per-employee rows from p_ep_bime_Ejtemai and p_ep_bime_darmani. Every query is
' filtered by the employee code in C_Frm_Etlate_persnel12.TextBox1 together with the form's
' code_a, code_sh, code_b, code_da and code_dy values, and results pass through the shared dt
' field. The reset routines clear the inputs, reload each grid through its dg_show routine and
' restore toolbar button states. The edit routines check those states, recheck the row, ask the
' user to confirm, set sabt to '0' on the matching rows and then call the matching set_sabt
' routine.
Imports calriro

Partial Public Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Combobox_fensaro4 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll

#Region " عملیات های دیتا بیس "

    ''' <summary>
    ''' Reloads DataGridView2 with this employee's p_ep_bime_Ejtemai rows, ordered by tarikh_ejra,
    ''' and binds them to the designer columns by position.
    ''' </summary>
    Public Sub dg_show_tamin()
        Try
            ' If unbinding the old source throws, the method returns here, so no query runs and
            ' the grid keeps its old rows.
            DataGridView2.DataSource = Nothing

        Catch ex As Exception
            Return
        End Try

        ' Each Co* column is turned into a label in SQL: 0 gives the first label, 1 the second,
        ' and any other value, such as 2, falls to the third. The grid therefore shows text, not
        ' the stored codes.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra,case when Cosahme_karfarma=0 then 'عدم معافیت' else case when Cosahme_karfarma=1 then 'معافیت  کارفرما' else  'معاف بر عهده کارگر' end end as   sahme_karfarma,case when Cosahme_bikari=0 then 'عدم معافیت'" & _
        " else case when Cosahme_bikari=1 then 'معافیت بیکاری' else  'معاف بر عهده کارگر' end end as sahme_bikari,case when Cosahme_bime_shode=0 then 'عدم معافیت' else case when Cosahme_bime_shode=1 then 'معافیت کارگر' else  'معاف بر عهده کارفرما' end end as sahme_bime_shode" & " from p_ep_bime_Ejtemai where code_p ='" & Replace(Trim(C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "' " & _
        " and code_a='" & code_a & "' " & _
         " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
        " and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & _
        "  order by tarikh_ejra", ClsFunction.DataType.DataTable)
        ' Turning off auto-generation before binding keeps the designer columns. Columns 0–3 are
        ' then mapped by index, so their order in the designer must match the four aliases.
        DataGridView2.AutoGenerateColumns = False

        DataGridView2.DataSource = dt
        DataGridView2.Columns(0).DataPropertyName = "tarikh_ejra"
        DataGridView2.Columns(1).DataPropertyName = "sahme_karfarma"
        DataGridView2.Columns(2).DataPropertyName = "sahme_bikari"
        DataGridView2.Columns(3).DataPropertyName = "sahme_bime_shode"
        ' CurrentRow is Nothing when the result is empty. The exception is swallowed so an empty
        ' grid is not treated as an error.
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as dg_show_tamin, but for DataGridView3 and p_ep_bime_darmani.
    ''' </summary>
    Public Sub dg_show_darmani()
        Try
            DataGridView3.DataSource = Nothing

        Catch ex As Exception
            Return
        End Try

        ' Values come back as stored, with no label mapping. The six grid columns are bound by
        ' index 0–5 below.
        dt = objDbfunctions.FunQry("SELECT  tarikh_ejra, tabai1, tabai2, tabai3, moafiat_janbazi, vaziat_bime_shode" & " from p_ep_bime_darmani where code_p ='" & Replace(Trim(C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "' " & _
        " and code_a='" & code_a & "' " & _
         " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
        " and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & _
        "  order by tarikh_ejra", ClsFunction.DataType.DataTable)
        DataGridView3.AutoGenerateColumns = False

        DataGridView3.DataSource = dt
        DataGridView3.Columns(0).DataPropertyName = "tarikh_ejra"
        DataGridView3.Columns(1).DataPropertyName = "tabai1"
        DataGridView3.Columns(2).DataPropertyName = "tabai2"
        DataGridView3.Columns(3).DataPropertyName = "tabai3"
        DataGridView3.Columns(4).DataPropertyName = "moafiat_janbazi"
        DataGridView3.Columns(5).DataPropertyName = "vaziat_bime_shode"
        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Clears both sections, darmani first and then tamin. It then puts the type selector back to
    ''' its first item, so focus ends on ComboBox2 rather than on a section's date box.
    ''' </summary>
    Private Sub reset()
        reset_darmani()
        reset_tamin()

        ' Items(0) throws if ComboBox2 has no items, so the list must be filled before reset runs.
        ComboBox2.SelectedItem = ComboBox2.Items(0)

        Combobox_fensaro1.SelectedIndex = 0

        ComboBox2.Focus()
        TextBoxX18.Clear()
    End Sub


    ''' <summary>
    ''' Clears the tamin inputs, reloads DataGridView2 and returns the toolbar to its no-selection
    ''' state.
    ''' </summary>
    Private Sub reset_tamin()
        ' Setting a space and then clearing changes the text twice, so any TextChanged handler
        ' runs even if the box was already empty.
        TextBox15.Text = " "
        TextboxX_fensaroAll1.Clear()
        TextBox15.Tag = ""
        TextBox15.Clear()
        CheckBox5.Checked = False

        CheckBox50.Checked = False
        CheckBox500.Checked = False

        ' SelectedIndex 0 needs each of Co1–Co3 to hold at least one item.
        Co1.SelectedIndex = 0
        Co2.SelectedIndex = 0
        Co3.SelectedIndex = 0
        dg_show_tamin()
        ' ToolStripButton13 is disabled here, so edit_ejtemai exits at once until it is enabled
        ' again.
        ToolStripButton12.Enabled = True
        ToolStripButton13.Enabled = False
        ToolStripButton14.Enabled = True
        ToolStripButton15.Enabled = True
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        ' ComboBox2 is re-enabled because edit_ejtemai disables it while a row is being edited.
        ComboBox2.Enabled = True
        set_sabt_ejtemai()
        ' TextBox15 takes focus only when ComboBox2 does not already have it. This lets reset
        ' leave focus on ComboBox2.
        If ComboBox2.Focused = False Then
            TextBox15.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Darmani counterpart of reset_tamin: it clears TextBoxX17 and the other inputs, reloads
    ''' DataGridView3 and restores ToolStripButton31–34.
    ''' </summary>
    Private Sub reset_darmani()
        TextBoxX17.Text = " "
        TextBoxX17.Tag = " "
        TextBoxX17.Clear()

        dg_show_darmani()
        TextBoxX14.Clear()
        TextBoxX12.Clear()
        TextBoxX9.Clear()

        t1.Clear()
        t2.Clear()
        t3.Clear()
        CheckBox4.Checked = False

        ' ComboBox1 is left with no selection, while the fensaro combos below return to index 0.
        ComboBox1.SelectedItem = Nothing


        Combobox_fensaro4.SelectedIndex = 0
        Combobox_fensaro2.SelectedIndex = 0
        ToolStripButton31.Enabled = True
        ' With ToolStripButton32 off, edit_darmani returns immediately.
        ToolStripButton32.Enabled = False
        ToolStripButton33.Enabled = True
        ToolStripButton34.Enabled = True
        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        ComboBox2.Enabled = True
        set_sabt_darmani()
        If ComboBox2.Focused = False Then
            TextBoxX17.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Marks the p_ep_bime_sarbarg row for this employee key as not saved, then focuses the input
    ''' that fits the chosen type. It does nothing unless editToolStripButton is enabled and a type
    ''' is selected.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(ComboBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع بیمه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox2.Focus()
            Exit Sub
        End If

        Dim cevab As MsgBoxResult
        cevab = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If cevab = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The update has no tarikh_ejra filter, so every p_ep_bime_sarbarg row matching the six
        ' key fields gets sabt '0'.
        objDbfunctions.FunQry(" update p_ep_bime_sarbarg set sabt='0' where code_p ='" & Replace(Trim(C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "' " & _
                               " and code_a='" & code_a & "' " & _
                                " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                               " and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        set_sabt_kol()
        ' Index 3 focuses TextBoxX18, and indexes 0, 1 and 4 focus TextBoxX20. Index 2 or any
        ' other value leaves focus unchanged.
        If ComboBox2.SelectedIndex = 3 Then
            TextBoxX18.Focus()
        ElseIf ComboBox2.SelectedIndex = 0 Then
            TextBoxX20.Focus()
        ElseIf ComboBox2.SelectedIndex = 1 Then
            TextBoxX20.Focus()
        ElseIf ComboBox2.SelectedIndex = 4 Then
            TextBoxX20.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Reopens the p_ep_bime_Ejtemai row whose tarikh_ejra equals TextBox15 by setting its sabt to
    ''' '0'. Runs only while ToolStripButton13 is enabled and a date is entered.
    ''' </summary>
    Private Sub edit_ejtemai()

        If ToolStripButton13.Enabled = False Then Exit Sub
        If Trim(TextBox15.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox15.Focus()
            Exit Sub
        End If


        ' The year is read from characters 1–4 and the month from characters 6–7. A text shaped
        ' YYYY/MM/DD therefore gives the four-digit year and the two-digit month after the first
        ' separator. Val turns non-numeric text into 0. A True result stops the edit.
        If MyRecord.in_Etelate_mahane(0, CInt(Val(Microsoft.VisualBasic.Mid(TextBox15.Text, 1, 4))), CInt(Val(Microsoft.VisualBasic.Mid(TextBox15.Text, 6, 2))), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            Exit Sub
        End If

        ' Confirms that a row with this exact date still exists for the employee key before asking
        ' the user anything.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bime_Ejtemai where tarikh_ejra ='" & Replace(Trim(TextBox15.Text), "'", "''") & "' and code_p ='" & Replace(Trim(C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "' " & _
                           " and code_a='" & code_a & "' " & _
                            " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                           " and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        ' No matching row means it is gone. The user is told, and the section is reset so the grid
        ' and buttons match the database again.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_tamin()
            Exit Sub
        End If
        Dim cevab As MsgBoxResult
        cevab = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If cevab = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The same check is repeated after the dialog, because the state can change while the
        ' confirmation is open.
        If MyRecord.in_Etelate_mahane(0, CInt(Val(Microsoft.VisualBasic.Mid(TextBox15.Text, 1, 4))), CInt(Val(Microsoft.VisualBasic.Mid(TextBox15.Text, 6, 2))), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            Exit Sub
        End If

        ' Only the row with this tarikh_ejra is changed, not every row for the employee.
        objDbfunctions.FunQry("update p_ep_bime_Ejtemai set sabt='0' where tarikh_ejra='" & Replace(Trim(TextBox15.Text), "'", "''") & "' " & _
                               " and code_p ='" & Replace(Trim(C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "' " & _
                               " and code_a='" & code_a & "' " & _
                               " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                               " and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        set_sabt_ejtemai()
        CheckBox500.Focus()
        ' Locking the type selector keeps the user in this section until reset_tamin re-enables
        ' it.
        ComboBox2.Enabled = False

    End Sub

    ''' <summary>
    ''' Darmani counterpart of edit_ejtemai: it is gated by ToolStripButton32, reads the date from
    ''' TextBoxX17, updates p_ep_bime_darmani, calls set_sabt_darmani and leaves focus on
    ''' TextBoxX12.
    ''' </summary>
    Private Sub edit_darmani()

        If ToolStripButton32.Enabled = False Then Exit Sub
        If Trim(TextBoxX17.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX17.Focus()
            Exit Sub
        End If


        ' Year and month come from TextBoxX17 by the same positions used in edit_ejtemai:
        ' characters 1–4 and 6–7.
        If MyRecord.in_Etelate_mahane(0, CInt(Val(Microsoft.VisualBasic.Mid(TextBoxX17.Text, 1, 4))), CInt(Val(Microsoft.VisualBasic.Mid(TextBoxX17.Text, 6, 2))), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            Exit Sub
        End If


        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bime_darmani where tarikh_ejra ='" & Replace(Trim(TextBoxX17.Text), "'", "''") & "' and code_p ='" & Replace(Trim(C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "' " & _
                           " and code_a='" & code_a & "' " & _
                            " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                           " and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        ' A missing row resets only the darmani section. The tamin inputs are left as they are.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_darmani()
            Exit Sub
        End If
        Dim cevab As MsgBoxResult
        cevab = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If cevab = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If MyRecord.in_Etelate_mahane(0, CInt(Val(Microsoft.VisualBasic.Mid(TextBoxX17.Text, 1, 4))), CInt(Val(Microsoft.VisualBasic.Mid(TextBoxX17.Text, 6, 2))), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            Exit Sub
        End If

        objDbfunctions.FunQry("update p_ep_bime_darmani set sabt='0' where tarikh_ejra='" & Replace(Trim(TextBoxX17.Text), "'", "''") & "'" & _
                               " and code_p ='" & Replace(Trim(C_Frm_Etlate_persnel12.TextBox1.Text), "'", "''") & "' " & _
                               " and code_a='" & code_a & "' " & _
                               " and code_sh='" & code_sh & "' and code_b='" & code_b & "'" & _
                               " and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        set_sabt_darmani()
        TextBoxX12.Focus()
        ' ComboBox2 stays disabled until reset_darmani turns it back on.
        ComboBox2.Enabled = False

    End Sub


#End Region

End Class
