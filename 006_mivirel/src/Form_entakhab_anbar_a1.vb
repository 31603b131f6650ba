' A lookup window lists rows of the anbar table (code and name) for the current codesalmali value,
' lets the user narrow them by code or by name, and copies the chosen row into whichever other
' open window is waiting for it. The Shown handler loads the first list; when one of several
' windows is visible, it picks a query that hides codes already used in that window's table. The
' two search boxes rerun their own queries and clear each other on entry, so only one filter is
' ever in force. Picking happens through enthkab, which writes into every visible target window,
' uses the public form field to open receipt or issue windows modally, and then closes the picker.
Imports System.Data.SqlClient

Public Class Form_entakhab_anbar_a1
    ''' <summary>
    ''' Built when this form is constructed, from the trimmed text of Form_main.TextBox1, so that
    ''' form's default instance must hold a connection string by then.
    ''' </summary>
    Private con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Set by the caller before showing this window. Values 1 to 10 choose which window enthkab
    ''' fills, and for most values also shows. 0 chooses none. It is reset on close, so a later
    ''' opening that does not set it will not reach the previous target.
    ''' </summary>
    Public form As Integer
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes without picking anything; FormClosed still resets form.
        Me.Close()
    End Sub
    Private Sub Form_entakhab_anbar_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        form = 0
    End Sub
    ''' <summary>
    ''' Runs each time the window is shown, so the list is requeried and both filters are cleared on
    ''' every opening, not only the first.
    ''' </summary>
    Private Sub Form18_e_anbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        ' Default query. Each If below may replace it. If several of those windows are visible at
        ' once, the last matching test in this order decides the text.
        da.SelectCommand.CommandText = "SELECT *FROM anbar where  salmali=@salmali"
        If Form_mojode_aval_dorea_r1.Visible = True Then
            ' Hides anbar codes already used in mojode_aval_dore for this salmali, except on the
            ' row whose code equals @code, which is the record being edited. Example: rows code 5
            ' (code_a 2) and code 7 (code_a 3) with @code 5 leave anbar 2 listed and hide anbar 3.
            da.SelectCommand.CommandText = " SELECT *  FROM anbar where  salmali=@salmali and code not in (select code_a from  mojode_aval_dore where  salmali=@salmali and  code <> @code )"
        End If

        If Form_anbargardani.Visible = True Then
            ' The subquery's table name comes from Form_anbargardani.namedatabase and is joined
            ' into the SQL text, because a table name cannot be passed as a SqlParameter.
            da.SelectCommand.CommandText = " SELECT *  FROM anbar where  salmali=@salmali and code not in (select code_a from  " & Form_anbargardani.namedatabase & " where  salmali=@salmali and  code <> @code )"
        End If
        If Form_mojode_aval_dore_amval.Visible = True Then
            da.SelectCommand.CommandText = " SELECT *  FROM anbar where  salmali=@salmali and code not in (select code_a from  mojode_aval_dore_amval where  salmali=@salmali and  code <> @code )"
        End If

        If Form_mojode_aval_dore_amval_vahedha.Visible = True Then
            ' No exclusion here: every anbar row for the salmali is listed.
            da.SelectCommand.CommandText = " SELECT *  FROM anbar where  salmali=@salmali "
        End If

        ' A Nothing codesalmali becomes an empty string. @code is always read from
        ' Form_mojode_aval_dorea_r1.TextBox1, whichever window chose the query; Val turns empty or
        ' non-numeric text into 0.
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.Parameters.AddWithValue("@code", Val(Form_mojode_aval_dorea_r1.TextBox1.Text))
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "anbar")
        ' The designer columns are kept, and columns 0 and 1 are bound to code and name. enthkab
        ' reads exactly these two cells as the code and the name.
        DataGridView1.AutoGenerateColumns = False
        Dim dv As DataView = New DataView(ds.Tables("anbar"))
        ' The view sorts by the code column using that column's own type, so numeric codes come
        ' out in numeric order.
        dv.Sort = "code"
        DataGridView1.DataSource = dv
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        ' CurrentRow is Nothing when the grid has no rows, so the highlight is set only when at
        ' least one row is displayed.
        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentRow.Selected = True
        Dim rightStyleh As New DataGridViewCellStyle()
        rightStyleh.Alignment = DataGridViewContentAlignment.BottomRight
        Dim styleSK As New DataGridViewCellStyle()
        styleSK.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = styleSK

        Dim mystyle5 As New DataGridViewCellStyle()
        mystyle5.Format = "c"
        mystyle5.Alignment = DataGridViewContentAlignment.MiddleRight


        ds = Nothing
        Me.ActiveControl = DataGridView1
        ' If a box still holds text from an earlier showing, clearing it raises that box's
        ' TextChanged, which reloads the grid with its plain salmali query.
        TextBox1.Clear()
        TextBox2.Clear()

        ' Rows(0) throws when the grid is empty; the empty Catch leaves the grid with no current
        ' cell.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Keeps the whole row highlighted as the cursor moves, so enthkab's CurrentRow is the row
        ' the user sees.
        Me.DataGridView1.CurrentRow.Selected = True
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Right arrow leaves the grid for the name box. The Try covers an empty grid, where
        ' CurrentRow is Nothing.
        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

            Me.ActiveControl = TextBox2

        End If
        ' Enter picks the current row, the same as a double-click.
        If e.KeyCode = Keys.Enter Then

            enthkab()
        End If
    End Sub

    ''' <summary>
    ''' Filters by code as a substring: typing 12 matches codes such as 12, 112 and 1203. This query
    ''' and the empty-box query apply none of the exclusions chosen in the Shown handler.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If TextBox1.Text <> "" Then
            da.SelectCommand.CommandText = "SELECT *  FROM anbar where(code like '%' + @search + '%') and salmali=@salmali"
            ' The typed text goes in as @search, and the '%' wildcards are added inside the SQL.
            da.SelectCommand.Parameters.AddWithValue("@search", TextBox1.Text)
        Else
            da.SelectCommand.CommandText = "SELECT *  FROM anbar  where salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text

        End If
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "anbar")
        DataGridView1.AutoGenerateColumns = False
        Dim dv As DataView = New DataView(ds.Tables("anbar"))
        dv.Sort = "code"
        DataGridView1.DataSource = dv
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        ' Drops the highlight after each keystroke. Focus stays in the box until Enter moves it to
        ' the grid.
        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentRow.Selected = False
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Same as the code filter, but matches the name column as a substring.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If TextBox2.Text <> "" Then
            da.SelectCommand.CommandText = "SELECT *  FROM anbar where(name like '%' + @search + '%') and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@search", TextBox2.Text)
        Else
            da.SelectCommand.CommandText = "SELECT *  FROM anbar  where salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text

        End If
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "anbar")
        DataGridView1.AutoGenerateColumns = False
        Dim dv As DataView = New DataView(ds.Tables("anbar"))
        dv.Sort = "code"
        DataGridView1.DataSource = dv
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentRow.Selected = False
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Left arrow jumps to the name box. Enter moves into the grid only when it has rows, because
    ''' CurrentRow is Nothing otherwise.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right arrow returns to the code box. Enter is handled only when the grid has rows, for the
    ''' same CurrentRow reason.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If
        If DataGridView1.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the current row's trimmed code (cell 0) and, for most targets, its name (cell 1) into
    ''' every visible target. The tests are independent Ifs, so more than one window can be filled
    ''' in a single call. Grid targets receive the values in their own current row, which must
    ''' exist. Nothing happens when no row is displayed.
    ''' </summary>
    Private Sub enthkab()


        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then


            ' The anbar field of Form_gozaresh_factora picks which of its four boxes receives the
            ' code.
            If Form_gozaresh_factora.Visible = True And Form_gozaresh_factora.anbar = 1 Then
                Form_gozaresh_factora.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_gozaresh_factora.Visible = True And Form_gozaresh_factora.anbar = 2 Then
                Form_gozaresh_factora.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If Form_gozaresh_factora.Visible = True And Form_gozaresh_factora.anbar = 3 Then
                Form_gozaresh_factora.TextBox40.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_gozaresh_factora.Visible = True And Form_gozaresh_factora.anbar = 4 Then
                Form_gozaresh_factora.TextBox38.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            ' The purchase and sale invoice grids take the code and name in cells 3 and 4; the b
            ' variants below use cells 4 and 5.
            If Form_factor_kharid_a.Visible = True Then
                Form_factor_kharid_a.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_kharid_a.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_factor_b_kharid_A.Visible = True Then
                Form_factor_b_kharid_A.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_b_kharid_A.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_factor_forosh_a.Visible = True Then
                Form_factor_forosh_a.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_forosh_a.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If

            If Form_kardaks_kalaa1.Visible = True Then
                Form_kardaks_kalaa1.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_kardaks_kalaa1.TextBox11.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_factor_b_forosh_a.Visible = True Then
                Form_factor_b_forosh_a.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_b_forosh_a.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            ' TextBox9 holds "1" or "2" to say which pair of boxes to fill. It is emptied right
            ' after, so the test for "2" below cannot also fire in the same call.
            If Form_entegal_anbar_r1.Visible = True And Trim(Form_entegal_anbar_r1.TextBox9.Text) = "1" Then
                Form_entegal_anbar_r1.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_entegal_anbar_r1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_entegal_anbar_r1.TextBox9.Text = ""
            End If
            If Form_entegal_anbar_r1.Visible = True And Trim(Form_entegal_anbar_r1.TextBox9.Text) = "2" Then
                Form_entegal_anbar_r1.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_entegal_anbar_r1.TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_entegal_anbar_r1.TextBox9.Text = ""
            End If
            If Form_mojode_aval_dorea_r1.Visible = True Then
                Form_mojode_aval_dorea_r1.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_mojode_aval_dorea_r1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_anbargardani.Visible = True Then
                Form_anbargardani.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_anbargardani.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_mojode_aval_dore_amval.Visible = True Then
                Form_mojode_aval_dore_amval.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_mojode_aval_dore_amval.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_mojode_aval_dore_amval_vahedha.Visible = True Then
                Form_mojode_aval_dore_amval_vahedha.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_mojode_aval_dore_amval_vahedha.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_mojode_aval_dorea_m.Visible = True Then
                Form_mojode_aval_dorea_m.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_mojode_aval_dorea_m.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            If Form_havala_masraf_dakhalia.Visible = True Then
                Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_havala_masraf_dakhalia.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            ' The code field selects one of eight target boxes. Only the code is written; the
            ' window names it in the box beside.
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 1 Then Form_gozaresh_Anbardaria.TextBox57.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 2 Then Form_gozaresh_Anbardaria.TextBox55.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 3 Then Form_gozaresh_Anbardaria.TextBox21.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 4 Then Form_gozaresh_Anbardaria.TextBox19.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 5 Then Form_gozaresh_Anbardaria.TextBox17.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 6 Then Form_gozaresh_Anbardaria.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 7 Then Form_gozaresh_Anbardaria.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozaresh_Anbardaria.Visible = True And Form_gozaresh_Anbardaria.code = 8 Then Form_gozaresh_Anbardaria.t3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)


            ' For modes 1 to 4 and 7 to 10 the target is shown modally while this picker is still
            ' open. The picker closes only after that dialog returns.
            If form = 1 Then
                Form_Gabz_Anbar_riyali1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_Gabz_Anbar_riyali1.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Gabz_Anbar_riyali1.ShowDialog()
            End If
            If form = 2 Then
                Form_Havale_Anbar_riyali.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_Havale_Anbar_riyali.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_riyali.ShowDialog()
            End If

            If form = 3 Then
                Form_Gabz_Anbar_magdari1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_Gabz_Anbar_magdari1.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Gabz_Anbar_magdari1.ShowDialog()
            End If
            If form = 4 Then
                Form_Havale_Anbar_magdari.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_Havale_Anbar_magdari.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_magdari.ShowDialog()
            End If

            ' Modes 5 and 6 fill one of two code boxes on Form_entegal_anbar_m and open nothing.
            If form = 5 Then ' entegal anbar m
                Form_entegal_anbar_m.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If form = 6 Then 'entegal varedi masdar m
                Form_entegal_anbar_m.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If form = 7 Then
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Gabz_Anbar_riyali_amvalSanad1.ShowDialog()
            End If
            If form = 8 Then
                Form_Havale_Anbar_riyali_amval.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_riyali_amval.ShowDialog()
            End If

            ' Mode 8 matches twice, so Form_SoratjalaseTahvil opens as a second dialog after
            ' Form_Havale_Anbar_riyali_amval closes.
            If form = 8 Then
                Form_SoratjalaseTahvil.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_SoratjalaseTahvil.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)

                Form_SoratjalaseTahvil.ShowDialog()
            End If

            If form = 9 Then
                Form_Havale_Anbar_riyali_amval.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_Havale_Anbar_riyali_amval.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_Havale_Anbar_riyali_amval.ShowDialog()
            End If
            If form = 10 Then
                Form_SoratjalaseTahvil.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_SoratjalaseTahvil.TextBox8.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_SoratjalaseTahvil.ShowDialog()
            End If
            ' These report boxes get the code through Val, so leading zeros are dropped ("007"
            ' becomes 7) and a non-numeric code becomes 0.
            If Form_gozarsh_anbar.Visible = True Then Form_gozarsh_anbar.t25.Text = Val(DataGridView1.CurrentRow.Cells(0).Value)
            If Form_gozarsh_amval.Visible = True Then Form_gozarsh_amval.t27.Text = Val(DataGridView1.CurrentRow.Cells(0).Value)

            If Form_control_AnbarAmval.Visible = True Then
                Form_control_AnbarAmval.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_control_AnbarAmval.TextBox13.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            End If
            ' Closing last lets every target above be written first. FormClosed then resets form
            ' to 0.
            Me.Close()

        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        enthkab()
    End Sub

    Private Sub Form_entakhab_anbar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Only digits, '.', ',' and backspace pass through the code box unchanged, because that
        ' box searches codes.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = vbBack And Not e.KeyChar = "," Then
            e.KeyChar = ""
        End If

    End Sub

    ''' <summary>
    ''' Entering either filter box empties the other, so the grid never shows the result of both
    ''' filters at once; the emptied box's TextChanged reloads the full list.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub

End Class
