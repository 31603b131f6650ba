' Maintains three grids of opening-period customer cheques for the fiscal year in codesalmali:
' DataGridView1 over check_avaldore_moshtary_nazdesandog, DataGridView2 over
' check_avaldore_moshtary_nazdebank and DataGridView3 over check_avaldore_moshtary_vagozarshode.
' When the form is shown, the chek_aval_moshtary flag in falag_form acts as an open lock: a value
' of 0 is claimed by writing 1 and the grids are loaded, and any other value closes the form. New
' grid rows get r = max(r) + 1 and a negative placeholder code_chek from min_code_chek. sabt2_3
' writes the current DataGridView3 row back to its table and copies it into
' chek_vagozarshode_moshtary. All commands share the connection Form_voroda.con.
Imports Fensaro.Pmsgbox
Imports System.Data.SqlClient
Imports ClsFunction
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports Microsoft.Office.Interop
Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem

    ''' <summary>
    ''' j and k record the row and column of the last date rejected by chek_data1, and j, j1 and j2
    ''' are all reset to -1 in the Shown handler. The loop in ToolStripMenuItem1_Click declares its
    ''' own local j, so that loop never touches this field.
    ''' </summary>
    Private j, k As Int32
    Private j1 As Int32
    Private j2 As Int32
#Region "ثبت سند"
    ''' <summary>
    ''' Saves only the current row of DataGridView3 and does nothing on an empty grid. Cells map as
    ''' 1 amount, 2 cheque number, 3 cheque date, 4 receive date, 5 account number, 6 bank, 7 and 8
    ''' payer code and name, 9 and 10 receiver code and name, 11 code_chek. Any exception is shown
    ''' in a message box instead of being raised.
    ''' </summary>
    Public Sub sabt2_3()
        Try


            If DataGridView3.Rows.Count > 0 Then
                Dim com As New SqlClient.SqlCommand
                com.Connection = Form_voroda.con
                ' The row is found by fiscal year plus code_chek from cell 11. Val turns
                ' non-numeric text into 0, so a blank cell matches code_chek 0.
                com.CommandText = " update check_avaldore_moshtary_vagozarshode set mablag=@mablag,sh_chek=@sh_chek,date=@date,sh_jari=@sh_jari,name_bank=@name_bank,code_pay=@code_pay,name_pay=@name_pay,code_daryaft=@code_daryaft,name_daryaft=@name_daryaft,date_daryaft=@date_daryaft  where  salmali=@salmali and code_chek='" & Val(DataGridView3.CurrentRow.Cells(11).Value) & "'"
                com.CommandType = CommandType.Text

                com.CommandType = CommandType.Text
                com.Parameters.AddWithValue("@mablag", Val(Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)))
                com.Parameters.AddWithValue("@sh_chek", Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                com.Parameters.AddWithValue("@date", Trim(DataGridView3.CurrentRow.Cells(3).Value.ToString))
                com.Parameters.AddWithValue("@sh_jari", Trim(DataGridView3.CurrentRow.Cells(5).Value.ToString))
                com.Parameters.AddWithValue("@name_bank", Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                com.Parameters.AddWithValue("@code_pay", Trim(DataGridView3.CurrentRow.Cells(7).Value.ToString))
                com.Parameters.AddWithValue("@name_pay", Trim(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                com.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView3.CurrentRow.Cells(9).Value.ToString))
                com.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                com.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                com.Parameters.AddWithValue("@salmali", codesalmali)

                com.ExecuteNonQuery()
                Dim dda8 As New SqlDataAdapter
                Dim dss8 As New DataSet
                dda8.SelectCommand = New SqlCommand()
                dda8.SelectCommand.Connection = Form_voroda.con
                ' Checks whether chek_vagozarshode_moshtary already holds this code_chek for the
                ' year. That decides between updating the copy and inserting a new one.
                dda8.SelectCommand.CommandText = "SELECT code_chek FROM chek_vagozarshode_moshtary where code_chek=" & Val(DataGridView3.CurrentRow.Cells(11).Value.ToString) & " and   salmali=@salmali"
                dda8.SelectCommand.CommandType = CommandType.Text
                dda8.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                dda8.Fill(dss8, "sanad1")
                If dss8.Tables("sanad1").Rows.Count > 0 Then
                    Dim com2 As New SqlClient.SqlCommand
                    com2.Connection = Form_voroda.con
                    com2.CommandText = "update chek_vagozarshode_moshtary set mablag=@mablag,sh_chek=@sh_chek,date_chek=@date_chek,date_daryaft=@date_daryaft,sh_jari=@sh_jari,name_bang=@name_bang,code_pay=@code_pay,name_pay=@name_pay,code_daryaft=@code_daryaft,name_daryaft=@name_daryaft,daryaft=@daryaft,sanad_daryaft=@sanad_daryaft where code_chek=" & Val(DataGridView3.CurrentRow.Cells(11).Value.ToString) & " and   salmali=@salmali"
                    com2.Parameters.AddWithValue("@mablag", Val(DataGridView3.CurrentRow.Cells(1).Value.ToString))
                    com2.Parameters.AddWithValue("@sh_chek", Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                    com2.Parameters.AddWithValue("@date_chek", Trim(DataGridView3.CurrentRow.Cells(3).Value.ToString))
                    com2.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                    com2.Parameters.AddWithValue("@sh_jari", Trim(DataGridView3.CurrentRow.Cells(5).Value.ToString))
                    com2.Parameters.AddWithValue("@name_bang", Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                    com2.Parameters.AddWithValue("@code_pay", Trim(DataGridView3.CurrentRow.Cells(7).Value.ToString))
                    com2.Parameters.AddWithValue("@name_pay", Trim(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                    com2.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView3.CurrentRow.Cells(9).Value.ToString))
                    com2.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                    ' Updating the copy always resets daryaft and sanad_daryaft to 0, whatever
                    ' they held before.
                    com2.Parameters.AddWithValue("@daryaft", 0)
                    com2.Parameters.AddWithValue("@sanad_daryaft", 0)
                    com2.Parameters.AddWithValue("@salmali", codesalmali)
                    com2.ExecuteNonQuery()
                Else

                    ' A new copy is inserted only when all of these hold: the amount and cheque
                    ' number are nonzero, both names are non-blank, both dates convert through
                    ' ShamsiToMiladi, and the amount cell is editable. If the amount is "0", for
                    ' example, nothing is written to the second table.
                    If Val(DataGridView3.CurrentRow.Cells(1).Value.ToString) <> 0 _
                        And Val(DataGridView3.CurrentRow.Cells(2).Value.ToString) <> 0 _
                        And Trim(DataGridView3.CurrentRow.Cells(10).Value.ToString) <> "" _
                        And Trim(DataGridView3.CurrentRow.Cells(8).Value.ToString) <> "" _
                        And IsDate(ShamsiToMiladi(DataGridView3.CurrentRow.Cells(3).Value.ToString)) _
                        And IsDate(ShamsiToMiladi(DataGridView3.CurrentRow.Cells(4).Value.ToString)) _
                        And DataGridView3.CurrentRow.Cells(1).ReadOnly = False Then

                        ' Reuses dda8 with new text. The @salmali parameter added earlier is still
                        ' on the command, so it is not added again. The result goes into a
                        ' separate DataTable, so sanad1 is left untouched.
                        dda8.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vagozarshode_moshtary  where   salmali=@salmali"

                        dda8.SelectCommand.CommandType = CommandType.Text
                        dda8.Fill(dss8, "chek_vagozarshode_moshtary")
                        Dim com2 As New SqlClient.SqlCommand
                        com2.Connection = Form_voroda.con
                        com2.CommandText = "insert into chek_vagozarshode_moshtary(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_daryaft,name_daryaft,daryaft,sanad_daryaft,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_daryaft,@name_daryaft,@daryaft,@sanad_daryaft,@code_chek)"
                        ' The year for the inserted copy comes from Form_main.TextBox5.Text, while
                        ' the lookups above use codesalmali.
                        com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)

                        If dss8.Tables("chek_vagozarshode_moshtary").Rows.Count > 0 Then
                            ' MAX over no rows still returns one row holding NULL, and Val turns
                            ' that into 0, so an empty table also yields r = 1. If max(r) is 7,
                            ' the new row gets r = 8.
                            com2.Parameters.AddWithValue("@r", Val(Val(dss8.Tables("chek_vagozarshode_moshtary").Rows(0).Item(0).ToString) + 1))
                        Else
                            com2.Parameters.AddWithValue("@r", 1)
                        End If
                        com2.Parameters.AddWithValue("@mablag", Val(DataGridView3.CurrentRow.Cells(1).Value.ToString))
                        com2.Parameters.AddWithValue("@sh_chek", Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString))
                        com2.Parameters.AddWithValue("@date_chek", Trim(DataGridView3.CurrentRow.Cells(3).Value.ToString))
                        com2.Parameters.AddWithValue("@date_daryaft", Trim(DataGridView3.CurrentRow.Cells(4).Value.ToString))
                        com2.Parameters.AddWithValue("@sh_jari", Trim(DataGridView3.CurrentRow.Cells(5).Value.ToString))
                        com2.Parameters.AddWithValue("@name_bang", Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString))
                        com2.Parameters.AddWithValue("@code_pay", Trim(DataGridView3.CurrentRow.Cells(7).Value.ToString))
                        com2.Parameters.AddWithValue("@name_pay", Trim(DataGridView3.CurrentRow.Cells(8).Value.ToString))
                        com2.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView3.CurrentRow.Cells(9).Value.ToString))
                        com2.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView3.CurrentRow.Cells(10).Value.ToString))
                        com2.Parameters.AddWithValue("@daryaft", 0)
                        com2.Parameters.AddWithValue("@sanad_daryaft", 0)
                        ' code_chek is copied from cell 11, so the lookup at the start of this
                        ' branch finds the copy on the next save and updates it instead.
                        com2.Parameters.AddWithValue("@code_chek", Val(DataGridView3.CurrentRow.Cells(11).Value.ToString))

                        com2.ExecuteNonQuery()

                    End If

                End If
                dss8 = Nothing
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Returns 1 as soon as any yaft_sanad_kol row for the year has noe 1 or 2, and 0 otherwise.
    ''' ToolStripMenuItem1_Click uses it to refuse new rows once that happens.
    ''' </summary>
    Public Function noe() As Integer
        Dim s As New DataTable
        s = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  (noe='1' or  noe='2') AND salmali='" & codesalmali & "' ", DataType.DataTable)
        If s.Rows.Count > 0 Then Return 1

        Return 0
    End Function
    ''' <summary>
    ''' Rows(0) at the flag check needs a falag_form row for the year, because this part of the
    ''' handler has no error handling around it.
    ''' </summary>
    Private Sub Form_chek_aval_dore_moshtary_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Clear()
        Try

        Catch ex As Exception

        End Try
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT chek_aval_moshtary,sabt_chek_aval_m_n_s,sabt_chek_aval_m_n_b,sabt_chek_aval_m_v  FROM  falag_form  where  salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.Fill(ds, "s")
        ' The trimmed text is compared with the number 0, so a flag stored as "0" counts as free.
        ' The flag is then set to 1 before any grid is loaded, so a second opening for the same
        ' year is turned away.
        If Trim(ds.Tables("s").Rows(0).Item(0).ToString) = 0 Then
            TextBox1.Text = 1
            Dim COM2 As New SqlClient.SqlCommand
            COM2.Connection = Form_voroda.con
            COM2.CommandText = " update falag_form set chek_aval_moshtary=1 where  salmali=@salmali"
            COM2.CommandType = CommandType.Text
            COM2.Parameters.AddWithValue("@salmali", codesalmali)
            COM2.ExecuteNonQuery()
            data_show()
            data_show1()
            data_show2()

            ' These three boxes receive the per-grid registration flags from falag_form. TextBox10
            ' = "1" blocks row insertion in ToolStripMenuItem1_Click.
            TextBox10.Text = Trim(ds.Tables("s").Rows(0).Item(1).ToString)
            TextBox2.Text = Trim(ds.Tables("s").Rows(0).Item(2).ToString)
            TextBox3.Text = Trim(ds.Tables("s").Rows(0).Item(3).ToString)

            Dim rcs As New DataGridViewCellStyle
            rcs.Alignment = DataGridViewContentAlignment.BottomRight
            Dim style As DataGridViewCellStyle = New DataGridViewCellStyle()
            style.BackColor = Color.WhiteSmoke
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
            Me.DataGridView2.AlternatingRowsDefaultCellStyle = style
            Me.DataGridView3.AlternatingRowsDefaultCellStyle = style
            TabControl1.SelectedTab = TabItem1

        Else
            Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Close()
            Exit Sub
        End If
        j = -1
        j1 = -1
        j2 = -1
        Me.Focus()
        Me.ActiveControl = DataGridView1
        Dim dt10 As New DataTable
        ' When the year has no rows in the nazdesandog table, a single row is seeded with r = 1
        ' and a fresh placeholder code. After seeding, the grid is refreshed and the cursor is
        ' placed on row 0, column 1.
        dt10 = objDbfunctions.FunQry("SELECT *FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", DataType.DataTable)
        If dt10.Rows.Count < 1 Then
            Dim com As New SqlClient.SqlCommand
            com.Connection = Form_voroda.con
            com.CommandText = "insert into check_avaldore_moshtary_nazdesandog(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
            com.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            com.Parameters.AddWithValue("@r", 1)
            com.Parameters.AddWithValue("@code_chek", min_code_chek())

            com.ExecuteNonQuery()
            data_show()
            Me.ActiveControl = DataGridView1
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        End If

    End Sub
    ''' <summary>
    ''' Produces a new negative code_chek that sits below the smallest code in all three cheque
    ''' tables. Each MIN comes back as one row, and NULL reads as 0. The first table's minimum is
    ''' the start value, and each smaller minimum replaces it. The result is 0 → -1, otherwise the
    ''' value minus 1, negated if positive, with a result of 0 also becoming -1. Example: minimums
    ''' -3, -5 and NULL give -5 and then -6. Minimums 4, 7 and 9 give 3 and then -3.
    ''' </summary>
    Private Function min_code_chek() As Double
        Dim vahed_kala As Double = 0
        Dim Min_code_kala As Double
        Dim dda12 As New SqlDataAdapter
        Dim dss12 As New DataSet
        dda12.SelectCommand = New SqlCommand()
        dda12.SelectCommand.Connection = Form_voroda.con
        dda12.SelectCommand.CommandText = "SELECT min(code_chek) FROM check_avaldore_moshtary_vagozarshode  where salmali=@salmali"
        dda12.SelectCommand.CommandType = CommandType.Text
        dda12.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        ' All three Fills reuse the single @salmali parameter, and each result goes into its own
        ' DataTable.
        dda12.Fill(dss12, "vahed_kala")
        dda12.SelectCommand.CommandText = "SELECT min(code_chek) FROM check_avaldore_moshtary_nazdesandog  where salmali=@salmali"

        dda12.SelectCommand.CommandType = CommandType.Text
        dda12.Fill(dss12, "vahed_kala1")
        dda12.SelectCommand.CommandText = "SELECT min(code_chek) FROM check_avaldore_moshtary_nazdebank  where salmali=@salmali"

        dda12.SelectCommand.CommandType = CommandType.Text
        dda12.Fill(dss12, "vahed_kala2")
        If dss12.Tables("vahed_kala").Rows.Count > 0 Then
            vahed_kala = Val(dss12.Tables("vahed_kala").Rows(0).Item(0).ToString)
        End If
        If dss12.Tables("vahed_kala1").Rows.Count > 0 Then
            If Val(dss12.Tables("vahed_kala1").Rows(0).Item(0).ToString) < vahed_kala Then vahed_kala = Val(dss12.Tables("vahed_kala1").Rows(0).Item(0).ToString)
        End If
        If dss12.Tables("vahed_kala2").Rows.Count > 0 Then
            If Val(dss12.Tables("vahed_kala2").Rows(0).Item(0).ToString) < vahed_kala Then vahed_kala = Val(dss12.Tables("vahed_kala2").Rows(0).Item(0).ToString)
        End If

        If vahed_kala = 0 Then
            Min_code_kala = -1
        Else
            Min_code_kala = vahed_kala - 1
        End If
        If Min_code_kala > 0 Then
            Min_code_kala = -Min_code_kala
        End If
        If Min_code_kala = 0 Then
            Min_code_kala = -1
        End If
        dss12 = Nothing
        Return Min_code_kala
    End Function
    ''' <summary>
    ''' Returns the highest r in each of the three tables for the year, converted with Val. Callers
    ''' add 1 to get the next row number.
    ''' </summary>
    Public Function max_r() As Int32
        Return Val(objDbfunctions.FunQry("SELECT max(r) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", DataType.Int32).ToString)
    End Function
    Public Function max_r1() As Int32
        Return Val(objDbfunctions.FunQry("SELECT max(r) FROM check_avaldore_moshtary_nazdebank  where salmali='" & codesalmali & "'", DataType.Int32).ToString)
    End Function
    Public Function max_r2() As Int32
        Return Val(objDbfunctions.FunQry("SELECT max(r) FROM check_avaldore_moshtary_vagozarshode  where salmali='" & codesalmali & "'", DataType.Int32).ToString)
    End Function
    ''' <summary>
    ''' Inserts a blank row at the current row's position in DataGridView1. This is refused while
    ''' noe() is 1 or while TextBox10 is "1". On an empty grid the row is appended instead, with
    ''' max_r() + 1.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        If noe() = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox10.Text) <> "1" Then

            If DataGridView1.Rows.Count > 0 Then
                Dim momayecode As Integer = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                ' The shift assumes r runs 1..Rows.Count without gaps, because the grid's row
                ' count is used as the top r.
                Dim MaxNo As Integer = DataGridView1.Rows.Count
                ' The loop runs downward so no two rows ever share an r. With 5 rows and current r
                ' 3, the updates are 5→6, 4→5, 3→4, and then the new row takes r 3. An upward loop
                ' would move 3 to 4 and then push both rows numbered 4 up to 5.
                For j As Integer = MaxNo To DataGridView1.CurrentRow.Cells(0).Value Step -1
                    Dim com4 As New SqlClient.SqlCommand
                    com4.Connection = Form_voroda.con
                    com4.CommandText = " update check_avaldore_moshtary_nazdesandog set r=@r  where salmali=@salmali and r='" & j & "'"
                    com4.CommandType = CommandType.Text
                    com4.Parameters.AddWithValue("@r", j + 1)
                    com4.Parameters.AddWithValue("@salmali", codesalmali)
                    com4.ExecuteNonQuery()

                Next j


                Dim com2 As New SqlClient.SqlCommand
                com2.Connection = Form_voroda.con
                com2.CommandText = "insert into check_avaldore_moshtary_nazdesandog(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com2.Parameters.AddWithValue("@r", momayecode)
                com2.Parameters.AddWithValue("@code_chek", min_code_chek())
                com2.ExecuteNonQuery()
            Else
                Dim com2 As New SqlClient.SqlCommand
                com2.Connection = Form_voroda.con
                com2.CommandText = "insert into check_avaldore_moshtary_nazdesandog(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com2.Parameters.AddWithValue("@r", max_r() + 1)
                com2.Parameters.AddWithValue("@code_chek", min_code_chek())
                com2.ExecuteNonQuery()


            End If
            data_show()
        Else
            Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    ''' <summary>
    ''' Appends a row to the nazdesandog table only when the cursor is on the last grid row, then
    ''' moves the cursor to the new last row. Exceptions are discarded without any message.
    ''' </summary>
    Private Sub insert()
        Try
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                Dim com2 As New SqlClient.SqlCommand
                com2.Connection = Form_voroda.con
                com2.CommandText = "insert into check_avaldore_moshtary_nazdesandog (salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com2.Parameters.AddWithValue("@r", max_r() + 1)
                com2.Parameters.AddWithValue("@code_chek", min_code_chek())
                com2.ExecuteNonQuery()
                data_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as insert, but for DataGridView2 and the nazdebank table, numbered with max_r1.
    ''' </summary>
    Private Sub insert1()
        Try
            If DataGridView2.CurrentCell.RowIndex = DataGridView2.Rows.Count - 1 Then
                Dim com2 As New SqlClient.SqlCommand
                com2.Connection = Form_voroda.con
                com2.CommandText = "insert into check_avaldore_moshtary_nazdebank (salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com2.Parameters.AddWithValue("@r", max_r1() + 1)
                com2.Parameters.AddWithValue("@code_chek", min_code_chek())
                com2.ExecuteNonQuery()
                data_show1()
                DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same as insert, but for DataGridView3 and the vagozarshode table, numbered with max_r2.
    ''' </summary>
    Private Sub insert2()
        Try
            If DataGridView3.CurrentCell.RowIndex = DataGridView3.Rows.Count - 1 Then
                Dim com2 As New SqlClient.SqlCommand
                com2.Connection = Form_voroda.con
                com2.CommandText = "insert into check_avaldore_moshtary_vagozarshode (salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com2.Parameters.AddWithValue("@r", max_r2() + 1)
                com2.Parameters.AddWithValue("@code_chek", min_code_chek())
                com2.ExecuteNonQuery()
                data_show2()
                DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(0)
            End If
        Catch ex As Exception

        End Try

    End Sub
