' Form code that shows and saves cheque records for the year held in codesalmali, using the
' connection Form_voroda.con. data_show2 loads one table into DataGridView3 and puts its total
' amount and row count in two text boxes. sabt2 and sabt2_2 each take the current row of one
' editable grid and write it in two steps. First they update a first table by code_chek and year.
' Then they update or insert the row with the same code_chek in a second table. The two writes are
' separate commands, so if the second one throws, the first update stays in place. Each method
' catches its own exceptions and shows the message through Pmsgbox.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports Janus.Windows.GridEX.EditControls
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    ''' <summary>
    ''' Source grid for sabt2_2, which reads cells 1 to 11 of its current row by index.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Source grid for sabt2, which reads cells 1 to 9 of its current row by index.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Shows this fiscal year's cheques already passed on in DataGridView3, with their total amount
    ''' in TextBox7 and their count in TextBox6. Any exception leaves the grid cleared and the text
    ''' boxes as they were, and shows the error message.
    ''' </summary>
    Private Sub data_show2()

        Try
            ' Unbinding first means a failed query below leaves the grid empty rather than showing
            ' rows from an earlier load.
            DataGridView3.DataSource = Nothing
            Dim da1 As New SqlDataAdapter
            Dim ds1 As New DataSet
            da1.SelectCommand = New SqlCommand
            da1.SelectCommand.Connection = Form_voroda.con
            da1.SelectCommand.CommandText = "SELECT *FROM check_avaldore_moshtary_vagozarshode  where salmali=@salmali"
            ' Concatenating with "" turns a Nothing year into an empty string, so the parameter
            ' always carries a string value.
            da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "vahed_kala")
            ' With auto-generation off, the designer's columns are kept and bound by position
            ' below, so the grid must have at least 12 columns or indexing throws and the catch
            ' reports it.
            DataGridView3.AutoGenerateColumns = False
            Dim dataView As DataView = New DataView(ds1.Tables("vahed_kala"))
            ' The view orders rows by the r column, whatever order the SELECT returned them in.
            dataView.Sort = "r"
            DataGridView3.DataSource = dataView
            DataGridView3.Columns(0).DataPropertyName = "r"
            DataGridView3.Columns(1).DataPropertyName = "mablag"
            DataGridView3.Columns(2).DataPropertyName = "sh_chek"
            DataGridView3.Columns(3).DataPropertyName = "date"
            DataGridView3.Columns(4).DataPropertyName = "date_daryaft"
            DataGridView3.Columns(5).DataPropertyName = "sh_jari"
            DataGridView3.Columns(6).DataPropertyName = "name_bank"
            DataGridView3.Columns(7).DataPropertyName = "code_pay"
            DataGridView3.Columns(8).DataPropertyName = "name_pay"
            DataGridView3.Columns(9).DataPropertyName = "code_daryaft"
            DataGridView3.Columns(10).DataPropertyName = "name_daryaft"
            DataGridView3.Columns(11).DataPropertyName = "code_chek"
            ' Only the local reference is dropped; the DataView still holds the filled table, so
            ' the grid keeps its rows.
            ds1 = Nothing
            Try
                ' On an empty grid CurrentCell is Nothing, and this inner Try swallows that so the
                ' totals below are still computed.
                DataGridView3.CurrentCell.Selected = False
            Catch aex As Exception
            End Try

            ' The sum and the count come from separate queries with the same year filter, not from
            ' the DataView. Here the year is written into the SQL text between quotes instead of
            ' being passed as a parameter.
            TextBox7.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_vagozarshode  where salmali='" & codesalmali & "'", ClsFunction.DataType.String).ToString)
            TextBox6.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_vagozarshode  where salmali='" & codesalmali & "'", ClsFunction.DataType.String).ToString)
        Catch ex As Exception
            ' Any failure in loading, binding or totals ends up here, and only the exception text
            ' is shown.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub
    ''' <summary>
    ''' Saves DataGridView1's current row: it updates check_avaldore_moshtary_nazdesandog, then
    ''' mirrors the row into chek_nazde_sandog for the same code_chek and year. Every cell is read
    ''' with .Value.ToString, so a cell holding Nothing throws a NullReferenceException, which is
    ''' caught and shown.
    ''' </summary>
    Public Sub sabt2()
        Try

            ' With no rows, the method does nothing and shows no message.
            If DataGridView1.Rows.Count > 0 Then

                Dim comm1 As New SqlCommand
                comm1.Connection = Form_voroda.con
                ' The cheque key is cell 9 run through Val and quoted in the SQL text, so "15"
                ' becomes '15'. Non-numeric text becomes '0'.
                comm1.CommandText = " update check_avaldore_moshtary_nazdesandog set mablag=@mablag,sh_chek=@sh_chek,date=@date,sh_jari=@sh_jari,name_bank=@name_bank,code_pay=@code_pay,name_pay=@name_pay,date_daryaft=@date_daryaft  where  salmali=@salmali_key and code_chek='" & Val(DataGridView1.CurrentRow.Cells(9).Value) & "'"
                comm1.CommandType = CommandType.Text
                comm1.Parameters.AddWithValue("@salmali_key", codesalmali & "")
                ' Val reads leading digits and gives 0 for empty or non-numeric text, so "1200 "
                ' is stored as 1200 and "abc" as 0.
                comm1.Parameters.AddWithValue("@mablag", Val(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)))
                ' The cheque number goes to this table as a number, while the mirror steps below
                ' send the same cell as trimmed text.
                comm1.Parameters.AddWithValue("@sh_chek", Val(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                comm1.Parameters.AddWithValue("@date", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                comm1.Parameters.AddWithValue("@sh_jari", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                comm1.Parameters.AddWithValue("@name_bank", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                comm1.Parameters.AddWithValue("@code_pay", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                comm1.Parameters.AddWithValue("@name_pay", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                comm1.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                ' This update runs before any validation. If no row matches, it changes nothing
                ' and raises no error.
                comm1.ExecuteNonQuery()
                Dim da1 As New SqlDataAdapter
                Dim ds1 As New DataSet
                da1.SelectCommand = New SqlCommand
                da1.SelectCommand.Connection = Form_voroda.con
                ' Checks whether the mirror table already has this code_chek for the year. The
                ' result goes into the table "sanad1" of ds1.
                da1.SelectCommand.CommandText = "SELECT code_chek FROM chek_nazde_sandog where code_chek=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and   salmali=@salmali"
                da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
                da1.SelectCommand.CommandType = CommandType.Text
                da1.Fill(ds1, "sanad1")
                ' An existing mirror row is always overwritten. A missing one is inserted only if
                ' the validation below passes.
                If ds1.Tables("sanad1").Rows.Count > 0 Then
                    Dim comm1_1 As New SqlCommand
                    comm1_1.Connection = Form_voroda.con
                    ' The grid's cell 6 goes to name_bang here, while the first update sent it to
                    ' name_bank.
                    comm1_1.CommandText = "update  chek_nazde_sandog set mablag=@mablag,sh_chek=@sh_chek,date_chek=@date_chek,date_daryaft=@date_daryaft,sh_jari=@sh_jari,name_bang=@name_bang,code_pay=@code_pay,name_pay=@name_pay,daryaft=@daryaft,sanad_daryaft=@sanad_daryaft where  code_chek=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and   salmali=@salmali_key"
                    comm1_1.Parameters.AddWithValue("@salmali_key", codesalmali & "")
                    comm1_1.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@date_chek", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@sh_jari", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@name_bang", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@code_pay", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@name_pay", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))

                    ' Every save resets daryaft and sanad_daryaft to 0 on the mirror row, whatever
                    ' they held before.
                    comm1_1.Parameters.AddWithValue("@daryaft", 0)
                    comm1_1.Parameters.AddWithValue("@sanad_daryaft", 0)
                    comm1_1.ExecuteNonQuery()

                Else
                    ' To insert, the row needs a nonzero amount (cell 1) and a nonzero cheque
                    ' number (cell 2). It also needs a non-blank name in cell 8, and cells 3 and 4
                    ' must give a valid date through ShamsiToMiladi and IsDate. The amount cell
                    ' must also be editable. VB's And does not short-circuit, so every condition
                    ' is evaluated even after one fails.
                    If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> 0 And Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> "" And IsDate(ShamsiToMiladi(DataGridView1.CurrentRow.Cells(3).Value.ToString)) And IsDate(ShamsiToMiladi(DataGridView1.CurrentRow.Cells(4).Value.ToString)) And DataGridView1.CurrentRow.Cells(1).ReadOnly = False Then


                        ' Reusing da1 keeps its @salmali parameter bound, so this query needs no
                        ' new parameter. The result goes into a second table of the same DataSet.
                        da1.SelectCommand.CommandText = "SELECT max(r) FROM  chek_nazde_sandog  where   salmali=@salmali"
                        da1.SelectCommand.CommandType = CommandType.Text
                        ' An aggregate with no GROUP BY always returns exactly one row, so the
                        ' Rows.Count test below is always true.
                        da1.Fill(ds1, "chek_nazde_sandog")
                        Dim comm_1_1 As New SqlCommand
                        comm_1_1.Connection = Form_voroda.con
                        comm_1_1.CommandText = "insert into chek_nazde_sandog(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@code_chek)"
                        ' The new row's year comes from Form_main.TextBox5.Text, while the
                        ' existence check used codesalmali. Both must hold the same value for this
                        ' row to be found by a later save.
                        comm_1_1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        If ds1.Tables("chek_nazde_sandog").Rows.Count > 0 Then
                            ' r is the year's highest r plus one: a max of 41 gives 42. For a year
                            ' with no rows, max is NULL, its text is "", Val gives 0, and r
                            ' becomes 1.
                            comm_1_1.Parameters.AddWithValue("@r", Val(Val(ds1.Tables("chek_nazde_sandog").Rows(0).Item(0).ToString) + 1))
                        Else
                            comm_1_1.Parameters.AddWithValue("@r", 1)
                        End If
                        comm_1_1.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@date_chek", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@sh_jari", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@name_bang", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@code_pay", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@name_pay", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@daryaft", 0)
                        comm_1_1.Parameters.AddWithValue("@sanad_daryaft", 0)
                        comm_1_1.Parameters.AddWithValue("@code_chek", Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                        comm_1_1.ExecuteNonQuery()

                    End If
                End If
                ' Drops only the local reference; the DataSet and adapter are not disposed here.
                ds1 = Nothing

            End If


        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same work as sabt2, but for DataGridView2's current row. It uses
    ''' check_avaldore_moshtary_nazdebank and chek_nazde_bank, with two extra bank cells (9 and 10)
    ''' and the cheque key in cell 11. The same NullReferenceException rule applies to empty cells.
    ''' </summary>
    Public Sub sabt2_2()
        Try

            ' An empty grid means nothing is saved and no message is shown.
            If DataGridView2.Rows.Count > 0 Then

                Dim comm1 As New SqlCommand
                comm1.Connection = Form_voroda.con
                ' In this table, cells 9 and 10 go to code_bang and name_bang, and cell 6 goes to
                ' name_bank.
                comm1.CommandText = " update check_avaldore_moshtary_nazdebank set mablag=@mablag,sh_chek=@sh_chek,date=@date,sh_jari=@sh_jari,name_bank=@name_bank,code_pay=@code_pay,name_pay=@name_pay,code_bang=@code_bang,name_bang=@name_bang,date_daryaft=@date_daryaft  where  salmali=@salmali_key and code_chek='" & Val(DataGridView2.CurrentRow.Cells(11).Value) & "'"
                comm1.CommandType = CommandType.Text
                comm1.Parameters.AddWithValue("@salmali_key", codesalmali & "")
                comm1.Parameters.AddWithValue("@mablag", Val(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)))
                comm1.Parameters.AddWithValue("@sh_chek", Val(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                comm1.Parameters.AddWithValue("@date", Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString))
                comm1.Parameters.AddWithValue("@sh_jari", Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                comm1.Parameters.AddWithValue("@name_bank", Trim(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                comm1.Parameters.AddWithValue("@code_pay", Trim(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                comm1.Parameters.AddWithValue("@name_pay", Trim(DataGridView2.CurrentRow.Cells(8).Value.ToString))
                ' Unlike the mirror table below, this column takes cell 9 as trimmed text, with no
                ' Val.
                comm1.Parameters.AddWithValue("@code_bang", Trim(DataGridView2.CurrentRow.Cells(9).Value.ToString))
                comm1.Parameters.AddWithValue("@name_bang", Trim(DataGridView2.CurrentRow.Cells(10).Value.ToString))
                comm1.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                comm1.ExecuteNonQuery()
                Dim da1 As New SqlDataAdapter
                Dim ds1 As New DataSet
                da1.SelectCommand = New SqlCommand
                da1.SelectCommand.Connection = Form_voroda.con
                da1.SelectCommand.CommandText = "SELECT code_chek FROM chek_nazde_bank where code_chek=" & Val(DataGridView2.CurrentRow.Cells(11).Value.ToString) & " and   salmali=@salmali"
                da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
                da1.SelectCommand.CommandType = CommandType.Text
                da1.Fill(ds1, "sanad1")
                If ds1.Tables("sanad1").Rows.Count > 0 Then
                    Dim comm1_1 As New SqlCommand
                    comm1_1.Connection = Form_voroda.con
                    ' In the mirror table the mapping changes: cell 6 goes to name_bang, and cells
                    ' 9 and 10 go to code_bank and name_bank.
                    comm1_1.CommandText = "update chek_nazde_bank set mablag=@mablag,sh_chek=@sh_chek,date_chek=@date_chek,date_daryaft=@date_daryaft,sh_jari=@sh_jari,name_bang=@name_bang,code_pay=@code_pay,name_pay=@name_pay,code_bank=@code_bank,name_bank=@name_bank,daryaft=@daryaft,sanad_daryaft=@sanad_daryaft,code_k_b=@code_k_b,code_m_b=@code_m_b where code_chek=" & Val(DataGridView2.CurrentRow.Cells(11).Value.ToString) & " and   salmali=@salmali_key "
                    comm1_1.Parameters.AddWithValue("@salmali_key", codesalmali & "")
                    comm1_1.Parameters.AddWithValue("@mablag", Val(DataGridView2.CurrentRow.Cells(1).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@sh_chek", Val(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@date_chek", Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@sh_jari", Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@name_bang", Trim(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@code_pay", Trim(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@name_pay", Trim(DataGridView2.CurrentRow.Cells(8).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@code_bank", Trim(DataGridView2.CurrentRow.Cells(9).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@name_bank", Trim(DataGridView2.CurrentRow.Cells(10).Value.ToString))
                    comm1_1.Parameters.AddWithValue("@daryaft", 0)
                    comm1_1.Parameters.AddWithValue("@sanad_daryaft", 0)
                    ' Every mirror row written by this method gets code_k_b 103, on update and on
                    ' insert alike.
                    comm1_1.Parameters.AddWithValue("@code_k_b", 103)
                    ' Mid from position 4 drops the first three characters of trimmed cell 9
                    ' before Val, so "10312" gives 12. Text of three characters or fewer leaves
                    ' "", which gives 0.
                    comm1_1.Parameters.AddWithValue("@code_m_b", Val(Mid(Trim(DataGridView2.CurrentRow.Cells(9).Value.ToString), 4)))
                    comm1_1.ExecuteNonQuery()

                Else
                    ' Same rules as in sabt2, plus cell 10 must not be blank; only then is a
                    ' missing mirror row inserted.
                    If Val(DataGridView2.CurrentRow.Cells(1).Value.ToString) <> 0 And Val(DataGridView2.CurrentRow.Cells(2).Value.ToString) <> 0 And Trim(DataGridView2.CurrentRow.Cells(10).Value.ToString) <> "" And Trim(DataGridView2.CurrentRow.Cells(8).Value.ToString) <> "" And IsDate(ShamsiToMiladi(DataGridView2.CurrentRow.Cells(3).Value.ToString)) And IsDate(ShamsiToMiladi(DataGridView2.CurrentRow.Cells(4).Value.ToString)) And DataGridView2.CurrentRow.Cells(1).ReadOnly = False Then

                        ' Reuses da1 and its bound @salmali. The aggregate always returns one row,
                        ' so the NULL-to-1 trace from sabt2 applies here too.
                        da1.SelectCommand.CommandText = "SELECT max(r) FROM  chek_nazde_bank  where   salmali=@salmali"
                        da1.SelectCommand.CommandType = CommandType.Text
                        da1.Fill(ds1, "chek_nazde_bank")
                        Dim comm_1_1 As New SqlCommand
                        comm_1_1.Connection = Form_voroda.con
                        comm_1_1.CommandText = "insert into chek_nazde_bank(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_bank,name_bank,daryaft,sanad_daryaft,code_chek,code_k_b,code_m_b)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_bank,@name_bank,@daryaft,@sanad_daryaft,@code_chek,@code_k_b,@code_m_b)"
                        ' The year again comes from Form_main.TextBox5.Text rather than
                        ' codesalmali, so both must agree for later saves to find this row.
                        comm_1_1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        If ds1.Tables("chek_nazde_bank").Rows.Count > 0 Then
                            ' Next r is the year's max plus one in chek_nazde_bank, numbered
                            ' separately from chek_nazde_sandog.
                            comm_1_1.Parameters.AddWithValue("@r", Val(Val(ds1.Tables("chek_nazde_bank").Rows(0).Item(0).ToString) + 1))
                        Else
                            comm_1_1.Parameters.AddWithValue("@r", 1)
                        End If
                        comm_1_1.Parameters.AddWithValue("@mablag", Val(DataGridView2.CurrentRow.Cells(1).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@sh_chek", Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@date_chek", Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@sh_jari", Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@name_bang", Trim(DataGridView2.CurrentRow.Cells(6).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@code_pay", Trim(DataGridView2.CurrentRow.Cells(7).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@name_pay", Trim(DataGridView2.CurrentRow.Cells(8).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@code_bank", Trim(DataGridView2.CurrentRow.Cells(9).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@name_bank", Trim(DataGridView2.CurrentRow.Cells(10).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@daryaft", 0)
                        comm_1_1.Parameters.AddWithValue("@sanad_daryaft", 0)
                        comm_1_1.Parameters.AddWithValue("@code_chek", Val(DataGridView2.CurrentRow.Cells(11).Value.ToString))
                        comm_1_1.Parameters.AddWithValue("@code_k_b", 103)
                        comm_1_1.Parameters.AddWithValue("@code_m_b", Val(Mid(Trim(DataGridView2.CurrentRow.Cells(9).Value.ToString), 4)))
                        comm_1_1.ExecuteNonQuery()

                    End If
                End If
                ' Only the local reference is cleared; the adapter and commands are left for the
                ' garbage collector.
                ds1 = Nothing

            End If


        Catch ex As Exception
            ' The message covers both steps, so the user is not told whether the first table had
            ' already been updated.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
