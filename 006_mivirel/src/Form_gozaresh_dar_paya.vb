' Builds a grid of receipt or payment voucher numbers that match several checks, reading every
' filter from the controls of Form_contorl_dar_pay and querying through the connection held by
' Form_voroda. When the form is shown, the selected tab of Form_moro_daryaft_pardakhta picks
' data_show1 (daryaft tables) or data_show2 (pardakht tables). Both use add_params for the query
' values and first_code to start the number-gap scan. Each ticked check box runs its own query and
' writes its results down its own grid columns from row 0, adding blank rows when the list is
' longer than the grid. A grid row can therefore mix unrelated items, and each column must be read
' on its own. A context menu item then opens the voucher whose number is in the current cell.
Imports System.Data.SqlClient
Public Class Form_gozaresh_dar_paya

    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    ''' <summary>
    ''' Adds the same five parameters to any command, so every query text below can use any of them.
    ''' Val turns the code-range text into a number first: "12abc" gives "12", and empty or
    ''' non-numeric text gives "0". Concatenating "" turns a Nothing codesalmali into an empty
    ''' string. The date texts are only trimmed, not parsed.
    ''' </summary>
    Private Sub add_params(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", codesalmali & "")
        cmd.Parameters.AddWithValue("@az_code", CStr(Val(Form_contorl_dar_pay.TextBox1.Text)))
        cmd.Parameters.AddWithValue("@ta_code", CStr(Val(Form_contorl_dar_pay.TextBox2.Text)))
        cmd.Parameters.AddWithValue("@az_date", Trim(Form_contorl_dar_pay.TextBox3.Text))
        cmd.Parameters.AddWithValue("@ta_date", Trim(Form_contorl_dar_pay.TextBox4.Text))
    End Sub

    ''' <summary>
    ''' First number of the missing-number list: the start of the code range, or the first stored
    ''' code in anbar2 when the date range is used.
    ''' </summary>
    Private Function first_code(ByVal ds As DataSet) As Integer
        ' In code-range mode the scan starts at the typed start code, raised to 1 if it is 0 or
        ' negative: "0" gives 1 and "7" gives 7.
        If Form_contorl_dar_pay.RadioButton1.Checked = True Then Return Math.Max(1, CInt(Val(Form_contorl_dar_pay.TextBox1.Text)))
        ' anbar2 is ordered by code, so row 0 holds the lowest stored code in the date range, and
        ' gaps before it are not reported in date mode.
        If ds.Tables("anbar2").Rows.Count > 0 Then Return CInt(Val(ds.Tables("anbar2").Rows(0).Item(0).ToString))
        ' With no stored codes the start is 1. The max query then returns NULL, whose text gives
        ' Val 0, so the scan loop from 1 to 0 does not run.
        Return 1
    End Function

    ''' <summary>
    ''' Fills the grid for receipts from daryaft1, daryaft2, chek_sabt_daryaft and
    ''' chek_date_daryaft, with RadioButton1 choosing between the code range and the date range in
    ''' every section. One dataset collects every result table by name, and each section writes only
    ''' its own columns, so the check boxes can be ticked in any combination.
    ''' </summary>
    Private Sub data_show1()
        ' Clear throws if the grid is still data-bound. That error is ignored, and DataSource is
        ' set to Nothing below so Rows.Add can be used.
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim k As New DataGridViewCellStyle()
        k.Alignment = DataGridViewContentAlignment.BottomRight
        Dim k1 As New DataGridViewCellStyle()
        k1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = k1
        DataGridView1.DataSource = Nothing

        Dim adptr As SqlDataAdapter
        Dim ds As DataSet

        adptr = New SqlDataAdapter()
        ds = New DataSet()
        ' One command is reused by the first four sections: only CommandText changes, and the
        ' parameters added here stay attached.
        adptr.SelectCommand = New SqlCommand
        ' Fill opens this connection itself when it is closed and leaves it in the state it found
        ' it.
        adptr.SelectCommand.Connection = Form_voroda.con
        add_params(adptr.SelectCommand)

        ' lamp is the read position in the sorted anbar2 list, and halghe is the number currently
        ' being checked.
        Dim lamp As Integer = 0
        Dim halghe As Integer = 1
        Dim er As Integer = 0

        If Form_contorl_dar_pay.CheckBox1.Checked = True Then
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                ' anbar1 always gets exactly one row, because max over no rows yields NULL rather
                ' than an empty result.
                adptr.SelectCommand.CommandText = "SELECT max(code_d) FROM daryaft1 where  salmali=@salmali and  code_d between @az_code and @ta_code"

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar1")

                ' The ascending order is needed by the gap scan, which walks this list with a
                ' single index.
                adptr.SelectCommand.CommandText = "SELECT code_d FROM daryaft1 where   salmali=@salmali and  code_d between @az_code and @ta_code order by code_d "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar2")
            Else

                adptr.SelectCommand.CommandText = "SELECT max(code_d) FROM daryaft1 where  salmali=@salmali and  date between @az_date and @ta_date"

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar1")

                adptr.SelectCommand.CommandText = "SELECT code_d FROM daryaft1 where   salmali=@salmali and  date between @az_date and @ta_date order by code_d "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar2")

            End If


            ' Walks every number from first_code up to the largest stored code and adds the ones
            ' absent from anbar2 to column 0. Example: stored codes 3, 4, 6 in range 1 to 10 give
            ' max 6. 1 and 2 are added, 3 and 4 move lamp to 2, 5 is added, 6 moves lamp to 3, and
            ' the loop ends without reading past the list.
            For i1 As Integer = first_code(ds) To CInt(Val(ds.Tables("anbar1").Rows(0).Item(0).ToString))

                halghe = i1


                ' A match means the number exists, so the index moves to the next stored code;
                ' otherwise the number is a gap and lamp stays put.
                If halghe = Val(ds.Tables("anbar2").Rows(lamp).Item(0).ToString) Then
                    lamp += 1
                Else

                    ' Column 0 gets the missing number and column 1 an empty string; later
                    ' sections overwrite other cells in these same rows.
                    DataGridView1.Rows.Add(halghe, "")

                End If
            Next

        End If


        ' Lists receipts whose vaghe_nagde is 0 or NULL and whose code has no row in daryaft2,
        ' writing the codes into column 7.
        If Form_contorl_dar_pay.CheckBox8.Checked = True Then
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                adptr.SelectCommand.CommandText = "SELECT code_d FROM daryaft1 where   salmali=@salmali and code_d between @az_code and @ta_code and (vaghe_nagde = 0 or vaghe_nagde is null)  and  code_d not in (SELECT code_d FROM daryaft2 where   salmali=@salmali) and code_d between @az_code and @ta_code order by code_d  "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar3")
            Else
                adptr.SelectCommand.CommandText = "SELECT code_d FROM daryaft1 where   salmali=@salmali and date between @az_date and @ta_date and (vaghe_nagde = 0 or vaghe_nagde is null)   and code_d not in (SELECT code_d FROM daryaft2 where   salmali=@salmali) order by code_d  "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar3")
            End If

            ' Grows the grid so it has at least as many rows as results. With 3 rows and 5
            ' results, the loop runs for i = 0 to 1 and adds 2 blank rows.
            If ds.Tables("anbar3").Rows.Count > DataGridView1.Rows.Count Then
                For i As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")
                Next
            End If

            ' Result i goes to row i, whatever earlier sections put in that row. An error on any
            ' cell is swallowed and the loop moves on.
            For i As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1
                Try
                    DataGridView1.Rows.Item(i).Cells(7).Value() = Val(ds.Tables("anbar3").Rows(i).Item(0).ToString)

                Catch ex As Exception

                End Try
            Next
        End If

        ' Lists daryaft2 rows whose mab_chek is 0, ordered by code and r; column 2 gets the code
        ' and column 3 the r value. In date mode the range is applied through the daryaft1 codes
        ' that fall in it.
        If Form_contorl_dar_pay.CheckBox4.Checked = True Then

            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                adptr.SelectCommand.CommandText = "SELECT code_d,r FROM daryaft2 where   salmali=@salmali and( mab_chek=0  ) and code_d between @az_code and @ta_code order by code_d,r "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar4")
            Else
                adptr.SelectCommand.CommandText = "SELECT code_d,r FROM daryaft2 where   salmali=@salmali and(  mab_chek=0 ) and code_d in (SELECT code_d FROM daryaft1 where   salmali=@salmali and date between @az_date and @ta_date) order by code_d,r "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar4")

            End If


            If ds.Tables("anbar4").Rows.Count > DataGridView1.Rows.Count Then
                For i As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")
                Next
            End If
            For i As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1


                Try
                    DataGridView1.Rows.Item(i).Cells(2).Value() = Val(ds.Tables("anbar4").Rows(i).Item(0).ToString)
                    DataGridView1.Rows.Item(i).Cells(3).Value() = Val(ds.Tables("anbar4").Rows(i).Item(1).ToString)

                Catch ex As Exception

                End Try
            Next
        End If

        ' Lists receipts whose sanad is neither '0' nor NULL and whose code is absent from
        ' chek_sabt_daryaft. Column 4 gets the code and column 5 the sanad read through Val, so
        ' non-numeric text becomes 0. With no ORDER BY, row order is whatever the server returns.
        If Form_contorl_dar_pay.CheckBox5.Checked = True Then

            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                adptr.SelectCommand.CommandText = "SELECT code_d,sanad as a FROM daryaft1 where   salmali=@salmali  and code_d between @az_code and @ta_code and sanad<>'0' and sanad is not null and code_d not in (SELECT code_d as a1 FROM chek_sabt_daryaft where   salmali=@salmali)   "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar5")

            Else
                adptr.SelectCommand.CommandText = "SELECT code_d,sanad as a FROM daryaft1 where   salmali=@salmali   and sanad<>'0' and sanad is not null  and date between @az_date and @ta_date and code_d not in (SELECT code_d as a1 FROM chek_sabt_daryaft where   salmali=@salmali) "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar5")

            End If


            If ds.Tables("anbar5").Rows.Count > 0 Then
                If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                    For i As Integer = 0 To ds.Tables("anbar5").Rows.Count - 1 - DataGridView1.Rows.Count
                        DataGridView1.Rows.Add("")
                    Next
                End If
                For i As Integer = 0 To ds.Tables("anbar5").Rows.Count - 1
                    Try
                        DataGridView1.Rows.Item(i).Cells(4).Value() = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                        DataGridView1.Rows.Item(i).Cells(5).Value() = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    Catch ex As Exception

                    End Try


                Next
            End If
        End If


        ' Lists codes found in chek_date_daryaft into column 1. A new command is built here with
        ' the same connection and parameters, so this section does not rely on the command used
        ' above.
        If Form_contorl_dar_pay.CheckBox2.Checked = True Then
            adptr.SelectCommand = New SqlCommand
            adptr.SelectCommand.Connection = Form_voroda.con
            add_params(adptr.SelectCommand)
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then

                adptr.SelectCommand.CommandText = "SELECT (code_d) as a FROM chek_date_daryaft where   salmali=@salmali  and code_d between @az_code and @ta_code order by code_d "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar9")
            Else
                adptr.SelectCommand.CommandText = "SELECT (code_d) as a FROM chek_date_daryaft where   salmali=@salmali  and code_d in (SELECT code_d FROM daryaft1 where   salmali=@salmali and date between @az_date and @ta_date) order by code_d  "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar9")
            End If

            If ds.Tables("anbar9").Rows.Count > 0 Then
                If ds.Tables("anbar9").Rows.Count > DataGridView1.Rows.Count Then
                    For i As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1 - DataGridView1.Rows.Count
                        DataGridView1.Rows.Add("")
                    Next
                End If

                For i As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1
                    Try
                        DataGridView1.Rows.Item(i).Cells(1).Value() = Val(ds.Tables("anbar9").Rows(i).Item(0).ToString)
                    Catch ex As Exception

                    End Try
                Next
            End If
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Same layout and sections as data_show1, but over pardakht1, pardakht2, pardakht3,
    ''' chek_sabt_pardakht and chek_date_pardakht, keyed by code_p. The grid columns carry the same
    ''' meaning in both, which the menu handler relies on because it tests only column indexes.
    ''' </summary>
    Private Sub data_show2()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim k As New DataGridViewCellStyle()
        k.Alignment = DataGridViewContentAlignment.BottomRight
        Dim k1 As New DataGridViewCellStyle()
        k1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = k1
        DataGridView1.DataSource = Nothing
        Dim adptr As SqlDataAdapter
        Dim ds As DataSet
        adptr = New SqlDataAdapter()
        ds = New DataSet()
        adptr.SelectCommand = New SqlCommand
        adptr.SelectCommand.Connection = Form_voroda.con
        add_params(adptr.SelectCommand)
        Dim lamp As Integer = 0
        Dim halghe As Integer = 1
        Dim er As Integer = 0

        If Form_contorl_dar_pay.CheckBox1.Checked = True Then
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                adptr.SelectCommand.CommandText = "SELECT max(code_p) FROM pardakht1 where  salmali=@salmali and  code_p between @az_code and @ta_code"
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar1")
                adptr.SelectCommand.CommandText = "SELECT code_p FROM pardakht1 where   salmali=@salmali and  code_p between @az_code and @ta_code order by code_p "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar2")
            Else
                adptr.SelectCommand.CommandText = "SELECT max(code_p) FROM pardakht1 where  salmali=@salmali and  date between @az_date and @ta_date"
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar1")
                adptr.SelectCommand.CommandText = "SELECT code_p FROM pardakht1 where   salmali=@salmali and  date between @az_date and @ta_date order by code_p "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar2")
            End If
            ' Same gap scan as in data_show1: anbar2 must be ordered ascending for the single lamp
            ' index to meet the stored codes in turn.
            For i1 As Integer = first_code(ds) To CInt(Val(ds.Tables("anbar1").Rows(0).Item(0).ToString))
                halghe = i1
                If halghe = Val(ds.Tables("anbar2").Rows(lamp).Item(0).ToString) Then
                    lamp += 1
                Else
                    DataGridView1.Rows.Add(halghe, "")
                End If
            Next
        End If

        ' A payment is listed here only when its code appears in neither pardakht2 nor pardakht3,
        ' besides having vaghe_nagde 0 or NULL.
        If Form_contorl_dar_pay.CheckBox8.Checked = True Then
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                adptr.SelectCommand.CommandText = "SELECT code_p FROM pardakht1 where   salmali=@salmali and code_p between @az_code and @ta_code and (vaghe_nagde = 0 or vaghe_nagde is null)    and code_p not in (SELECT code_p FROM pardakht2 where   salmali=@salmali) and code_p between @az_code and @ta_code  and code_p not in (SELECT code_p FROM pardakht3 where   salmali=@salmali) and code_p between @az_code and @ta_code order by code_p  "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar3")
            Else
                adptr.SelectCommand.CommandText = "SELECT code_p FROM pardakht1 where   salmali=@salmali and date between @az_date and @ta_date and (vaghe_nagde = 0 or vaghe_nagde is null)    and code_p not in (SELECT code_p FROM pardakht2 where   salmali=@salmali) and code_p not in (SELECT code_p FROM pardakht3 where   salmali=@salmali)  order by code_p  "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar3")
            End If
            If ds.Tables("anbar3").Rows.Count > DataGridView1.Rows.Count Then
                For i As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")
                Next
            End If
            For i As Integer = 0 To ds.Tables("anbar3").Rows.Count - 1
                Try
                    DataGridView1.Rows.Item(i).Cells(7).Value() = Val(ds.Tables("anbar3").Rows(i).Item(0).ToString)
                Catch ex As Exception
                End Try
            Next
        End If

        If Form_contorl_dar_pay.CheckBox4.Checked = True Then
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                ' Joins pardakht2 rows with mab_chek 0 and pardakht3 rows whose entakhab is the
                ' text 'false'. UNION drops repeated (code_p, r) pairs, and with no ORDER BY the
                ' order is whatever the server returns, unlike the sorted receipt query.
                adptr.SelectCommand.CommandText = "SELECT code_p,r FROM pardakht2 where   salmali=@salmali and( mab_chek=0  ) and code_p between @az_code and @ta_code  union   SELECT code_p,r FROM pardakht3 where   salmali=@salmali and( entakhab = 'false'  ) and code_p between @az_code and @ta_code "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar4")
            Else
                adptr.SelectCommand.CommandText = "SELECT code_p,r FROM pardakht2 where   salmali=@salmali and(  mab_chek=0 ) and code_p in (SELECT code_p FROM pardakht1 where   salmali=@salmali and date between @az_date and @ta_date)   union   SELECT code_p,r FROM pardakht3 where   salmali=@salmali and  (entakhab = 'false'  ) and code_p in (SELECT code_p FROM pardakht1 where   salmali=@salmali and date between @az_date and @ta_date)  "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar4")
            End If


            If ds.Tables("anbar4").Rows.Count > DataGridView1.Rows.Count Then
                For i As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1 - DataGridView1.Rows.Count
                    DataGridView1.Rows.Add("")
                Next
            End If
            For i As Integer = 0 To ds.Tables("anbar4").Rows.Count - 1


                Try
                    DataGridView1.Rows.Item(i).Cells(2).Value() = Val(ds.Tables("anbar4").Rows(i).Item(0).ToString)
                    DataGridView1.Rows.Item(i).Cells(3).Value() = Val(ds.Tables("anbar4").Rows(i).Item(1).ToString)

                Catch ex As Exception

                End Try
            Next
        End If

        ' Same test as the receipt version: sanad neither '0' nor NULL and code absent from
        ' chek_sabt_pardakht, with the code going to column 4 and the sanad, through Val, to
        ' column 5.
        If Form_contorl_dar_pay.CheckBox5.Checked = True Then
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then

                adptr.SelectCommand.CommandText = "SELECT code_p,sanad as a FROM pardakht1 where   salmali=@salmali  and code_p between @az_code and @ta_code and sanad<>'0' and sanad is not null and code_p not in (SELECT code_p as a1 FROM chek_sabt_pardakht where   salmali=@salmali)   "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar5")
            Else
                adptr.SelectCommand.CommandText = "SELECT code_p,sanad as a FROM pardakht1 where   salmali=@salmali   and sanad<>'0' and sanad is not null  and date between @az_date and @ta_date and code_p not in (SELECT code_p as a1 FROM chek_sabt_pardakht where   salmali=@salmali) "

                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar5")
            End If


            If ds.Tables("anbar5").Rows.Count > 0 Then
                If ds.Tables("anbar5").Rows.Count > DataGridView1.Rows.Count Then
                    For i As Integer = 0 To ds.Tables("anbar5").Rows.Count - 1 - DataGridView1.Rows.Count
                        DataGridView1.Rows.Add("")
                    Next
                End If
                For i As Integer = 0 To ds.Tables("anbar5").Rows.Count - 1
                    Try
                        DataGridView1.Rows.Item(i).Cells(4).Value() = Val(ds.Tables("anbar5").Rows(i).Item(0).ToString)
                        DataGridView1.Rows.Item(i).Cells(5).Value() = Val(ds.Tables("anbar5").Rows(i).Item(1).ToString)
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If

        ' Builds a fresh command again and lists codes from chek_date_pardakht into column 1.
        If Form_contorl_dar_pay.CheckBox2.Checked = True Then
            adptr.SelectCommand = New SqlCommand
            adptr.SelectCommand.Connection = Form_voroda.con
            add_params(adptr.SelectCommand)
            If Form_contorl_dar_pay.RadioButton1.Checked = True Then
                adptr.SelectCommand.CommandText = "SELECT (code_p) as a FROM chek_date_pardakht where   salmali=@salmali  and code_p between @az_code and @ta_code order by code_p "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar9")
            Else
                adptr.SelectCommand.CommandText = "SELECT (code_p) as a FROM chek_date_pardakht where   salmali=@salmali  and code_p in (SELECT code_p FROM pardakht1 where   salmali=@salmali and date between @az_date and @ta_date) order by code_p  "
                adptr.SelectCommand.CommandType = CommandType.Text
                adptr.Fill(ds, "anbar9")
            End If
            If ds.Tables("anbar9").Rows.Count > 0 Then
                If ds.Tables("anbar9").Rows.Count > DataGridView1.Rows.Count Then
                    For i As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1 - DataGridView1.Rows.Count
                        DataGridView1.Rows.Add("")
                    Next
                End If
                For i As Integer = 0 To ds.Tables("anbar9").Rows.Count - 1

                    Try
                        DataGridView1.Rows.Item(i).Cells(1).Value() = Val(ds.Tables("anbar9").Rows(i).Item(0).ToString)
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Runs once the form is on screen. The tab selected on Form_moro_daryaft_pardakhta decides
    ''' whether receipts or payments are listed, and any other tab name builds no grid rows.
    ''' Form_contorl_dar_pay must already hold its filters, since every query reads them at this
    ''' point.
    ''' </summary>
    Private Sub Form_gozarsh_cotrol_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem1" Then
            data_show1()
        End If

        If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem2" Then
            data_show2()
        End If

        ' These boxes are copied after the grid is built, so they show that form's values as they
        ' stand now, not anything counted here.
        TextBox6.Text = Form_contorl_dar_pay.TextBox5.Text
        TextBox10.Text = Form_contorl_dar_pay.TextBox8.Text

        TextBox5.Text = Form_contorl_dar_pay.TextBox12.Text
        TextBox3.Text = Form_contorl_dar_pay.TextBox10.Text
        TextBox1.Text = Form_contorl_dar_pay.TextBox9.Text

        TextBox9.Text = Form_contorl_dar_pay.TextBox6.Text

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        Try

            ' Column 0 holds numbers that have no voucher, and columns 3 and 5 are also ignored.
            ' In any other column the cell value is taken as the voucher number. An empty cell
            ' makes Value.ToString throw, and the Catch means nothing opens.
            If DataGridView1.CurrentCell.ColumnIndex = 3 Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' The number goes into TextBox1 of the receipt or payment form, chosen by the same tab
            ' test as the Shown handler. ShowDialog blocks here until that form closes. Val drops
            ' any non-numeric tail of the cell text.
            If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem1" Then
                Form_daryaft_a.TextBox1.Text = Val(DataGridView1.CurrentCell.Value.ToString())
                Form_daryaft_a.ShowDialog()
            End If
            If Form_moro_daryaft_pardakhta.TabControl1.SelectedTab.Name = "TabItem2" Then
                Form_pardakhta.TextBox1.Text = Val(DataGridView1.CurrentCell.Value.ToString())
                Form_pardakhta.ShowDialog()
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Every Enter or Click on these boxes sends focus to the grid, so the boxes show values but
    ''' never keep the caret for typing.
    ''' </summary>
    Private Sub TextBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.Enter, TextBox8.Enter, TextBox8.Click, TextBox17.Click, TextBox16.Enter, TextBox16.Click, TextBox7.Enter, TextBox7.Click, TextBox6.Enter, TextBox6.Click, TextBox5.Enter, TextBox5.Click, TextBox4.Enter, TextBox4.Click, TextBox2.Enter, TextBox2.Click, TextBox10.Enter, TextBox10.Click, TextBox1.Enter, TextBox1.Click, TextBox9.Enter, TextBox9.Click, TextBox3.Enter, TextBox3.Click
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub Form_gozaresh_dar_pay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


End Class
