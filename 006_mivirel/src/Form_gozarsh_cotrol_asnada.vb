' Builds a voucher control report in DataGridView1 from criteria held on Form_control_asand_a: a
' fiscal-year code, a voucher code range or a date range, and checkboxes that choose which checks
' run. data_show1 binds those criteria as parameters through add_params. It then runs the selected
' SELECTs on the shared Form_voroda.con through one adapter and one DataSet. Each result list goes
' into its own grid columns, starting at row 0, and blank rows are added as needed. The report
' runs when the form is shown and again after the menu command that deletes voucher headers with
' no lines, and a second menu command opens Form_sanada on the voucher number in the selected
' cell.
Imports System.Data.SqlClient
Public Class Form_gozarsh_cotrol_asnada
    ''' <summary>
    ''' Built from the trimmed text of Form_main.TextBox1 when this form instance is constructed, so
    ''' a later change to that text does not reach this field.
    ''' </summary>
    Dim con As SqlConnection = New SqlConnection(Trim(Form_main.TextBox1.Text))

    ''' <summary>
    ''' Binds the five named parameters that every query in data_show1 draws on, reading them from
    ''' Form_control_asand_a at the moment of the call. A query that uses only some of them still
    ''' carries all five. Call it right after creating a command and before setting CommandText and
    ''' filling.
    ''' </summary>
    Private Sub add_params(ByVal cmd As SqlCommand)
        ' Concatenating with an empty string turns a Nothing year code into an empty string, so
        ' the parameter always has a value.
        cmd.Parameters.AddWithValue("@salmali", codesalmali & "")
        ' Val reads the leading number of the text and gives 0 when there is none, so "12a" binds
        ' as "12" and an empty box binds as "0". Both bounds are inclusive under BETWEEN, so a
        ' range of 10 to 20 includes vouchers 10 and 20.
        cmd.Parameters.AddWithValue("@code1", CStr(Val(Form_control_asand_a.TextBox1.Text)))
        cmd.Parameters.AddWithValue("@code2", CStr(Val(Form_control_asand_a.TextBox2.Text)))
        ' Dates are passed as trimmed text with no parsing, so the comparison with the date column
        ' depends on the text matching the format that column holds.
        cmd.Parameters.AddWithValue("@date1", Trim(Form_control_asand_a.TextBox3.Text))
        cmd.Parameters.AddWithValue("@date2", Trim(Form_control_asand_a.TextBox4.Text))
    End Sub

    ''' <summary>
    ''' Runs each check selected on Form_control_asand_a and writes results into DataGridView1 by
    ''' column position: 0 missing voucher numbers, 1 codes found in chek_date_sanad, 2 vouchers
    ''' with taraz false, 3 and 4 zero-amount lines, 5 to 8 lines whose referenced document is not
    ''' found, 10 vouchers with no lines. Each column is an independent list filled from row 0, so
    ''' values on one grid row usually belong to different vouchers. RadioButton1 selects the
    ''' code-range filter; otherwise the date range on sanad1 applies.
    ''' </summary>
    Private Sub data_show1()
        Try
            ' Rows.Clear throws when the grid is bound to a data source; the exception is dropped
            ' and the source is detached a few lines below.
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        Dim style1, style As DataGridViewCellStyle
        style1 = New DataGridViewCellStyle
        style1.Alignment = DataGridViewContentAlignment.BottomRight
        style = New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        ' Detaching the source leaves the grid unbound, which the Rows.Add calls below need.
        DataGridView1.DataSource = Nothing
        ' One adapter, command and DataSet serve every section. Each section only swaps
        ' CommandText, and each result lands in its named table. Reusing a name appends to that
        ' table instead of starting a new one.
        Dim sqladapter As New SqlDataAdapter()
        Dim ds As New DataSet()
        sqladapter.SelectCommand = New SqlCommand()
        ' Fill opens Form_voroda.con itself when it is closed and restores the closed state
        ' afterwards, so the report runs whether or not that connection is already open.
        sqladapter.SelectCommand.Connection = Form_voroda.con
        add_params(sqladapter.SelectCommand)

        ' i is the loop index shared by every section; z and t serve only the gap scan, and z
        ' stays at 1 when the code list is empty.
        Dim i, z As Integer
        i = 0
        z = 1
        Dim t As Integer = 0
        If Form_control_asand_a.CheckBox1.Checked = True Then

            '////////////////////////////////////////////////
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' anbar1 receives a single row holding the highest code in the filter, which
                ' becomes the scan's upper bound.
                sqladapter.SelectCommand.CommandText = "SELECT max(code_s) FROM sanad1 where  salmali=@salmali and  code_s between @code1 and @code2"
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar1")
                ' The scan relies on this ascending order. Unsorted codes would fail to match, and
                ' vouchers that are present would be reported as missing.
                sqladapter.SelectCommand.CommandText = "SELECT code_s FROM sanad1 where   salmali=@salmali and  code_s between @code1 and @code2 order by code_s "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar2")
            Else
                ' The same pair of queries, filtered by the sanad1 date column instead of the code
                ' range, so a date range reports gaps between the numbers of vouchers dated in
                ' that period.
                sqladapter.SelectCommand.CommandText = "SELECT max(code_s) FROM sanad1 where  salmali=@salmali and  date between @date1 and @date2"
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar1")
                sqladapter.SelectCommand.CommandText = "SELECT code_s FROM sanad1 where   salmali=@salmali and  date between @date1 and @date2 order by code_s "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar2")
            End If

            ' Gap scan for missing voucher numbers. z runs from the smallest to the largest
            ' code_s, and t walks the ascending list in anbar2, moving on only when z matches the
            ' code at t. Any z without a match is written to column 0. For example, codes 1, 2,
            ' 4, 7 give a maximum of 7 and report 3, 5 and 6. The scan starts at the first code in
            ' the list, never at @code1, and it expects each code_s to appear once in the list.
            ' When no voucher matches, max() still returns one row holding NULL, which Val turns
            ' into 0, so the loop does not run.
            If ds.Tables("anbar2").Rows.Count > 0 Then z = Val(ds.Tables("anbar2").Rows(0).Item(0).ToString)
            ' The upper bound is evaluated once when the loop starts. With unique codes, the
            ' maximum in anbar1 is also the last row of anbar2 because both come from the same
            ' filter. The final match therefore ends the loop, and t stays within the table.
            For z = z To Val(ds.Tables("anbar1").Rows(0).Item(0).ToString)
                If z = Val(ds.Tables("anbar2").Rows(t).Item(0).ToString) Then
                    t = t + 1
                Else
                    ' The two values fill cells 0 and 1, so column 1 gets an empty string here.
                    ' Column 1 can be overwritten later by the chek_date_sanad section.
                    DataGridView1.Rows.Add(z, "")
                End If
            Next

        End If
        '-------------------------------------------

        If Form_control_asand_a.CheckBox3.Checked = True Then
            ''/////////////////////////////////////////////////
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' Vouchers in the filter whose taraz column equals the text 'false' in SQL, listed
                ' by code into column 2.
                sqladapter.SelectCommand.CommandText = "SELECT code_s FROM sanad1 where taraz='false' and salmali=@salmali and code_s between @code1 and @code2 order by code_s "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s FROM sanad1 where taraz='false' and salmali=@salmali and date between @date1 and @date2 order by code_s "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar")
            End If

            ' Pads the grid to at least as many rows as the result. For example, 5 result rows and
            ' 2 grid rows run i from 0 to 2, which adds 3 rows for a total of 5. When the grid is
            ' already long enough, nothing is added and existing rows are reused.
            If ds.Tables("anbar").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next
            End If
            ' Row i of the result goes to row i of the grid whatever earlier sections put on that
            ' row. An error while writing a cell is dropped and the loop continues.
            For i = 0 To ds.Tables("anbar").Rows.Count - 1
                Try
                    ' Val of ToString turns a NULL code into 0, since DBNull prints as an empty
                    ' string.
                    DataGridView1.Rows(i).Cells(2).Value = Val(ds.Tables("anbar").Rows(i).Item(0).ToString)
                Catch ex As Exception

                End Try
            Next

        End If
        '-------------------------------------------------------------

        If Form_control_asand_a.CheckBox8.Checked = True Then
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' Vouchers in the code range that have no line at all in sanad2 for the same
                ' fiscal year, placed in column 10.
                sqladapter.SelectCommand.CommandText = "SELECT code_s FROM sanad1 where   salmali=@salmali and code_s between @code1 and @code2  and code_s not in (SELECT code_s FROM sanad2 where   salmali=@salmali) and code_s between @code1 and @code2 order by code_s  "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar3")
            Else
                ' In date mode the date filter applies to sanad1 only, and sanad2 is matched on
                ' code and year alone.
                sqladapter.SelectCommand.CommandText = "SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2  and code_s not in (SELECT code_s FROM sanad2 where   salmali=@salmali) order by code_s  "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar3")
            End If
            ' The same padding as above. When several sections run, the grid ends with as many
            ' rows as the longest list, counting the gap rows added first.
            If ds.Tables("anbar3").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar3").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next
            End If
            For i = 0 To ds.Tables("anbar3").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(10).Value = Val(ds.Tables("anbar3").Rows(i).Item(0).ToString)
                Catch ex As Exception

                End Try
            Next
        End If
        '---------------------------------------------------

        If Form_control_asand_a.CheckBox4.Checked = True Then
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' Lines whose two amount columns are both zero. Column 3 receives the voucher code
                ' and column 4 the line number r, ordered by code and then line.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r FROM sanad2 where   salmali=@salmali and( mablag_bas=0 and mablag_bad=0 ) and code_s between @code1 and @code2 order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar4")
            Else
                ' sanad2 has no date filter of its own here. A line is kept only when its code_s
                ' belongs to a sanad1 row of the same year dated within the range.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r FROM sanad2 where   salmali=@salmali and( mablag_bas=0 and mablag_bad=0 ) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar4")
            End If
            If ds.Tables("anbar4").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar4").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar4").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(3).Value = Val(ds.Tables("anbar4").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(4).Value = Val(ds.Tables("anbar4").Rows(i).Item(1).ToString)
                Catch ex As Exception

                End Try
            Next

        End If
        '---------------------------------------------------

        If Form_control_asand_a.CheckBox5.Checked = True Then
            '--------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' This is the first of nine lookups in this section. Each selects the lines of one
                ' noe_atf value whose reference, sh_atf or code_chek for the cheque lookups, is
                ' absent from the table that type is checked against, here factor_kharid1 by
                ' code_f. Under SQL Server's default NULL handling, a NOT IN subquery that returns
                ' any NULL matches no rows, and a line whose own reference is NULL is never
                ' selected.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='خريد' and sh_atf not in (SELECT code_f FROM factor_kharid1 where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")

            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and  noe_atf='خريد' and sh_atf not in (SELECT code_f FROM factor_kharid1 where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    ' Columns 5 to 8 take the voucher code, line number, reference number and the
                    ' trimmed type text.
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

            '----------------------------------------------------------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' Fill into the existing anbar5 table appends these rows after the previous
                ' lookup's rows, since the filled table has no primary key to merge on. The loop
                ' below therefore rewrites columns 5 to 8 from row 0 over the whole accumulated
                ' table, not only the new rows. This lookup checks factor_b_kharid1 by code_f_b.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='بر خريد' and sh_atf not in (SELECT code_f_b FROM factor_b_kharid1 where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")

            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and  noe_atf='بر خريد' and sh_atf not in (SELECT code_f_b FROM factor_b_kharid1 where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")


            End If

            ' Padding counts the accumulated rows, so the grid grows to cover every lookup run so
            ' far in this section.
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

            '-----------------------------------------------------------------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' factor_forosh1 by code_f_f, then factor_b_forosh1 by code_f_b_f, are checked the
                ' same way, and each appends to anbar5.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='فروش' and sh_atf not in (SELECT code_f_f FROM factor_forosh1 where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and  noe_atf='فروش' and sh_atf not in (SELECT code_f_f FROM factor_forosh1 where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

            '-----------------------------------------------------------------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='بر فروش' and sh_atf not in (SELECT code_f_b_f FROM factor_b_forosh1 where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and  noe_atf='بر فروش' and sh_atf not in (SELECT code_f_b_f FROM factor_b_forosh1 where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next
            '////////////////////////////////////////////
            'برای معامله نسیه حواله مصرف داخلی
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' Checks lines against havala_masraf_dakhali1 by code_h, following the pattern of
                ' the lookups above.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='ح.م.د' and sh_atf not in (SELECT code_h FROM havala_masraf_dakhali1 where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and  noe_atf='ح.م.د' and sh_atf not in (SELECT code_h FROM havala_masraf_dakhali1 where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next
            '//////////////////////////////////////////
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' daryaft1 by code_d here and pardakht1 by code_p next are checked the same way.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='دريافت' and sh_atf not in (SELECT code_d FROM daryaft1 where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and  noe_atf='دريافت' and sh_atf not in (SELECT code_d FROM daryaft1 where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

            '----------------------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='پرداخت' and sh_atf not in (SELECT code_p FROM pardakht1 where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf FROM sanad2 where   salmali=@salmali  and  noe_atf='پرداخت' and sh_atf not in (SELECT code_p FROM pardakht1 where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next


            '--------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' The cheque lookups compare code_chek instead of sh_atf, here against
                ' chek_nazde_bank. anbar5 lacks that column, so Fill adds it and earlier rows hold
                ' DBNull in it. The loop still reads only the first four columns, so code_chek is
                ' not shown.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='در جريان وصول' and code_chek not in (SELECT code_chek FROM chek_nazde_bank where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")

            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and  noe_atf='در جريان وصول' and code_chek not in (SELECT code_chek FROM chek_nazde_bank where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next
            '--------------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' Two noe_atf values share one lookup against chek_vosoly_moshtary. The OR is
                ' parenthesised so the fiscal-year and range filters apply to both values.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and ( noe_atf='وصول چک' or noe_atf='نقد کردن چک' ) and code_chek not in (SELECT code_chek FROM chek_vosoly_moshtary where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")

            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and  ( noe_atf='وصول چک' or noe_atf='نقد کردن چک' ) and code_chek not in (SELECT code_chek FROM chek_vosoly_moshtary where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

            '---------------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' chek_bargashty here, then chek_vosolshode_shercat and chek_bargashty_shercat,
                ' follow the same cheque pattern, each with its own noe_atf value.
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='برگشت چک' and code_chek not in (SELECT code_chek FROM chek_bargashty where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and  noe_atf='برگشت چک' and code_chek not in (SELECT code_chek FROM chek_bargashty where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

            '--------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='وصول چک-خ' and code_chek not in (SELECT code_chek FROM chek_vosolshode_shercat where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")

            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and  noe_atf='وصول چک-خ' and code_chek not in (SELECT code_chek FROM chek_vosolshode_shercat where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

            '----------------------------------------------------------
            If Form_control_asand_a.RadioButton1.Checked = True Then
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and code_s between @code1 and @code2 and  noe_atf='برگشت چک-خ' and code_chek not in (SELECT code_chek FROM chek_bargashty_shercat where   salmali=@salmali)  order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            Else
                sqladapter.SelectCommand.CommandText = "SELECT code_s,r,sh_atf,noe_atf,code_chek FROM sanad2 where   salmali=@salmali  and  noe_atf='برگشت چک-خ' and code_chek not in (SELECT code_chek FROM chek_bargashty_shercat where   salmali=@salmali) and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s,r "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar5")
            End If
            If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar5").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar5").Rows.Count - 1
                Try
                    DataGridView1.Rows(i).Cells(5).Value = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                    DataGridView1.Rows(i).Cells(6).Value = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    DataGridView1.Rows(i).Cells(7).Value = Val(ds.Tables("anbar5").Rows(i).Item(2).ToString)
                    DataGridView1.Rows(i).Cells(8).Value = Trim(ds.Tables("anbar5").Rows(i).Item(3).ToString)
                Catch ex As Exception

                End Try
            Next

        End If

        If Form_control_asand_a.CheckBox2.Checked = True Then

            ' A fresh command on the same connection replaces the one used above, so the
            ' parameters must be bound again before it runs.
            sqladapter.SelectCommand = New SqlCommand()
            sqladapter.SelectCommand.Connection = Form_voroda.con
            add_params(sqladapter.SelectCommand)
            If Form_control_asand_a.RadioButton1.Checked = True Then
                ' Codes from chek_date_sanad in the range, aliased a, listed into column 1. A code
                ' present several times in that table is listed once per row.
                sqladapter.SelectCommand.CommandText = "SELECT (code_s) as a FROM chek_date_sanad where   salmali=@salmali  and code_s between @code1 and @code2 order by code_s "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar9")
            Else
                ' Date mode keeps the chek_date_sanad codes whose sanad1 header of the same year
                ' falls within the date range.
                sqladapter.SelectCommand.CommandText = "SELECT (code_s) as a FROM chek_date_sanad where   salmali=@salmali  and code_s in (SELECT code_s FROM sanad1 where   salmali=@salmali and date between @date1 and @date2) order by code_s "
                sqladapter.SelectCommand.CommandType = CommandType.Text
                sqladapter.Fill(ds, "anbar9")
            End If
            If ds.Tables("anbar9").Rows.Count > DataGridView1.Rows.Count Then
                For i = 0 To (ds.Tables("anbar9").Rows.Count - 1) - (DataGridView1.Rows.Count)
                    DataGridView1.Rows.Add("")
                Next

            End If
            For i = 0 To ds.Tables("anbar9").Rows.Count - 1
                Try
                    ' This overwrites the empty strings the gap scan left in column 1 on the rows
                    ' it reaches.
                    DataGridView1.Rows(i).Cells(1).Value = Val(ds.Tables("anbar9").Rows(i).Item(0).ToString)
                Catch ex As Exception

                End Try
            Next

        End If
        '--------------------------------
        TextBox10.Text = Form_control_asand_a.TextBox6.Text
        ' These lines copy text from Form_control_asand_a into this form's boxes, pairing them as
        ' written and not by number; for example TextBox9 takes TextBox5 and TextBox3 takes
        ' TextBox9.
        TextBox9.Text = Form_control_asand_a.TextBox5.Text

        TextBox11.Text = Form_control_asand_a.TextBox7.Text
        TextBox13.Text = Form_control_asand_a.TextBox8.Text

        TextBox12.Text = Form_control_asand_a.TextBox12.Text
        TextBox3.Text = Form_control_asand_a.TextBox9.Text
        ' Only this method's reference to the DataSet is released, and the grid keeps the values
        ' already written into it.
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Runs the report once the form has been displayed, so the grid fills while the form is on
    ''' screen.
    ''' </summary>
    Private Sub Form_gozarsh_cotrol_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        data_show1()
    End Sub

    ''' <summary>
    ''' Opens Form_sanada modally on the voucher number in the selected cell. Columns 4, 6, 7 and 8
    ''' are skipped because they hold line numbers, reference numbers and type text. Every other
    ''' column holds a voucher code or nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            If DataGridView1.CurrentCell.ColumnIndex <> 4 And DataGridView1.CurrentCell.ColumnIndex <> 6 And DataGridView1.CurrentCell.ColumnIndex <> 7 And DataGridView1.CurrentCell.ColumnIndex <> 8 Then
                ' Blank or zero cells give a Val of 0 and open nothing. A missing current cell or
                ' a Nothing value raises an exception that the empty Catch discards.
                If Val(DataGridView1.CurrentCell.Value.ToString) > 0 Then
                    ' A cell holding 12 sets TextBox1 to "12" before the dialog opens.
                    Form_sanada.TextBox1.Text = Val(DataGridView1.CurrentCell.Value.ToString)
                    Form_sanada.ShowDialog()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Any listed text box that receives focus passes it straight to the grid, so clicking or
    ''' tabbing cannot bring a caret into these boxes.
    ''' </summary>
    Private Sub TextBox11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter, TextBox2.Enter, TextBox3.Enter, _
    TextBox4.Enter, TextBox5.Enter, TextBox6.Enter, TextBox7.Enter, TextBox8.Enter, _
    TextBox9.Enter, TextBox10.Enter, TextBox11.Enter, TextBox12.Enter, TextBox13.Enter, TextBox16.Enter, _
     TextBox17.Enter
        Me.ActiveControl = DataGridView1


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()

    End Sub

    ''' <summary>
    ''' After confirmation, deletes each sanad1 header of the current fiscal year that has no sanad2
    ''' line in that year, then reruns the report. Unlike the no-lines check in data_show1, it
    ''' ignores the code and date range on Form_control_asand_a.
    ''' </summary>
    Private Sub حذفاسنادخالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حذفاسنادخالیToolStripMenuItem.Click
        ' The delete runs only when the project's message box returns Yes.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اسناد خالی شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim sqlcom As New SqlCommand()
            sqlcom.Connection = Form_voroda.con
            ' Both sides carry the year filter, so a header whose lines all sit under another year
            ' counts as empty and is deleted.
            sqlcom.CommandText = " delete from  sanad1 where   code_s not in (select code_s from sanad2 where  salmali=@salmali) and salmali=@salmali "
            sqlcom.Parameters.AddWithValue("@salmali", codesalmali & "")
            sqlcom.CommandType = CommandType.Text
            ' ExecuteNonQuery needs Form_voroda.con to be open already, unlike the adapter's Fill
            ' calls, and an error here is not caught.
            sqlcom.ExecuteNonQuery()
            ' Rerunning the report clears the grid and repeats each selected check. The deleted
            ' vouchers drop out of column 10 and, when they lay between other numbers, now show as
            ' gaps in column 0.
            data_show1()

        End If
    End Sub

End Class
