Imports System.Data.SqlClient
Public Class Form_select_kalaa
    ''' <summary>
    ''' Connection built from the trimmed connection string in Form_main's TextBox1 when this form
    ''' is created; the query in db_show runs on Form_voroda.con instead.
    ''' </summary>
    Dim con As SqlConnection = New SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Public SQL fragment inserted into the WHERE clause just before f, so other code can set it
    ''' before the form is shown. FormClosed empties it, so the next opening starts without it.
    ''' </summary>
    Public s As String
    ''' <summary>
    ''' Search clause built by TextBox1_TextChanged or TextBox2_TextChanged and appended after s.
    ''' Both handlers overwrite it, so only one search is active at a time.
    ''' </summary>
    Public f As String
    Public kala As String
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every way of leaving the form ends here, including the Me.Close at the end of entakhab, so s
    ''' is cleared after each use.
    ''' </summary>
    Private Sub Form_select_kala_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        s = ""
    End Sub
    ''' <summary>
    ''' Reloads the grid from the join of kala and groh_kala, limited to rows whose salmali equals
    ''' codesalmali in both tables, plus the s and f clauses. Every key or text change that alters f
    ''' calls it again, so the grid always reflects the current filter.
    ''' </summary>
    Private Sub db_show()
        Dim myAdapter As New SqlDataAdapter
        Dim myDataSet As New DataSet
        myAdapter.SelectCommand = New SqlCommand
        myAdapter.SelectCommand.Connection = Form_voroda.con

        ' Default query leaves out groups whose amval is '1' and keeps those where it is anything
        ' else or null. s and f are joined with no separator, so each must begin with its own "
        ' and ". Example: f = "and code2 like '%12%'" gives "...salmali='X' and code2 like '%12%'
        ' and (groh_kala.salmali=...".
        myAdapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala   where kala.code1=groh_kala.code and  kala.salmali='" & codesalmali & "' " & s & f & " and  (groh_kala.salmali='" & codesalmali & "') and (groh_kala.amval<>'1' or groh_kala.amval is null)"
        ' When one of these caller forms is open, or Form_kardaks_kalaa1 is open with a nonzero
        ' NoeKalaAsli, the query is replaced by its opposite, which keeps only groups whose amval
        ' is '1'.
        If Form_Gabz_Anbar_riyali_amval1.Visible = True Or Form_mojode_aval_dore_amval.Visible = True Or Form_mojode_aval_dore_amval_vahedha.Visible = True Or (Form_kardaks_kalaa1.Visible = True And Form_kardaks_kalaa1.NoeKalaAsli <> 0) Then
            myAdapter.SelectCommand.CommandText = "SELECT kala.code1,groh_kala.name,kala.code2,kala.name2,kala.vahad,groh_kala.code FROM kala,groh_kala   where kala.code1=groh_kala.code and  kala.salmali='" & codesalmali & "' " & s & f & " and  (groh_kala.salmali='" & codesalmali & "' and groh_kala.amval='1' )"
        End If
        myAdapter.SelectCommand.CommandType = CommandType.Text
        ' The table name is only a key for the lookup on the next line.
        myAdapter.Fill(myDataSet, "hasab_moein")
        Dim My_dataview As New DataView(myDataSet.Tables("hasab_moein"))
        ' Orders by group code, then by item code within a group. Example: rows (2,1), (1,5),
        ' (1,2) show as (1,2), (1,5), (2,1).
        My_dataview.Sort = "code1 , code2"

        ' Only the designer columns are shown. Unbinding before rebinding makes the grid drop the
        ' old view. The mapping below fixes the cell indexes entakhab reads: 0 is code1, 1 is
        ' group name, 2 is code2, 3 is name2 and 4 is vahad. groh_kala.code is fetched but not
        ' mapped to any column.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = Nothing
        DataGridView2.DataSource = My_dataview
        DataGridView2.Columns.Item(0).DataPropertyName = "code1"
        DataGridView2.Columns.Item(1).DataPropertyName = "name"
        DataGridView2.Columns.Item(2).DataPropertyName = "code2"
        DataGridView2.Columns.Item(3).DataPropertyName = "name2"
        DataGridView2.Columns.Item(4).DataPropertyName = "vahad"
        myDataSet = Nothing
    End Sub

    ''' <summary>
    ''' Loads the grid before focusing it, so the first row can be made current.
    ''' </summary>
    Private Sub Form_select_kala_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        db_show()
        Dim style As New DataGridViewCellStyle
        style.Alignment = DataGridViewContentAlignment.BottomRight

        Dim styleA As New DataGridViewCellStyle
        styleA.BackColor = Color.WhiteSmoke
        ' Alternate rows get a light background. The style and styleC objects are built but not
        ' assigned to any column.
        DataGridView2.AlternatingRowsDefaultCellStyle = styleA

        Dim styleC As New DataGridViewCellStyle
        styleC.Format = "c"
        styleC.Alignment = DataGridViewContentAlignment.MiddleRight

        Me.Focus()
        Me.ActiveControl = DataGridView2
        ' Picks a first row only when at least one row is displayed. On an empty result this is
        ' skipped, and entakhab then exits at its row-count check.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentCell = DataGridView2.Rows.Item(0).Cells(0)
            DataGridView2.Rows.Item(0).Selected = 1
        End If
        ' If either box held text, clearing it raises TextChanged, which resets f to empty and
        ' reloads the grid.
        TextBox1.Clear()
        TextBox2.Clear()

        ' The first combo item is the mode in which TextBox1 searches code2 and TextBox2 searches
        ' name2. Any other item switches them to code1 and group name.
        ComboBox1.Text = Trim(ComboBox1.Items.Item(0))

    End Sub

    ''' <summary>
    ''' Pushes the current grid row into every open caller form and then closes. Several blocks can
    ''' run in one call if several of those forms are visible. The only early returns are an empty
    ''' grid and the two filter forms. The combined item code is trimmed code1 followed by trimmed
    ''' code2. Example: code1 "12" and code2 "005" give "12005".
    ''' </summary>
    Sub entakhab()

        ' With no rows, CurrentRow would be Nothing and every block below would fail. Returning
        ' here also leaves the form open.
        If (DataGridView2.Rows.Count < 1) Then Exit Sub

        ' Filter forms take only the combined code, then this form closes and returns at once, so
        ' no other block runs.
        If Form_filter_Mojodiavaldorea.Visible = True Then

            Form_filter_Mojodiavaldorea.t1.Clear()
            Form_filter_Mojodiavaldorea.t1.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Me.Close()


            Exit Sub
        End If

        If Form_filter_MojodiavaldoreAmval.Visible = True Then

            Form_filter_MojodiavaldoreAmval.t1.Clear()
            Form_filter_MojodiavaldoreAmval.t1.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Me.Close()


            Exit Sub
        End If

        ' Form_factor_kharid_a receives the combined code in cell 1, the two codes separately in
        ' cells 9 and 10, name2 in cell 2 and vahad in cell 5 of its current row.
        If Form_factor_kharid_a.Visible = True Then

            Form_factor_kharid_a.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_factor_kharid_a.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_factor_kharid_a.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_factor_kharid_a.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_factor_kharid_a.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)

        End If

        If Form_entegal_anbar_r1.Visible = True Then
            Form_entegal_anbar_r1.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_entegal_anbar_r1.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_entegal_anbar_r1.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_entegal_anbar_r1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_entegal_anbar_r1.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)

            ' Feeds the chosen codes and two of Form_entegal_anbar_r1's text values into
            ' Form_kardaks_kalaa1, runs kardaks, then copies its m_v_m into cell 5. These fields
            ' must be set before kardaks is called, because the call reads them.
            Form_kardaks_kalaa1.c_g_k = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_kardaks_kalaa1.TextBox6.Text = Trim(Form_entegal_anbar_r1.TextBox6.Text)
            Form_kardaks_kalaa1.TextBox13.Text = Trim(Form_entegal_anbar_r1.TextBox2.Text)

            Form_kardaks_kalaa1.kardaks()
            Dim val_meghdar_pas_ab As Long = Form_kardaks_kalaa1.m_v_m
            Form_entegal_anbar_r1.DataGridView1.CurrentRow.Cells(5).Value = Form_kardaks_kalaa1.m_v_m
        End If

        If Form_factor_forosh_a.Visible = True Then
            Form_factor_forosh_a.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_factor_forosh_a.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_factor_forosh_a.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_factor_forosh_a.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_factor_forosh_a.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        End If

        ' Both Form_factor_b forms use a layout shifted one column to the right: combined code in
        ' cell 2, separate codes in cells 10 and 11, name2 in cell 3 and vahad in cell 6.
        If Form_factor_b_kharid_A.Visible = True Then
            Form_factor_b_kharid_A.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)

            Form_factor_b_kharid_A.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_factor_b_kharid_A.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)


            Form_factor_b_kharid_A.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_factor_b_kharid_A.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        End If

        If Form_factor_b_forosh_a.Visible = True Then
            Form_factor_b_forosh_a.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)

            Form_factor_b_forosh_a.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_factor_b_forosh_a.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)


            Form_factor_b_forosh_a.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_factor_b_forosh_a.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        End If


        If Form_havala_masraf_dakhalia.Visible = True Then
            Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)

            ' st1 to st4 are emptied before kardaks runs for this caller only. Other callers leave
            ' whatever values they already hold.
            Form_kardaks_kalaa1.st1 = ""
            Form_kardaks_kalaa1.st2 = ""
            Form_kardaks_kalaa1.st3 = ""
            Form_kardaks_kalaa1.st4 = ""
            Form_kardaks_kalaa1.c_g_k = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            ' Here TextBox6 takes cell 1 of the caller's current row rather than a text box, and
            ' the result m_v_m goes to cell 7.
            Form_kardaks_kalaa1.TextBox6.Text = Trim(Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = Trim(Form_havala_masraf_dakhalia.TextBox2.Text)

            Form_kardaks_kalaa1.kardaks()
            Dim val_meghdar_pas_ab As Long = Form_kardaks_kalaa1.m_v_m
            Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(7).Value = Form_kardaks_kalaa1.m_v_m
        End If

        If Form_mojode_aval_dorea_r1.Visible = True Then
            Form_mojode_aval_dorea_r1.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_mojode_aval_dorea_r1.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_mojode_aval_dorea_r1.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_mojode_aval_dorea_r1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_mojode_aval_dorea_r1.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        End If

        If Form_mojode_aval_dore_amval.Visible = True Then
            Form_mojode_aval_dore_amval.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_mojode_aval_dore_amval.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_mojode_aval_dore_amval.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)

            Form_mojode_aval_dore_amval.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

            Form_mojode_aval_dore_amval.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        End If

        If Form_mojode_aval_dorea_m.Visible = True Then
            Form_mojode_aval_dorea_m.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_mojode_aval_dorea_m.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_mojode_aval_dorea_m.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_mojode_aval_dorea_m.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_mojode_aval_dorea_m.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        End If

        ' When Form_kardaks_kalaa1 is itself open, it receives the combined code, name2 and both
        ' codes, but kardaks is not run from here.
        If Form_kardaks_kalaa1.Visible = True Then
            Form_kardaks_kalaa1.TextBox7.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString())
            Form_kardaks_kalaa1.TextBox10.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

            Form_kardaks_kalaa1.c_g_k = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
        End If

        ' Form_gozaresh_Anbardaria's code selects which of its field pairs receives the item.
        ' Codes 25 and 27 fill code_g_k1 and code_k_k1. Codes 26 and 28 fill code_g_k2 and
        ' code_k_k2. Each code writes a different pair of display fields.
        If Form_gozaresh_Anbardaria.Visible And Form_gozaresh_Anbardaria.code = 25 Then
            Form_gozaresh_Anbardaria.t14.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)


            Form_gozaresh_Anbardaria.code_g_k1 = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_gozaresh_Anbardaria.code_k_k1 = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_gozaresh_Anbardaria.t13.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
        End If

        If Form_gozaresh_Anbardaria.Visible And Form_gozaresh_Anbardaria.code = 26 Then


            Form_gozaresh_Anbardaria.t15.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_gozaresh_Anbardaria.t16.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

            Form_gozaresh_Anbardaria.code_g_k2 = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_gozaresh_Anbardaria.code_k_k2 = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
        End If

        If Form_gozaresh_Anbardaria.Visible And Form_gozaresh_Anbardaria.code = 27 Then


            Form_gozaresh_Anbardaria.TextBox30.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)


            Form_gozaresh_Anbardaria.code_g_k1 = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_gozaresh_Anbardaria.code_k_k1 = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_gozaresh_Anbardaria.TextBox29.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
        End If


        If Form_gozaresh_Anbardaria.Visible And Form_gozaresh_Anbardaria.code = 28 Then

            Form_gozaresh_Anbardaria.TextBox25.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) + Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_gozaresh_Anbardaria.TextBox27.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)


            Form_gozaresh_Anbardaria.code_g_k2 = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_gozaresh_Anbardaria.code_k_k2 = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)

        End If

        If Form_Gabz_Anbar_riyali1.Visible = True Then
            ' The combined code is stored as a number. Val drops leading zeros from code1 only.
            ' Example: code1 "012" and code2 "005" give "12" & "005" = "12005", which Val turns
            ' into 12005.
            Form_Gabz_Anbar_riyali1.DataGridView1.CurrentRow.Cells(1).Value = Val(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
            Form_Gabz_Anbar_riyali1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_Gabz_Anbar_riyali1.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)

            ' The separate codes are stored as numbers here too, so "005" becomes 5.
            Form_Gabz_Anbar_riyali1.DataGridView1.CurrentRow.Cells(9).Value = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_Gabz_Anbar_riyali1.DataGridView1.CurrentRow.Cells(10).Value = Val(DataGridView2.CurrentRow.Cells(2).Value.ToString)
        End If

        ' Layout for the amval receipt form: vahad goes to cell 6 and the numeric codes go to
        ' cells 10 and 11.
        If Form_Gabz_Anbar_riyali_amval1.Visible = True Then
            Form_Gabz_Anbar_riyali_amval1.DataGridView1.CurrentRow.Cells(1).Value = Val(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
            Form_Gabz_Anbar_riyali_amval1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_Gabz_Anbar_riyali_amval1.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)

            Form_Gabz_Anbar_riyali_amval1.DataGridView1.CurrentRow.Cells(10).Value = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_Gabz_Anbar_riyali_amval1.DataGridView1.CurrentRow.Cells(11).Value = Val(DataGridView2.CurrentRow.Cells(2).Value.ToString)
        End If


        If Form_Havale_Anbar_riyali.Visible = True Then
            Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(1).Value = Val(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
            Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)

            Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(11).Value = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' Unlike cell 11, code2 stays a trimmed string here. Form_kardaks_kalaa1's codes
            ' below, however, are passed through Val.
            Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(12).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)

            Form_kardaks_kalaa1.c_g_k = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_kardaks_kalaa1.TextBox6.Text = Trim(Form_Havale_Anbar_riyali.TextBox7.Text)
            Form_kardaks_kalaa1.TextBox13.Text = Trim(Form_Havale_Anbar_riyali.TextBox2.Text)

            Form_kardaks_kalaa1.kardaks()
            Dim val_meghdar_pas_ab As Long = Form_kardaks_kalaa1.m_v_m
            ' The kardaks result lands in cell 9 of this caller's current row.
            Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(9).Value = Form_kardaks_kalaa1.m_v_m
        End If

        If Form_mojode_aval_dore_amval_vahedha.Visible Then

            ' code1 and code2 are joined without Trim before Val. Val skips blanks, so " 12" &
            ' "005" still yields 12005.
            Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(1).Value = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString & DataGridView2.CurrentRow.Cells(2).Value.ToString)
            Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)

            Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(12).Value = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(13).Value = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)

        End If

        ' Closing here also raises FormClosed, which clears s.
        Me.Close()
    End Sub


    ''' <summary>
    ''' The toolstrip button and a double-click on any grid cell both pick the current row.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, _
        DataGridView2.CellDoubleClick
        entakhab()


    End Sub

    ''' <summary>
    ''' Enter picks the current row. Right arrow unselects the row and moves focus to TextBox2. The
    ''' Try absorbs the failure when there is no current row.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown

        If e.KeyCode = Keys.Enter Then
            entakhab()
        End If

        If e.KeyCode = Keys.Right Then
            Try
                DataGridView2.CurrentRow.Selected = 0
                Me.ActiveControl = TextBox2
            Catch ex As Exception

            End Try


        End If
    End Sub

    ''' <summary>
    ''' A click in the first column highlights the whole row. The Try covers the case where
    ''' CurrentCell is Nothing.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick

        Try
            If DataGridView2.CurrentCell.ColumnIndex = 0 Then
                DataGridView2.CurrentRow.Selected = 1
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Right arrow empties the name search, which reloads the grid through TextChanged, and moves
    ''' to TextBox1. Return hands focus to the grid with its current row highlighted, ready for
    ''' Enter.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBox2.Clear()
            Me.ActiveControl = TextBox1
        End If

        If e.KeyCode = Keys.Return Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True
            End If
            Me.ActiveControl = DataGridView2
        End If

    End Sub

    ''' <summary>
    ''' Left arrow empties the code search and moves back to TextBox2. Right arrow moves on to the
    ''' combo. Return moves to the grid the same way as TextBox2 does.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox1.Clear()
            Me.ActiveControl = TextBox2
        End If

        If e.KeyCode = Keys.Right Then

            ComboBox1.Focus()

        End If
        If e.KeyCode = Keys.Return Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True
            End If
            Me.ActiveControl = DataGridView2
        End If

    End Sub
    ''' <summary>
    ''' Only digits and backspace are accepted. Replacing the key with Chr(0) cancels the keystroke.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox1.Focus()
        End If

        If e.KeyCode = Keys.Return Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True
            End If
            Me.ActiveControl = DataGridView2
        End If

    End Sub

    ''' <summary>
    ''' Typing in the combo is cancelled, so its text only changes through the item list or the
    ''' Delete reset below.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Delete restores the first item, which is the default search mode. F12 picks the current row,
    ''' as it does from the other controls.
    ''' </summary>
    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox1.Text = Trim(ComboBox1.Items.Item(0))
        End If
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If
    End Sub

    ''' <summary>
    ''' Code search. Val turns the text into a number before it goes into LIKE. Example: "007"
    ''' becomes 7, giving "and code2 like '%7%'", which also matches 17 or 70. Changing the combo
    ''' alone does not rebuild f; the box must be edited again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> "" Then
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(0)) Then
                f = "and code2 like '%" & Val(TextBox1.Text) & "%'"
            Else
                f = "and code1 like '%" & Val(TextBox1.Text) & "%'"
            End If
        Else
            ' An empty box drops the search, and db_show then lists every item allowed by the base
            ' query.
            f = ""
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Name search. Single quotes are doubled so the text stays inside the SQL literal. Example:
    ''' "a'b" becomes "and name2 like '%a''b%'".
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) <> "" Then
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items.Item(0)) Then
                f = "and name2 like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%'"
            Else
                f = "and name like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%'"
            End If
        Else
            f = ""
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Entering one search box empties the other. Its TextChanged then sets f to empty, so the new
    ''' box starts from the unfiltered list.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()

    End Sub

    ''' <summary>
    ''' Entering the combo clears both boxes, so a change of search mode never keeps a filter built
    ''' under the old mode.
    ''' </summary>
    Private Sub ComboBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Enter
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F12 picks the current row from the grid, either search box, the navigator, Button4 or the
    ''' form itself.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
     Handles Me.KeyUp, DataGridView2.KeyUp, BindingNavigator1.KeyUp, Button4.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If

    End Sub


End Class
