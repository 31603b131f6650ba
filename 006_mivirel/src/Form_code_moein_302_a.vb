' Shows a lookup list of code2 and name2 rows from hasab_moein for one code1 and the current
' codesalmali, and writes the chosen row back into whichever calling form is visible. Each query
' handler works out the caller by testing the Visible flag of each known form, plus a mode textbox
' or entkhab value on some of them. It takes code1 either from that form's textbox or from the
' fixed value 103. Shown loads the full list, TextBox1 filters by code2 and TextBox2 by name2, and
' entering one box clears the other. Double-click or Enter on the grid calls entekhab, which
' copies the row into the caller and closes this form.
Imports System.Data.SqlClient
Public Class Form_code_moein_302_a

    ''' <summary>
    ''' Built from the trimmed text of Form_main.TextBox1 when this form instance is created; the
    ''' queries below run on Form_voroda.con instead.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    ''' <summary>
    ''' Closes the picker without writing anything back to the calling form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the unfiltered list for the calling form and focuses the grid. Each If below
    ''' overwrites CommandText, so when several caller forms are visible the last matching block
    ''' wins; for example, with Form_factor_kharid_a and Form_sanad_vosol_cheka both shown, code1
    ''' becomes 103. At least one block must match, because Fill needs a CommandText.
    ''' </summary>
    Private Sub Form17_code_moei103nvb_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim DS As New DataSet
        Dim DV As DataView
        Dim DA As New SqlDataAdapter
        Dim dataGridViewCellStyle1 As DataGridViewCellStyle
        Dim dataGridViewCellStyle2 As DataGridViewCellStyle
        Dim CS As DataGridViewCellStyle

        DA.SelectCommand = New SqlCommand

        ' Uses the shared connection held by Form_voroda; Fill opens it if it is closed and closes
        ' it again afterwards, so its open state is left as found.
        DA.SelectCommand.Connection = Form_voroda.con
        ' If() hands the parameter an empty string rather than Nothing when codesalmali is unset,
        ' so @salmali always has a string value.
        DA.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

        If Form_factor_kharid_a.Visible = True Then
            ' code1 comes from the invoice form's TextBox6 through Val, which reads only the
            ' leading number, so "12abc" gives 12 and a blank box gives 0.
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_kharid_a.TextBox6.Text) & " and  salmali=@salmali"
        End If

        If Form_factor_b_kharid_A.Visible = True Then
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_kharid_A.TextBox6.Text) & " and  salmali=@salmali"
        End If

        If Form_factor_forosh_a.Visible = True Then
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_forosh_a.TextBox6.Text) & " and  salmali=@salmali"
        End If

        If Form_factor_b_forosh_a.Visible = True Then
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_forosh_a.TextBox6.Text) & " and  salmali=@salmali"
        End If
        '-------------*************----------------

        If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "1" Then
            ' With TextBox19 set to "1", code1 is read from TextBox9; entekhab later writes the
            ' pick to TextBox7 for this same mode.
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox9.Text) & " and  salmali=@salmali"
        End If
        If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "2" Then
            ' Mode "2" reads code1 from TextBox11 and pairs with TextBox8 in entekhab.
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox11.Text) & " and  salmali=@salmali"
        End If
        '-----------------
        If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "1" Then
            ' The payment form follows the same pattern as the receipt form, keyed on TextBox21:
            ' "1" reads TextBox9 here and fills TextBox7 in entekhab.
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox9.Text) & " and  salmali=@salmali"
        End If
        '*******************************
        If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "2" Then
            ' Mode "2" reads TextBox11 and pairs with TextBox8 in entekhab.
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox11.Text) & " and  salmali=@salmali"
        End If

        ' Every check-related caller uses the fixed code1 103, and because this block comes last
        ' it overrides any invoice or payment form that is also visible.
        If Form_sanad_vosol_cheka.Visible = True Or Form_filter_chek_sh1a.Visible = True Or Form_filter_chek_sh2a.Visible = True Or Form_filter_chek_sh3a.Visible = True Or Form_filter_chek_sh4a.Visible = True Or Form_filter_check_m_ka.Visible = True Then
            DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & 103 & " and  salmali=@salmali"
        End If

        DA.SelectCommand.CommandType = CommandType.Text
        ' Fills a table named hasab_moein in a fresh DataSet; the view below looks the table up by
        ' that name.
        DA.Fill(DS, "hasab_moein")

        ' Turned off so the bound view does not add its own columns next to the two designer
        ' columns.
        DataGridView1.AutoGenerateColumns = False

        DV = New DataView(DS.Tables("hasab_moein"))
        ' Sorting is applied in the view, so every reload reapplies the code2 order after Fill.
        DV.Sort = "code2"
        Me.DataGridView1.DataSource = DV
        ' Binding by DataPropertyName keeps code2 in column 0 and name2 in column 1, which
        ' entekhab relies on when it reads Cells(0) and Cells(1).
        Me.DataGridView1.Columns(0).DataPropertyName = "code2"
        Me.DataGridView1.Columns(1).DataPropertyName = "name2"


        ' DisplayedRowCount guards against an empty result, where CurrentRow would be Nothing;
        ' with rows, the current row is highlighted so Enter can pick it right away.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = True
        End If

        CS = New DataGridViewCellStyle
        CS.Alignment = DataGridViewContentAlignment.BottomRight
        'ستون  ريال---------------
        dataGridViewCellStyle1 = New DataGridViewCellStyle
        ' Every other row is drawn on WhiteSmoke.
        dataGridViewCellStyle1.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1

        dataGridViewCellStyle2 = New DataGridViewCellStyle
        dataGridViewCellStyle2.Format = "c"
        dataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleRight

        ' If either filter box still holds text, clearing it raises its TextChanged handler, which
        ' reruns the unfiltered query for the same caller.
        TextBox1.Clear()
        TextBox2.Clear()
        DS = Nothing
        ' Focus goes to the grid so the arrow keys and Enter act on the list at once.
        Me.ActiveControl = DataGridView1
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Clicking any cell selects its whole row; the RowCount check avoids touching CurrentRow when
    ''' the list is empty.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.RowCount > 0 Then
            DataGridView1.CurrentRow.Selected = True
        End If
    End Sub


    ''' <summary>
    ''' Copies the current row into the caller and closes. Unlike the query handlers, every visible
    ''' caller whose test matches gets written, and the check forms receive the code with "103" in
    ''' front, so a code2 of "12" becomes "10312". Any exception, such as reading cells when there
    ''' is no current row, skips Me.Close and is swallowed, leaving the picker open.
    ''' </summary>
    Private Sub entekhab()
        Try

            If Form_sanad_vosol_cheka.Visible = True Then
                ' Form_sanad_vosol_cheka takes only the prefixed code, in TextBox1, and has no
                ' mode test.
                Form_sanad_vosol_cheka.TextBox1.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If Form_factor_kharid_a.Visible = True Then
                ' Invoice callers get the code in TextBox7 and the name in TextBox8.
                Form_factor_kharid_a.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_kharid_a.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
            End If

            If Form_factor_b_kharid_A.Visible = True Then
                Form_factor_b_kharid_A.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_b_kharid_A.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
            End If

            If Form_factor_forosh_a.Visible = True Then
                Form_factor_forosh_a.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_forosh_a.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
            End If

            If Form_factor_b_forosh_a.Visible = True Then
                Form_factor_b_forosh_a.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_b_forosh_a.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
            End If

            '--------- ******* -----
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "1" Then
                ' Only the code is written back for the receipt form; the target box follows the
                ' same TextBox19 mode that chose code1 when the list was loaded.
                Form_daryaft_a.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)

            End If

            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "2" Then
                Form_daryaft_a.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            '*********************************************
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "1" Then
                ' The payment form likewise gets only the code, steered by TextBox21 as in the
                ' query handlers.
                Form_pardakhta.TextBox7.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)

            End If

            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "2" Then
                Form_pardakhta.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            '__________________________________

            If Form_filter_chek_sh1a.Visible = True And Form_filter_chek_sh1a.entkhab = 1 Then
                ' entkhab 1 sends the prefixed code to TextBox12 and entkhab 2 sends it to
                ' TextBox2; the sh2a, sh3a and sh4a forms follow the same pairing.
                Form_filter_chek_sh1a.TextBox12.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If Form_filter_chek_sh1a.Visible = True And Form_filter_chek_sh1a.entkhab = 2 Then
                Form_filter_chek_sh1a.TextBox2.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If
            '==============================
            If Form_filter_chek_sh2a.Visible = True And Form_filter_chek_sh2a.entkhab = 1 Then
                Form_filter_chek_sh2a.TextBox12.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If Form_filter_chek_sh2a.Visible = True And Form_filter_chek_sh2a.entkhab = 2 Then
                Form_filter_chek_sh2a.TextBox2.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If
            '==============================

            If Form_filter_chek_sh3a.Visible = True And Form_filter_chek_sh3a.entkhab = 2 Then
                Form_filter_chek_sh3a.TextBox2.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If Form_filter_chek_sh3a.Visible = True And Form_filter_chek_sh3a.entkhab = 1 Then
                Form_filter_chek_sh3a.TextBox12.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If
            '===============================

            If Form_filter_chek_sh4a.Visible = True And Form_filter_chek_sh4a.entkhab = 2 Then
                Form_filter_chek_sh4a.TextBox2.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_filter_chek_sh4a.Visible = True And Form_filter_chek_sh4a.entkhab = 1 Then
                Form_filter_chek_sh4a.TextBox12.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            ' Form_filter_check_m_ka picks its target from TextBox61: "5" fills TextBox77 and "6"
            ' fills TextBox63. With any other value nothing is written to it, yet the picker still
            ' closes.
            If Form_filter_check_m_ka.Visible = True And Form_filter_check_m_ka.TextBox61.Text = "5" Then
                Form_filter_check_m_ka.TextBox77.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If Form_filter_check_m_ka.Visible = True And Form_filter_check_m_ka.TextBox61.Text = "6" Then
                Form_filter_check_m_ka.TextBox63.Text = "103" & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If


            ' Reached only if every write above succeeded; text boxes already assigned before an
            ' exception keep their new values.
            Me.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking a row picks it, the same as pressing Enter.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entekhab()
    End Sub

    ''' <summary>
    ''' Enter picks the current row; Right drops the row highlight and moves focus to TextBox2. The
    ''' Try absorbs the error when CurrentRow is Nothing in an empty grid.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                entekhab()
            End If
            If e.KeyCode = Keys.Right Then
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list filtered by code2 as the user types. With text present, code2 is matched
    ''' with LIKE against Val of the box, so "0105" searches for '%105%' and "1,2" for '%1%' because
    ''' Val stops at the comma. The check-form block comes first here and is replaced by any
    ''' matching invoice, receipt or payment block, whereas in the Else branch it comes last and
    ''' wins.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim DS As New DataSet
        Dim DV As DataView
        Dim DA As New SqlDataAdapter

        DA.SelectCommand = New SqlCommand

        DA.SelectCommand.Connection = Form_voroda.con
        DA.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

        ' An empty box falls back to the same unfiltered queries as the Shown handler.
        If TextBox1.Text <> "" Then

            If Form_sanad_vosol_cheka.Visible = True Or Form_filter_check_m_ka.Visible = True Or Form_filter_chek_sh1a.Visible = True Or Form_filter_chek_sh2a.Visible = True Or Form_filter_chek_sh3a.Visible = True Or Form_filter_chek_sh4a.Visible = True Then
                ' The pattern is built from Val's number, so leading zeros typed by the user are
                ' dropped; for example, "007" searches '%7%'.
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & 103 & " and code2 like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If


            If Form_factor_kharid_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_kharid_a.TextBox6.Text) & " and code2 like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If

            If Form_factor_b_kharid_A.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_kharid_A.TextBox6.Text) & " and code2 like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If

            If Form_factor_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_forosh_a.TextBox6.Text) & " and code2 like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If

            If Form_factor_b_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_forosh_a.TextBox6.Text) & " and code2 like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If
            '-------------*************----------------
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox9.Text) & " and code2  like '%" & Val(TextBox1.Text) & "%'  and   salmali=@salmali"
            End If
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox11.Text) & " and code2  like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If
            '-----------------
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox9.Text) & " and code2 like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If
            '*******************************
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox11.Text) & " and code2 like '%" & Val(TextBox1.Text) & "%' and   salmali=@salmali"
            End If

        Else

            If Form_factor_kharid_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_kharid_a.TextBox6.Text) & " and  salmali=@salmali"
            End If

            If Form_factor_b_kharid_A.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_kharid_A.TextBox6.Text) & " and  salmali=@salmali"
            End If

            If Form_factor_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_forosh_a.TextBox6.Text) & " and  salmali=@salmali"
            End If

            If Form_factor_b_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_forosh_a.TextBox6.Text) & " and  salmali=@salmali"
            End If
            '-------------*************----------------

            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox9.Text) & " and  salmali=@salmali"
            End If
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox11.Text) & " and  salmali=@salmali"
            End If
            '-----------------
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox9.Text) & " and  salmali=@salmali"
            End If
            '*******************************
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox11.Text) & " and  salmali=@salmali"
            End If
            If Form_sanad_vosol_cheka.Visible = True Or Form_filter_check_m_ka.Visible = True Or Form_filter_chek_sh1a.Visible = True Or Form_filter_chek_sh2a.Visible = True Or Form_filter_chek_sh3a.Visible = True Or Form_filter_chek_sh4a.Visible = True Then
                ' Placed last, so the fixed 103 wins over any other visible caller when the box is
                ' empty, matching Shown.
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & 103 & "  and   salmali=@salmali"
            End If


        End If
        '=============================================================================
        DA.SelectCommand.CommandType = CommandType.Text
        ' As in Shown, one of the blocks above must have set CommandText before Fill.
        DA.Fill(DS, "hasab_moein")

        DataGridView1.AutoGenerateColumns = False

        DV = New DataView(DS.Tables("hasab_moein"))
        DV.Sort = "code2"
        Me.DataGridView1.DataSource = DV
        Me.DataGridView1.Columns(0).DataPropertyName = "code2"
        Me.DataGridView1.Columns(1).DataPropertyName = "name2"

        ' After a reload the current row is left unhighlighted; TextBox1_KeyDown and
        ' TextBox2_KeyDown reselect it when Enter moves focus to the grid.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If

        ' Setting DS to Nothing only drops this local reference; the DataView bound to the grid
        ' still holds the table.
        DS = Nothing
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged


        Dim DS As New DataSet
        Dim DV As DataView
        Dim DA As New SqlDataAdapter

        DA.SelectCommand = New SqlCommand

        DA.SelectCommand.Connection = Form_voroda.con
        DA.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' Added even when the box is empty; the Else queries do not reference it.
        DA.SelectCommand.Parameters.AddWithValue("@name2", "%" & TextBox2.Text & "%")

        If TextBox2.Text <> "" Then

            If Form_sanad_vosol_cheka.Visible = True Or Form_filter_check_m_ka.Visible = True Or Form_filter_chek_sh1a.Visible = True Or Form_filter_chek_sh2a.Visible = True Or Form_filter_chek_sh3a.Visible = True Or Form_filter_chek_sh4a.Visible = True Then
                ' The check callers are tested first here, and any matching invoice, receipt or
                ' payment block below replaces their query.
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & 103 & " and  name2 like @name2 and   salmali=@salmali"
            End If


            If Form_factor_kharid_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_kharid_a.TextBox6.Text) & " and  name2 like @name2 and   salmali=@salmali"
            End If

            If Form_factor_b_kharid_A.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_kharid_A.TextBox6.Text) & " and name2 like @name2 and   salmali=@salmali"
            End If

            If Form_factor_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_forosh_a.TextBox6.Text) & " and name2  like @name2 and   salmali=@salmali"
            End If

            If Form_factor_b_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_forosh_a.TextBox6.Text) & " and name2 like @name2 and   salmali=@salmali"
            End If
            '-------------*************----------------

            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox9.Text) & " and name2 like @name2 and   salmali=@salmali"
            End If
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox11.Text) & " and name2 like @name2 and   salmali=@salmali"
            End If
            '-----------------
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox9.Text) & " and name2 like @name2 and   salmali=@salmali"
            End If
            '*******************************
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox11.Text) & " and name2 like @name2 and   salmali=@salmali"
            End If

        Else

            If Form_factor_kharid_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_kharid_a.TextBox6.Text) & " and  salmali=@salmali"
            End If

            If Form_factor_b_kharid_A.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_kharid_A.TextBox6.Text) & " and  salmali=@salmali"
            End If

            If Form_factor_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_forosh_a.TextBox6.Text) & " and  salmali=@salmali"
            End If

            If Form_factor_b_forosh_a.Visible = True Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_factor_b_forosh_a.TextBox6.Text) & " and  salmali=@salmali"
            End If
            '------------
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox9.Text) & " and  salmali=@salmali"
            End If
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_daryaft_a.TextBox11.Text) & " and  salmali=@salmali"
            End If
            '------------------
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "1" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox9.Text) & " and  salmali=@salmali"
            End If
            '**************
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox21.Text) = "2" Then
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_pardakhta.TextBox11.Text) & " and  salmali=@salmali"
            End If

            If Form_sanad_vosol_cheka.Visible = True Or Form_filter_check_m_ka.Visible = True Or Form_filter_chek_sh1a.Visible = True Or Form_filter_chek_sh2a.Visible = True Or Form_filter_chek_sh3a.Visible = True Or Form_filter_chek_sh4a.Visible = True Then
                ' Placed last, so 103 wins whenever a check caller is visible and the name box is
                ' empty.
                DA.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & 103 & "  and   salmali=@salmali"
            End If


        End If
        '=============================================================================

        DA.SelectCommand.CommandType = CommandType.Text
        ' Fills the named table; the remaining steps rebind the grid exactly as
        ' TextBox1_TextChanged does.
        DA.Fill(DS, "hasab_moein")

        DataGridView1.AutoGenerateColumns = False

        DV = New DataView(DS.Tables("hasab_moein"))
        DV.Sort = "code2"
        Me.DataGridView1.DataSource = DV
        Me.DataGridView1.Columns(0).DataPropertyName = "code2"
        Me.DataGridView1.Columns(1).DataPropertyName = "name2"

        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If

        DS = Nothing
    End Sub

    ''' <summary>
    ''' Left moves to TextBox2. Enter, when the list has rows, highlights the current row and hands
    ''' focus to the grid, so a second Enter reaches the grid's KeyDown and calls entekhab.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If DataGridView1.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBox1_KeyDown: Right goes back to TextBox1 and Enter moves into the grid.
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
    ''' Repeats the Right-arrow move on key release. Here the Try wraps only the deselect, so focus
    ''' still moves to TextBox2 when CurrentRow is Nothing.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = TextBox2
        End If
    End Sub

    ''' <summary>
    ''' Lets through digits, the period, the comma and backspace (Chr(8)); any other key is rejected
    ''' by overwriting KeyChar. Val in TextBox1_TextChanged then reads only the leading number of
    ''' what was typed.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> Chr(8) And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' If TextBox2 held text, clearing it raises TextBox2_TextChanged, which reloads the unfiltered
    ''' list before a code filter is typed.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub

    ''' <summary>
    ''' If TextBox1 held text, clearing it raises TextBox1_TextChanged, which reloads the unfiltered
    ''' list before a name filter is typed.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub
End Class
