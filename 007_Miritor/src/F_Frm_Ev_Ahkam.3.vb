' Lists personnel rows for the current set of organisational codes in DataGridView1, and opens
' child dialogs for the row selected in DataGridView1 or DataGridView2. The search boxes t1, t2
' and t3 build the filter fragments s2, s3 and s4, which dg1_show appends to its query. Handlers
' then read the selected row's cells 9 to 13 into the shared set_data codes before opening a child
' form. Load saves the incoming set_data codes into form fields, and FormClosing writes them back,
' so selecting a row never changes the codes seen by the caller. Load also applies schema changes
' through updatedb on every open.
Imports Janus.Windows.GridEX

Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

#Region "search variable"


#End Region
    ''' <summary>
    ''' Opens F_Frm_Ev_Ahkam_Sayer for the DataGridView2 row, but only after re-checking the
    ''' database, so that rows another user deleted since the grids were filled are caught.
    ''' </summary>
    Private Sub sayer_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sayer_btn.Click
        If (Me.DataGridView2.SelectedRows.Count = 0) Or (Me.DataGridView2.CurrentRow Is Nothing) Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, , MessageBoxOptions.RightAlign, )
            Exit Sub
        End If

        Try
            ' Cell indexes 9 to 13 match the DataMember order bound in dg1_show. Any failure here
            ' is swallowed, which leaves set_data with whatever codes it held before.
            set_data.code_a = Trim(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)
            set_data.code_sh = Trim(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString)
            set_data.code_b = Trim(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString)
            set_data.code_da = Trim(Me.DataGridView1.CurrentRow.Cells(12).Value.ToString)
            set_data.code_dy = Trim(Me.DataGridView1.CurrentRow.Cells(13).Value.ToString)
            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception
            'do nothing
        End Try
        Dim dt As DataTable
        ' Confirms that the person (cell 2 of DataGridView1) still exists under the five codes. If
        ' not, the person grid is reloaded so the deleted row disappears.
        dt = objDbfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" & SqlLiteral(Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'      and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, , MessageBoxOptions.RightAlign, )
            Call dg1_show()
            Exit Sub
        End If
        ' Confirms that the DataGridView2 row, keyed by its sh_hokm in cell 1, still exists for
        ' that person. If not, only DataGridView2 is reloaded.
        dt = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat where  code_p='" & SqlLiteral(Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'      and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'   and sh_hokm=N'" & SqlLiteral(Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)) & "'    ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " حکم فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, , MessageBoxOptions.RightAlign, )
            Call dg2_show()
            Exit Sub
        End If
        ' The dialog is allowed when the _show view has this row with the fixed noe_hokm literal.
        ' Failing that, the next query must find the cell 0 title in p_Ev_Anvae_Hokm with one of
        ' the two listed vaziat values. Otherwise an error is shown and nothing opens.
        dt = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat_show where  code_p='" & SqlLiteral(Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'      and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'   and sh_hokm=N'" & SqlLiteral(Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)) & "' and  noe_hokm =N'حقوق'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            dt = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & SqlLiteral(Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)) & "' and (vaziat=N'تغییر نوع بیمه' or vaziat=N'تغییر نوع مالیات')        and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "سایر عوامل برای حکم مورد نظر غیر فعال است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, , MessageBoxOptions.RightAlign, )
                Exit Sub
            End If
        End If

        ' Hands the child form its key and display text before it is shown: sh_hokm, the person
        ' code in t1, and the first and last names joined by a space in t2.
        F_Frm_Ev_Ahkam_Sayer.sh_hokm = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
        F_Frm_Ev_Ahkam_Sayer.t1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
        F_Frm_Ev_Ahkam_Sayer.t2.Text = Trim(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString & " " & Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
        F_Frm_Ev_Ahkam_Sayer.ShowDialog()
        ' Disposing after the modal dialog closes means the next click works on a fresh instance
        ' of the form.
        F_Frm_Ev_Ahkam_Sayer.Dispose()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Puts back the codes saved in Load, undoing the per-row values that sayer_btn_Click and
    ''' reset_n copied into set_data.
    ''' </summary>
    Private Sub F_Frm_Ev_Ahkam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = code_a
        set_data.code_sh = code_sh1
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub

    ''' <summary>
    ''' Enter moves on to the t1 search box. F1 opens Form_Tarif_Deh_a and then reloads both grids.
    ''' Backspace clears the box and resets set_data from the saved form fields.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()

        End If

        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
            Try

                ' Reloads the person grid, puts the first row current, then loads DataGridView2
                ' for that row. Errors are ignored so an empty grid does not break the key
                ' handler.
                Call dg1_show()
                Me.ActiveControl = Me.DataGridView1
                DataGridView1.Row = 0
                Call dg2_show()
            Catch ex As Exception

            End Try
        End If


        If e.KeyCode = Keys.Back Then
            ' With TDeh empty, dg1_show leaves out its code_sh, code_b, code_da and code_dy
            ' filter, so the list widens to the whole code_a.
            Me.TDeh.Clear()
            set_data.code_a = code_a
            set_data.code_sh = code_Sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)
            Try

                Call dg1_show()
                Me.ActiveControl = Me.DataGridView1
                DataGridView1.Row = 0
                Call dg2_show()
            Catch ex As Exception

            End Try


        End If
    End Sub


    ''' <summary>
    ''' Form-level shortcuts: Escape closes the form, F2 runs the same path as ToolStripButton6, and
    ''' F6 calls print with 0.
    ''' </summary>
    Private Sub Frm_Ev_Ahkam_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If
        If e.KeyCode = Keys.F2 Then
            Call reset_n()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print(0)
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from p_etlate_persnel_show, always restricted to set_data.code_a.
    ''' Optional extra clauses come from TDeh, from the user's access level, and from the search
    ''' fragments s1 to s4.
    ''' </summary>
    Private Sub dg1_show()
        Dim dt As New DataTable
        Dim dd As DataTable
        Dim other_condition As String
        Try
            ' If unbinding fails, the method stops before any query runs, and the grid keeps its
            ' current contents.
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        other_condition = ""


        If Not (TDeh.Text.Trim() = "") Then


            ' A non-empty TDeh narrows the list to the exact lower codes held in set_data.
            other_condition = " and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "' "

        End If

        dd = New DataTable

        ' The user's highest positive Sath in UserD picks how far down the code chain access is
        ' limited. Level 1 matches only code_a, and each higher level adds the next key, up to
        ' level 5 on code_dy. For example, level 3 adds a code_b IN subquery correlated on code_a,
        ' code_sh and code_b. No row, or a value outside 1 to 5, adds nothing.
        dd = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & SqlLiteral(set_data.code_karbar) & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
        If dd.Rows.Count > 0 Then
            If Val(dd.Rows(0).Item(0).ToString) = 5 Then
                other_condition = other_condition & " and code_dy in( select  code_dy from Chekad_SysAll.dbo.UserD where Id='" & SqlLiteral(set_data.code_karbar) & "' and  p_etlate_persnel_show.code_a=code_a and p_etlate_persnel_show.code_sh=code_sh and p_etlate_persnel_show.code_b=code_b and p_etlate_persnel_show.code_da=code_da and p_etlate_persnel_show.code_dy=code_dy  ) "

            End If
            If Val(dd.Rows(0).Item(0).ToString) = 4 Then
                other_condition = other_condition & " and code_da in( select  code_da from Chekad_SysAll.dbo.UserD where Id='" & SqlLiteral(set_data.code_karbar) & "' and  p_etlate_persnel_show.code_a=code_a and p_etlate_persnel_show.code_sh=code_sh and p_etlate_persnel_show.code_b=code_b and p_etlate_persnel_show.code_da=code_da   ) "

            End If
            If Val(dd.Rows(0).Item(0).ToString) = 3 Then
                other_condition = other_condition & " and code_b in( select  code_b from Chekad_SysAll.dbo.UserD where Id='" & SqlLiteral(set_data.code_karbar) & "' and  p_etlate_persnel_show.code_a=code_a and p_etlate_persnel_show.code_sh=code_sh and p_etlate_persnel_show.code_b=code_b    ) "

            End If
            If Val(dd.Rows(0).Item(0).ToString) = 2 Then
                other_condition = other_condition & " and code_sh in( select  code_sh from Chekad_SysAll.dbo.UserD where Id='" & SqlLiteral(set_data.code_karbar) & "' and  p_etlate_persnel_show.code_a=code_a and p_etlate_persnel_show.code_sh=code_sh   ) "

            End If
            If Val(dd.Rows(0).Item(0).ToString) = 1 Then
                other_condition = other_condition & " and code_a in( select  code_a from Chekad_SysAll.dbo.UserD where Id='" & SqlLiteral(set_data.code_karbar) & "' and  p_etlate_persnel_show.code_a=code_a   ) "

            End If
        End If

        ' When NoeMali is anything but 3, every extra clause built above is discarded, both the
        ' TDeh one and the access-level one. The s1 to s4 search fragments are still applied.
        If set_narmafzar.NoeMali <> 3 Then
            other_condition = ""

        End If
        ' Each date_sodor and date_ejra comes from the p_Ev_Ahkam_Moshakhasat row whose olaviat
        ' equals the person's maximum olaviat within the same code_dy. entekhab is always returned
        ' as a false bit. Rows come back ordered by code_dy, then code_p.
        dt = objDbfunctions.FunQry("SELECT (select name_dy from dehyari where p_etlate_persnel_show.code_dy=code_dy and p_etlate_persnel_show.code_da=code_da and p_etlate_persnel_show.code_sh=code_sh and p_etlate_persnel_show.code_b=code_b and p_etlate_persnel_show.code_a=code_a) as name_dy, cast('0' as bit) as entekhab,code_p,name_p,family_p,sh_shanasname,name_padar,(select top(1) date_sodor from p_Ev_Ahkam_Moshakhasat as a  where p_etlate_persnel_show.code_dy=code_dy and p_etlate_persnel_show.code_da=code_da and p_etlate_persnel_show.code_sh=code_sh and p_etlate_persnel_show.code_b=code_b and p_etlate_persnel_show.code_a=code_a and  code_p=p_etlate_persnel_show.code_p and olaviat in(select max(olaviat) from p_Ev_Ahkam_Moshakhasat  where code_p=a.code_p and a.code_dy=code_dy )) as date_sodor ,(select top(1) date_ejra from p_Ev_Ahkam_Moshakhasat as b  where  p_etlate_persnel_show.code_dy=code_dy and p_etlate_persnel_show.code_da=code_da and p_etlate_persnel_show.code_sh=code_sh and p_etlate_persnel_show.code_b=code_b and p_etlate_persnel_show.code_a=code_a and  code_p=p_etlate_persnel_show.code_p and olaviat in(select max(olaviat) from p_Ev_Ahkam_Moshakhasat  where code_p=b.code_p and b.code_dy=code_dy )) as date_ejra,  code_a, code_sh, code_b, code_da, code_dy   from p_etlate_persnel_show        where code_a='" & SqlLiteral(set_data.code_a) & "'    " & other_condition & s1 & s2 & s3 & s4 & " order by code_dy,code_p", ClsFunction.DataType.DataTable)
        DataGridView1.RootTable.FilterCondition = Nothing
        Try


            ' Empties the filter row so that a leftover filter value cannot hide rows of the new
            ' result. Any error, such as a missing cell, is ignored.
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
        Catch ex As Exception

        End Try

        Try
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Columns are bound by position, and other methods rely on this order: cell 2 is code_p,
        ' cells 3 and 4 are the names, and cells 9 to 13 are the five codes.
        Me.DataGridView1.DataSource = dt
        DataGridView1.RootTable.Columns(0).DataMember = "name_dy"
        DataGridView1.RootTable.Columns(1).DataMember = "entekhab"

        DataGridView1.RootTable.Columns(2).DataMember = "code_p"
        DataGridView1.RootTable.Columns(3).DataMember = "name_p"
        DataGridView1.RootTable.Columns(4).DataMember = "family_p"
        DataGridView1.RootTable.Columns(5).DataMember = "date_sodor"
        DataGridView1.RootTable.Columns(6).DataMember = "date_ejra"
        DataGridView1.RootTable.Columns(7).DataMember = "sh_shanasname"
        DataGridView1.RootTable.Columns(8).DataMember = "name_padar"
        DataGridView1.RootTable.Columns(9).DataMember = "code_a"
        DataGridView1.RootTable.Columns(10).DataMember = "code_sh"
        DataGridView1.RootTable.Columns(11).DataMember = "code_b"
        DataGridView1.RootTable.Columns(12).DataMember = "code_da"
        DataGridView1.RootTable.Columns(13).DataMember = "code_dy"
        Try
            Me.DataGridView1.Focus()
            DataGridView1.Row = -2
            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(3)

        Catch ex As Exception

        End Try
        ' Sorting and filtering are cleared again after binding, so the SQL ORDER BY decides the
        ' row order and the filter row starts empty.
        DataGridView1.RootTable.SortKeys.Clear()

        DataGridView1.RootTable.FilterCondition = Nothing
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

        Catch ex As Exception

        End Try
        ' Each reload leaves CheckBx3 unchecked.
        CheckBx3.Checked = False


    End Sub

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling its quotes, so O'Neil
    ''' becomes O''Neil. Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub reset()

        dg1_show()

    End Sub
    ''' <summary>
    ''' Runs on every Load, so each statement must be safe to repeat on a database that already has
    ''' the change.
    ''' </summary>
    Private Sub updatedb()

        objDbfunctions.FunQry(" ALTER TABLE [dbo].[p_Ev_Ahkam_Moshakhasat]  ALTER COLUMN [sharh] [nvarchar](4000) NULL ", ClsFunction.DataType.DataTable)

        Dim dt As New DataTable

        ' SQL Server will not alter a column that still has a default constraint bound to it. The
        ' generated constraint on Troz is therefore found by name pattern, and the first match is
        ' dropped before the ALTER at the end.
        dt = objDbfunctions.FunQry("SELECT OBJECT_NAME(OBJECT_ID) AS NameofConstraint FROM sys.objects WHERE type_desc LIKE '%CONSTRAINT' and OBJECT_NAME(OBJECT_ID) like N'%DF__p_Ev_Ahkam__Troz%'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            objDbfunctions.FunQry(" alter table p_Ev_Ahkam_Moshakhasat drop constraint [" & dt.Rows(0).Item(0).ToString.Trim & "] ", ClsFunction.DataType.DataTable)

        End If
        objDbfunctions.FunQry("   ALTER TABLE [dbo].[p_Ev_Ahkam_Moshakhasat]  ALTER COLUMN [Troz] decimal(5, 2)       ", ClsFunction.DataType.DataTable)

        If set_narmafzar.NoeMali = 3 Then
            ' With NoeMali 3, this sets saat and dagige on every row of p_tagvim_datagrid, because
            ' the UPDATE has no WHERE clause.
            objDbfunctions.FunQry(" update p_tagvim_datagrid set saat='7' ,dagige='20' ", ClsFunction.DataType.DataTable)
        End If


    End Sub
    ''' <summary>
    ''' Load works in this order: schema update, saving the set_data codes, then UI setup by
    ''' NoeMali. The saved fields are what FormClosing later restores.
    ''' </summary>
    Private Sub Frm_Ev_Ahkam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call updatedb()
        If set_narmafzar.NoeMali = 3 Then
            Me.ToolStripSplitButton2.Visible = False
        End If
        code_a = set_data.code_a
        code_sh1 = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy

        ' Marks the next entry through reset_n as a new one.
        new_hokm = True


        t1.Clear()
        t2.Clear()
        t3.Clear()
        ' Selects the first c1 item by default. reset_n refuses to run for any other selection.
        c1.SelectedItem = c1.Items(0)
        Dim dataGridViewCellStyle1 As New DataGridViewCellStyle
        dataGridViewCellStyle1.BackColor = Color.WhiteSmoke
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.DataGridView2.DefaultCellStyle.ForeColor = Color.Black
        ' Toolbar items are shown or hidden by NoeMali. ToolStripButton7 stays visible only for
        ' value 3. ToolStripSplitButton2 was already hidden above for value 3.
        If set_narmafzar.NoeMali <> 3 Then
            Me.ToolStripSplitButton1.Visible = False
            Me.ToolStripButton7.Visible = False
            Me.فرمت1ToolStripMenuItem.Visible = False


        End If
        If set_narmafzar.NoeMali = 4 Then
            Me.ToolStripButton7.Visible = False


        End If

    End Sub


    Private Sub Frm_Ev_Ahkam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Clears code_ph and code_Sh once the form is first shown. The TDeh Backspace path later
        ' reads code_Sh.
        code_ph = ""
        code_Sh = ""

    End Sub

    ''' <summary>
    ''' Enter in c1 moves to the first row of the person grid and loads DataGridView2 for it.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown

        If e.KeyCode = Keys.Enter Then

            Try

                Me.ActiveControl = Me.DataGridView1
                DataGridView1.Focus()
                DataGridView1.Row = 0
                DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(3)

                Call dg2_show()
            Catch ex As Exception

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Only one search box can hold text at a time. Entering one clears the other two, and their
    ''' TextChanged handlers then reset s2, s3 and s4 and reload the grid.
    ''' </summary>
    Private Sub t1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Enter
        t2.Clear()
        t3.Clear()
    End Sub

    Private Sub t2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Enter
        t1.Clear()
        t3.Clear()
    End Sub

    Private Sub t3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.Enter
        t1.Clear()
        t2.Clear()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown

    End Sub
    Private Sub t2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
    End Sub

    Private Sub t3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Not Trim(t1.Text) = "" Then

            ' Builds a substring match on code_p with quotes doubled. For example, typing 12 gives
            ' and code_p like N'%12%'. Every keystroke runs a new dg1_show query.
            s2 = "  and  code_p  like N'%" & Replace(Trim(t1.Text), "'", "''") & "%' "

        Else
            s2 = ""


        End If

        dg1_show()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        If Not Trim(t2.Text) = "" Then

            ' Same pattern as s2, but for name_p. The predicate is passed through
            ' ClsFunction.toPersianSQL before it is appended.
            s3 = "  and " & ClsFunction.toPersianSQL(" name_p  like N'%" & Replace(Trim(t2.Text), "'", "''") & "%' ")


        Else
            s3 = ""


        End If

        dg1_show()

    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Not Trim(t3.Text) = "" Then

            s4 = "  and " & ClsFunction.toPersianSQL("  family_p  like N'%" & Replace(Trim(t3.Text), "'", "''") & "%' ")


        Else
            s4 = ""


        End If

        dg1_show()

    End Sub

    ''' <summary>
    ''' Opens the personnel definition form as a modal dialog, then reloads the list so any changes
    ''' show up.
    ''' </summary>
    Private Sub تعریفپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفپرسنلToolStripMenuItem.Click
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
        dg1_show()
    End Sub
    ''' <summary>
    ''' Opens F_Frm_Ev_Ahkam_Moshakhasat for a new entry on the selected person. It first requires
    ''' that ToolStripButton6 is enabled, that a person row is selected, and that c1 is on its first
    ''' item.
    ''' </summary>
    Private Sub reset_n()


        ' Returns silently while the button is disabled, so the F2 shortcut obeys the same rule as
        ' the toolbar button.
        If ToolStripButton6.Enabled = False Then

            Exit Sub

        End If


        If Me.DataGridView1.Row < 0 Or Me.DataGridView1.CurrentRow Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, , MessageBoxOptions.RightAlign, )
            Exit Sub
        End If
        If c1.SelectedItem <> c1.Items(0) Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل فعال را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, , MessageBoxOptions.RightAlign, )
            Return
        End If
        Try
            set_data.code_a = Trim(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)
            set_data.code_sh = Trim(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString)
            set_data.code_b = Trim(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString)
            set_data.code_da = Trim(Me.DataGridView1.CurrentRow.Cells(12).Value.ToString)
            set_data.code_dy = Trim(Me.DataGridView1.CurrentRow.Cells(13).Value.ToString)
            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception
            'do nothing
        End Try
        Try
            ' Removes the current selection in DataGridView2. Errors are ignored when the grid has
            ' no current row.
            Me.DataGridView2.CurrentRow.Selected = False '''فقط برای حالتی که در سطر آخر باشیم
            Me.DataGridView2.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        new_hokm = True
        If new_hokm Then

            ' The shared row index points at the last DataGridView2 row. For example, 5 rows give
            ' 4, and an empty grid gives -1.
            row = Me.DataGridView2.Rows.Count - 1
        Else
            row = Me.DataGridView2.CurrentCell.RowIndex
        End If
        F_Frm_Ev_Ahkam_Moshakhasat.ShowDialog()
        F_Frm_Ev_Ahkam_Moshakhasat.Dispose()
        ' As after the details button: under Mono the hidden details form leaves this one disabled.
        Enabled = True

    End Sub
    ''' <summary>
    ''' Toolbar entry point, shared with the F2 shortcut.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Call reset_n()
    End Sub


End Class
