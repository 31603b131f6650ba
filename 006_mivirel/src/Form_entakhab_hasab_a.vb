' Shows a pick list of subsidiary accounts (hasab_moein rows joined to their hasab_kol parent) and
' writes the chosen code and name back into whichever other form asked for it. Before opening this
' form, the caller sets the public noe value and sometimes its own mode fields or visible state.
' db_show reads these to choose one of several SELECT texts, and entakhab reads them again to
' decide which text boxes or grid cells receive the pick. The two search boxes build the s1 and s2
' WHERE fragments that db_show splices into every query, so each change reloads the grid. A pick
' can be made by double click, Enter, F12 or the toolbar, and it ends by closing the form.
Imports System.Data.SqlClient
Public Class Form_entakhab_hasab_a
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Set by the opening form and read in two places: db_show uses it to narrow the list (for
    ''' example, 10 gives only parent 102 and 20 only parent 101), and entakhab uses it to choose
    ''' the destination. A value that matches no branch gets the unrestricted list, and it is then
    ''' written only to targets chosen by visibility or by the other form's own mode fields.
    ''' </summary>
    Public noe As Integer
    ''' <summary>
    ''' Hold optional WHERE fragments from TextBox1 and TextBox2. Each is either empty or ends in "
    ''' and ", because db_show pastes them directly after "where" and ahead of the join condition.
    ''' They start as Nothing until Shown resets them; VB string concatenation treats Nothing as
    ''' empty, so the query still forms.
    ''' </summary>
    Dim s1, s2 As String
    ''' <summary>
    ''' Rebuilds the grid's data from scratch: it picks a SELECT text, fills a new DataSet through
    ''' the connection held by Form_voroda, and binds a sorted DataView. It is called on Shown,
    ''' after each search box change and after the account definition dialog closes, so repeated
    ''' calls must give the same result for the same inputs.
    ''' </summary>
    Private Sub db_show()

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand

        ' The adapter borrows Form_voroda's connection. Fill opens it when it is closed and closes
        ' it again afterwards; if it is already open, Fill leaves it open.
        da.SelectCommand.Connection = Form_voroda.con


        ' Default query: every subsidiary account of the current codesalmali, joined to its parent
        ' by code1 = code. The parent side also passes when id=1, whatever its salmali. Example
        ' with s1 = "( hasab_moein.code2 like '%5%' ) and " and s2 empty: the text reads "where (
        ' hasab_moein.code2 like '%5%' ) and hasab_moein.code1=hasab_kol.code and ...".
        da.SelectCommand.CommandText = " SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code  FROM hasab_moein,hasab_kol   where " & s1 & s2 & _
                                       "    hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )"

        ' The If blocks below are not exclusive; each one reassigns CommandText, so the last match
        ' wins. This block restricts the list to parent 102 for the listed noe codes, or when
        ' Form_gozaresh_Anbardaria.code is 20 or 21.
        If noe = 500002 Or noe = 100002 Or noe = 10002 Or noe = 125 Or noe = 10 Or noe = 30 Or noe = 21 Or noe = 22 Or noe = 25 Or noe = 26 Or noe = 110 Or noe = 1 Or Form_gozaresh_Anbardaria.code = 20 Or Form_gozaresh_Anbardaria.code = 21 Then
            da.SelectCommand.CommandText = " SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code  FROM hasab_moein,hasab_kol   where " & s1 & s2 & _
                                      "  hasab_moein.code1=102 and  hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )"
        End If

        ' Same query restricted to parent 101. Because it runs after the 102 block, a visible
        ' Form_entegal_amval overrides a 102 match: for example, noe = 10 with that form open
        ' still yields the 101 list.
        If noe = 500001 Or noe = 10003 Or noe = 10001 Or noe = 127 Or noe = 20 Or noe = 40 Or noe = 23 Or noe = 24 Or noe = 27 Or noe = 28 Or noe = 2 Or Form_entegal_amval.Visible Then
            da.SelectCommand.CommandText = " SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code  FROM hasab_moein,hasab_kol   where " & s1 & s2 & _
                               "  hasab_moein.code1=101 and  hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )"
        End If
        ' When Form_entegal_amval is open and its TextBox6 and TextBox8 hold the same number, the
        ' 101 list is trimmed further. The pair code1/code2, built as two char(10) casts joined by
        ' '/', must not appear among the pairs already linked to the asset numbered in column 1 of
        ' that form's current row. Three unioned sources supply those pairs: havale_a rows with
        ' noe='b', the opening-balance view, and the latest entagal_amval_show transfer with Id
        ' below TextBox1 into destination TextBox6. This branch needs DataGridView1 to have a
        ' current row.
        If Form_entegal_amval.Visible And Val(Form_entegal_amval.TextBox6.Text) = Val(Form_entegal_amval.TextBox8.Text) Then
            da.SelectCommand.CommandText = " SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code  FROM hasab_moein,hasab_kol   where " & s1 & s2 & _
                               "   hasab_moein.code1='101' and  hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 ) and (cast( hasab_moein.code1 as char(10)) + '/' + cast( hasab_moein.code2 as char(10)))  not in (  SELECT (cast( code_k_t as char(10)) + '/' + cast( code_m_t as char(10)))  FROM havale_a  where  noe='b' and sh_amval not in (select sh_amval from forosh_amval) and sh_amval  not in (select IdAmval from entagal_amval_show    ) and  sh_amval='" & Val(Form_entegal_amval.DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'   union  SELECT  (cast( code_k_t as char(10)) + '/' + cast( code_m_t as char(10)))  FROM mojode_aval_dore_amval_vahedha_show  where   sh_amval not in (select sh_amval from forosh_amval) and  sh_amval not in (select IdAmval from entagal_amval_show )and  sh_amval='" & Val(Form_entegal_amval.DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'   union  SELECT (cast( CodeKTahvilgirande as char(10)) + '/' + cast( CodeMTahvilgirande as char(10)))   FROM entagal_amval_show  where   IdAmval not in (select sh_amval from forosh_amval) and  IdAmval  in (select a.IdAmval from entagal_amval_show as a where a.Id<'" & Val(Form_entegal_amval.TextBox1.Text) & "' and a.code_h_Magsad='" & Val(Form_entegal_amval.TextBox6.Text) & "' and Id in (select max(b.Id) from entagal_amval_show as b  where b.Id<'" & Val(Form_entegal_amval.TextBox1.Text) & "' and a.IdAmval=b.IdAmval )  ) and  IdAmval='" & Val(Form_entegal_amval.DataGridView1.CurrentRow.Cells(1).Value.ToString) & "') "

        End If

        ' This block comes last, so noe 5527 and 5528 always see parent 101, whatever any earlier
        ' block or form flag chose.
        If noe = 5527 Or noe = 5528 Then
            da.SelectCommand.CommandText = " SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code  FROM hasab_moein,hasab_kol   where " & s1 & s2 & _
                              "  hasab_moein.code1='101' and    hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )"
        End If

        da.SelectCommand.CommandType = CommandType.Text
        ' Fill creates a table named hasab_moein in the new DataSet. The name is only the key used
        ' by the DataView below and need not match the SQL.
        da.Fill(ds, "hasab_moein")
        Dim dv As New DataView(ds.Tables("hasab_moein"))
        ' Sorting by code1 and then code2 puts the lowest account first after every reload, and
        ' that is the row Shown focuses.
        dv.Sort = "code1 , code2"
        ' With auto-generation off, only the designer columns appear, and the four
        ' DataPropertyName lines map them. The fifth selected field, hasab_kol.code, is loaded but
        ' has no column. entakhab reads Cells(0) as code1, Cells(2) as code2 and Cells(3) as
        ' name2, so this mapping and those indexes must change together.
        DataGridView2.AutoGenerateColumns = False
        ' Setting DataSource to Nothing first makes the grid drop its old binding before it binds
        ' to the new view.
        DataGridView2.DataSource = Nothing
        DataGridView2.DataSource = dv

        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(1).DataPropertyName = "name"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"
        ' This drops only the local reference; the DataView still holds the filled table, so the
        ' grid keeps its rows.
        ds = Nothing
    End Sub
    ''' <summary>
    ''' F2 opens the account definition form as a modal dialog. db_show runs only after that dialog
    ''' closes, so an account added there appears in the list at once.
    ''' </summary>
    Private Sub Form_entakhab_hasab_a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            Form_tarif_hasab_a.ShowDialog()
            db_show()
        End If
    End Sub
    ''' <summary>
    ''' On display the search fragments are reset before loading. Focus then goes to the grid, with
    ''' row 0 selected at its code2 cell, so Enter picks the first account straight away.
    ''' </summary>
    Private Sub Form15_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        s1 = ""
        s2 = ""
        db_show()
        Dim dgvContentStyle As New DataGridViewCellStyle()
        dgvContentStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dgvAlternatingStyle As New DataGridViewCellStyle()
        ' Every second row is shaded WhiteSmoke through AlternatingRowsDefaultCellStyle.
        dgvAlternatingStyle.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = dgvAlternatingStyle
        Dim dgvCellStyle1 As New DataGridViewCellStyle()
        dgvCellStyle1.Format = "c"
        dgvCellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ActiveControl = DataGridView2
        ' This guard is needed because an empty result has no row 0 to select.
        If DataGridView2.Rows.Count > 0 Then
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(2)
            DataGridView2.Rows(0).Selected = True
        End If

        ' Clearing a box raises TextChanged only if it held text. That rebuilds s1 or s2 as empty
        ' and reloads once more, so text left from an earlier showing of the same form instance is
        ' discarded.
        TextBox1.Clear()
        TextBox2.Clear()

    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Uses CurrentRow rather than e.RowIndex, so the pick is whatever row is current when the
    ''' double click finishes.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        entakhab()
    End Sub
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Enter picks only when rows exist; on an empty grid it does nothing.
        If e.KeyCode = Keys.Enter And DataGridView2.RowCount > 0 Then
            entakhab()
        End If

        ' Right arrow deselects the row and hands focus to the name box. With no current row, the
        ' first statement throws, the Catch swallows it, and focus stays where it was.
        If e.KeyCode = Keys.Right Then

            Try
                DataGridView2.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2

            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes the selected account into every destination whose condition holds, then closes.
    ''' Conditions test noe, the visibility of other forms and their own mode fields. They are not
    ''' exclusive, so one pick can reach several forms. Only the Form_entegal_amval and
    ''' Form_SoratjalaseTahvil branches exit early. An exception, such as a destination grid with no
    ''' current row, closes the form, and writes made earlier in the call remain. With no rows,
    ''' nothing is written and the form stays open.
    ''' </summary>
    Private Sub entakhab()
        Try
            If DataGridView2.RowCount > 0 Then
                If Form_entegal_amval.Visible Then
                    ' Column 4 gets the numeric code2 and column 5 the name. sabt2 on the transfer
                    ' form then runs on that row before this form closes, and Exit Sub skips every
                    ' later destination.
                    Form_entegal_amval.DataGridView1.CurrentRow.Cells(4).Value = Val(Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_entegal_amval.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_entegal_amval.sabt2()
                    Me.Close()
                    Exit Sub
                End If


                ' noe 10 goes with the parent-102 list from db_show, so cells 22 and 23 store
                ' parent 102 and the chosen code2 next to the visible code and name in cells 5 and
                ' 6. Val(Str(x)) turns the code2 text into a number: for "7", Str gives " 7" and
                ' Val returns 7.
                If noe = 10 And Form_SoratjalaseTahvil.Visible Then
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(5).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(22).Value = 102
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(23).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Me.Close()
                    Exit Sub
                End If
                ' Mirror of the noe 10 case for the parent-101 list, writing cells 7/8 and 24/25,
                ' and likewise exiting before the later noe 20 branch.
                If noe = 20 And Form_SoratjalaseTahvil.Visible Then
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(7).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(24).Value = 101
                    Form_SoratjalaseTahvil.DataGridView1.CurrentRow.Cells(25).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Me.Close()
                    Exit Sub
                End If
                ' 5527 fills the first field of Form_Tahavol with the combined code: code1's
                ' digits followed by code2's. For code1 "101" and code2 "5", Str gives " 5", the
                ' concatenation is "101 5", Trim leaves the inner space, and Val skips it to
                ' return 1015. The two parts are also stored separately in ga and ka, and dbshow
                ' then runs on the target form.
                If noe = 5527 Then
                    Form_Tahavol.t3.Text = ""
                    Form_Tahavol.t3.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                    Form_Tahavol.ga = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Form_Tahavol.ka = Val(DataGridView2.CurrentRow.Cells(2).Value.ToString)
                    Form_Tahavol.dbshow()

                End If
                ' 5528 fills the second field and stores its parts in gb and kb. No dbshow call
                ' follows in this branch.
                If noe = 5528 Then
                    Form_Tahavol.t5.Text = ""
                    Form_Tahavol.t5.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                    Form_Tahavol.gb = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Form_Tahavol.kb = Val(DataGridView2.CurrentRow.Cells(2).Value.ToString)

                End If


                ' The next six blocks send the combined code, built by the same code1-then-code2
                ' rule, to t3 or t5 of the request forms. db_show gave 10001 and 10003 the 101
                ' list, and 10002 and 100002 the 102 list. 20001 and 20002 match no restriction,
                ' so they saw every account.
                If noe = 10001 Then
                    Form_DarkhastKharid2.t3.Text = ""
                    Form_DarkhastKharid2.t3.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                If noe = 20001 Then
                    Form_DarkhastKharid1.t3.Text = ""
                    Form_DarkhastKharid1.t3.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                If noe = 10003 Then
                    Form_DarkhastAsAnbar.t3.Text = ""
                    Form_DarkhastAsAnbar.t3.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                If noe = 10002 Then
                    Form_DarkhastKharid2.t5.Text = ""
                    Form_DarkhastKharid2.t5.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                If noe = 20002 Then
                    Form_DarkhastKharid1.t5.Text = ""
                    Form_DarkhastKharid1.t5.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                If noe = 100002 Then
                    Form_DarkhastAsAnbar.t5.Text = ""
                    Form_DarkhastAsAnbar.t5.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If

                ' 500001 was shown the 101 list and fills t3; 500002 was shown the 102 list and
                ' fills t5.
                If noe = 500001 Then
                    Form_DarkhastKar1.t3.Text = ""
                    Form_DarkhastKar1.t3.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                If noe = 500002 Then
                    Form_DarkhastKar1.t5.Text = ""
                    Form_DarkhastKar1.t5.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If

                ' The check receipt form is recognised here by the exact caption of its Label1,
                ' and the combined code goes into its TextBox1.
                If Form_sanad_vosol_cheka.Visible And Form_sanad_vosol_cheka.Label1.Text = "کد حساب :" Then
                    Form_sanad_vosol_cheka.TextBox1.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' code_m on Form_gozaresh_factora records which of its boxes asked for the pick.
                ' Values 1 to 8 map in order to TextBox16, 18, 20, 14, 28, 24, 26 and 22; any
                ' other value writes nothing to that form.
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 1 Then
                    Form_gozaresh_factora.TextBox16.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 2 Then
                    Form_gozaresh_factora.TextBox18.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 3 Then
                    Form_gozaresh_factora.TextBox20.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 4 Then
                    Form_gozaresh_factora.TextBox14.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 5 Then
                    Form_gozaresh_factora.TextBox28.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 6 Then
                    Form_gozaresh_factora.TextBox24.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 7 Then
                    Form_gozaresh_factora.TextBox26.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_factora.Visible And Form_gozaresh_factora.code_m = 8 Then
                    Form_gozaresh_factora.TextBox22.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If


                ' Form_filter_factor_foa maps code 1 to 4 onto TextBox8, 13, 20 and 18. The _b_foa
                ' variant below uses the same map, and _b_kha handles only codes 1 and 2.
                If Form_filter_factor_foa.Visible And Form_filter_factor_foa.code = 1 Then
                    Form_filter_factor_foa.TextBox8.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_factor_foa.Visible And Form_filter_factor_foa.code = 2 Then
                    Form_filter_factor_foa.TextBox13.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_factor_foa.Visible And Form_filter_factor_foa.code = 3 Then
                    Form_filter_factor_foa.TextBox20.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_factor_foa.Visible And Form_filter_factor_foa.code = 4 Then
                    Form_filter_factor_foa.TextBox18.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If


                If Form_filter_factor_b_foa.Visible And Form_filter_factor_b_foa.code = 1 Then
                    Form_filter_factor_b_foa.TextBox8.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_factor_b_foa.Visible And Form_filter_factor_b_foa.code = 2 Then
                    Form_filter_factor_b_foa.TextBox13.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_factor_b_foa.Visible And Form_filter_factor_b_foa.code = 3 Then
                    Form_filter_factor_b_foa.TextBox20.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_factor_b_foa.Visible And Form_filter_factor_b_foa.code = 4 Then
                    Form_filter_factor_b_foa.TextBox18.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                If Form_filter_factor_b_kha.Visible And Form_filter_factor_b_kha.code = 1 Then
                    Form_filter_factor_b_kha.TextBox8.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_factor_b_kha.Visible And Form_filter_factor_b_kha.code = 2 Then
                    Form_filter_factor_b_kha.TextBox13.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If


                ' Form_taraza code 1 fills TextBox58 and code 2 fills TextBox56.
                If Form_taraza.Visible And Form_taraza.code = 1 Then
                    Form_taraza.TextBox58.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_taraza.Visible And Form_taraza.code = 2 Then
                    Form_taraza.TextBox56.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                ' The ledger form receives the combined code unless noe is 1, since noe 1 routes
                ' the pick to the Form_sanada row and the opening-balance grid further down.
                If Form_dafaterhesbdari_a.Visible And noe <> 1 Then
                    Form_dafaterhesbdari_a.TextBox49.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                ' The check filter forms mark the requesting box by the text in their TextBox61,
                ' compared here after Trim. "1" and "2" go to TextBox9 and TextBox25; "5" and "6"
                ' go to TextBox15 and TextBox21 on this form.
                If Form_filter_check_v_ma.Visible And Trim(Form_filter_check_v_ma.TextBox61.Text) = "1" Then
                    Form_filter_check_v_ma.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_v_ma.Visible And Trim(Form_filter_check_v_ma.TextBox61.Text) = "2" Then
                    Form_filter_check_v_ma.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_v_ma.Visible And Trim(Form_filter_check_v_ma.TextBox61.Text) = "5" Then
                    Form_filter_check_v_ma.TextBox15.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_v_ma.Visible And Trim(Form_filter_check_v_ma.TextBox61.Text) = "6" Then
                    Form_filter_check_v_ma.TextBox21.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' Same scheme for this form, except that "5" and "6" go to TextBox77 and
                ' TextBox63.
                If Form_filter_chek_n_b_ma.Visible And Trim(Form_filter_chek_n_b_ma.TextBox61.Text) = "1" Then
                    Form_filter_chek_n_b_ma.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_n_b_ma.Visible And Trim(Form_filter_chek_n_b_ma.TextBox61.Text) = "2" Then
                    Form_filter_chek_n_b_ma.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_n_b_ma.Visible And Trim(Form_filter_chek_n_b_ma.TextBox61.Text) = "5" Then
                    Form_filter_chek_n_b_ma.TextBox77.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_n_b_ma.Visible And Trim(Form_filter_chek_n_b_ma.TextBox61.Text) = "6" Then
                    Form_filter_chek_n_b_ma.TextBox63.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' This form is routed by TextBox61 values 1 and 2 here, and by its code_h field
                ' further down.
                If Form_filter_check_n_s_ma.Visible And Trim(Form_filter_check_n_s_ma.TextBox61.Text) = "1" Then
                    Form_filter_check_n_s_ma.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_n_s_ma.Visible And Trim(Form_filter_check_n_s_ma.TextBox61.Text) = "2" Then
                    Form_filter_check_n_s_ma.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If


                ' Form_filter_check_m_ka accepts values 1 to 5, mapped to TextBox9, 25, 15, 21 and
                ' 77.
                If Form_filter_check_m_ka.Visible And Trim(Form_filter_check_m_ka.TextBox61.Text) = "1" Then
                    Form_filter_check_m_ka.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_m_ka.Visible And Trim(Form_filter_check_m_ka.TextBox61.Text) = "2" Then
                    Form_filter_check_m_ka.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_m_ka.Visible And Trim(Form_filter_check_m_ka.TextBox61.Text) = "3" Then
                    Form_filter_check_m_ka.TextBox15.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_m_ka.Visible And Trim(Form_filter_check_m_ka.TextBox61.Text) = "4" Then
                    Form_filter_check_m_ka.TextBox21.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_m_ka.Visible And Trim(Form_filter_check_m_ka.TextBox61.Text) = "5" Then
                    Form_filter_check_m_ka.TextBox77.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' Value 6 of Form_filter_check_vo_ma goes to TextBox63. Its values 1 to 5 and a
                ' second 6 are handled after the _b_m_a blocks.
                If Form_filter_check_vo_ma.Visible And Trim(Form_filter_check_vo_ma.TextBox61.Text) = "6" Then
                    Form_filter_check_vo_ma.TextBox63.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If


                ' Form_filter_check_b_m_a maps 1 to 6 onto TextBox9, 25, 15, 21, 77 and 63.
                If Form_filter_check_b_m_a.Visible And Trim(Form_filter_check_b_m_a.TextBox61.Text) = "1" Then
                    Form_filter_check_b_m_a.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_b_m_a.Visible And Trim(Form_filter_check_b_m_a.TextBox61.Text) = "2" Then
                    Form_filter_check_b_m_a.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_b_m_a.Visible And Trim(Form_filter_check_b_m_a.TextBox61.Text) = "3" Then
                    Form_filter_check_b_m_a.TextBox15.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_b_m_a.Visible And Trim(Form_filter_check_b_m_a.TextBox61.Text) = "4" Then
                    Form_filter_check_b_m_a.TextBox21.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_b_m_a.Visible And Trim(Form_filter_check_b_m_a.TextBox61.Text) = "2" Then
                    Form_filter_check_b_m_a.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_b_m_a.Visible And Trim(Form_filter_check_b_m_a.TextBox61.Text) = "5" Then
                    Form_filter_check_b_m_a.TextBox77.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_b_m_a.Visible And Trim(Form_filter_check_b_m_a.TextBox61.Text) = "6" Then
                    Form_filter_check_b_m_a.TextBox63.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' Form_filter_check_vo_ma values 1 to 5 use the same box map as _b_m_a.
                If Form_filter_check_vo_ma.Visible And Trim(Form_filter_check_vo_ma.TextBox61.Text) = "1" Then
                    Form_filter_check_vo_ma.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_vo_ma.Visible And Trim(Form_filter_check_vo_ma.TextBox61.Text) = "2" Then
                    Form_filter_check_vo_ma.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_vo_ma.Visible And Trim(Form_filter_check_vo_ma.TextBox61.Text) = "3" Then
                    Form_filter_check_vo_ma.TextBox15.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_vo_ma.Visible And Trim(Form_filter_check_vo_ma.TextBox61.Text) = "4" Then
                    Form_filter_check_vo_ma.TextBox21.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_vo_ma.Visible And Trim(Form_filter_check_vo_ma.TextBox61.Text) = "5" Then
                    Form_filter_check_vo_ma.TextBox77.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_vo_ma.Visible And Trim(Form_filter_check_vo_ma.TextBox61.Text) = "6" Then
                    Form_filter_check_vo_ma.TextBox63.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                ' Whenever the check receipt form is visible, its TextBox1 is written, whatever
                ' its label reads.
                If Form_sanad_vosol_cheka.Visible Then
                    Form_sanad_vosol_cheka.TextBox1.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' In the voucher form, noe 1 puts the combined code into column 1 of the current
                ' row.
                If Form_sanada.Visible And noe = 1 Then
                    Form_sanada.DataGridView1.CurrentRow.Cells(1).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                ' From here on, several targets have no mode value: being visible is enough to
                ' receive the code.
                If Form_tarif_hasab_a.Visible Then
                    Form_tarif_hasab_a.TextBox15.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_factor_forosh_a.Visible Then
                    Form_factor_forosh_a.TextBox21.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                If Form_factor_b_forosh_a.Visible Then
                    Form_factor_b_forosh_a.TextBox21.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' The stock card form also gets the account name in TextBox1.
                If Form_kardaks_kalaa1.Visible Then
                    Form_kardaks_kalaa1.TextBox4.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                    Form_kardaks_kalaa1.TextBox1.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                End If
                ' The internal consumption form gets the combined code in TextBox6 and the name in
                ' TextBox8.
                If Form_havala_masraf_dakhalia.Visible Then
                    Form_havala_masraf_dakhalia.TextBox6.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                    Form_havala_masraf_dakhalia.TextBox8.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                End If

                ' Form_search_cheka's TextBox5, compared without Trim, chooses which pair receives
                ' the pick: "1" fills TextBox4 and TextBox2, "2" fills TextBox3 and TextBox1.
                If Form_search_cheka.Visible And Form_search_cheka.TextBox5.Text = "1" Then
                    Form_search_cheka.TextBox4.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                    Form_search_cheka.TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                End If
                If Form_search_cheka.Visible And Form_search_cheka.TextBox5.Text = "2" Then
                    Form_search_cheka.TextBox3.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                    Form_search_cheka.TextBox1.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                End If


                ' For the customers' opening checks form, the selected tab, the focused column of
                ' its grid and its bank field together choose the cells. The code goes into column
                ' 7 and the name into 8, or into 9 and 10 in the second variants, and each branch
                ' then calls that grid's own sabt routine. The tabs are matched by their Name
                ' strings, so renaming TabItem1 to TabItem3 in the designer stops these branches
                ' from matching.
                If Form_chek_aval_dore_moshtary_a.Visible Then
                    If Form_chek_aval_dore_moshtary_a.TabControl1.SelectedTab.Name = "TabItem1" Then
                        If Form_chek_aval_dore_moshtary_a.DataGridView1.CurrentCell.ColumnIndex = 7 Then
                            Form_chek_aval_dore_moshtary_a.DataGridView1.CurrentRow.Cells(7).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                            Form_chek_aval_dore_moshtary_a.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                            Form_chek_aval_dore_moshtary_a.sabt2()

                        End If
                    End If
                End If

                If Form_chek_aval_dore_moshtary_a.Visible Then
                    If Form_chek_aval_dore_moshtary_a.TabControl1.SelectedTab.Name = "TabItem2" Then
                        If Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentCell.ColumnIndex = 7 Then
                            Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentRow.Cells(7).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                            Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                            Form_chek_aval_dore_moshtary_a.sabt2_2()

                        End If
                    End If
                End If


                If Form_chek_aval_dore_moshtary_a.Visible Then
                    If Form_chek_aval_dore_moshtary_a.TabControl1.SelectedTab.Name = "TabItem2" Then
                        If Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentCell.ColumnIndex = 9 Then
                            Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentRow.Cells(9).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                            Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                            Form_chek_aval_dore_moshtary_a.sabt2_2()

                        End If
                    End If
                End If

                If Form_chek_aval_dore_moshtary_a.Visible Then
                    If Form_chek_aval_dore_moshtary_a.TabControl1.SelectedTab.Name = "TabItem3" Then
                        If Form_chek_aval_dore_moshtary_a.bank = 1 Then
                            ' Trim replaces Str on code2 here, with the same result: "101" & "5"
                            ' is "1015", and Val gives 1015.
                            Form_chek_aval_dore_moshtary_a.DataGridView3.CurrentRow.Cells(7).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                            Form_chek_aval_dore_moshtary_a.DataGridView3.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                            Form_chek_aval_dore_moshtary_a.sabt2_3()

                        End If
                    End If
                End If

                If Form_chek_aval_dore_moshtary_a.Visible Then
                    If Form_chek_aval_dore_moshtary_a.TabControl1.SelectedTab.Name = "TabItem3" Then
                        If Form_chek_aval_dore_moshtary_a.bank = 2 Then
                            Form_chek_aval_dore_moshtary_a.DataGridView3.CurrentRow.Cells(9).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                            Form_chek_aval_dore_moshtary_a.DataGridView3.CurrentRow.Cells(10).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                            Form_chek_aval_dore_moshtary_a.sabt2_3()

                        End If
                    End If
                End If
                ' Company opening checks grid: focus on column 5 fills columns 5 and 6, focus on
                ' column 7 fills 7 and 8. No save call follows in these two branches.
                If Form_chek_aval_dore_sharcat_a.Visible Then
                    If Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentCell.ColumnIndex = 5 Then
                        Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentRow.Cells(5).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                        Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

                    End If
                End If
                If Form_chek_aval_dore_sharcat_a.Visible Then
                    If Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentCell.ColumnIndex = 7 Then
                        Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentRow.Cells(7).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                        Form_chek_aval_dore_sharcat_a.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

                    End If
                End If

                ' code_h gives Form_filter_check_n_s_ma a second way to select a box (1 to
                ' TextBox9, 2 to TextBox25), alongside its TextBox61 checks above.
                If Form_filter_check_n_s_ma.Visible And Form_filter_check_n_s_ma.code_h = 1 Then
                    Form_filter_check_n_s_ma.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_check_n_s_ma.Visible And Form_filter_check_n_s_ma.code_h = 2 Then
                    Form_filter_check_n_s_ma.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If


                ' The four sh filter forms compare TextBox61 without Trim, so only exactly "1" or
                ' "2" matches. Each form maps 1 to TextBox9 and 2 to TextBox25.
                If Form_filter_chek_sh1a.Visible And Form_filter_chek_sh1a.TextBox61.Text = "1" Then
                    Form_filter_chek_sh1a.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_sh1a.Visible And Form_filter_chek_sh1a.TextBox61.Text = "2" Then
                    Form_filter_chek_sh1a.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_sh2a.Visible And Form_filter_chek_sh2a.TextBox61.Text = "1" Then
                    Form_filter_chek_sh2a.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_sh2a.Visible And Form_filter_chek_sh2a.TextBox61.Text = "2" Then
                    Form_filter_chek_sh2a.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                If Form_filter_chek_sh3a.Visible And Form_filter_chek_sh3a.TextBox61.Text = "1" Then
                    Form_filter_chek_sh3a.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_sh3a.Visible And Form_filter_chek_sh3a.TextBox61.Text = "2" Then
                    Form_filter_chek_sh3a.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_sh4a.Visible And Form_filter_chek_sh4a.TextBox61.Text = "1" Then
                    Form_filter_chek_sh4a.TextBox9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_chek_sh4a.Visible And Form_filter_chek_sh4a.TextBox61.Text = "2" Then
                    Form_filter_chek_sh4a.TextBox25.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' The paid-turnover filter maps code 1 to 4 onto TextBox8, 13, 20 and 18; the
                ' received-turnover filter below uses the same map.
                If Form_filter_moro_pardakhta.Visible And Form_filter_moro_pardakhta.code = 1 Then
                    Form_filter_moro_pardakhta.TextBox8.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_moro_pardakhta.Visible And Form_filter_moro_pardakhta.code = 2 Then
                    Form_filter_moro_pardakhta.TextBox13.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_moro_pardakhta.Visible And Form_filter_moro_pardakhta.code = 3 Then
                    Form_filter_moro_pardakhta.TextBox20.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_moro_pardakhta.Visible And Form_filter_moro_pardakhta.code = 4 Then
                    Form_filter_moro_pardakhta.TextBox18.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                If Form_filter_moro_daryafta.Visible And Form_filter_moro_daryafta.code = 1 Then
                    Form_filter_moro_daryafta.TextBox8.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_moro_daryafta.Visible And Form_filter_moro_daryafta.code = 2 Then
                    Form_filter_moro_daryafta.TextBox13.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_moro_daryafta.Visible And Form_filter_moro_daryafta.code = 3 Then
                    Form_filter_moro_daryafta.TextBox20.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_filter_moro_daryafta.Visible And Form_filter_moro_daryafta.code = 4 Then
                    Form_filter_moro_daryafta.TextBox18.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' Form_gozaresh_Anbardaria's code also made db_show show the 102 list. Code 20
                ' fills t9 and code 21 fills t11.
                If Form_gozaresh_Anbardaria.Visible And Form_gozaresh_Anbardaria.code = 20 Then
                    Form_gozaresh_Anbardaria.t9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If Form_gozaresh_Anbardaria.Visible And Form_gozaresh_Anbardaria.code = 21 Then
                    Form_gozaresh_Anbardaria.t11.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If

                ' The quantity warehouse forms receive only code2, via Val(Str), and the name, not
                ' the combined code.
                If Form_Havale_Anbar_magdari.Visible Then
                    Form_Havale_Anbar_magdari.TextBox6.Text = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_Havale_Anbar_magdari.TextBox8.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

                End If

                If Form_Gabz_Anbar_magdari1.Visible Then
                    Form_Gabz_Anbar_magdari1.TextBox11.Text = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_Gabz_Anbar_magdari1.TextBox14.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                End If
                ' For noe 10 or 20, the riyal warehouse grid row gets code2 and name plus the
                ' fixed parent, 102 or 101, that matches the list db_show showed. These branches
                ' run only when Form_SoratjalaseTahvil was not visible, because its branches exit
                ' earlier. The grid must have a current row; otherwise the Catch closes the form.
                If noe = 10 Then
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(5).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(15).Value = 102
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(16).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                End If
                If noe = 20 Then
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(7).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(17).Value = 101
                    Form_Havale_Anbar_riyali.DataGridView1.CurrentRow.Cells(18).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                End If
                ' noe 30 (102 list) and noe 40 (101 list) do the same for the asset warehouse
                ' grid, shifted to columns 6/7 with 16/17 and 8/9 with 18/19.
                If noe = 30 Then
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(6).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(16).Value = 102
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(17).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                End If
                If noe = 40 Then
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(8).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(18).Value = 101
                    Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(19).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                End If
                ' Report filters: noe 21 to 24 fill t9, t11, t13 and t15 of the warehouse report,
                ' and 25 to 28 fill the same boxes of the asset report. 21, 22, 25 and 26 were
                ' shown the 102 list; 23, 24, 27 and 28 the 101 list.
                If noe = 21 Then
                    Form_gozarsh_anbar.t9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If noe = 22 Then
                    Form_gozarsh_anbar.t11.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If noe = 23 Then
                    Form_gozarsh_anbar.t13.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If noe = 24 Then
                    Form_gozarsh_anbar.t15.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If noe = 25 Then
                    Form_gozarsh_amval.t9.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If noe = 26 Then
                    Form_gozarsh_amval.t11.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))

                End If
                If noe = 27 Then
                    Form_gozarsh_amval.t13.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                If noe = 28 Then
                    Form_gozarsh_amval.t15.Text = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString & Str(DataGridView2.CurrentRow.Cells(2).Value.ToString)))
                End If
                ' 125 (102 list) and 127 (101 list) send only code2 to t8 and t10 of the
                ' asset-unit filter.
                If noe = 125 Then
                    Form_filter_MojodiavaldoreAmvalVahed.t8.Text = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))

                End If
                If noe = 127 Then
                    Form_filter_MojodiavaldoreAmvalVahed.t10.Text = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))

                End If
                ' noe 1 and 2 fill the opening asset balance grid: code2 and name go into cells
                ' 4/5 or 6/7, and parent 102 or 101 with code2 again into 14/15 or 16/17.
                If noe = 1 Then
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(4).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(14).Value = 102
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(15).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                End If
                If noe = 2 Then
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(6).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(16).Value = 101
                    Form_mojode_aval_dore_amval_vahedha.DataGridView1.CurrentRow.Cells(17).Value = Val(Str(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                End If

                ' Reached after every destination has been tried. Closing returns control to the
                ' caller; a caller that used ShowDialog resumes after that call.
                Me.Close()
            End If
        Catch ex As Exception
            ' A failure at any destination skips the remaining ones and closes the form without a
            ' message.
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the whole row highlighted as the current cell moves, so keyboard navigation shows the
    ''' account that Enter or F12 will pick.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        DataGridView2.CurrentRow.Selected = True
    End Sub
    ''' <summary>
    ''' Numeric code search: Val turns the text into a number before it is embedded, so "007"
    ''' becomes 7 and the LIKE matches any code2 containing 7. The KeyPress handler limits this box
    ''' to digits, an empty box removes the fragment, and every change reloads the grid.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            s1 = "  ( hasab_moein.code2 like '%" & Val(TextBox1.Text) & "%' ) and "
        Else
            s1 = ""
        End If
        db_show()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text <> "" Then
            ' Name search: apostrophes are doubled so the text stays one SQL literal, the N prefix
            ' makes it a Unicode literal, and the condition passes through
            ' ClsFunction.toPersianSQL. The trailing " and " is added outside that call, so it is
            ' not passed through it.
            s2 = ClsFunction.toPersianSQL("  ( hasab_moein.name2 like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ) ") & " and "
        Else
            s2 = ""
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Right arrow clears the name box, which empties s2 and reloads through TextChanged, then
    ''' moves to the code box. Enter returns to the grid with its current row highlighted, when
    ''' there is one.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBox2.Clear()
            Me.ActiveControl = TextBox1
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True

            End If

            Me.ActiveControl = DataGridView2
        End If
    End Sub

    ''' <summary>
    ''' Left arrow mirrors the name box's Right arrow: clear, reload through TextChanged, then move
    ''' to the name box. Enter goes back to the grid.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox1.Clear()
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True

            End If


            Me.ActiveControl = DataGridView2
        End If
    End Sub
    ''' <summary>
    ''' Only characters IsNumeric accepts, plus Backspace, get through. Any other character is
    ''' overwritten in KeyChar, so it is not typed.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' DataGridView.Sort orders by one column at a time, so the second call sets the order that
    ''' remains. db_show later binds a DataView that carries its own code1, code2 sort.
    ''' </summary>
    Private Sub Form_entakhab_hasab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView2.Sort(DataGridViewTextBoxColumn1, System.ComponentModel.ListSortDirection.Ascending)
        DataGridView2.Sort(DataGridViewTextBoxColumn3, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Toolbar counterpart of Enter: picks the current row through entakhab.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakhab()
    End Sub

    ''' <summary>
    ''' Cancels without writing to any other form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape while the navigator has focus closes the form without a pick.
    ''' </summary>
    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Releasing F12 on the grid, on either search box or on the navigator picks the current row,
    ''' so the user can pick straight from a search box. Because this runs on KeyUp, it fires once
    ''' per release, and with no rows entakhab does nothing.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, DataGridView2.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If

    End Sub

    ''' <summary>
    ''' Toolbar counterpart of F2: opens the account definition dialog, then reloads so a new
    ''' account shows up in the list.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Form_tarif_hasab_a.ShowDialog()
        db_show()
    End Sub

End Class