#Region "تبدیل تاریخ به میلادی از shmsi"
    ''' <summary>
    ''' Converts a "yyyy/mm/dd" Shamsi string to a short date string in the current culture. Invalid
    ''' input returns "0", which callers reject through IsDate. After the slashes are removed, the
    ''' text must be numeric, and its length must be exactly 10. For example, "1402/01/15" is read
    ''' as year 1402, month 01, day 15, while "14020115" fails the length check.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            ShamsiToMiladi = 0
            Exit Function
        End If
        Try
            If ShamsiDate.Length <> 10 Then
                ShamsiToMiladi = 0
                Exit Function
            End If

            Dim PC As New PersianCalendar
            ' Year, month and day are read from fixed positions 0, 5 and 8, so single-digit months
            ' or days without a leading zero misalign. An out-of-range part such as month 13
            ' raises an exception, which the Catch turns into "0".
            Dim dt As DateTime = PC.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
            ShamsiToMiladi = dt.ToShortDateString

        Catch ex As Exception
            ShamsiToMiladi = 0
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Acts only when the current cell is in column 3 and its text is not a valid Shamsi date. It
    ''' then shows an error, clears the cell and stores the position in j and k. Because And
    ''' evaluates both sides, the date is converted even when another column is current.
    ''' </summary>
    Private Sub chek_data1()
        If Not IsDate(ShamsiToMiladi(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))) _
                    And DataGridView1.CurrentCell.ColumnIndex = 3 Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(3).Value = ""
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub
End Class
