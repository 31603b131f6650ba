''' <summary>
''' Lets the user choose, for one employment code, year and month, which personnel rows in
''' p_M_Mohasebe_Hogog go into a payroll report. It does this by switching their noe column between
''' '0' and '1', and shows the two groups side by side: DataGridView1 lists rows whose noe is not
''' '1', DataGridView2 lists rows whose noe is '1'. Any change to te1, t1 or c1 calls dg1_show,
''' which loads dt_p through personel_motabar, fills the first grid and then calls dg2_show for the
''' second, and TestEidi, which decides whether CheckBox8 can be used. The s1–s4 fields hold LIKE
''' fragments typed into the search boxes and are appended to those queries. Every query is scoped
''' by the shared set_data codes; Load saves them into the public code_* fields, and FormClosing
''' writes them back after resetting the chosen rows.
''' </summary>
Public Class G_Frm_M_gozaresh_Hogog01a
    ''' <summary>
    ''' Personnel rows loaded by personel_motabar and read by dg1_show to fill DataGridView1 by
    ''' hand; each query result replaces the table rather than adding to it.
    ''' </summary>
    Dim dt_p As New DataTable
    ''' <summary>
    ''' code_a through code_dy keep set_data's codes as they were at Load, so FormClosing can put
    ''' them back whatever set_data holds by then.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Closing goes through FormClosing, so the rows in the second grid are still reset to noe
        ' '0'.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns every row listed in DataGridView2 to noe '0', then restores set_data. The updates
    ''' must run before the restore because their WHERE clauses read the set_data codes, and after
    ''' the restore those could name a different scope. Each update has its own Try, so one failing
    ''' row does not stop the rest.
    ''' </summary>
    Private Sub G_Frm_M_Mohasebe_Hogog_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                Try
                    ' In DataGridView2 the personnel code is Cells(0); in DataGridView1 it is
                    ' Cells(1). mah_jari is the combo index plus one, so index 0 is month 1.
                    objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='" & Chr(48) & "'  where  code_p=N'" & Trim(DataGridView2.Rows(i).Cells(0).Value.ToString) & "' and code_estakhdam=" & Val(Me.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(Me.t1.Text) & " and mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
                Catch ex As Exception
                End Try
            Next
        End If
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub
    ''' <summary>
    ''' Enter moves on to the year box. F1 opens Form_Tarif_Deh_a modally and then calls reset,
    ''' which clears the filters and the employment code and reloads the current year and month.
    ''' </summary>
    Private Sub TDeh_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.t1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
            reset()

        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, which runs FormClosing. F9 always opens the
    ''' G_Frm_M_gozaresh_Hogog_M0A report, whereas ToolStripButton3 chooses the report from C2.
    ''' </summary>
    Private Sub Form_M_Mohasebe_Hogog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F9 Then

            G_Frm_M_gozaresh_Hogog_M0A.ShowDialog()
            G_Frm_M_gozaresh_Hogog_M0A.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Fills dt_p with the distinct personnel whose noe is not '1' for the code in te1, the year in
    ''' t1 and the month in c1, joined to p_etlate_persnel for the full name and narrowed by s1 and
    ''' s2. The arguments only feed the date strings; the query reads the controls directly. status_
    ''' is never set, so the function returns False in every case, and callers read dt_p instead.
    ''' </summary>
    Function personel_motabar(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean
        Dim AccessDate As String
        ' Pads single-digit months, so 3 becomes "03". The Select below compares this string with
        ' numbers, so "03" still falls in Case Is < 7.
        If Val(mah) < 10 Then mah = "0" & mah
        Dim AccessDatemahab As String = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/01")
        ' Builds the last day of the month: months 1–6 end on 31, month 12 on 29 and the rest on
        ' 30. For mah 8 the strings end in "/08/01" and "/08/30"; for mah 12 AccessDate ends in
        ' "/12/29".
        Select Case mah
            Case Is < 7
                AccessDate = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/31")
            Case 12
                AccessDate = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/29")
            Case Else
                AccessDate = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/30")
        End Select
        Dim status_ As Boolean = False
        Me.dt_p.Rows.Clear()
        ' noe<>'1' here and noe='1' in dg2_show split the period's rows between the two grids. The
        ' p_etlate_persnel columns are held to the same set_data codes as the payroll rows.
        Me.dt_p = objDbfunctions.FunQry("SELECT distinct  p_M_Mohasebe_Hogog.code_p, p_etlate_persnel.name_p + N' ' + p_etlate_persnel.family_p AS name_p,  p_M_Mohasebe_Hogog.olaviat, p_M_Mohasebe_Hogog.code_estakhdam  FROM         p_M_Mohasebe_Hogog LEFT OUTER JOIN p_etlate_persnel ON p_M_Mohasebe_Hogog.code_p = p_etlate_persnel.code_p where p_M_Mohasebe_Hogog.noe<>'" & Chr(49) & "' and p_M_Mohasebe_Hogog.code_estakhdam=" & Val(Me.te1.Text) & "  and p_M_Mohasebe_Hogog.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_Hogog.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_Hogog.code_b='" & set_data.code_b & "' and p_M_Mohasebe_Hogog.code_da='" & set_data.code_da & "' and p_M_Mohasebe_Hogog.code_dy='" & set_data.code_dy & "'  and p_etlate_persnel.code_a='" & set_data.code_a & "'  and p_etlate_persnel.code_sh='" & set_data.code_sh & "' and p_etlate_persnel.code_b='" & set_data.code_b & "' and p_etlate_persnel.code_da='" & set_data.code_da & "' and p_etlate_persnel.code_dy='" & set_data.code_dy & "'    and p_M_Mohasebe_Hogog.sal_jari=" & Val(Me.t1.Text) & " and p_M_Mohasebe_Hogog.mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " " & s1 & s2 & " ", ClsFunction.DataType.DataTable)
        Return status_

    End Function
    ''' <summary>
    ''' Rebuilds DataGridView2 from the rows whose noe is '1' for the same employment code, year,
    ''' month and set_data scope, narrowed by s3 and s4. The grid is data-bound: three columns are
    ''' added by hand and each is mapped to a query field, which puts code_p in column 0 and the
    ''' name in column 1. t5 receives the row count, or is cleared when there are none.
    ''' </summary>
    Sub dg2_show()
        Try
            Me.DataGridView2.Columns.Clear()
        Catch ex As Exception
        End Try
        Dim Dt_all_personel As New DataTable
        ' Same join and scope as personel_motabar, but it filters on noe='1' with s3/s4 and also
        ' returns sal_jari and mah_jari.
        Dt_all_personel = objDbfunctions.FunQry("SELECT distinct  p_M_Mohasebe_Hogog.code_p, p_etlate_persnel.name_p + N' ' + p_etlate_persnel.family_p AS name_p,  p_M_Mohasebe_Hogog.olaviat, p_M_Mohasebe_Hogog.code_estakhdam, p_M_Mohasebe_Hogog.sal_jari,   p_M_Mohasebe_Hogog.mah_jari  FROM         p_M_Mohasebe_Hogog LEFT OUTER JOIN p_etlate_persnel ON p_M_Mohasebe_Hogog.code_p = p_etlate_persnel.code_p where p_M_Mohasebe_Hogog.noe='" & Chr(49) & "' and p_M_Mohasebe_Hogog.code_estakhdam=" & Val(Me.te1.Text) & "  and p_M_Mohasebe_Hogog.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_Hogog.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_Hogog.code_b='" & set_data.code_b & "' and p_M_Mohasebe_Hogog.code_da='" & set_data.code_da & "' and p_M_Mohasebe_Hogog.code_dy='" & set_data.code_dy & "'  and p_etlate_persnel.code_a='" & set_data.code_a & "'  and p_etlate_persnel.code_sh='" & set_data.code_sh & "' and p_etlate_persnel.code_b='" & set_data.code_b & "' and p_etlate_persnel.code_da='" & set_data.code_da & "' and p_etlate_persnel.code_dy='" & set_data.code_dy & "'    and p_M_Mohasebe_Hogog.sal_jari=" & Val(Me.t1.Text) & " and p_M_Mohasebe_Hogog.mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " " & s3 & s4 & " ", ClsFunction.DataType.DataTable)

        Try
            Me.DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' With no rows the grid is left with no columns, since they were cleared above, and
        ' building them is skipped.
        If Dt_all_personel.Rows.Count < 1 Then
            Me.t5.Clear()
            Exit Sub
        End If
        DataGridView2.Columns.Add("Column0", "کد پرسنل")
        DataGridView2.Columns.Add("Column1", "نام و نام خانوادگی")
        DataGridView2.Columns.Add("Column2", "اولویت")
        ' olaviat is bound but kept hidden.
        DataGridView2.Columns("Column2").Visible = False
        DataGridView2.Columns.Item("Column1").Frozen = True
        DataGridView2.Columns.Item("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView2.Columns.Item("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DataGridView2.Columns(0).Width = 88
        DataGridView2.Columns(1).Width = 270
        Me.DataGridView2.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' AutoGenerateColumns must be off before DataSource is set; otherwise the grid adds its
        ' own column for every field in the table next to the three defined here.
        DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.DataSource = Dt_all_personel
        DataGridView2.Columns(0).DataPropertyName = "code_p"
        DataGridView2.Columns(1).DataPropertyName = "name_p"
        DataGridView2.Columns(2).DataPropertyName = "olaviat"
        Try
            ' Clearing CurrentCell keeps the first row from appearing selected after binding.
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        If DataGridView2.Rows.Count > 0 Then
            Me.t5.Text = DataGridView2.Rows.Count
        Else
            Me.t5.Clear()
        End If
    End Sub
    ''' <summary>
    ''' F1 opens the F1_Frm_estekhdam1 picker and tells it through frm_name which form called it. On
    ''' Enter or Down, an empty te2 means dg1_show found no p_estekhdam row for the typed code, so
    ''' an error is shown and the picker opens; otherwise focus moves to the year box.
    ''' </summary>
    Private Sub te1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles te1.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "G_Frm_M_Mohasebe_Hogog"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.te2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
            vbOKOnly)
                F1_Frm_estekhdam1.frm_name = "G_Frm_M_Mohasebe_Hogog"
                F1_Frm_estekhdam1.ShowDialog()
                F1_Frm_estekhdam1.Dispose()
            Else
                Me.t1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Central refresh. It looks up noe_estekhdam for the code in te1 and shows it in te2, reloads
    ''' dt_p through personel_motabar, and rebuilds DataGridView1 from dt_p as unbound rows. It then
    ''' calls dg2_show, so both grids show the same period. With an unknown or non-positive code the
    ''' first grid stays empty, but the second is still refreshed.
    ''' </summary>
    Private Sub dg1_show()
        Try
            Me.DataGridView1.Columns.Clear()
        Catch ex As Exception

        End Try
        Dim Dt_estekhdam_p As New DataTable
        Me.dt_p.Rows.Clear()
        Dt_estekhdam_p = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(Me.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        If Dt_estekhdam_p.Rows.Count > 0 Then
            Me.te2.Text = Trim(Dt_estekhdam_p.Rows(0).Item(0).ToString)
            ' c1.SelectedIndex + 1 is passed as the month, so combo index 0 is month 1. The
            ' Integer is converted to personel_motabar's String parameter.
            personel_motabar(Val(Me.t1.Text), Me.c1.SelectedIndex + 1, Val(Me.te1.Text))
        Else
            Me.dt_p.Rows.Clear()  '   پر سنل استخدام شده  
            Me.te2.Clear()
        End If
        Try
            Me.DataGridView1.DataSource = Nothing
            Me.DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        ' Val of an empty or non-numeric te1 is 0, which takes this branch.
        If Me.dt_p.Rows.Count < 1 Or Val(Me.te1.Text) < 1 Then
            Me.t6.Clear()
            dg2_show()
            Exit Sub
        End If
        '===========================
        DataGridView1.Columns.Add("Column0", "اولویت")
        ' Unlike DataGridView2, column 0 here is the hidden olaviat, column 1 the personnel code
        ' and column 2 the name. ButtonX4 and ButtonX5 read the code from Cells(1) because of this
        ' order.
        DataGridView1.Columns.Add("Column1", "کد پرسنل")
        DataGridView1.Columns.Add("Column2", "نام و نام خانوادگی")
        DataGridView1.Columns.Item("Column2").Frozen = True

        DataGridView1.Columns.Item("Column1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item("Column2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns(1).Width = 88
        DataGridView1.Columns(2).Width = 270
        DataGridView1.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        If Me.dt_p.Rows.Count > 0 Then
            For ii As Integer = 0 To Me.dt_p.Rows.Count - 1
                ' Each dt_p row is (code_p, name_p, olaviat) and is reordered into the grid's
                ' (olaviat, code, name) order. olaviat goes through Val, so a null becomes 0.
                DataGridView1.Rows.Add(Val(Me.dt_p.Rows(ii).Item(2).ToString), Trim(Me.dt_p.Rows(ii).Item(0).ToString), Trim(Me.dt_p.Rows(ii).Item(1).ToString))

            Next

        End If

        DataGridView1.Columns.Item("Column0").Visible = False
        dg2_show()
        '==============================================================================================================

        Try
            ' Columns(1) is the code in DataGridView1 but the name in DataGridView2, so the first
            ' grid sorts by personnel code and the second by name. Each sort raises the Sorted
            ' handlers, which deselect the current row.
            Me.DataGridView1.Sort(Me.DataGridView1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            Me.DataGridView2.Sort(Me.DataGridView2.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
        Catch ex As Exception
        End Try
        ' ====================================================

        Try
            Me.DataGridView2.CurrentRow.Selected = False ' False sellected grid view2 (personel eftekhsTo)
        Catch ex As Exception
        End Try
        ' ======================================================
        If Me.DataGridView1.Rows.Count > 0 Then
            Me.t6.Text = Me.DataGridView1.Rows.Count
        Else
            Me.t6.Clear()
        End If

        Try
            ' Deselects every row so nobody stays highlighted after a refresh. ButtonX5 and
            ' ButtonX3 act only when exactly one row is selected.
            For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Rows(i).Selected = False
            Next

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Sets every row listed in DataGridView2 back to noe '0', then reloads both grids and
    ''' CheckBox8's state. The WHERE clause reads te1, t1 and c1 as they are at this moment, after
    ''' the text changed.
    ''' </summary>
    Private Sub te1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles te1.TextChanged
        For i As Integer = 0 To Me.DataGridView2.Rows.Count - 1
            Try
                objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='" & Chr(48) & "'  where  code_p=N'" & Trim(DataGridView2.Rows(i).Cells(0).Value.ToString) & "' and code_estakhdam=" & Val(Me.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(Me.t1.Text) & " and mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try
        Next
        dg1_show()
        TestEidi()
    End Sub
    ''' <summary>
    ''' Empties the four search fragments before clearing their boxes, so the refreshes that Clear
    ''' raises already run without filters. Clearing te1 also raises te1_TextChanged, which returns
    ''' the listed rows to noe '0'.
    ''' </summary>
    Private Sub reset()
        s1 = "" '   t3
        Me.C2.SelectedIndex = 3
        s2 = "" '   t4

        s3 = "" '   t7
        s4 = "" '   t8

        Me.t3.Clear()
        Me.t4.Clear()
        Me.t7.Clear()
        Me.t8.Clear()
        Me.te1.Clear()
        Me.t4.Clear()

        Me.te1.Focus()

        ' The string tabdil returns for dRemoteDate is read with the year in characters 1–4 and
        ' the month in characters 6–7. A month part of "05" selects c1 index 4. Each assignment
        ' raises a reload of the grids.
        Me.t1.Text = Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)

        Me.c1.SelectedIndex = Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1 ' mah shomare
        Me.c3.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Copies set_data's codes into the public code_* fields first, so FormClosing can restore
    ''' them. When F_Frm_Ev_Etelaate_Mahane2 is visible, TDeh comes from column 8 of its grid's
    ''' current row; if that row is missing, the Try swallows the error and TDeh keeps its text.
    ''' Otherwise TDeh is copied from ToolStripTextBox4 of Frm_Main_payroll.
    ''' </summary>
    Private Sub G_Frm_M_gozaresh_Hogog01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBx3.Checked = True
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy



        If Miritor.F_Frm_Ev_Etelaate_Mahane2.Visible = True Then

            Try
                Me.TDeh.Text = F_Frm_Ev_Etelaate_Mahane2.DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim
            Catch ex As Exception

            End Try

        Else
            Me.TDeh.Text = Miritor.Frm_Main_payroll.ToolStripTextBox4.Text

        End If


    End Sub
    ''' <summary>
    ''' Takes the employment code, year and month from whichever of the two monthly forms is visible
    ''' and sets C2 to index 1; when neither is visible it calls reset. Clearing te1 first means the
    ''' following assignment raises TextChanged even if the same code was already there, so the
    ''' grids reload.
    ''' </summary>
    Private Sub G_Frm_M_Mohasebe_Hogog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Miritor.F_Frm_Ev_Etelaate_Mahane2.Visible = True Then
            Me.te1.Clear()
            Me.te1.Text = F_Frm_Ev_Etelaate_Mahane2.t1.Text.Trim
            Me.C2.SelectedIndex = 1
            Me.t1.Text = F_Frm_Ev_Etelaate_Mahane2.t3.Text
            Me.c1.SelectedIndex = F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex
        ElseIf Miritor.F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            Me.te1.Clear()
            Me.te1.Text = F_Frm_Ev_Etelaate_Mahane_Fardi2.t1.Text.Trim
            Me.C2.SelectedIndex = 1
            Me.t1.Text = F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text
            Me.c1.SelectedIndex = F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex
        Else
            reset()
        End If
        ' CheckBx1 is shown only when NoeMali is 3 and always starts unchecked. One style object
        ' gives both grids WhiteSmoke alternating rows.
        If set_narmafzar.NoeMali = 3 Then
            CheckBx1.Visible = True
        Else
            CheckBx1.Visible = False

        End If
        CheckBx1.Checked = False
        '=========================================================
        Dim dataGridView1CellStyle1 As New DataGridViewCellStyle
        dataGridView1CellStyle1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridView1CellStyle1
        DataGridView2.AlternatingRowsDefaultCellStyle = dataGridView1CellStyle1
    End Sub
    ''' <summary>
    ''' Moves the selected person from DataGridView1 to DataGridView2 by setting noe to '1' for that
    ''' code in the current scope and period. The code comes from CurrentRow.Cells(1). dg1_show
    ''' already ends by calling dg2_show, so the second grid is refreshed twice.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        If DataGridView1.SelectedRows.Count = 1 Then
            Try
                objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='" & Chr(49) & "'  where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' and code_estakhdam=" & Val(Me.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(Me.t1.Text) & " and mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try
            dg1_show()
            dg2_show()
        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
           vbOKOnly)

        End If
    End Sub

    ''' <summary>
    ''' Reverse of ButtonX5: sets noe back to '0' for the code in Cells(0) of DataGridView2's
    ''' current row. dg1_show alone is enough because it calls dg2_show.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If DataGridView2.SelectedRows.Count = 1 Then
            Try
                objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='" & Chr(48) & "'  where  code_p=N'" & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "' and code_estakhdam=" & Val(Me.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(Me.t1.Text) & " and mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try

            dg1_show()
        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
           vbOKOnly)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Marks every person listed in DataGridView1 with noe '1'. Only the rows shown are changed, so
    ''' an active t3 or t4 filter limits the move.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Try
        Catch ex As Exception
        End Try

        If Me.DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='" & Chr(49) & "'  where  code_p=N'" & Trim(DataGridView1.Rows(i).Cells(1).Value.ToString) & "' and code_estakhdam=" & Val(Me.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(Me.t1.Text) & " and mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
            Next
            dg1_show()
            dg2_show()
        End If
    End Sub

    ''' <summary>
    ''' Returns every person listed in DataGridView2 to noe '0'; an active t7 or t8 filter limits
    ''' which rows are returned. Each update has its own Try, so one failure does not end the loop.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If Me.DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To Me.DataGridView2.Rows.Count - 1
                Try
                    objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog set noe ='" & Chr(48) & "'  where  code_p=N'" & Trim(DataGridView2.Rows(i).Cells(0).Value.ToString) & "' and code_estakhdam=" & Val(Me.te1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(Me.t1.Text) & " and mah_jari=" & Val(Me.c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
                Catch ex As Exception
                End Try
            Next
            dg1_show()
        End If
    End Sub

    ''' <summary>
    ''' Right arrow drops the row highlight and moves to the name search box t4 of the first grid.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.t4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Right arrow drops the row highlight and moves to the name search box t8 of the second grid.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.t8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After any sort, including the one in dg1_show, the current row is deselected. The Try covers
    ''' a grid with no current row.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            Me.DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Entering one search box clears its partner, and the partner's TextChanged empties its
    ''' fragment. DataGridView2 is therefore filtered by code (t7) or by name (t8), not both.
    ''' </summary>
    Private Sub t8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.Enter
        Me.t7.Clear()
    End Sub
    Private Sub t7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.Enter
        Me.t8.Clear()

    End Sub
    ''' <summary>
    ''' Enter moves into DataGridView2 and selects its first row so it can be acted on from the
    ''' keyboard; the Try covers an empty grid. Right arrow moves to t7.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView2.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Try
                Me.ActiveControl = DataGridView2
                Me.DataGridView2.CurrentCell = Me.DataGridView2.Rows(0).Cells(0)
                Me.DataGridView2.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Right Then
            Me.t7.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Same as t8_KeyDown; Left goes back to t8.
    ''' </summary>
    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView2.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Try
                Me.ActiveControl = DataGridView2
                Me.DataGridView2.CurrentCell = Me.DataGridView2.Rows(0).Cells(0)
                Me.DataGridView2.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            Me.t8.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Same pairing as t7/t8, for DataGridView1: code in t3 or name in t4, one at a time.
    ''' </summary>
    Private Sub t4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.Enter
        Me.t3.Clear()

    End Sub
    Private Sub t3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.Enter
        Me.t4.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves into DataGridView1 and selects its first row; the Try covers an empty grid.
    ''' Right arrow moves to t3.
    ''' </summary>
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

            Try
                Me.ActiveControl = DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Right Then
            Me.t3.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Same as t4_KeyDown; Left goes back to t4.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

            Try
                Me.ActiveControl = DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            Me.t4.Focus()

        End If
    End Sub
    ''' <summary>
    ''' SQL fragments appended to the queries. s1 (code) and s2 (name) filter DataGridView1 through
    ''' personel_motabar; s3 and s4 filter DataGridView2 in dg2_show. An empty value means no
    ''' filter.
    ''' </summary>
    Dim s1 As String
    Dim s2 As String
    Dim s3 As String
    Dim s4 As String

    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Trim(Me.t3.Text) <> "" Then
            ' Builds a contains-match on code_p, doubling single quotes so they stay inside the
            ' N'...' literal. Typing 12 adds "and p_M_Mohasebe_Hogog.code_p like N'%12%'".
            s1 = "  and  p_M_Mohasebe_Hogog.code_p  like N'%" & Trim(Me.t3.Text).Replace("'", "''") & "%' "
        Else
            s1 = ""
        End If
        dg1_show()
    End Sub
    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        If Trim(Me.t4.Text) <> "" Then
            ' Matches the text anywhere in first name, space, family name, the same joining the
            ' SELECT uses for name_p.
            s2 = "  and  (p_etlate_persnel.name_p+ ' ' + p_etlate_persnel.family_p)  like N'%" & Trim(Me.t4.Text).Replace("'", "''") & "%' "
        Else
            s2 = ""
        End If
        dg1_show()
    End Sub

    ''' <summary>
    ''' Same as t3_TextChanged, but it feeds s3 and refreshes only DataGridView2.
    ''' </summary>
    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(Me.t7.Text) <> "" Then
            s3 = "  and  p_M_Mohasebe_Hogog.code_p  like N'%" & Trim(Me.t7.Text).Replace("'", "''") & "%' "
        Else
            s3 = ""
        End If
        dg2_show()
    End Sub

    Private Sub t8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        If Trim(Me.t8.Text) <> "" Then
            s4 = "  and  (p_etlate_persnel.name_p+ ' ' + p_etlate_persnel.family_p)  like N'%" & Trim(Me.t8.Text).Replace("'", "''") & "%' "
        Else
            s4 = ""
        End If
        dg2_show()
    End Sub
    ''' <summary>
    ''' Enables CheckBox8 when a sabt='1' row exists in p_M_Mohasebe_EydiSarbarg for the employment
    ''' code, year and month, or when the named benefit of the given type is defined in
    ''' p_av_moarefi_mazaya. The second query ignores the period, so once that benefit exists the
    ''' box is enabled on every call. Otherwise the box is unchecked before it is disabled, so no
    ''' tick stays on a disabled box.
    ''' </summary>
    Private Sub TestEidi()
        Dim dtEidi As New DataTable
        Dim dtEidi3 As New DataTable
        dtEidi = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_EydiSarbarg where  code_estakhdam='" & Val(Me.te1.Text) & "' and sal_jari='" & Val(Me.t1.Text) & "' and mah_jari='" & Me.c1.SelectedIndex + 1 & "' and sabt ='1' ", ClsFunction.DataType.DataTable)
        dtEidi3 = objDbfunctions.FunQry("select name_mazaya from  p_av_moarefi_mazaya where  name_mazaya=N'عیدی و پاداش' and noe_mazaya=N'ورودی' ", ClsFunction.DataType.DataTable)
        If dtEidi.Rows.Count > 0 Or dtEidi3.Rows.Count > 0 Then
            Me.CheckBox8.Enabled = True
        Else
            Me.CheckBox8.Checked = False
            Me.CheckBox8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A year change reloads both grids and CheckBox8's state for the new period.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        dg1_show()
        TestEidi()
    End Sub

    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        dg1_show()
        TestEidi()

    End Sub

    ''' <summary>
    ''' C2 indexes 0, 2 and 3 open the G_Frm_M_gozaresh_Hogog_M0A report; index 1 opens
    ''' Frm_M_gozaresh_Hogog_MKol. Each dialog is disposed after it closes.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If C2.SelectedIndex = 0 Or C2.SelectedIndex = 2 Or C2.SelectedIndex = 3 Then
            G_Frm_M_gozaresh_Hogog_M0A.ShowDialog()
            G_Frm_M_gozaresh_Hogog_M0A.Dispose()
        End If
        If C2.SelectedIndex = 1 Then
            Frm_M_gozaresh_Hogog_MKol.ShowDialog()
            Frm_M_gozaresh_Hogog_MKol.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Up returns to the employment code; Enter or Down moves to the month combo.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then te1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.c1.Focus()
    End Sub

    ''' <summary>
    ''' Handled is set so the combo box does not process these keys itself. Enter or Left moves into
    ''' DataGridView1's first cell; the Try covers an empty grid.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            Me.t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Try
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' t5 and t6 only show counts, so focus is pushed to BindingNavigator1 and they cannot be
    ''' edited.
    ''' </summary>
    Private Sub t6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.Enter, t6.Enter
        Me.ActiveControl = Me.BindingNavigator1
    End Sub

    ''' <summary>
    ''' Exports a yearly table with one row per month: column 0 is the month name, plus one Decimal
    ''' column per item name. dt_detail lists the distinct (first character of noe_amalkar,
    ''' name_amalkar) pairs with a positive magdar for the year, leaving out the summary and base
    ''' types named in the WHERE. dt_kol holds the same sums split by mah_jari. Any exception is
    ''' swallowed by the outer Try, and nothing is exported then.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If Me.te2.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
               vbOKOnly)
                Me.te1.Focus()
            End If
            If Me.t1.Text.Trim.Length < 4 Then
                Pmsgbox.ShowMessage(1, "لطفا سال را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
             vbOKOnly)
                Me.t1.Focus()
            End If
            Dim dt_moayen As New DataTable
            Dim dt_detail As New DataTable
            Dim dt_kol As New DataTable
            dt_detail = objDbfunctions.FunQry(" SELECT     substring( noe_amalkar,1,1), name_amalkar, sum( magdar) as magdar  FROM            p_M_Mohasebe_Hogog   where name_amalkar <> N'کارکرد موثر' and  noe_amalkar<>'round' and   noe_amalkar<>'sum_tahodatt' and  noe_amalkar<>'sum_mazaya' and noe_amalkar<>'sum_daryafti' and noe_amalkar<>'maliat_mashmol'and noe_amalkar<>'sum_kosorat'  and noe_amalkar<>'maliat_mashmol_asli' and noe_amalkar<>'bime_masmolAsli' and   noe_amalkar<>'dastmozdemahane' and   noe_amalkar<>'dastmozderozane' and  noe_amalkar<>'bime_mashmol' and  code_estakhdam='" & Val(Me.te1.Text) & "' and sal_jari='" & Val(Me.t1.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>0 group by  substring( noe_amalkar,1,1),name_amalkar  order by  substring( noe_amalkar,1,1)  ", ClsFunction.DataType.DataTable)
            dt_kol = objDbfunctions.FunQry(" SELECT      substring( noe_amalkar,1,1) , name_amalkar, sum( magdar) as magdar ,mah_jari FROM            p_M_Mohasebe_Hogog   where name_amalkar <> N'کارکرد موثر' and  noe_amalkar<>'round' and   noe_amalkar<>'sum_tahodatt' and  noe_amalkar<>'sum_mazaya' and noe_amalkar<>'sum_daryafti' and noe_amalkar<>'maliat_mashmol'and noe_amalkar<>'sum_kosorat'  and noe_amalkar<>'maliat_mashmol_asli' and noe_amalkar<>'bime_masmolAsli' and   noe_amalkar<>'dastmozdemahane' and   noe_amalkar<>'dastmozderozane' and  noe_amalkar<>'bime_mashmol' and  code_estakhdam='" & Val(Me.te1.Text) & "' and sal_jari='" & Val(Me.t1.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>0 group by  mah_jari,substring( noe_amalkar,1,1) ,name_amalkar order by substring( noe_amalkar,1,1)   ", ClsFunction.DataType.DataTable)

            ' Twelve rows in month order, so month number m is row m - 1.
            dt_moayen.Columns.Add("ماه", GetType(System.String))
            dt_moayen.Rows.Add("فروردین")
            dt_moayen.Rows.Add("اردیبهشت")
            dt_moayen.Rows.Add("خرداد")
            dt_moayen.Rows.Add("تیر")
            dt_moayen.Rows.Add("مرداد")
            dt_moayen.Rows.Add("شهریور")
            dt_moayen.Rows.Add("مهر")
            dt_moayen.Rows.Add("آیان")
            dt_moayen.Rows.Add("آذر")
            dt_moayen.Rows.Add("دی")
            dt_moayen.Rows.Add("بهمن")
            dt_moayen.Rows.Add("اسفند")


            ' The export runs only when both queries returned rows.
            If dt_detail.Rows.Count > 0 And dt_kol.Rows.Count > 0 Then
                For j As Integer = 0 To dt_detail.Rows.Count - 1
                    Try

                        ' The column is named after the item. If two pairs share a name under
                        ' different first characters, the Add throws and that Add is skipped.
                        dt_moayen.Columns.Add(dt_detail.Rows(j).Item(1).ToString.Trim, GetType(System.Decimal))
                    Catch ex As Exception
                    End Try
                    For i As Integer = 0 To dt_kol.Rows.Count - 1
                        ' Fills the cell for each dt_kol row whose key and name both match detail
                        ' row j. With j = 0, a dt_kol row with mah_jari 3 and sum 500000 sets
                        ' dt_moayen.Rows(2).Item(1) to 500000; months with no such row stay null.
                        If dt_kol.Rows(i).Item(0).ToString.Trim = dt_detail.Rows(j).Item(0).ToString.Trim And dt_kol.Rows(i).Item(1).ToString.Trim = dt_detail.Rows(j).Item(1).ToString.Trim Then
                            dt_moayen.Rows(Val(dt_kol.Rows(i).Item(3).ToString.Trim) - 1).Item(j + 1) = Val(dt_kol.Rows(i).Item(2).ToString.Trim)
                        End If

                    Next
                Next
                ClsFunction.ExportToExcelDt(dt_moayen, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LabelX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX7.Click

    End Sub

    ''' <summary>
    ''' CheckBx3 is checked again on every C2 change. It is shown only for index 0, or for index 3
    ''' when NoeMali is 1.
    ''' </summary>
    Private Sub C2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.SelectedIndexChanged
        CheckBx3.Checked = True
        CheckBx3.Visible = False
        If C2.SelectedIndex = 0 Or (C2.SelectedIndex = 3 And set_narmafzar.NoeMali = 1) Then
            CheckBx3.Visible = True

        Else
            CheckBx3.Visible = False
        End If
    End Sub
End Class
