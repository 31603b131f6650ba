' Drives a budget form for proposed current-expense figures. It lists expense rows for the chosen
' code_k group with a total row at the end, and shows summary amounts drawn from the revenue,
' current-expense and funding tables. On Shown it reads the fiscal year, loads or creates the
' budje_date record and checks the lock tables. Only then does it call set_jammablag, whose
' read-only settings depend on the sabt_form value fixed just before. The form-level flag records
' whether this instance inserted its own FrmFlag row, which FormClosing deletes. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text
Partial Public Class Form_Budget_Motamem_Hazine_Jari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataGridView1 from one UNION query: detail rows for the current scope, CodeGHazine and
    ''' code_k group, followed by a single total row. It then binds designer columns by index and
    ''' sets focus or selection styling.
    ''' </summary>
    Private Sub dg_show()
        Dim where1 As String = ""

        ' ComboBoxEx1 index 0 selects code_k '1'; any other index selects code_k '2'.
        ' set_jammablag applies the same mapping.
        If ComboBoxEx1.SelectedIndex() = 0 Then
            where1 = " and (code_g='" & CodeGHazine & "'  and code_k='1' ) "
        Else
            where1 = " and (code_g='" & CodeGHazine & "'  and code_k='2' ) "
        End If

        Dim dt As New DataTable

        ' The literal noe column is '1' for detail rows and '2' for the total row, so ordering by
        ' noe keeps the total last.
        Dim strsql1 As String = " select code_h,name_t2,tadad_motamem_P,mab_motamem_P,tadad_motamem,mab_motamem,code_g,code_k,code_m,code_t,code_t2,'1' as noe "
        ' The name lookups are correlated subqueries on the account hierarchy. name1 matches down
        ' to code_k, name2 adds code_m, and name3 adds code_t. top(1) keeps one value if several
        ' match, and no match yields NULL.
        strsql1 = strsql1 & ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k )  as name1  "
        strsql1 = strsql1 & " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g   and  budje_pishnahadi_hazinejari_show.code_k=code_k    and  budje_pishnahadi_hazinejari_show.code_m=code_m     )  as name2  "
        strsql1 = strsql1 & " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_hazinejari_show.salmali=salmali and  budje_pishnahadi_hazinejari_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_show.code_da=code_da   and  budje_pishnahadi_hazinejari_show.code_g=code_g     and  budje_pishnahadi_hazinejari_show.code_k=code_k  and  budje_pishnahadi_hazinejari_show.code_m=code_m    and  budje_pishnahadi_hazinejari_show.code_t=code_t   )  as name3  "
        ' Filters on the set_data scope fields and salmali, then appends the s1 and s2 fragments
        ' and where1. The total row below repeats exactly the same filter so its sums cover the
        ' same rows.
        strsql1 = strsql1 & " from budje_pishnahadi_hazinejari_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & where1 & "  "


        ' The total row fills all 15 positions of the detail select. It sums only the two amount
        ' columns and puts '0' or blank in the rest. Column names come from the first select, so
        ' 'جمع' lands in name_t2. An ungrouped aggregate yields this row even when no detail rows
        ' match.
        strsql1 = strsql1 & " union select '','جمع' as a,'0',sum(mab_motamem_P),'0',sum(mab_motamem),'0','0','0','0','0','2' as noe,'','','' from budje_pishnahadi_hazinejari_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & where1 & "  order by noe, code_h"


        dt = objDbfunctions.FunQry(strsql1, ClsFunction.DataType.DataTable)
        ' Clearing DataSource first drops the old binding before the new table is attached.
        DataGridView1.DataSource = Nothing

        ' With auto-generation off, the designer's columns are kept. The index-to-field mapping
        ' below must match their order, so adding or moving a designer column shifts every
        ' binding.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "tadad_motamem_P"
        DataGridView1.Columns(3).DataPropertyName = "mab_motamem_P"
        DataGridView1.Columns(4).DataPropertyName = "tadad_motamem"
        DataGridView1.Columns(5).DataPropertyName = "mab_motamem"
        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"
        ' Columns 11 to 13 show the looked-up names in reverse hierarchy order: name3, then name2,
        ' then name1.
        DataGridView1.Columns(11).DataPropertyName = "name3"
        DataGridView1.Columns(12).DataPropertyName = "name2"
        DataGridView1.Columns(13).DataPropertyName = "name1"


        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Because of the order by noe, the last grid row is the total row, and it alone gets the
        ' yellow background.
        If dt.Rows.Count > 0 Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor() = Color.LightYellow
        End If

        ' Errors here, such as a missing row 0, are swallowed so the grid still shows. When
        ' jostajo is True, a white selection colour hides the highlight and focus is left where it
        ' was.
        Try
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor() = Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor() = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                ' Starts editing at column 4, tadad_motamem, of the first row.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Recomputes the summary text boxes from the database and sets which cells of the current grid
    ''' row are editable. It relies on sabt_form already being decided.
    ''' </summary>
    Private Sub set_jammablag()
        ' Rows with code_g 0 are deleted from all three tables before summing, so they never count
        ' in the totals below.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", ClsFunction.DataType.DataTable)

        Dim where1 As String = ""

        If ComboBoxEx1.SelectedIndex() = 0 Then
            ' The trailing "and" lets this fragment sit directly after "where" in the first sum
            ' query.
            where1 = " code_k='1' and  "
        Else
            where1 = " code_k='2' and  "
        End If


        Dim dt5 As New DataTable
        ' TextBoxX4 is the subtotal for the selected code_k group. It uses the s1 and s2 fragments
        ' but has no code_g filter.
        dt5 = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where " & where1 & " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & s1 & s2 & "  ", ClsFunction.DataType.DataTable)
        ' A sum query always returns one row. When nothing matches the sum is NULL, and Val of its
        ' text gives 0.
        If dt5.Rows.Count > 0 Then
            TextBoxX4.Text = Val(dt5.Rows(0).Item(0).ToString)
        Else
            TextBoxX4.Text = ""
        End If
        ' TextBoxX3 is the total mab_boje_motamem from the revenue table for the scope.
        dt5 = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt5.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt5.Rows(0).Item(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If


        ' TextBoxX7 sums mab_motamem over every code_k and without s1 or s2. So it can exceed
        ' TextBoxX4.
        dt5 = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt5.Rows.Count > 0 Then
            TextBoxX7.Text = Val(dt5.Rows(0).Item(0).ToString)
        Else
            TextBoxX7.Text = ""
        End If

        ' TextBoxX6 treats sahm_jarie_motamem as a percentage of each revenue amount. For example,
        ' 1000 at 30 plus 500 at 10 gives (30000+5000)/100 = 350.
        dt5 = objDbfunctions.FunQry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt5.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt5.Rows(0).Item(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If



        ' TextBoxX10 is the sum of mt_etabar_pishnahadi from the funding table.
        dt5 = objDbfunctions.FunQry("select sum(mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt5.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dt5.Rows(0).Item(0).ToString)
        Else
            TextBoxX10.Text = ""
        End If
        ' Commas are stripped because Val stops at the first comma: Val("1,200") is 1. Worked
        ' example with X3=1000, X6=350, X7=250 and X10=100: X9 = 650 and X5 = 100.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        ' Reads TextBoxX9 computed just above, so these lines must stay in order. In the example,
        ' X8 = 650 - 100 = 550.
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        ' In the example, X1 = 250 + 100 = 350, and the next line gives X2 = 1000 - 350 = 650. X1
        ' must be set before X2 is computed.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))


        ' CurrentRow is Nothing when the grid is empty. The exception is swallowed, leaving the
        ' read-only state unchanged.
        Try
            ' A registered or locked form makes the whole current row read-only.
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly() = True
                DataGridView1.CurrentCell.ReadOnly() = True
            Else
                DataGridView1.CurrentRow.ReadOnly() = False
                DataGridView1.CurrentCell.ReadOnly() = False

                ' Columns 0 to 3 (code, name and the prior-year pair) are never editable, even in
                ' edit mode.
                DataGridView1.CurrentRow.Cells(0).ReadOnly() = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly() = True
                DataGridView1.CurrentRow.Cells(2).ReadOnly() = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly() = True
                ' Column 8 is bound to code_m. tadad_motamem in column 4 stays editable only when
                ' code_m is 1. A Nothing value throws, and the catch leaves the earlier settings
                ' in place.
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly() = True
                End If


            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Releases this user's FrmFlag lock row for the form and scope when the window closes.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' flag is False only when Shown inserted this instance's lock row. Read-only opens leave
        ' the table untouched.
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Sets up the form: fiscal-year headers, the budje_date record, the lock decision, and finally
    ''' the summary figures.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LabelX28.Text = ArgaBe
        Dim dt5 As New DataTable

        ComboBoxEx1.SelectedIndex = 0

        ' Default edit-mode toolbar: Save and ToolStripButton3 are on, ToolStripButton1 and Print
        ' are off. Every locked branch below inverts these four together.
        sabt_form = False
        SaveToolStripButton.Enabled() = True
        ToolStripButton1.Enabled() = False
        ToolStripButton3.Enabled() = True
        PrintToolStripButton.Enabled() = False
        TextBoxX20.Enabled = False

        ' The year is taken from the first four characters of sal_mali.shoro. If no row is found,
        ' sal keeps whatever value it already held.
        dt5 = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt5.Rows.Count > 0 Then
            sal = CInt(Val(Mid(dt5.Rows(0).Item(0).ToString, 1, 4)))
        End If
        ' Both amount columns, 3 and 5, are headed with that year.
        DataGridView1.Columns(3).HeaderText = sal.ToString
        DataGridView1.Columns(5).HeaderText = sal.ToString

        dt5 = objDbfunctions.FunQry("select  date_motamem,sabt_hazinejari_motamem from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt5.Rows.Count > 0 Then
            Me.TextBoxX20.Text = Trim(dt5.Rows(0).Item(0).ToString)
            ' A set sabt_hazinejari_motamem means the figures are already registered, so the form
            ' opens read-only.
            If dt5.Rows(0).Item(1) = True Then
                sabt_form = True
                SaveToolStripButton.Enabled() = False
                ToolStripButton1.Enabled() = True
                ToolStripButton3.Enabled() = False
                PrintToolStripButton.Enabled() = True
                TextBoxX20.Enabled = False
            End If
        Else
            ' With no budje_date row for the scope, one is created with today's date and a cleared
            ' registered flag, so later reads and locks find it.
            Me.TextBoxX20.Text = set_data.date_roze

            Dim command As New SqlClient.SqlCommand
            command.Connection = ClsFunction.setcon()
            command.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_motamem, sabt_hazinejari_motamem)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_motamem, @sabt_hazinejari_motamem)"
            command.CommandType = CommandType.Text

            command.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
            command.Parameters.AddWithValue("@code_a", set_data.code_a)
            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            command.Parameters.AddWithValue("@code_b", set_data.code_b)
            command.Parameters.AddWithValue("@code_da", set_data.code_da)
            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            command.Parameters.AddWithValue("@date_motamem", Trim(TextBoxX20.Text))
            command.Parameters.AddWithValue("@sabt_hazinejari_motamem", 0)
            command.ExecuteNonQuery()
        End If


        Dim AltColorStyle As New DataGridViewCellStyle
        AltColorStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = AltColorStyle

        ' Covers a stored date that is blank.
        If Trim(TextBoxX20.Text) = "" Then TextBoxX20.Text = set_data.date_roze

        ' Reset before the lock check so FormClosing deletes the lock only if the else branch
        ' below inserts it.
        flag = False

        Dim dtf As New DataTable

        ' Any budje_date row with flag_sabt_motamem '1' for the scope forces read-only mode,
        ' whatever the lock table holds.
        dtf = objDbfunctions.FunQry("select flag_hazinejari_motamem from budje_date  where ( flag_sabt_motamem='1') and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        Dim dt As New DataTable
        ' Looks for this form and scope held by a different user (CodeKarbar not equal to the
        ' current code).
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Or dtf.Rows.Count > 0 Then

            sabt_form = True
            SaveToolStripButton.Enabled() = False
            ToolStripButton1.Enabled() = True
            ToolStripButton3.Enabled() = False
            PrintToolStripButton.Enabled() = True
            TextBoxX20.Enabled = False
            ' flag True stops FormClosing from deleting a lock this instance never inserted.
            flag = True
        Else
            ' Claims the form for this user. The matching delete runs in FormClosing.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        End If

        ' Runs last because its read-only handling reads the final sabt_form value.
        set_jammablag()


    End Sub

End Class
