' Manages the line items of one record, picked by code_a from TextBox7 and code_g from TextBox1
' and limited to noe 'b', in a grid bound to the g_anbar table. insert2 adds a row to g_anbar2
' once the last grid row is filled in. It then calls db_show, which reloads the grid, maps its
' columns by index to table fields and recomputes the quantity and amount totals. db_show1
' renumbers the r values, loads the header fields and totals into the text boxes and calls
' db_show. sabt1 writes those header fields back to g_anbar1. Every query uses Form_voroda.con and
' puts shartsalmalideh in front of its filter, and the cell indexes read by insert2 must match the
' column mapping set in db_show.
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports calriro.Class_Mohasebat

Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox15 As TextBox

    ''' <summary>
    ''' Must hold at least one row before insert2 runs; its column 13 chooses between the short and
    ''' the extended insert.
    ''' </summary>
    Dim dtp As DataTable
    ''' <summary>
    ''' Pasted as is in front of code_a= in every WHERE clause, so it must be empty or end with a
    ''' connective such as and for the SQL to parse.
    ''' </summary>
    Dim shartsalmalideh As String
    ''' <summary>
    ''' Adds one new line to g_anbar2 only when the user is on the last grid row, in a column that
    ''' finishes the entry, and the required cells hold values; otherwise it does nothing.
    ''' </summary>
    Private Sub insert2()

        ' And binds tighter than Or, so this reads as two whole alternatives. With SystemAvSanad
        ' False, the current column must be 10 or 11 and cells 10 and 11 must be non-zero. With it
        ' True, the column must be 17 or 18 and cells 12 and 13 must be non-zero too. Both need
        ' TextBox10 at zero, the last row and non-blank cells 3, 5 and 9. And and Or do not
        ' short-circuit, so every cell here is read in either case.
        If Fensaro.set_narmafzar.SystemAvSanad = False And Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And
            (DataGridView1.CurrentCell.ColumnIndex = 10 Or DataGridView1.CurrentCell.ColumnIndex = 11) And
            Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" _
            And Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0 _
            Or Fensaro.set_narmafzar.SystemAvSanad = True And Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And
            (DataGridView1.CurrentCell.ColumnIndex = 17 Or DataGridView1.CurrentCell.ColumnIndex = 18) And
            Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" _
            And Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0 _
            And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) <> 0 Then
            Dim com4 As New SqlCommand

            com4.Connection = Form_voroda.con


            ' Column 13 of the first dtp row picks the insert form. False stores only the base
            ' fields; any other value also stores g1 to v22 and the code_h and code_v fields,
            ' taken from grid cells 14 to 31.
            If dtp.Rows(0).Item(13) = False Then


                com4.CommandText = "insert into g_anbar2(salmali,code_g,code_a,r,tadad,mab_v,sh_darkhast,noe,sh_amval)values(@salmali,@code_g,@code_a,@r,@tadad,@mab_v,@sh_darkhast,@noe,@sh_amval)"


                com4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com4.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                com4.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                ' Each new line starts with quantity 1 and a mab_v of 0. r and sh_amval are
                ' whatever max_r and max_shamval return when the parameter is added.
                com4.Parameters.AddWithValue("@r", max_r())
                com4.Parameters.AddWithValue("@tadad", 1)
                com4.Parameters.AddWithValue("@mab_v", 0)

                com4.Parameters.AddWithValue("@sh_darkhast", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                com4.Parameters.AddWithValue("@noe", "b")

                com4.Parameters.AddWithValue("@sh_amval", max_shamval())

            Else


                com4.CommandText = "insert into g_anbar2(salmali,code_g,code_a,r,tadad,mab_v,sh_darkhast,noe,sh_amval,g1, k1, m1, t11, t21, v11, v21, g2, k2, m2, t12, t22, v12, v22, code_h1,  code_v1, code_h2, code_v2)values(@salmali,@code_g,@code_a,@r,@tadad,@mab_v,@sh_darkhast,@noe,@sh_amval,@g1, @k1, @m1, @t11, @t21, @v11, @v21, @g2, @k2, @m2, @t12, @t22, @v12, @v22, @code_h1,  @code_v1, @code_h2, @code_v2)"


                com4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com4.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                com4.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                com4.Parameters.AddWithValue("@r", max_r())
                com4.Parameters.AddWithValue("@tadad", 1)
                com4.Parameters.AddWithValue("@mab_v", 0)

                com4.Parameters.AddWithValue("@sh_darkhast", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                com4.Parameters.AddWithValue("@noe", "b")

                com4.Parameters.AddWithValue("@sh_amval", max_shamval())

                ' Cells 18 to 31 and 14 to 17 follow the DataPropertyName order set in db_show, so
                ' moving a grid column there changes which value lands in each field.
                com4.Parameters.AddWithValue("@g1", DataGridView1.CurrentRow.Cells(18).Value.ToString)
                com4.Parameters.AddWithValue("@k1", DataGridView1.CurrentRow.Cells(19).Value.ToString)
                com4.Parameters.AddWithValue("@m1", DataGridView1.CurrentRow.Cells(20).Value.ToString)
                com4.Parameters.AddWithValue("@t11", DataGridView1.CurrentRow.Cells(21).Value.ToString)
                com4.Parameters.AddWithValue("@t21", DataGridView1.CurrentRow.Cells(22).Value.ToString)
                com4.Parameters.AddWithValue("@v11", DataGridView1.CurrentRow.Cells(23).Value.ToString)
                com4.Parameters.AddWithValue("@v21", DataGridView1.CurrentRow.Cells(24).Value.ToString)
                com4.Parameters.AddWithValue("@g2", DataGridView1.CurrentRow.Cells(25).Value.ToString)
                com4.Parameters.AddWithValue("@k2", DataGridView1.CurrentRow.Cells(26).Value.ToString)
                com4.Parameters.AddWithValue("@m2", DataGridView1.CurrentRow.Cells(27).Value.ToString)
                com4.Parameters.AddWithValue("@t12", DataGridView1.CurrentRow.Cells(28).Value.ToString)
                com4.Parameters.AddWithValue("@t22", DataGridView1.CurrentRow.Cells(29).Value.ToString)
                com4.Parameters.AddWithValue("@v12", DataGridView1.CurrentRow.Cells(30).Value.ToString)
                com4.Parameters.AddWithValue("@v22", DataGridView1.CurrentRow.Cells(31).Value.ToString)
                com4.Parameters.AddWithValue("@code_h1", DataGridView1.CurrentRow.Cells(14).Value.ToString)
                com4.Parameters.AddWithValue("@code_v1", DataGridView1.CurrentRow.Cells(15).Value.ToString)
                com4.Parameters.AddWithValue("@code_h2", DataGridView1.CurrentRow.Cells(16).Value.ToString)
                com4.Parameters.AddWithValue("@code_v2", DataGridView1.CurrentRow.Cells(17).Value.ToString)


            End If

            ' Runs on Form_voroda.con as it stands, so the connection must already be open.
            com4.ExecuteNonQuery()

            ' Reloading rebinds the grid and drops the current cell. Focus is then put on the
            ' first cell of the last row so entry goes on there.
            db_show()
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)

        End If

    End Sub

    ''' <summary>
    ''' Compacts this record's r numbers, loads the header fields, totals and six t boxes, and
    ''' refreshes the grid.
    ''' </summary>
    Public Sub db_show1()
        Dim dt As New DataTable

        Try
            ' Distinct r values are renumbered in ascending order to 1, 2, 3 and so on. For
            ' example, r values 2, 5 and 9 become 1, 2 and 3, and rows that shared an r still
            ' share the new one.
            dt = objDbfunctions.FunQry("SELECT DISTINCT r FROM  g_anbar2 (nolock) where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b' order by r", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1


                    Dim com4 As New SqlCommand
                    com4.Connection = Form_voroda.con
                    ' The old r is written into the SQL text while the new one is a parameter, so
                    ' each pass moves every row with that r at once.
                    com4.CommandText = " update  g_anbar2 set r=@r  where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  " & " and  noe='b' and r=" & Val(dt.Rows(i).Item(0).ToString)
                    com4.CommandType = CommandType.Text

                    com4.Parameters.AddWithValue("@r", i + 1)

                    com4.ExecuteNonQuery()

                Next

                ' An aggregate without GROUP BY returns one row even when nothing matches, and its
                ' nulls become empty strings. TextBox4 gets sum(mab_v) here, but the block below
                ' replaces it with sum(mab_k).
                dt = objDbfunctions.FunQry("SELECT min(date),sum(mab_v),sum(tadad),min(sabt), min(sharh) as sharh,min(code_s ) as code_s" & " FROM  g_anbar (nolock) where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    TextBox2.Text = Trim(dt.Rows(0).Item(0).ToString)
                    TextBox5.Text = Trim(dt.Rows(0).Item(2).ToString)
                    TextBox10.Text = Trim(dt.Rows(0).Item(3).ToString)
                    TextBox4.Text = Trim(dt.Rows(0).Item(1).ToString)

                    TextBox15.Text = Trim(dt.Rows(0).Item(4).ToString)
                    TextBox9.Text = Trim(dt.Rows(0).Item("code_s").ToString)

                    ' db_show also sets TextBox5 and TextBox4, and the blocks below set them once
                    ' more.
                    db_show()
                End If

            End If


        Catch ex As Exception

        End Try
        ' Any exception in the block above is dropped and leaves the boxes as they were, and these
        ' totals still run. Quantity is rounded to two decimals and the mab_k total to a whole
        ' number; a failing query or rounding blanks the box.
        Try
            TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and  noe='b'", ClsFunction.DataType.Desimal), 2)

        Catch ex As Exception
            TextBox5.Text = ""

        End Try
        Try

            TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and  noe='b'", ClsFunction.DataType.Desimal))

        Catch ex As Exception
            TextBox4.Text = ""
        End Try
        ' This query sits outside any Try, so a failure here reaches the caller. Val turns each
        ' header value into a number, so 1250.50 shows as 1250.5. With no header row, all six
        ' boxes are cleared.
        dt = objDbfunctions.FunQry("SELECT DAf, MAf, DKa, MKa, DAz, MAz  FROM  g_anbar1  where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t1.Text = Val(dt.Rows(0).Item(0).ToString)
            t2.Text = Val(dt.Rows(0).Item(1).ToString)
            t3.Text = Val(dt.Rows(0).Item(2).ToString)
            t4.Text = Val(dt.Rows(0).Item(3).ToString)
            t5.Text = Val(dt.Rows(0).Item(4).ToString)
            t6.Text = Val(dt.Rows(0).Item(5).ToString)
        Else
            t1.Text = ""
            t2.Text = ""
            t3.Text = ""
            t4.Text = ""
            t5.Text = ""
            t6.Text = ""
        End If


    End Sub


    ''' <summary>
    ''' Rebinds DataGridView1 to this record's g_anbar rows ordered by r and refreshes the quantity
    ''' and amount totals.
    ''' </summary>
    Public Sub db_show()
        Try
            ' If a pending edit cannot be committed, the grid stays bound to the old data and the
            ' totals are not refreshed.
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        ' Clearing DataSource first drops the old binding before the new table and column mapping
        ' are applied.
        DataGridView1.DataSource = Nothing
        Dim dt As New DataTable

        dt = objDbfunctions.FunQry("SELECT *   FROM  g_anbar (nolock) where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b'   order by r ", ClsFunction.DataType.DataTable)


        ' Columns are addressed by index 0 to 32, so at least 33 must already exist; turning off
        ' auto-generation keeps the table's own columns from being added.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt

        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_gKh"
        DataGridView1.Columns(2).DataPropertyName = "rKh"
        DataGridView1.Columns(3).DataPropertyName = "code_k"
        DataGridView1.Columns(4).DataPropertyName = "name2"
        DataGridView1.Columns(5).DataPropertyName = "sh_darkhast"
        DataGridView1.Columns(6).DataPropertyName = "sh_amval"
        DataGridView1.Columns(7).DataPropertyName = "havale_moshatgim"
        DataGridView1.Columns(8).DataPropertyName = "vahad"
        ' Uses the N standard format, with digit counts from TadadAshar and TadadMablagVahed. With
        ' TadadAshar 2, a quantity of 1234.5 shows as 1,234.50.
        DataGridView1.Columns(9).DefaultCellStyle.Format = "N" & TadadAshar
        DataGridView1.Columns(10).DefaultCellStyle.Format = "N" & TadadMablagVahed
        DataGridView1.Columns(9).DataPropertyName = "tadad"
        DataGridView1.Columns(10).DataPropertyName = "mab_v"
        DataGridView1.Columns(11).DataPropertyName = "mab_k"
        DataGridView1.Columns(12).DataPropertyName = "code_g_k"
        DataGridView1.Columns(13).DataPropertyName = "code_m_k"

        DataGridView1.Columns(14).DataPropertyName = "code_h1"
        DataGridView1.Columns(15).DataPropertyName = "code_v1"
        DataGridView1.Columns(16).DataPropertyName = "code_h2"
        DataGridView1.Columns(17).DataPropertyName = "code_v2"


        DataGridView1.Columns(18).DataPropertyName = "g1"
        DataGridView1.Columns(19).DataPropertyName = "k1"
        DataGridView1.Columns(20).DataPropertyName = "m1"
        DataGridView1.Columns(21).DataPropertyName = "t11"
        DataGridView1.Columns(22).DataPropertyName = "t21"
        DataGridView1.Columns(23).DataPropertyName = "v11"
        DataGridView1.Columns(24).DataPropertyName = "v21"

        DataGridView1.Columns(25).DataPropertyName = "g2"
        DataGridView1.Columns(26).DataPropertyName = "k2"
        DataGridView1.Columns(27).DataPropertyName = "m2"
        DataGridView1.Columns(28).DataPropertyName = "t12"
        DataGridView1.Columns(29).DataPropertyName = "t22"
        DataGridView1.Columns(30).DataPropertyName = "v12"
        DataGridView1.Columns(31).DataPropertyName = "v22"
        DataGridView1.Columns(32).DataPropertyName = "salmaliKh"

        ' Binding selects the first cell by default; unselecting it leaves no cell highlighted
        ' after a reload.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        Try
            ' code_g is compared as a quoted string in these totals, while the grid query compares
            ' it as a number.
            TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and  noe='b' and code_g='" & Val(TextBox1.Text) & "' ", ClsFunction.DataType.Desimal), 2)

        Catch ex As Exception
            TextBox5.Text = ""

        End Try
        Try

            TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  noe='b' and code_g='" & Val(TextBox1.Text) & "' ", ClsFunction.DataType.Desimal))

        Catch ex As Exception
            TextBox4.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Writes the header fields from the text boxes back to every g_anbar1 row for this code_g,
    ''' code_a and noe 'b'. If no row matches, nothing is stored, since there is no insert.
    ''' </summary>
    Private Sub sabt1()
        ' A mismatch between TextBox1 and TextBox22 after trimming ends the method without writing
        ' anything.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

            Exit Sub
        Else
            If TextBox1.Text <> "" Then


                Dim com4 As New SqlCommand

                com4.Connection = Form_voroda.con

                com4.CommandText = " update g_anbar1 set code_dy=@code_dy,date=@date,sum_k=@sum_k,sharh=@sharh,noe=@noe, DAf=@DAf, MAf=@MAf, DKa=@DKa, MKa=@MKa, DAz=@DAz, MAz=@MAz where code_g=@code_g and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "    and noe='b'"
                com4.CommandType = CommandType.Text


                com4.Parameters.AddWithValue("@date", Trim(TextBox2.Text))

                ' Thousands separators are stripped because Val stops at the first comma:
                ' Val("1,250,000") is 1, while Val("1250000") is 1250000. The same holds for t1 to
                ' t6.
                com4.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))

                com4.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))

                com4.Parameters.AddWithValue("@noe", "b")
                com4.Parameters.AddWithValue("@DAf", Val(Replace(t1.Text, ",", "")))
                com4.Parameters.AddWithValue("@MAf", Val(Replace(t2.Text, ",", "")))
                com4.Parameters.AddWithValue("@DKa", Val(Replace(t3.Text, ",", "")))
                com4.Parameters.AddWithValue("@MKa", Val(Replace(t4.Text, ",", "")))
                com4.Parameters.AddWithValue("@DAz", Val(Replace(t5.Text, ",", "")))
                com4.Parameters.AddWithValue("@MAz", Val(Replace(t6.Text, ",", "")))
                ' code_dy comes from Classfrm.code_dy. code_g is passed as the text of TextBox1,
                ' while code_a is written into the SQL as a number.
                com4.Parameters.AddWithValue("@code_dy", Classfrm.code_dy)
                com4.Parameters.AddWithValue("@code_g", TextBox1.Text)

                com4.ExecuteNonQuery()
            End If

        End If
    End Sub
End Class
