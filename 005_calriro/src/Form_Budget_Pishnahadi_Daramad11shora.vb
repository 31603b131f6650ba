' Edits the proposed revenue lines of one unit and fiscal year, chosen by the set_data codes, in
' DataGridView1, and shows summary totals in text boxes. On Shown it reads this year's start year,
' finds the two previous fiscal years, labels the grid columns with those years and loads the grid
' through dg_show. It then reads or creates the budje_date row and locks the form if the year is
' registered, flagged or open by another user; otherwise it records its own FrmFlag row, which
' FormClosing deletes. set_jammablag runs last to fill the totals. sabt2 writes one grid row and
' Updatedarsad99daramadOlde copies share percentages from the previous year; sabt_form and flag
' carry the lock state between these methods.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Daramad11shora
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' When True, the next dg_show gives selected cells a white back color and leaves the current
    ''' cell where it is; dg_show sets it back to False.
    ''' </summary>
    Dim jostajo As Boolean
    ''' <summary>
    ''' Four-digit start year of the current fiscal year, read by Val from the first four characters
    ''' of sal_mali.shoro. It stays 0 if no sal_mali row matches.
    ''' </summary>
    Dim sal As Integer
    ''' <summary>
    ''' Set when a sal_mali row of this unit starts in year sal - 1. code_sal_gabl then holds that
    ''' row's code, the highest one if several match.
    ''' </summary>
    Dim sal_gagl As Boolean
    ''' <summary>
    ''' Same as sal_gagl and code_sal_gabl, for year sal - 2.
    ''' </summary>
    Dim sal_magabl As Boolean
    Dim code_sal_gabl As Integer
    Dim code_sal_magabl As Integer
    ''' <summary>
    ''' True when the form is locked for this unit and year; set_jammablag then makes the current
    ''' grid row read-only.
    ''' </summary>
    Dim sabt_form As Boolean
    ''' <summary>
    ''' Extra SQL conditions appended as-is to the where clause in dg_show and in the first sum of
    ''' set_jammablag, so any text put here must begin with its own " and ".
    ''' </summary>
    Dim s1 As String
    Dim s2 As String

    ''' <summary>
    ''' Recomputes the summary boxes from three tables filtered by the set_data codes and year. It
    ''' deletes rows with code_g 0 first, then fills the base sums X3, X4, X6, X7 and X10 and
    ''' derives the others. It also sets the current row's read-only state from sabt_form, so
    ''' dg_show must have set a current cell before this runs.
    ''' </summary>
    Private Sub set_jammablag()
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)
        Dim dt_daramad As New DataTable
        ' TextBoxX4 sums the proposed revenue under the s1/s2 filter; TextBoxX3 below takes the
        ' same sum over all lines.
        dt_daramad = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & " ", ClsFunction.DataType.DataTable)
        If dt_daramad.Rows.Count > 0 Then
            ' A SUM over no rows gives NULL, which ToString and Val turn into 0.
            TextBoxX4.Text = Val(dt_daramad.Rows(0)(0).ToString)
        Else
            TextBoxX4.Text = ""
        End If
        dt_daramad = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt_daramad.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt_daramad.Rows(0)(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If


        dt_daramad = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_g>0 and  code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt_daramad.Rows.Count > 0 Then
            TextBoxX7.Text = Val(dt_daramad.Rows(0)(0).ToString)
        Else
            TextBoxX7.Text = ""
        End If

        ' sahm_jari acts as a percentage: a line of 1000 with sahm_jari 30 adds 300. The rounding
        ' to a whole number happens after the division by 100.
        dt_daramad = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt_daramad.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt_daramad.Rows(0)(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If


        ' Unlike the other sums, this one has no code_g > 0 condition; its code_g 0 rows were
        ' deleted at the top of this method.
        dt_daramad = objDbfunctions.FunQry("select sum(pi_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt_daramad.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dt_daramad.Rows(0)(0).ToString)
        Else
            TextBoxX10.Text = ""
        End If

        ' Commas are removed because Val stops at the first comma, so "1,200" would parse as 1.
        ' With X3 = 1000, X6 = 300, X7 = 200 and X10 = 400 the results are X9 = 700, X5 = 100, X8
        ' = 300, X1 = 600 and X2 = 400.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))

        ' TextBoxX1 must be filled before TextBoxX2, because X2 is computed from it.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))
        ' Catches the exception thrown when the grid has no current row.
        Try

            ' A locked form makes the current row read-only. Otherwise the row is editable except
            ' the code, name and column 6 sum cells, which sabt2 does not save.
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(6).ReadOnly = True
                If sal_gagl = True Then

                End If
                If sal_magabl = True Then

                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes this user's FrmFlag record for this form, unit and year, so the form is unlocked for
    ''' others. It is skipped when flag is True, because a locked instance never inserted a record.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code _
                                      & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
    End Sub
    ''' <summary>
    ''' True when Shown found the form locked and therefore inserted no FrmFlag row.
    ''' </summary>
    Dim flag As Boolean
    ''' <summary>
    ''' The order matters: sal must be known before the prior-year lookups and column headers, and
    ''' dg_show must run before set_jammablag, which needs the current row. The locks are applied
    ''' one after another, so a later check can lock a form that an earlier one left open, but none
    ''' unlocks it.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_Daramad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Selects the first entry of ComboBox9.
        ComboBox9.SelectedIndex = 0
        LabelX1.Text = ArgaBe

        jostajo = False


        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a _
                                   & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Val reads only the leading digits, so a shoro that does not start with digits gives
            ' sal 0.
            sal = Val(Mid(dt.Rows(0)(0).ToString, 1, 4))
        End If

        sal_gagl = False
        sal_magabl = False
        code_sal_gabl = 0
        code_sal_magabl = 0
        ' sal - 1 is joined into the text and compared with the first four characters of shoro.
        ' ORDER BY code DESC makes row 0 the highest code.
        dt = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & sal - 1 & "'  and  code_a='" & set_data.code_a _
                                   & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sal_gagl = True
            code_sal_gabl = Val(dt.Rows(0)(1).ToString)
        End If

        dt = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & sal - 2 & "'  and code_a='" & set_data.code_a _
                                   & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ORDER BY code DESC ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sal_magabl = True
            code_sal_magabl = Val(dt.Rows(0)(1).ToString)
        End If


        ' Columns 2 and 4 are labeled with year sal - 2, columns 3 and 5 with sal - 1, and column
        ' 7 with sal. This matches the amount columns that dg_show binds.
        DataGridView1.Columns.Item(2).HeaderText = "وصولی قطعی سال " & sal - 2
        DataGridView1.Columns.Item(3).HeaderText = "بودجه مصوب سال " & sal - 1
        DataGridView1.Columns.Item(4).HeaderText = "وصولی قطعی سه ماهه آخر سال " & sal - 2
        DataGridView1.Columns.Item(5).HeaderText = "وصولی قطعی نه ماهه اول سال " & sal - 1
        DataGridView1.Columns.Item(7).HeaderText = "پیشنهادی " & sal
        dg_show()

        ' Sets the unlocked defaults: save and the editing buttons are on, while ToolStripButton1,
        ' print and the date box are off. The checks below may override them.
        sabt_form = False


        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        ToolStripButton4.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        ToolStripButton5.Enabled = True

        ' Each unit and year has one budje_date row. sabt_daramad_pishnahadi True means the
        ' proposal is already registered, so the same locked button state is applied.
        dt = objDbfunctions.FunQry("select  date_pishnahadi,sabt_daramad_pishnahadi from budje_date where code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            TextBoxX20.Text = Trim(dt.Rows(0)(0).ToString)

            If dt.Rows(0)(1) = True Then
                sabt_form = True
                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                ToolStripButton4.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False
                ToolStripButton5.Enabled = False

            End If
        Else
            ' With no budje_date row yet, one is created with today's date (set_data.date_roze)
            ' and registration 0, so the next open finds it.
            TextBoxX20.Text = set_data.date_roze
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Fensaro.set_data.con
            cmd.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_pishnahadi, sabt_daramad_pishnahadi)" & _
                                    "values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_pishnahadi, @sabt_daramad_pishnahadi)"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd.Parameters.AddWithValue("@date_pishnahadi", Trim(TextBoxX20.Text))
            cmd.Parameters.AddWithValue("@sabt_daramad_pishnahadi", 0)
            cmd.ExecuteNonQuery()

        End If


        ' Falls back to today's date when the stored date is blank.
        If TextBoxX20.Text.Trim = "" Then TextBoxX20.Text = set_data.date_roze

        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        flag = False


        Dim dt_date As New DataTable

        ' Any budje_date row for this unit and year with flag_sabt '1' also locks the form.
        dt_date = objDbfunctions.FunQry("select flag_daramad from budje_date  where ( flag_sabt='1') and  code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        ' FrmFlagShow rows of other users (CodeKarbar differs) for this form, unit and year mean
        ' someone else has it open.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim _
                                      & "'  and CodeKarbar <>" & set_data.code _
                                      & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Locks the form and sets flag so FormClosing leaves the FrmFlag table alone.
        If dt.Rows.Count > 0 Or dt_date.Rows.Count > 0 Then
            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            ToolStripButton4.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False
            flag = True
            sabt_form = True
            ToolStripButton5.Enabled = False
        Else
            ' Records that this user has the form open. This is the row other users' instances
            ' find, and it is removed in FormClosing.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" _
                                  & "values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh _
                                           & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        End If
        ' Totals are computed last, after the grid is loaded and sabt_form is final.
        set_jammablag()
    End Sub

    ''' <summary>
    ''' Shows the proposed revenue lines of budje_pishnahadi_daramad_show for this unit and year (s1,
    ''' s2 narrow them) with a last total row, in the column order mohasebe binds.
    ''' </summary>
    Private Sub dg_show()
        ' The detail rows and the total row share this one condition, so the total row sums the
        ' same lines the grid shows.
        Dim shart As String = " from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & " "
        ' The total row gets noe '2' and the details '1', so ORDER BY noe puts it last. Its code
        ' columns are '0', so sabt2 skips it.
        Dim sql As String = "select code_h_t2,ltrim(rtrim(name_t2)) as name_t2,mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,sum_mab_p_v_g,mab_boje_p,sahm_jari,code_g,code_k,code_m,code_t,code_t2,'1' as noe " & shart &
            " union select '','جمع',sum(mab_p_v_g_dore_gabl),sum(mab_p_b_m_dore_gabl),sum(mab_p_v_g_sa_mabna_baravord),sum(mab_p_v_g_noh_mabna_baravord),sum(sum_mab_p_v_g),sum(mab_boje_p),'0','0','0','0','0','0','2' as noe " & shart & " order by noe,code_h_t2"
        Dim dt As DataTable = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        ' AutoGenerateColumns is False, so the designer's columns are kept and bound by position.
        ' The grid therefore needs at least 14 columns in the order of names.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        Dim names() As String = {"code_h_t2", "name_t2", "mab_p_v_g_dore_gabl", "mab_p_b_m_dore_gabl", "mab_p_v_g_sa_mabna_baravord", "mab_p_v_g_noh_mabna_baravord", "sum_mab_p_v_g", "mab_boje_p", "sahm_jari", "code_g", "code_k", "code_m", "code_t", "code_t2"}
        For c As Integer = 0 To names.Length - 1
            DataGridView1.Columns(c).DataPropertyName = names(c)
        Next
        If dt.Rows.Count > 0 Then
            ' Colors the last row, which is the total row from the union.
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        Try
            ' Outside search mode, focus moves to the first amount cell (column 2) of the first
            ' row. The Try covers a grid with no rows.
            If jostajo = True Then
                jostajo = False
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes grid row j (the amounts of columns 2 to 8, codes of columns 9 to 13) to its
    ''' budje_pishnahadi_daramad line, inserting the line when the year has none. The total row
    ''' (code_g 0) is skipped.
    ''' </summary>
    Private Sub sabt2(ByVal j As Integer)
        ' Ignores an index outside the grid.
        If j < 0 Or j >= DataGridView1.Rows.Count Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(j)
        ' code_g below 1 covers the total row and rows with a blank code; these are never written.
        If Val(r.Cells(9).Value & "") < 1 Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' The full line key is the five unit codes, the year and the five line codes. The same
        ' text is used both in the exists test and in the update's where clause.
        Dim kelid As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 "
        ' A single batch updates the line if it exists and inserts it otherwise, so calling this
        ' twice for a row never creates a duplicate line.
        cmd.CommandText = "if exists (select code_g from budje_pishnahadi_daramad where " & kelid & ") " &
            " update budje_pishnahadi_daramad set DateSabt=@DateSabt, mab_p_v_g_dore_gabl=@m2, mab_p_b_m_dore_gabl=@m3, mab_p_v_g_sa_mabna_baravord=@m4, mab_p_v_g_noh_mabna_baravord=@m5, mab_boje_p=@m7, sahm_jari=@m8 where " & kelid &
            " else insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy,DateSabt,mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,mab_boje_p,sahm_jari) " &
            " values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt,@m2,@m3,@m4,@m5,@m7,@m8)"
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_g", Val(r.Cells(9).Value & ""))
        cmd.Parameters.AddWithValue("@code_k", Val(r.Cells(10).Value & ""))
        cmd.Parameters.AddWithValue("@code_m", Val(r.Cells(11).Value & ""))
        cmd.Parameters.AddWithValue("@code_t", Val(r.Cells(12).Value & ""))
        cmd.Parameters.AddWithValue("@code_t2", Val(r.Cells(13).Value & ""))
        cmd.Parameters.AddWithValue("@DateSabt", If(set_data.date_roze, ""))
        ' Fills @m2 to @m5, @m7 and @m8 from the same-numbered cells, with commas removed. Column
        ' 6 is not written.
        For Each c As Integer In New Integer() {2, 3, 4, 5, 7, 8}
            cmd.Parameters.AddWithValue("@m" & c, Val(Replace(r.Cells(c).Value & "", ",", "")))
        Next
        ' Database errors are discarded, so the caller cannot tell whether the row was saved.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes the current-expense shares (sahm_jari of each stage) of this year's revenue lines from
    ''' the same lines of the previous fiscal year (code_sal_gabl), where that year has them.
    ''' </summary>
    Private Sub Updatedarsad99daramadOlde(ByVal salmali As String)
        ' With no previous fiscal year found in Shown, code_sal_gabl is 0 and nothing is copied.
        If code_sal_gabl < 1 Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' The inner join matches the previous year's line on all unit and line codes. Lines with
        ' no match in that year keep their current share values, and all four share columns are
        ' copied together.
        cmd.CommandText = "update budje_pishnahadi_daramad set sahm_jari=g.sahm_jari, sahm_jari_m=g.sahm_jari_m, sahm_jarie_motamem_p=g.sahm_jarie_motamem_p, sahm_jarie_motamem=g.sahm_jarie_motamem " &
            " from budje_pishnahadi_daramad inner join budje_pishnahadi_daramad as g on g.code_a=budje_pishnahadi_daramad.code_a and g.code_sh=budje_pishnahadi_daramad.code_sh and g.code_b=budje_pishnahadi_daramad.code_b " &
            " and g.code_da=budje_pishnahadi_daramad.code_da and g.code_dy=budje_pishnahadi_daramad.code_dy and g.code_g=budje_pishnahadi_daramad.code_g and g.code_k=budje_pishnahadi_daramad.code_k " &
            " and g.code_m=budje_pishnahadi_daramad.code_m and g.code_t=budje_pishnahadi_daramad.code_t and g.code_t2=budje_pishnahadi_daramad.code_t2 and g.salmali=@salmali_gabl " &
            " where budje_pishnahadi_daramad.salmali=@salmali and budje_pishnahadi_daramad.code_a=@code_a and budje_pishnahadi_daramad.code_sh=@code_sh and budje_pishnahadi_daramad.code_b=@code_b " &
            " and budje_pishnahadi_daramad.code_da=@code_da and budje_pishnahadi_daramad.code_dy=@code_dy"
        ' The target year comes from the argument, not from set_data.id_salmali, while the unit
        ' codes still come from set_data.
        cmd.Parameters.AddWithValue("@salmali", Val(salmali))
        cmd.Parameters.AddWithValue("@salmali_gabl", code_sal_gabl)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.ExecuteNonQuery()
    End Sub
End Class
