' Builds a control report over warehouse slips in a grid, picking one of four builders when the
' form is first shown, according to the Name of the selected tab on Form_moro_anbarmval. Each
' builder reads its filters from Form_control_AnbarAmval: the code in TextBox7, codesalmali, and
' either a number range (TextBox1 to TextBox2, when RadioButton1 is checked) or a date range
' (TextBox3 to TextBox4). Four optional sections, switched by CheckBox1, CheckBox8, CheckBox4 and
' CheckBox2, each run their own queries over Form_voroda.con. Each section writes its own grid
' columns (0, 7, 2 and 3, and 1), every list starting at row 0, so one grid row can hold unrelated
' entries from several lists. The context menu then opens the slip form for the selected tab index
' with the value of the current cell.
Imports System.Data.sqlclient

Public Class Form_gozaresh_control_factora
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Runs each time the form is shown. The selected tab's Name picks which builder fills the
    ''' grid, and a Name other than TabItem1 to TabItem4 leaves the grid as it was. The builders run
    ''' before the header boxes are copied, so if a query throws, the five copies below are not
    ''' made.
    ''' </summary>
    Private Sub Form_gozarsh_cotrol_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem1" Then

            data_show1()

        End If
        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem2" Then

            data_show2()
        End If
        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem3" Then

            data_show3()
        End If
        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem4" Then

            data_show4()
        End If
        ' Copies header values from the filter form into this form. Clicking or entering these
        ' boxes moves focus to the grid, so they serve for display only.
        TextBox6.Text = Form_control_AnbarAmval.TextBox5.Text
        TextBox10.Text = Form_control_AnbarAmval.TextBox8.Text
        TextBox3.Text = Form_control_AnbarAmval.TextBox10.Text
        TextBox1.Text = Form_control_AnbarAmval.TextBox9.Text
        TextBox9.Text = Form_control_AnbarAmval.TextBox6.Text
    End Sub
    Private Sub add_params(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", Form_control_AnbarAmval.TextBox7.Text)
        ' If() passes codesalmali unless it is Nothing, in which case the empty string is bound,
        ' so the parameter always carries a value.
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' The dates are sent as trimmed text for the server to compare with the date column. Only
        ' the date-mode queries, used when RadioButton1 is unchecked, reference them.
        cmd.Parameters.AddWithValue("@date1", Trim(Form_control_AnbarAmval.TextBox3.Text))
        cmd.Parameters.AddWithValue("@date2", Trim(Form_control_AnbarAmval.TextBox4.Text))
    End Sub
    ''' <summary>
    ''' First number of a missing-number scan: a number range is scanned from its lower bound (1
    ''' when it is blank); a date range from its lowest slip in anbar2, since lower numbers belong
    ''' to other dates (1 when it holds no slip).
    ''' </summary>
    Private Function first_code(ByVal ds As DataSet) As Integer
        ' Val reads leading digits and gives 0 for blank text, which Math.Max then raises to 1.
        ' For example ' 7' gives 7 and an empty box gives 1.
        If Form_control_AnbarAmval.RadioButton1.Checked = True Then Return Math.Max(1, Val(Form_control_AnbarAmval.TextBox1.Text))
        ' Every anbar2 query orders by code, so row 0 holds the lowest slip number in the date
        ' range.
        If ds.Tables("anbar2").Rows.Count > 0 Then Return Val(ds.Tables("anbar2").Rows(0).Item(0).ToString)
        Return 1
    End Function
    ''' <summary>
    ''' Builds the report for g_anbar1, g_anbar2 and chek_GabzAnbar rows of type noe='a' in the
    ''' chosen salmali. Each checked section adds its own list in a fixed order: missing numbers,
    ''' header codes with no g_anbar2 row, g_anbar2 rows with mab_v 0, and then chek_GabzAnbar
    ''' codes.
    ''' </summary>
    Public Sub data_show1()
        Try
            ' Starts from an empty grid, because every section below writes by row index from row
            ' 0. Any error raised while clearing is ignored.
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        Dim dgstyle As New DataGridViewCellStyle
        dgstyle.Alignment = DataGridViewContentAlignment.BottomRight

        Dim dgstypeS As New DataGridViewCellStyle
        dgstypeS.BackColor = Color.WhiteSmoke
        ' Only the alternating-row colour is applied. The grid is unbound because a data-bound
        ' DataGridView rejects the Rows.Add calls below.
        With DataGridView1
            .AlternatingRowsDefaultCellStyle = dgstypeS
            .DataSource = Nothing

        End With

        ' One adapter and one DataSet serve every section. Each Fill creates a table under its own
        ' name (anbar1, anbar2, anbar3, anbar4, anbar9), so no section reads another section's
        ' rows.
        Dim datacom As New SqlDataAdapter
        Dim ds As New DataSet

        datacom.SelectCommand = New SqlCommand
        ' Fill opens Form_voroda.con itself when the connection is closed, and closes it again
        ' afterwards.
        datacom.SelectCommand.Connection = Form_voroda.con
        add_params(datacom.SelectCommand)
        Dim ii As Integer = 0
        Dim radif As Integer = 1
        ' forosh is the read cursor into the sorted anbar2 list that the missing-number scan
        ' walks.
        Dim forosh As Integer = 0




        ' CheckBox1 section: anbar1 receives the single MAX code in range, and anbar2 receives
        ' every code in range in ascending order. The scan lists the numbers between the start and
        ' that MAX that have no slip.
        If Form_control_AnbarAmval.CheckBox1.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' Number mode writes Val of TextBox1 and TextBox2 into the SQL as quoted literals.
                ' BETWEEN is inclusive at both ends, and a blank upper box gives 0, so a range
                ' such as '10' to '0' matches nothing.
                datacom.SelectCommand.CommandText = "SELECT max(code_g) FROM g_anbar1 where    noe='a' and code_a=@code_a and   salmali=@salmali  and  code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "'"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='a' and code_a=@code_a and   salmali=@salmali  and  code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")
            Else
                ' Date mode runs the same two queries, limited to slips dated from @date1 to
                ' @date2.
                datacom.SelectCommand.CommandText = "SELECT max(code_g) FROM g_anbar1 where    noe='a' and code_a=@code_a and   salmali=@salmali  and  date between @date1 and @date2"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='a' and code_a=@code_a and   salmali=@salmali  and  date between @date1 and @date2 order by code_g "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")
            End If


            Dim maxs As Integer
            ' MAX over no rows yields one NULL row. Its ToString is empty and Val turns that into
            ' 0, so maxs is 0 and the loop, which starts at 1 or higher, does not run.
            maxs = Val(ds.Tables("anbar1").Rows(0).Item(0).ToString)
            Dim mins As Integer = first_code(ds)
            ' Counts from there up to the highest slip number found. Example: codes 1, 2, 4, 7 give
            ' max 7. Numbers 1 and 2 match and move the cursor, 3 is listed, 4 matches, 5 and 6
            ' are listed, and 7 matches.
            For rez As Integer = mins To maxs

                ' anbar2 is sorted and its last value equals maxs, so for distinct whole-number
                ' codes at or above mins, the cursor reaches the last row exactly when rez reaches
                ' maxs.
                If rez = Val(ds.Tables("anbar2").Rows(forosh).Item(0).ToString) Then
                    forosh = forosh + 1
                Else
                    ' Each missing number becomes a new row with the number in column 0 and an
                    ' empty column 1. The empty column 1 is what makes the context-menu action
                    ' ignore these rows.
                    DataGridView1.Rows.Add(rez, "")
                End If
            Next
        End If



        ' CheckBox8 section: lists g_anbar1 codes that have no row with the same code in g_anbar2,
        ' writing them to column 7.
        If Form_control_AnbarAmval.CheckBox8.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' The NOT IN subquery covers every g_anbar2 row of this code_a and salmali
                ' whatever its number. The outer range condition appears twice with the same
                ' bounds.
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='a' and code_a=@code_a and   salmali=@salmali and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' " & _
                 " and code_g not in (SELECT code_g FROM g_anbar2 where     noe='a' and code_a=@code_a and   salmali=@salmali ) and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")
            Else
                ' Date mode selects headers by date, but the subquery is not limited by date, so a
                ' g_anbar2 row with the same code, code_a and salmali counts as present.
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='a' and code_a=@code_a and   salmali=@salmali and date between @date1 and @date2 " & _
                   " and code_g not in (SELECT code_g FROM g_anbar2 where     noe='a' and code_a=@code_a and   salmali=@salmali ) order by code_g  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")
            End If


            ' Grows the grid so every result has a row. With 5 results and 2 existing rows, k runs
            ' from 0 to 2 and adds 3 blank rows.
            If ds.Tables("anbar3").Rows.Count > DataGridView1.Rows.Count Then

                For k As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            ' Result i goes into column 7 of row i, whatever the scan put in that row's other
            ' cells. An error on one row is ignored and the next row is tried.
            For re As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(7).Value = Val(ds.Tables("anbar3").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If

        ' CheckBox4 section: takes g_anbar2 rows whose mab_v is 0, ordered by code and then r. The
        ' code goes to column 2 and r to column 3.
        If Form_control_AnbarAmval.CheckBox4.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                datacom.SelectCommand.CommandText = "SELECT code_g,r FROM g_anbar2 where     noe='a' and code_a=@code_a and   salmali=@salmali  and( mab_v=0  ) and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")
            Else
                ' In date mode a row qualifies when its code_g belongs to a g_anbar1 slip dated
                ' inside the range.
                datacom.SelectCommand.CommandText = "SELECT code_g,r FROM g_anbar2 where     noe='a' and code_a=@code_a and   salmali=@salmali  and(  mab_v=0 ) and code_g in (SELECT code_g FROM g_anbar1 where     noe='a' and code_a=@code_a and   salmali=@salmali and date between @date1 and @date2) order by code_g,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")

            End If


            ' Grows the grid the same way, counting the rows that the earlier sections have
            ' already added.
            If ds.Tables("anbar4").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")
                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1
                Try
                    ' Both cells share one Try, so an error on column 2 also leaves column 3 of
                    ' that row unset.
                    DataGridView1.Rows(re).Cells(2).Value = Val(ds.Tables("anbar4").Rows(re).Item(0).ToString)
                    DataGridView1.Rows(re).Cells(3).Value = Val(ds.Tables("anbar4").Rows(re).Item(1).ToString)
                Catch ex As Exception
                End Try

            Next
        End If



        ' CheckBox2 section: writes chek_GabzAnbar codes to column 1, the column the context-menu
        ' action checks before opening a slip.
        If Form_control_AnbarAmval.CheckBox2.Checked = True Then
            ' Replaces the command used so far with a new one on the same connection, binding the
            ' four parameters again.
            datacom.SelectCommand = New SqlCommand
            datacom.SelectCommand.Connection = Form_voroda.con
            add_params(datacom.SelectCommand)
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                datacom.SelectCommand.CommandText = "SELECT (code_g) as a FROM chek_GabzAnbar where     noe='a' and code_a=@code_a and   salmali=@salmali   and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            Else
                datacom.SelectCommand.CommandText = "SELECT (code_g) as a FROM chek_GabzAnbar where     noe='a' and code_a=@code_a and   salmali=@salmali   and code_g in (SELECT code_g FROM g_anbar1 where     noe='a' and code_a=@code_a and   salmali=@salmali and date between @date1 and @date2) order by code_g"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            End If
            ' Rows added here have an empty column 0 and receive only the chek code.
            If ds.Tables("anbar9").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1
                Try
                    ' Overwrites the empty column 1 that the scan left in its rows. After this,
                    ' row i holds the i-th chek code, and the menu action no longer skips that
                    ' row.
                    DataGridView1.Rows(re).Cells(1).Value = Val(ds.Tables("anbar9").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If

        ds = Nothing

    End Sub
    ''' <summary>
    ''' Same build as data_show1, but over havale_a1, havale_a2 and chek_HavaleAnbar and keyed by
    ''' code_h. The noe='a' and salmali filters and the column layout are unchanged.
    ''' </summary>
    Public Sub data_show2()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        Dim dgstyle As New DataGridViewCellStyle
        dgstyle.Alignment = DataGridViewContentAlignment.BottomRight

        Dim dgstypeS As New DataGridViewCellStyle
        dgstypeS.BackColor = Color.WhiteSmoke
        With DataGridView1
            .AlternatingRowsDefaultCellStyle = dgstypeS
            .DataSource = Nothing

        End With

        Dim datacom As New SqlDataAdapter
        Dim ds As New DataSet

        datacom.SelectCommand = New SqlCommand
        datacom.SelectCommand.Connection = Form_voroda.con
        add_params(datacom.SelectCommand)
        Dim ii As Integer = 0
        Dim radif As Integer = 1
        Dim forosh As Integer = 0


        If Form_control_AnbarAmval.CheckBox1.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' The number range applies to code_h here. A blank TextBox1 still makes the scan
                ' start at 1, through first_code.
                datacom.SelectCommand.CommandText = "SELECT max(code_h) FROM havale_a1 where    noe='a' and code_a=@code_a and   salmali=@salmali  and  code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "'"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='a' and code_a=@code_a and   salmali=@salmali  and  code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")
            Else
                datacom.SelectCommand.CommandText = "SELECT max(code_h) FROM havale_a1 where    noe='a' and code_a=@code_a and   salmali=@salmali  and  date between @date1 and @date2"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='a' and code_a=@code_a and   salmali=@salmali  and  date between @date1 and @date2 order by code_h "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")

            End If

            Dim maxs As Integer
            ' When havale_a1 has no code in range, MAX is NULL, maxs becomes 0 and the scan adds
            ' nothing.
            maxs = Val(ds.Tables("anbar1").Rows(0).Item(0).ToString)
            Dim mins As Integer = first_code(ds)
            ' Example: if the existing codes are 3 and 5 and the scan starts at 1, then 1 and 2
            ' are listed, 3 moves the cursor, 4 is listed and 5 ends the loop.
            For rez As Integer = mins To maxs

                If rez = Val(ds.Tables("anbar2").Rows(forosh).Item(0).ToString) Then
                    forosh = forosh + 1
                Else
                    DataGridView1.Rows.Add(rez, "")
                End If
            Next
        End If



        ' Lists havale_a1 codes with no matching havale_a2 row of the same code_a and salmali,
        ' writing them to column 7.
        If Form_control_AnbarAmval.CheckBox8.Checked = True Then

            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='a' and code_a=@code_a and   salmali=@salmali and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' " & _
                " and code_h not in (SELECT code_h FROM havale_a2 where     noe='a' and code_a=@code_a and   salmali=@salmali ) and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")
            Else
                ' As in data_show1, only the outer query is limited by date.
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='a' and code_a=@code_a and   salmali=@salmali and date between @date1 and @date2 " & _
                   " and code_h not in (SELECT code_h FROM havale_a2 where     noe='a' and code_a=@code_a and   salmali=@salmali ) order by code_h  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")

            End If

            If ds.Tables("anbar3").Rows.Count > DataGridView1.Rows.Count Then

                For k As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(7).Value = Val(ds.Tables("anbar3").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If


        ' Takes havale_a2 rows with mab_v 0, ordered by code_h and then r, filling columns 2 and 3
        ' from row 0.
        If Form_control_AnbarAmval.CheckBox4.Checked = True Then

            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                datacom.SelectCommand.CommandText = "SELECT code_h,r FROM havale_a2 where     noe='a' and code_a=@code_a and   salmali=@salmali  and( mab_v=0  ) and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")
            Else
                datacom.SelectCommand.CommandText = "SELECT code_h,r FROM havale_a2 where     noe='a' and code_a=@code_a and   salmali=@salmali  and(  mab_v=0 ) and code_h in (SELECT code_h FROM havale_a1 where     noe='a' and code_a=@code_a and   salmali=@salmali and date between @date1 and @date2) order by code_h,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")

            End If

            If ds.Tables("anbar4").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(2).Value = Val(ds.Tables("anbar4").Rows(re).Item(0).ToString)
                    DataGridView1.Rows(re).Cells(3).Value = Val(ds.Tables("anbar4").Rows(re).Item(1).ToString)

                Catch ex As Exception
                End Try
            Next
        End If

        ' Fills column 1 with chek_HavaleAnbar codes, using a freshly built command with the same
        ' parameters.
        If Form_control_AnbarAmval.CheckBox2.Checked = True Then
            datacom.SelectCommand = New SqlCommand
            datacom.SelectCommand.Connection = Form_voroda.con
            add_params(datacom.SelectCommand)
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                datacom.SelectCommand.CommandText = "SELECT (code_h) as a FROM chek_HavaleAnbar where     noe='a' and code_a=@code_a and   salmali=@salmali   and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            Else
                ' In date mode a chek row counts when its code_h belongs to a havale_a1 slip dated
                ' in the range.
                datacom.SelectCommand.CommandText = "SELECT (code_h) as a FROM chek_HavaleAnbar where     noe='a' and code_a=@code_a and   salmali=@salmali   and code_h in (SELECT code_h FROM havale_a1 where     noe='a' and code_a=@code_a and   salmali=@salmali and date between @date1 and @date2) order by code_h"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            End If

            If ds.Tables("anbar9").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(1).Value = Val(ds.Tables("anbar9").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If

        ds = Nothing

    End Sub
    Public Sub data_show3()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        Dim dgstyle As New DataGridViewCellStyle
        dgstyle.Alignment = DataGridViewContentAlignment.BottomRight

        Dim dgstypeS As New DataGridViewCellStyle
        dgstypeS.BackColor = Color.WhiteSmoke
        With DataGridView1
            .AlternatingRowsDefaultCellStyle = dgstypeS
            .DataSource = Nothing

        End With

        Dim datacom As New SqlDataAdapter
        Dim ds As New DataSet

        datacom.SelectCommand = New SqlCommand
        datacom.SelectCommand.Connection = Form_voroda.con
        add_params(datacom.SelectCommand)
        Dim ii As Integer = 0
        Dim radif As Integer = 1
        Dim forosh As Integer = 0


        If Form_control_AnbarAmval.CheckBox1.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' Without a salmali condition, MAX and the sorted list cover all salmali values,
                ' so the scan treats their numbers as one sequence.
                datacom.SelectCommand.CommandText = "SELECT max(code_g) FROM g_anbar1 where    noe='b' and code_a=@code_a   and  code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "'"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='b' and code_a=@code_a   and  code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")
            Else
                datacom.SelectCommand.CommandText = "SELECT max(code_g) FROM g_anbar1 where    noe='b' and code_a=@code_a   and  date between @date1 and @date2"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='b' and code_a=@code_a   and  date between @date1 and @date2 order by code_g "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")

            End If

            Dim maxs As Integer
            maxs = Val(ds.Tables("anbar1").Rows(0).Item(0).ToString)
            Dim mins As Integer = first_code(ds)
            For rez As Integer = mins To maxs

                If rez = Val(ds.Tables("anbar2").Rows(forosh).Item(0).ToString) Then
                    forosh = forosh + 1
                Else
                    DataGridView1.Rows.Add(rez, "")
                End If
            Next
        End If



        If Form_control_AnbarAmval.CheckBox8.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' Here the NOT IN subquery is limited only by noe and code_a.
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='b' and code_a=@code_a  and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "'  and code_g not in (SELECT code_g FROM g_anbar2 where     noe='b' and code_a=@code_a  ) and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")
            Else
                datacom.SelectCommand.CommandText = "SELECT code_g FROM g_anbar1 where     noe='b' and code_a=@code_a  and date between @date1 and @date2  and code_g not in (SELECT code_g FROM g_anbar2 where     noe='b' and code_a=@code_a  ) order by code_g  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")

            End If

            If ds.Tables("anbar3").Rows.Count > DataGridView1.Rows.Count Then

                For k As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(7).Value = Val(ds.Tables("anbar3").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If


        If Form_control_AnbarAmval.CheckBox4.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' Takes noe='b' rows with mab_v 0 from g_anbar2, putting the code in column 2 and
                ' r in column 3.
                datacom.SelectCommand.CommandText = "SELECT code_g,r FROM g_anbar2 where     noe='b' and code_a=@code_a   and( mab_v=0  ) and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")
            Else
                datacom.SelectCommand.CommandText = "SELECT code_g,r FROM g_anbar2 where     noe='b' and code_a=@code_a   and(  mab_v=0 ) and code_g in (SELECT code_g FROM g_anbar1 where     noe='b' and code_a=@code_a  and date between @date1 and @date2) order by code_g,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")

            End If

            If ds.Tables("anbar4").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(2).Value = Val(ds.Tables("anbar4").Rows(re).Item(0).ToString)
                    DataGridView1.Rows(re).Cells(3).Value = Val(ds.Tables("anbar4").Rows(re).Item(1).ToString)

                Catch ex As Exception
                End Try

            Next
        End If
        ' chek_GabzAnbar codes of type noe='b' fill column 1, again without a salmali condition.
        If Form_control_AnbarAmval.CheckBox2.Checked = True Then
            datacom.SelectCommand = New SqlCommand
            datacom.SelectCommand.Connection = Form_voroda.con
            add_params(datacom.SelectCommand)
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                datacom.SelectCommand.CommandText = "SELECT (code_g) as a FROM chek_GabzAnbar where     noe='b' and code_a=@code_a    and code_g between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_g  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            Else
                ' In date mode a chek row counts when its code_g belongs to a noe='b' g_anbar1
                ' slip dated in the range.
                datacom.SelectCommand.CommandText = "SELECT (code_g) as a FROM chek_GabzAnbar where     noe='b' and code_a=@code_a    and code_g in (SELECT code_g FROM g_anbar1 where     noe='b' and code_a=@code_a  and date between @date1 and @date2) order by code_g "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            End If

            If ds.Tables("anbar9").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(1).Value = Val(ds.Tables("anbar9").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If

        ds = Nothing
    End Sub
    ''' <summary>
    ''' Same build as data_show2 over havale_a1, havale_a2 and chek_HavaleAnbar for type noe='b'.
    ''' Like data_show3, it has no salmali condition, so codes from every salmali form one sequence.
    ''' </summary>
    Public Sub data_show4()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        Dim dgstyle As New DataGridViewCellStyle
        dgstyle.Alignment = DataGridViewContentAlignment.BottomRight

        Dim dgstypeS As New DataGridViewCellStyle
        dgstypeS.BackColor = Color.WhiteSmoke
        With DataGridView1
            .AlternatingRowsDefaultCellStyle = dgstypeS
            .DataSource = Nothing

        End With

        Dim datacom As New SqlDataAdapter
        Dim ds As New DataSet

        datacom.SelectCommand = New SqlCommand
        datacom.SelectCommand.Connection = Form_voroda.con
        add_params(datacom.SelectCommand)
        Dim ii As Integer = 0
        Dim radif As Integer = 1
        Dim forosh As Integer = 0




        If Form_control_AnbarAmval.CheckBox1.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' Number mode bounds code_h by Val of TextBox1 and TextBox2, inserted as quoted
                ' literals.
                datacom.SelectCommand.CommandText = "SELECT max(code_h) FROM havale_a1 where    noe='b' and code_a=@code_a   and  code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "'"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='b' and code_a=@code_a   and  code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")
            Else
                datacom.SelectCommand.CommandText = "SELECT max(code_h) FROM havale_a1 where    noe='b' and code_a=@code_a   and  date between @date1 and @date2"
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar1")
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='b' and code_a=@code_a   and  date between @date1 and @date2 order by code_h "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar2")
            End If


            Dim maxs As Integer
            maxs = Val(ds.Tables("anbar1").Rows(0).Item(0).ToString)
            Dim mins As Integer = first_code(ds)
            For rez As Integer = mins To maxs

                If rez = Val(ds.Tables("anbar2").Rows(forosh).Item(0).ToString) Then
                    forosh = forosh + 1
                Else
                    DataGridView1.Rows.Add(rez, "")
                End If
            Next
        End If



        If Form_control_AnbarAmval.CheckBox8.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' Takes havale_a1 codes of type noe='b' with no havale_a2 row for the same code_a,
                ' whatever that row's salmali.
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='b' and code_a=@code_a  and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "'  and code_h not in (SELECT code_h FROM havale_a2 where     noe='b' and code_a=@code_a  ) and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")
            Else
                datacom.SelectCommand.CommandText = "SELECT code_h FROM havale_a1 where     noe='b' and code_a=@code_a  and date between @date1 and @date2  and code_h not in (SELECT code_h FROM havale_a2 where     noe='b' and code_a=@code_a  ) order by code_h  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar3")
            End If

            If ds.Tables("anbar3").Rows.Count > DataGridView1.Rows.Count Then

                For k As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(7).Value = Val(ds.Tables("anbar3").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If


        If Form_control_AnbarAmval.CheckBox4.Checked = True Then
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' Takes havale_a2 rows with mab_v 0, putting the code in column 2 and r in column
                ' 3.
                datacom.SelectCommand.CommandText = "SELECT code_h,r FROM havale_a2 where     noe='b' and code_a=@code_a   and( mab_v=0  ) and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")
            Else
                datacom.SelectCommand.CommandText = "SELECT code_h,r FROM havale_a2 where     noe='b' and code_a=@code_a   and(  mab_v=0 ) and code_h in (SELECT code_h FROM havale_a1 where     noe='b' and code_a=@code_a  and date between @date1 and @date2) order by code_h,r "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar4")
            End If

            If ds.Tables("anbar4").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(2).Value = Val(ds.Tables("anbar4").Rows(re).Item(0).ToString)
                    DataGridView1.Rows(re).Cells(3).Value = Val(ds.Tables("anbar4").Rows(re).Item(1).ToString)

                Catch ex As Exception
                End Try

            Next
        End If

        If Form_control_AnbarAmval.CheckBox2.Checked = True Then
            datacom.SelectCommand = New SqlCommand
            datacom.SelectCommand.Connection = Form_voroda.con
            add_params(datacom.SelectCommand)
            If Form_control_AnbarAmval.RadioButton1.Checked = True Then
                ' chek_HavaleAnbar codes of type noe='b' fill column 1, which enables the
                ' context-menu action for those rows.
                datacom.SelectCommand.CommandText = "SELECT (code_h) as a FROM chek_HavaleAnbar where     noe='b' and code_a=@code_a    and code_h between '" & Val(Form_control_AnbarAmval.TextBox1.Text) & "' and '" & Val(Form_control_AnbarAmval.TextBox2.Text) & "' order by code_h  "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            Else
                datacom.SelectCommand.CommandText = "SELECT (code_h) as a FROM chek_HavaleAnbar where     noe='b' and code_a=@code_a   and code_h in (SELECT code_h FROM havale_a1 where     noe='b' and code_a=@code_a  and date between @date1 and @date2) order by code_h "
                datacom.SelectCommand.CommandType = CommandType.Text
                datacom.Fill(ds, "anbar9")

            End If

            If ds.Tables("anbar9").Rows.Count > DataGridView1.Rows.Count Then
                For k As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")

                Next
            End If
            For re As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1
                Try
                    DataGridView1.Rows(re).Cells(1).Value = Val(ds.Tables("anbar9").Rows(re).Item(0).ToString)
                Catch ex As Exception
                End Try

            Next
        End If

        ds = Nothing

    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Every Click and Enter on the listed boxes sends focus straight to the grid, so the boxes
    ''' show values but cannot be typed into.
    ''' </summary>
    Private Sub TextBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Click, TextBox1.Enter, TextBox2.Click, TextBox2.Enter, TextBox3.Click, TextBox3.Enter, TextBox5.Click, TextBox5.Enter, TextBox6.Click, TextBox6.Enter, TextBox7.Click, TextBox7.Enter, TextBox8.Click, TextBox8.Enter, TextBox9.Click, TextBox9.Enter, TextBox10.Click, TextBox10.Enter, TextBox16.Click, TextBox16.Enter, TextBox17.Click, TextBox17.Enter
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Acts only when column 1 of the current row holds text, and only the chek-list section writes
    ''' text there. A missing current row, or any other error, is swallowed, so nothing opens.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        Try
            If Trim(DataGridView1.CurrentRow.Cells(1).Value) = "" Then
                Exit Sub
            End If
            ' Here the tab is matched by SelectedTabIndex, whereas the Shown handler matched it by
            ' Name. Each target form receives code_a from TextBox7 and the value of TextBox13.
            If Form_moro_anbarmval.TabControl1.SelectedTabIndex = 0 Then
                Form_Gabz_Anbar_riyali1.TextBox7.Text = Form_control_AnbarAmval.TextBox7.Text.Trim
                Form_Gabz_Anbar_riyali1.TextBox8.Text = Form_control_AnbarAmval.TextBox13.Text.Trim

                ' The number passed is the current cell's value, which need not be column 1.
                ' Clicking column 7 of a row therefore opens the code listed in that column.
                Form_Gabz_Anbar_riyali1.TextBox1.Text = Trim(DataGridView1.CurrentCell.Value.ToString)

                ' ShowDialog waits until that form closes before the remaining index checks run.
                Form_Gabz_Anbar_riyali1.ShowDialog()
            End If
            If Form_moro_anbarmval.TabControl1.SelectedTabIndex = 1 Then
                Form_Havale_Anbar_riyali.TextBox7.Text = Form_control_AnbarAmval.TextBox7.Text.Trim

                ' The havale forms take the TextBox13 value in their TextBox10, whereas the gabz
                ' forms take it in TextBox8.
                Form_Havale_Anbar_riyali.TextBox10.Text = Form_control_AnbarAmval.TextBox13.Text.Trim
                Form_Havale_Anbar_riyali.TextBox1.Text = Trim(DataGridView1.CurrentCell.Value.ToString)

                Form_Havale_Anbar_riyali.ShowDialog()
            End If


            ' Index 2 opens Form_Gabz_Anbar_riyali_amvalSanad1 with the same three values.
            If Form_moro_anbarmval.TabControl1.SelectedTabIndex = 2 Then
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox7.Text = Form_control_AnbarAmval.TextBox7.Text.Trim
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox8.Text = Form_control_AnbarAmval.TextBox13.Text.Trim
                Form_Gabz_Anbar_riyali_amvalSanad1.TextBox1.Text = Trim(DataGridView1.CurrentCell.Value.ToString)

                Form_Gabz_Anbar_riyali_amvalSanad1.ShowDialog()
            End If
            ' Index 3 opens Form_Havale_Anbar_riyali_amval, filling TextBox7, TextBox10 and
            ' TextBox1 as for index 1.
            If Form_moro_anbarmval.TabControl1.SelectedTabIndex = 3 Then
                Form_Havale_Anbar_riyali_amval.TextBox7.Text = Form_control_AnbarAmval.TextBox7.Text.Trim

                Form_Havale_Anbar_riyali_amval.TextBox10.Text = Form_control_AnbarAmval.TextBox13.Text.Trim
                Form_Havale_Anbar_riyali_amval.TextBox1.Text = Trim(DataGridView1.CurrentCell.Value.ToString)
                Form_Havale_Anbar_riyali_amval.ShowDialog()
            End If
        Catch ex As Exception
        End Try

    End Sub
End Class
