' Lets the user edit the company's opening-period checks (table chek_avaldore_sharkat) for the
' current codesalmali in a grid, writing each edited row back to the database at once and
' mirroring complete rows into chek_vosolnashode_shercat through the shared code_chek value. On
' Shown the form claims the chek_aval_shercat flag in falag_form, or closes if another user holds
' it, and FormClosed clears it again only when this instance claimed it. Edits go through
' CellEndEdit or the Enter key: the value is normalized, checked by the chek_data routines and
' code_hasab, and then saved by sabt2. Rows are numbered by r; inserting, deleting and del_k1
' renumber them so r stays 1..n. Setting sabt_chek_aval_sh to "1" (sabt) locks the grid through
' TextBox10, and b_sabt sets it back to "0".
Imports System.Globalization
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class Form_chek_aval_dore_sharcat_a
    Dim con As New SqlClient.SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' i is set by CellEndEdit and KeyDown to 0 when the edited cell is in the last grid row and to
    ''' 1 otherwise, and KeyUp reads it to decide where Enter moves the cursor. j and k hold the row
    ''' and column of a cell that failed a check; KeyUp moves focus back there and resets j to -1,
    ''' which means no cell is waiting.
    ''' </summary>
    Dim i, j, k As Integer
    ''' <summary>
    ''' Reloads the grid from chek_avaldore_sharkat for codesalmali, sorted by r, then refreshes the
    ''' total and count boxes. Any error is swallowed, so a failed reload leaves the grid unbound,
    ''' because DataSource is cleared first.
    ''' </summary>
    Public Sub data_show()
        Try
            Me.DataGridView1.DataSource = Nothing
            Dim da_fact As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da_fact.SelectCommand = New SqlCommand
            da_fact.SelectCommand.Connection = Form_voroda.con
            da_fact.SelectCommand.CommandText = "SELECT * FROM chek_avaldore_sharkat  where salmali=@salmali "
            ' If(codesalmali, "") gives the parameter an empty string when codesalmali is Nothing,
            ' so the command always has a value to send; the same pattern is used by every
            ' parameterized query in this class.
            da_fact.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da_fact.SelectCommand.CommandType = CommandType.Text
            da_fact.Fill(ds, "vahed_kala")
            ' Columns are not generated from the table; the designer's columns are bound by
            ' position below, so their order must match the index-to-field map.
            DataGridView1.AutoGenerateColumns = False

            Dim dv As DataView = New DataView(ds.Tables("vahed_kala"))
            ' Sorting by r makes grid row n hold r = n + 1 as long as r runs 1..n, which insert2
            ' and the delete handler rely on when they use Rows.Count as the highest r.
            dv.Sort = "r"
            DataGridView1.DataSource = dv

            ' Every other method reads cells by these indexes: 0 r, 1 mablag, 2 sh_chek, 3 date, 4
            ' date_pay, 5 code_bang, 6 name_bang, 7 code_daryaft, 8 name_daryaft, 9 code_chek.
            ' Reordering the columns would move data into the wrong fields.
            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "mablag"
            DataGridView1.Columns(2).DataPropertyName = "sh_chek"
            DataGridView1.Columns(3).DataPropertyName = "date"
            DataGridView1.Columns(4).DataPropertyName = "date_pay"
            DataGridView1.Columns(5).DataPropertyName = "code_bang"
            DataGridView1.Columns(6).DataPropertyName = "name_bang"
            DataGridView1.Columns(7).DataPropertyName = "code_daryaft"
            DataGridView1.Columns(8).DataPropertyName = "name_daryaft"
            DataGridView1.Columns(9).DataPropertyName = "code_chek"
            ds = Nothing
            Me.ActiveControl = DataGridView1
            Try
                ' Rows(0) throws when the table is empty, so the inner Try keeps that case from
                ' skipping the totals below.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
            ' TextBox12 gets the sum of mablag and TextBox11 the row count; TextBox12's
            ' TextChanged handler then adds thousands separators.
            TextBox12.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.string).ToString)
            TextBox11.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.string).ToString)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Writes the current grid row back to chek_avaldore_sharkat, then keeps
    ''' chek_vosolnashode_shercat in step: a mirror row with the same code_chek is overwritten, and
    ''' if none exists one is inserted only when the row is complete and editable. It runs from
    ''' CellEndEdit, KeyDown (Enter) and CellValueChanged, so one edit can save the row more than
    ''' once. It has no Try of its own, so database errors reach the caller.
    ''' </summary>
    Private Sub sabt2()
        If DataGridView1.Rows.Count > 0 Then
            Dim cmd_update_c As New SqlCommand
            cmd_update_c.Connection = Form_voroda.con
            ' The row is found by salmali and by r from Cells(0); code_chek is not in the SET
            ' list, so the link to the mirror table never changes here.
            cmd_update_c.CommandText = " update chek_avaldore_sharkat set mablag=@mablag,sh_chek=@sh_chek,date=@date,code_bang=@code_bang,name_bang=@name_bang,code_daryaft=@code_daryaft,name_daryaft=@name_daryaft,date_pay=@date_pay   where  salmali=@salmali and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "'"
            cmd_update_c.CommandType = CommandType.Text
            cmd_update_c.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ' Val reads leading digits and gives 0 for text that is not a number, so "12abc" is
            ' stored as 12 and "abc" as 0 instead of failing.
            cmd_update_c.Parameters.AddWithValue("@mablag", Val(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)))
            cmd_update_c.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
            cmd_update_c.Parameters.AddWithValue("@date", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
            cmd_update_c.Parameters.AddWithValue("@code_bang", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
            cmd_update_c.Parameters.AddWithValue("@name_bang", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
            cmd_update_c.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
            cmd_update_c.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))
            cmd_update_c.Parameters.AddWithValue("@date_pay", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
            cmd_update_c.ExecuteNonQuery()

            Dim da_fact As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da_fact.SelectCommand = New SqlCommand
            da_fact.SelectCommand.Connection = Form_voroda.con
            ' Looks for a mirror row that has the same code_chek as this grid row.
            da_fact.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosolnashode_shercat where code_chek=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and   salmali=@salmali"
            da_fact.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da_fact.SelectCommand.CommandType = CommandType.Text
            da_fact.Fill(ds, "sanad1")
            ' A mirror row already exists: all its fields are overwritten from the grid, and pay
            ' and sanad_pay are reset to empty strings.
            If ds.Tables("sanad1").Rows.Count > 0 Then
                Dim cmd_update_c2 As New SqlCommand
                cmd_update_c2.Connection = Form_voroda.con
                cmd_update_c2.CommandText = " update  chek_vosolnashode_shercat set mablag=@mablag,sh_chek=@sh_chek,date_chek=@date_chek,date_pay=@date_pay,code_bank=@code_bank,name_bank=@name_bank,code_daryaft=@code_daryaft,name_daryaft=@name_daryaft,pay=@pay,sanad_pay=@sanad_pay where  salmali=@salmali and code_chek='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "'"
                cmd_update_c2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

                cmd_update_c2.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@date_chek", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@date_pay", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@code_bank", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@name_bank", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                cmd_update_c2.Parameters.AddWithValue("@pay", "")
                cmd_update_c2.Parameters.AddWithValue("@sanad_pay", "")

                cmd_update_c2.ExecuteNonQuery()

            ElseIf Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> 0 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> "" And IsDate(ShamsiToMiladi(DataGridView1.CurrentRow.Cells(3).Value.ToString)) = True And IsDate(ShamsiToMiladi(DataGridView1.CurrentRow.Cells(4).Value.ToString)) = True And DataGridView1.CurrentRow.ReadOnly = False Then

                ' The adapter and DataSet are reused, so the result goes into a new table,
                ' "chek_nazde_sandog". max over no rows still returns one row holding NULL; its
                ' text is empty, Val gives 0 and r becomes 1. A highest r of 7 gives 8.
                da_fact.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vosolnashode_shercat  where   salmali=@salmali"
                da_fact.SelectCommand.CommandType = CommandType.Text
                da_fact.Fill(ds, "chek_nazde_sandog")
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into chek_vosolnashode_shercat(salmali,r,mablag,sh_chek,date_chek,date_pay,code_bank,name_bank,code_daryaft,name_daryaft,pay,sanad_pay,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_pay,@code_bank,@name_bank,@code_daryaft,@name_daryaft,@pay,@sanad_pay,@code_chek)"
                ' The inserted salmali comes from Form_main.TextBox5, whereas the lookups in this
                ' method filter by codesalmali.
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                If ds.Tables("chek_nazde_sandog").Rows.Count > 0 Then
                    cmd.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_nazde_sandog").Rows(0).Item(0).ToString) + 1))
                Else
                    cmd.Parameters.AddWithValue("@r", 1)
                End If

                cmd.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                cmd.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                cmd.Parameters.AddWithValue("@date_chek", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                cmd.Parameters.AddWithValue("@date_pay", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                cmd.Parameters.AddWithValue("@code_bank", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd.Parameters.AddWithValue("@name_bank", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                cmd.Parameters.AddWithValue("@code_daryaft", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                cmd.Parameters.AddWithValue("@name_daryaft", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                cmd.Parameters.AddWithValue("@pay", "")
                cmd.Parameters.AddWithValue("@sanad_pay", "")
                ' Copying code_chek from Cells(9) is what links the two tables; the delete paths
                ' remove mirror rows by this value.
                cmd.Parameters.AddWithValue("@code_chek", Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                cmd.ExecuteNonQuery()
            End If
            ds = Nothing
        End If
    End Sub
    ''' <summary>
    ''' TextBox1 is cleared first and set to 1 only when this form claims the falag_form flag, so
    ''' FormClosed knows whether to clear it.
    ''' </summary>
    Private Sub Form_chek_aval_dore_moshtary_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Clear()

        Try
        Catch ex As Exception
        End Try

        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Reads the lock flag chek_aval_shercat and the registered flag sabt_chek_aval_sh; Rows(0)
        ' below requires that falag_form already holds a row for this codesalmali.
        da.SelectCommand.CommandText = "SELECT chek_aval_shercat,sabt_chek_aval_sh  FROM  falag_form where  salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "s")
        ' A flag of 0 means nobody has the form open; the string is compared to 0 through Visual
        ' Basic's implicit conversion.
        If Trim(ds.Tables("s").Rows(0).Item(0).ToString) = 0 Then
            TextBox1.Text = 1
            Dim cmd_update1 As New SqlCommand
            cmd_update1.Connection = Form_voroda.con
            ' Claims the form so that other users who open it get the message below and the form
            ' closes.
            cmd_update1.CommandText = " update falag_form set chek_aval_shercat=1 where  salmali=@salmali"
            cmd_update1.CommandType = CommandType.Text
            cmd_update1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd_update1.ExecuteNonQuery()
            Dim cstyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
            cstyle4.Alignment = DataGridViewContentAlignment.BottomRight
            Dim cstyle As DataGridViewCellStyle = New DataGridViewCellStyle()
            cstyle.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = cstyle
            Dim cstyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
            cstyle2.Format = "c"
            cstyle2.Alignment = DataGridViewContentAlignment.MiddleRight
            data_show()
            ' Setting TextBox10 raises its TextChanged handler, which makes the whole grid
            ' read-only when the form is registered ("1").
            TextBox10.Text = Trim(ds.Tables("s").Rows(0).Item(1).ToString)

        Else

            ' Another user holds the form. Close still raises FormClosed, which leaves the flag
            ' alone because TextBox1 is empty, but still runs del_k1 and data_show.
            Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Close()
            Exit Sub
        End If
        ' -1 marks that no failed cell is waiting to get focus back in KeyUp.
        j = -1
        Dim chek_nazde_sandog As New DataTable
        ' When the year has no rows yet, one blank row with r = 1 and a fresh negative code_chek
        ' is added so that the user has a row to type into.
        chek_nazde_sandog = objDbfunctions.FunQry("SELECT *FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If chek_nazde_sandog.Rows.Count < 1 Then
            Dim cmd_insert As New SqlCommand
            cmd_insert.Connection = Form_voroda.con
            cmd_insert.CommandText = "insert into chek_avaldore_sharkat(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
            cmd_insert.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd_insert.Parameters.AddWithValue("@r", 1)
            cmd_insert.Parameters.AddWithValue("@code_chek", min_code_chek())

            cmd_insert.ExecuteNonQuery()
            data_show()
            Me.ActiveControl = Me.DataGridView1
            Me.DataGridView1.Focus()

            ' Focus goes to column 1 (mablag) because column 0 (r) is read-only.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)

        End If

    End Sub

    ''' <summary>
    ''' Each time a cell is entered, its row is locked when the check appears in
    ''' chek_vosolshode_shercat or chek_bargashty_shercat, or when
    ''' Form_chek_aval_dore_moshtary_a.noe is 1. If the lookup throws, chek_vosolnashode keeps its
    ''' initial True and the row stays editable unless noe is 1.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If chek_vosolnashode() = True Then
                If Form_chek_aval_dore_moshtary_a.noe = 1 Then
                    DataGridView1.CurrentRow.ReadOnly = True
                Else
                    DataGridView1.CurrentRow.ReadOnly = False
                End If
            Else
                DataGridView1.CurrentRow.ReadOnly = True
            End If
        Catch ex As Exception
        End Try

        End Sub
    ''' <summary>
    ''' Inserts a blank row at the current row's position. First it raises r by one for every row
    ''' from the last one down to the current one, then it inserts the new row with the freed r.
    ''' Example: 5 rows with current r = 3 gives updates 5→6, 4→5 and 3→4, then an insert at r = 3.
    ''' </summary>
    Private Sub insert2()
        If Form_chek_aval_dore_moshtary_a.noe = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim i1, j1 As Integer
        Try
            ' TextBox10 "1" means the form is registered, and no rows may be added.
            If Trim(TextBox10.Text) <> "1" Then

                If DataGridView1.Rows.Count > 0 Then
                    i1 = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    ' The loop runs downward so that each target r has already been vacated; going
                    ' upward would first turn r 3 into 4 while the old r 4 still exists.
                    ' Rows.Count is taken as the highest r.
                    For j1 = DataGridView1.Rows.Count To DataGridView1.CurrentRow.Cells(0).Value Step -1
                        Dim cmd_update_r As New SqlCommand
                        cmd_update_r.Connection = Form_voroda.con
                        cmd_update_r.CommandText = " update chek_avaldore_sharkat set r=@r  where salmali=@salmali and r='" & j1 & "'"
                        cmd_update_r.CommandType = CommandType.Text
                        cmd_update_r.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd_update_r.Parameters.AddWithValue("@r", j1 + 1)
                        cmd_update_r.ExecuteNonQuery()

                    Next

                    Dim cmd_insert As New SqlCommand
                    cmd_insert.Connection = Form_voroda.con
                    cmd_insert.CommandText = "insert into chek_avaldore_sharkat(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                    cmd_insert.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd_insert.Parameters.AddWithValue("@r", i1)
                    cmd_insert.Parameters.AddWithValue("@code_chek", min_code_chek())
                    cmd_insert.ExecuteNonQuery()
                Else
                    Dim cmd_insert44 As New SqlCommand
                    cmd_insert44.Connection = Form_voroda.con
                    cmd_insert44.CommandText = "insert into chek_avaldore_sharkat(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                    cmd_insert44.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ' With no rows, the new r follows the highest stored r for the year.
                    cmd_insert44.Parameters.AddWithValue("@r", max_r() + 1)
                    cmd_insert44.Parameters.AddWithValue("@code_chek", min_code_chek())
                    cmd_insert44.ExecuteNonQuery()
                End If
                data_show()
                ' Focus on the amount cell is set only when the new row is the only row.
                If DataGridView1.Rows.Count = 1 Then DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            Else
                Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Call insert2()

    End Sub
    ''' <summary>
    ''' Returns the highest r for codesalmali; Val turns the result's text into a number and gives 0
    ''' for empty text.
    ''' </summary>
    Function max_r() As Integer
        Return Val(objDbfunctions.FunQry("SELECT max(r) FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.Int32).ToString)
    End Function
    ''' <summary>
    ''' Adds a blank row after the last one, but only while the cursor is in the last grid row and
    ''' Cells(7) is filled. KeyDown calls it after Enter in column 7, so finishing a row opens the
    ''' next one, with the cursor placed on the new last row.
    ''' </summary>
    Private Sub insert()
        Try
            If Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> "" And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                Dim cmd_insert As New SqlCommand
                cmd_insert.Connection = Form_voroda.con
                cmd_insert.CommandText = "insert into chek_avaldore_sharkat(salmali,r,code_chek)values(@salmali,@r,@code_chek)"
                cmd_insert.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd_insert.Parameters.AddWithValue("@r", max_r() + 1)
                cmd_insert.Parameters.AddWithValue("@code_chek", min_code_chek())
                cmd_insert.ExecuteNonQuery()
                data_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Converts a Persian-calendar date written as yyyy/mm/dd into a Gregorian short date string in
    ''' the current culture. It returns 0 (as "0") when the text is not numeric once slashes are
    ''' removed, when it is not exactly 10 characters long, or when PersianCalendar rejects the
    ''' parts.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If IsNumeric(ShamsiDate.Replace("/", "")) = False Then
            Return 0
        End If
        Try
            If ShamsiDate.Length <> 10 Then
                Return 0
            End If
            Dim PCal As New System.Globalization.PersianCalendar
            ' Fixed offsets need padded text: "1402/01/05" gives 1402, 01 and 05, which are passed
            ' as Integers by implicit conversion. "1402/1/5" is refused earlier by the length
            ' check, and CellEndEdit pads input for that reason. An out-of-range month or day
            ' throws and reaches the Catch.
            Dim MDate As DateTime = PCal.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            Return MDate.ToShortDateString
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Acts only when column 3 is the current cell. An unconvertible date is cleared, and j and k
    ''' are recorded so that KeyUp returns focus to this cell.
    ''' </summary>
    Private Sub chek_data1()
        If IsDate(ShamsiToMiladi(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))) = False And DataGridView1.CurrentCell.ColumnIndex = 3 Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = ""
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If


    End Sub
    ''' <summary>
    ''' The same check as chek_data1, for the column 4 date.
    ''' </summary>
    Private Sub chek_data4()
        If IsDate(ShamsiToMiladi(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))) = False And DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = ""
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If


    End Sub
    ''' <summary>
    ''' An amount of 0 (or text that is not a number) gets a message, and j and k are recorded, but
    ''' the value is left in place.
    ''' </summary>
    Private Sub chek_data2()
        If Val(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)) = 0 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If


    End Sub
    ''' <summary>
    ''' An empty check number gets a message and the focus-return marker; duplicates are checked
    ''' separately in CellEndEdit.
    ''' </summary>
    Private Sub chek_data3()
        If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "" And DataGridView1.CurrentCell.ColumnIndex = 2 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If


    End Sub
 
    ''' <summary>
    ''' Clicking a cell in the r column selects its whole row.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the current row and its mirror row, then moves every higher r down by one. This is
    ''' refused while noe is 1, while the form is registered, or when the check appears in the
    ''' settled or returned tables.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Form_chek_aval_dore_moshtary_a.noe = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox10.Text) <> "1" Then
            If DataGridView1.Rows.Count > 0 And Trim(TextBox10.Text) <> "1" Then
                If chek_vosolnashode() = True Then
                    If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                        Dim cmd_del As New SqlCommand
                        cmd_del.Connection = Form_voroda.con
                        cmd_del.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd_del.Parameters.AddWithValue("@r", DataGridView1.CurrentRow.Cells(0).Value)
                        cmd_del.CommandText = " delete from chek_avaldore_sharkat where r=@r and salmali=@salmali"
                        cmd_del.CommandType = CommandType.Text
                        cmd_del.ExecuteNonQuery()
                        ' The same command is reused, so @salmali is still bound; the mirror row
                        ' is matched by this row's code_chek.
                        cmd_del.CommandText = " delete from chek_vosolnashode_shercat where code_chek='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and salmali=@salmali"
                        cmd_del.CommandType = CommandType.Text
                        cmd_del.ExecuteNonQuery()


                        Dim da_fact3 As New SqlClient.SqlDataAdapter
                        Dim ds3 As New DataSet


                        ' CurrentRow still shows the deleted row, because the grid is not reloaded
                        ' until after the loop. The loop runs upward so each target r has just
                        ' been freed. Example: deleting r = 2 out of 5 gives 3→2, 4→3, 5→4.
                        For j1 As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1 To DataGridView1.Rows.Count
                            Dim cmd_update_r As New SqlCommand
                            cmd_update_r.Connection = Form_voroda.con
                            cmd_update_r.CommandText = " update chek_avaldore_sharkat set r=@r  where   salmali=@salmali and r='" & j1 & "'"
                            cmd_update_r.CommandType = CommandType.Text
                            cmd_update_r.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            cmd_update_r.Parameters.AddWithValue("@r", j1 - 1)
                            cmd_update_r.ExecuteNonQuery()

                        Next
                        Call data_show()
                        TextBox12.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.string).ToString)
                        TextBox11.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.string).ToString)
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "چک فوق قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        Else

            Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    ''' <summary>
    ''' Runs when a cell edit ends: it normalizes amounts and dates, runs the checks and the
    ''' account-code lookup, warns about duplicate check numbers, and saves the row through sabt2.
    ''' Any exception is shown to the user.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                ' Amounts are stored without a sign: "-150" becomes 150, and text that is not a
                ' number becomes 0.
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))

            End If
            ' Typed digits are regrouped as 4/2/2, so eight digits become "dddd/dd/dd" for
            ' ShamsiToMiladi; with slashes, each part is padded, so 1402/1/5 becomes 1402/01/05.
            ' Fewer digits give a shorter string that then fails the date check.
            If DataGridView1.CurrentCell.ColumnIndex = 3 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
                Dim d As String = Trim(Convert.ToString(DataGridView1.CurrentCell.Value))
                If d <> "" Then
                    Dim p() As String = d.Split("/"c)
                    If p.Length = 3 Then
                        DataGridView1.CurrentCell.Value = Format(Val(p(0)), "0000") & "/" & Format(Val(p(1)), "00") & "/" & Format(Val(p(2)), "00")
                    Else
                        DataGridView1.CurrentCell.Value = Format(Val(Replace(d, "/", "")), "####/##/##")
                    End If
                End If
            End If
            ' The selection color is set to white while the edit is processed; KeyUp sets it back
            ' to LightSkyBlue.
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

            ' Records whether the edit was in the last grid row, for KeyUp's cursor movement.
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                i = 0
            Else
                i = 1
            End If
            ' Each check acts only when its own column is current, so calling all four is safe.
            Call chek_data1()
            Call chek_data2()
            Call chek_data3()
            Call chek_data4()
            ' The bank code (5) and code_daryaft (7) are looked up in hasab_moein, and the name
            ' columns are filled from there.
            If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
                Call code_hasab()
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" Then
                Dim chek_nazde_sandog As New DataTable
                ' Looks for the same sh_chek on another row of this year (r differs from the
                ' current row). A match only shows a message; the value is kept and saved.
                chek_nazde_sandog = objDbfunctions.FunQry("SELECT sh_chek  FROM  chek_avaldore_sharkat  where sh_chek='" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "' and salmali='" & Replace(codesalmali, "'", "''") & "' and r <>" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "", ClsFunction.DataType.DataTable)
                If chek_nazde_sandog.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "شماره چک تکراری می باشد ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If

            sabt2()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the code typed in column 5 or 7 in hasab_moein. For the bank column only rows with
    ''' code1 = '103' count. On a match the name from the table's third column is written to column
    ''' 6 or 8 and True is returned; otherwise the code is set to 0, the name cleared, focus-return
    ''' recorded and False returned.
    ''' </summary>
    Private Function code_hasab() As Boolean
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 5 Then
            da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  code1='103'  and  ( salmali=@salmali)"
        Else
            da.SelectCommand.CommandText = "SELECT * FROM hasab_moein where  ( salmali=@salmali)"
        End If
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim found As Integer
        Dim satr As Integer = 0
        found = 0
        If DataGridView1.CurrentCell.ColumnIndex = 5 Then
            For i1 = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                ' A code matches the text of the first two columns joined: "103" and "01" match
                ' "10301". The loop does not stop early, so the last matching row wins.
                If Trim(Trim(ds.Tables("hasab_moein").Rows(i1).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(i1).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) Then
                    found = 1
                    satr = i1
                End If
            Next
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 7 Then
            For i1 = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                If Trim(Trim(ds.Tables("hasab_moein").Rows(i1).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(i1).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) Then
                    found = 1
                    satr = i1
                End If
            Next
        End If
        If found = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            If DataGridView1.CurrentCell.ColumnIndex = 5 Then
                ' The code is reset to 0, and KeyDown does not append a row for the value "0".
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = ""
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                DataGridView1.CurrentRow.Cells(7).Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = ""
            End If

            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

            DataGridView1.CurrentCell.Selected = True
            code_hasab = False
        Else
            If DataGridView1.CurrentCell.ColumnIndex = 5 Then
                DataGridView1.CurrentRow.Cells(6).Value = Trim(ds.Tables("hasab_moein").Rows(satr).Item(2).ToString)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                DataGridView1.CurrentRow.Cells(8).Value = Trim(ds.Tables("hasab_moein").Rows(satr).Item(2).ToString)
            End If
            code_hasab = True
        End If
        ds = Nothing
    End Function

    ''' <summary>
    ''' Enter repeats CellEndEdit's checks and save, then may append a row through insert(). F1
    ''' opens the account picker for column 7 or the bank picker for column 5 when the cell is
    ''' editable and the form is not registered.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        If DataGridView1.Rows.Count < 1 Then Exit Sub
        Try

            If DataGridView1.Rows.Count > 0 Then

                If e.KeyCode = Keys.Enter Then

                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If
                    Call chek_data1()
                    Call chek_data2()
                    Call chek_data3()
                    Call chek_data4()

                    If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
                        Call code_hasab()
                    End If
                    sabt2()

                    ' A row is appended only when the form is not registered, the cursor is in
                    ' column 7, and the cell holds a code other than "" or "0". An unknown code
                    ' therefore adds no row, because code_hasab has just set it to 0.
                    If (Trim(TextBox10.Text) <> "1") And (DataGridView1.CurrentCell.ColumnIndex = 7 Or DataGridView1.Rows.Count < 0 And e.KeyCode = Keys.Enter) And Trim(DataGridView1.CurrentCell.Value.ToString) <> "" And Trim(DataGridView1.CurrentCell.Value.ToString) <> "0" Then
                        Call insert()
                    End If
                End If
                If DataGridView1.CurrentCell.ReadOnly = False And Trim(TextBox10.Text) <> "1" And e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 7 Then
                    Form_entakhab_hasab_a.ShowDialog()
                End If
                If DataGridView1.CurrentCell.ReadOnly = False And Trim(TextBox10.Text) <> "1" And e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 5 Then

                    Form_entakhab_bank_pardakht_a.ShowDialog()
                End If
            End If
        Catch ex As Exception
        End Try

        
    End Sub
    
    ''' <summary>
    ''' After Enter the grid has already moved down one row. If the edit was not in the last row (i
    ''' = 1), the cursor goes back up and one column right, so Enter moves across instead of down.
    ''' Example: Enter in row 2, column 3 lands on row 3, column 3 and is moved to row 2, column 4.
    ''' At column 7 it goes back to column 1 of the row, so Enter never reaches columns 8 and 9.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    Else
                        If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 8 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)

                        End If
                    End If
                    ' A failed check overrides the move above and puts focus back on the rejected
                    ' cell.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

        ' Keyboard shortcuts: F4 registers, F8 reverses registration, F5 deletes all rows, F6
        ' prints.
        If e.KeyCode = Keys.F4 Then
            Call sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            Call b_sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del1()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print1()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every chek_avaldore_sharkat row for the year after confirmation, leaving
    ''' chek_vosolnashode_shercat untouched, unlike del1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای اول دوره شرکت حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


            Dim cmd_del As New SqlCommand
            cmd_del.Connection = Form_voroda.con
            cmd_del.CommandText = " delete from  chek_avaldore_sharkat  where  salmali=@salmali  "
            cmd_del.CommandType = CommandType.Text
            cmd_del.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd_del.ExecuteNonQuery()
            Me.DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The lock flag is cleared only when this instance set it. Incomplete rows are then pruned and
    ''' the rest renumbered, whether or not the form is registered.
    ''' </summary>
    Private Sub Form_chek_aval_dore_sharcat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Trim(TextBox1.Text) = "1" Then
            Dim cmd_update1 As New SqlCommand
            cmd_update1.Connection = Form_voroda.con
            cmd_update1.CommandText = " update falag_form set chek_aval_shercat=0 where  salmali=@salmali"
            cmd_update1.CommandType = CommandType.Text
            cmd_update1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd_update1.ExecuteNonQuery()

        End If
        Call del_k1()
        Call data_show()
    End Sub
    ''' <summary>
    ''' Returns a new code_chek: one below the year's current minimum, forced to be negative. A
    ''' minimum of -3 gives -4. With no rows, min is NULL, Val("") is 0 and the result is -1.
    ''' </summary>
    Private Function min_code_chek() As Double
        Dim da_fact As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da_fact.SelectCommand = New SqlCommand
        da_fact.SelectCommand.Connection = Form_voroda.con
        da_fact.SelectCommand.CommandText = "SELECT min(code_chek) FROM chek_avaldore_sharkat  where salmali=@salmali"
        da_fact.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da_fact.SelectCommand.CommandType = CommandType.Text
        da_fact.Fill(ds, "vahed_kala")
        If ds.Tables("vahed_kala").Rows.Count > 0 Then
            min_code_chek = Val(ds.Tables("vahed_kala").Rows(0).Item(0).ToString) - 1
        Else
            min_code_chek = -1
        End If
        ' A positive minimum gives a negative result: a minimum of 5 gives 4, which becomes -4.
        If min_code_chek > 0 Then
            min_code_chek = -(min_code_chek)
        End If
        ' A minimum of 1 gives 0, which becomes -1, so zero is never returned.
        If min_code_chek = 0 Then
            min_code_chek = -1
        End If
        ds = Nothing
    End Function
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes every row that is incomplete, together with its mirror row. A row is incomplete when
    ''' mablag, sh_chek, code_bang or code_daryaft gives 0 through Val, or when a date or name_bang
    ''' is empty. A check number that is not numeric therefore counts as missing. The grid is not
    ''' reloaded during the first loop, so its indexes stay valid while rows are deleted.
    ''' </summary>
    Private Sub del_k1()
        For j1 As Integer = 0 To DataGridView1.Rows.Count - 1
            If Val(DataGridView1.Rows(j1).Cells(1).Value.ToString) = 0 Or Val(DataGridView1.Rows(j1).Cells(2).Value.ToString) = 0 Or Trim(DataGridView1.Rows(j1).Cells(3).Value.ToString) = "" Or Trim(DataGridView1.Rows(j1).Cells(4).Value.ToString) = "" Or Val(DataGridView1.Rows(j1).Cells(5).Value.ToString) = 0 Or Trim(DataGridView1.Rows(j1).Cells(6).Value.ToString) = "" Or Val(DataGridView1.Rows(j1).Cells(7).Value.ToString) = 0 Then
                Dim cmd_del As New SqlCommand
                cmd_del.Connection = Form_voroda.con
                cmd_del.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd_del.Parameters.AddWithValue("@r", DataGridView1.Rows(j1).Cells(0).Value)
                cmd_del.CommandText = " delete from chek_avaldore_sharkat where r=@r and salmali=@salmali"
                cmd_del.CommandType = CommandType.Text
                cmd_del.ExecuteNonQuery()
                cmd_del.CommandText = " delete from chek_vosolnashode_shercat where code_chek='" & Val(DataGridView1.Rows(j1).Cells(9).Value.ToString) & "' and salmali=@salmali"
                cmd_del.CommandType = CommandType.Text
                cmd_del.ExecuteNonQuery()
            End If
        Next
        ' Renumbers the remaining rows 1..n in r order: r 1, 3, 4 become 1, 2, 3. Each update sets
        ' one row to the negative of its new number, so a renumbered row is never matched again
        ' and rows that share an r value get separate numbers. The signs are turned back after
        ' the loop.
        Call data_show()
        If DataGridView1.Rows.Count > 0 Then
            For j2 As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim cmd_update_r As New SqlCommand
                cmd_update_r.Connection = Form_voroda.con
                ' The old r is read from the grid reloaded just before; TOP (1) limits each update
                ' to a single row.
                cmd_update_r.CommandText = " update top (1) chek_avaldore_sharkat set r=@r  where salmali=@salmali and r=" & Val(DataGridView1.Rows(j2).Cells(0).Value.ToString)
                cmd_update_r.CommandType = CommandType.Text
                cmd_update_r.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd_update_r.Parameters.AddWithValue("@r", -(j2 + 1))
                cmd_update_r.ExecuteNonQuery()

            Next
            Dim cmd_sign_r As New SqlCommand
            cmd_sign_r.Connection = Form_voroda.con
            ' Flips every negative r back to positive, which finishes the renumbering.
            cmd_sign_r.CommandText = " update chek_avaldore_sharkat set r=-r  where salmali=@salmali and r<0"
            cmd_sign_r.CommandType = CommandType.Text
            cmd_sign_r.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd_sign_r.ExecuteNonQuery()
        End If
        Call data_show()
    End Sub
    ''' <summary>
    ''' Registers the form. It needs noe other than 1, b_hasab returning True, the form not yet
    ''' registered and at least one row. Incomplete rows are pruned first, and if any rows remain, a
    ''' confirmation sets sabt_chek_aval_sh to "1", and TextBox10 then locks the grid.
    ''' </summary>
    Private Sub sabt()
        If Form_chek_aval_dore_moshtary_a.noe = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If Form_moro_asnad_a.b_hasab() = True Then
            If Trim(TextBox10.Text) <> "1" And DataGridView1.Rows.Count > 0 Then
                Call del_k1()
                If DataGridView1.Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim cmd_update1 As New SqlCommand
                        cmd_update1.Connection = Form_voroda.con
                        cmd_update1.CommandText = " update falag_form set sabt_chek_aval_sh=@sabt_chek_aval_sh where  salmali=@salmali"
                        cmd_update1.CommandType = CommandType.Text
                        cmd_update1.Parameters.AddWithValue("@sabt_chek_aval_sh", "1")
                        cmd_update1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd_update1.ExecuteNonQuery()
                        TextBox10.Text = "1"
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم فوق خالی میباشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Checks every grid row against chek_vosolshode_shercat and chek_bargashty_shercat, making
    ''' each found row read-only and the others editable. Returns False if any row was found; del1
    ''' then refuses to delete.
    ''' </summary>
    Private Function chek_vosolnashode_k() As Boolean
        chek_vosolnashode_k = True
        For j1 As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosolshode_shercat where code_chek=" & Val(DataGridView1.Rows(j1).Cells(9).Value.ToString) & " and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty_shercat where code_chek=" & Val(DataGridView1.Rows(j1).Cells(9).Value.ToString) & " and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")
            If ds.Tables("sanad1").Rows.Count > 0 Or ds.Tables("sanad2").Rows.Count > 0 Then
                chek_vosolnashode_k = False
                DataGridView1.Rows(j1).ReadOnly = True
            Else
                DataGridView1.Rows(j1).ReadOnly = False
            End If
            ds = Nothing
        Next
    End Function
    ''' <summary>
    ''' The same check as chek_vosolnashode_k for the current row only. The result starts as True,
    ''' so an error during the lookup leaves it True.
    ''' </summary>
    Private Function chek_vosolnashode() As Boolean
        Try
            chek_vosolnashode = True
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosolshode_shercat where code_chek=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty_shercat where code_chek=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")
            If ds.Tables("sanad1").Rows.Count > 0 Or ds.Tables("sanad2").Rows.Count > 0 Then
                chek_vosolnashode = False
            End If
            ds = Nothing
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Reverses registration after confirmation by setting the flag and TextBox10 to "0", which
    ''' makes the grid editable again.
    ''' </summary>
    Private Sub b_sabt()
        If Form_chek_aval_dore_moshtary_a.noe = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Form_moro_asnad_a.b_hasab() = True Then
            If Trim(TextBox10.Text) = "1" Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                    Dim cmd_update1 As New SqlCommand
                    cmd_update1.Connection = Form_voroda.con
                    cmd_update1.CommandText = " update falag_form set sabt_chek_aval_sh=@sabt_chek_aval_sh where salmali=@salmali"
                    cmd_update1.CommandType = CommandType.Text
                    cmd_update1.Parameters.AddWithValue("@sabt_chek_aval_sh", "0")
                    cmd_update1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd_update1.ExecuteNonQuery()
                    TextBox10.Text = "0"
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        Call sabt()
    End Sub

    ''' <summary>
    ''' A registered form makes the whole grid read-only. Otherwise r and the two name columns
    ''' (filled by code_hasab) stay read-only, and the other columns are editable.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Trim(TextBox10.Text) = "1" Then
            DataGridView1.ReadOnly = True
        Else
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(8).ReadOnly = True
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True

        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call b_sabt()
    End Sub

    ''' <summary>
    ''' Deletes all of the year's rows and their mirror rows, but only if the year is open (noe not
    ''' 1), the form is not registered, and no row is settled or returned.
    ''' </summary>
    Private Sub del1()
        If Form_chek_aval_dore_moshtary_a.noe = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox10.Text) = "1" Then
            Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If chek_vosolnashode_k() = True Then
            Dim cmd_del As New SqlCommand
            cmd_del.Connection = Form_voroda.con
            cmd_del.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            If Pmsgbox.ShowMessage(1, "آیا می خواهید چکهای اول دوره مشتری حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                ' Mirror rows are deleted one by one through each grid row's code_chek before the
                ' main table is emptied, while the grid still holds those values.
                For j1 As Integer = 0 To DataGridView1.Rows.Count - 1

                    cmd_del.CommandText = " delete from chek_vosolnashode_shercat where code_chek='" & Val(DataGridView1.Rows(j1).Cells(9).Value.ToString) & "' and salmali=@salmali"
                    cmd_del.CommandType = CommandType.Text
                    cmd_del.ExecuteNonQuery()
                Next
                cmd_del.CommandText = " delete from  chek_avaldore_sharkat  where  salmali=@salmali  "
                cmd_del.CommandType = CommandType.Text
                cmd_del.ExecuteNonQuery()
                Me.DataGridView1.DataSource = Nothing
            End If
        Else
            Pmsgbox.ShowMessage(1, "چکهای فوق قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call del1()
    End Sub

    ''' <summary>
    ''' Also runs for values set in code, such as CellEndEdit's normalized dates and code_hasab's
    ''' names, so those are saved too; the totals are then refreshed.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            Call sabt2()
            TextBox12.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.string).ToString)
            TextBox11.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM chek_avaldore_sharkat  where salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.string).ToString)
        Catch ex As Exception
        End Try

      
    End Sub

    ''' <summary>
    ''' Gives the other controls the same F4/F8/F5/F6 shortcuts as the grid.
    ''' </summary>
    Private Sub Button12_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button9.KeyUp, TextBox10.KeyUp, TextBox1.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp

        If e.KeyCode = Keys.F4 Then
            Call sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            Call b_sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            Call del1()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print1()
        End If
 
    End Sub
    ''' <summary>
    ''' Prints only a registered form: the Daftare_cheke_sh_aval report is filtered by a selection
    ''' formula that puts codesalmali into it as written, without quotes, and it is shown in
    ''' Form_gozaresh.
    ''' </summary>
    Private Sub print1()
        If Trim(TextBox10.Text) = "1" Then
            Dim r1 As New Daftare_cheke_sh_aval
            rep_set.seting(r1, "", "", "", "")
            r1.RecordSelectionFormula = "{chek_avaldore_sharkat.salmali}=" & codesalmali & ""
            Form_gozaresh.CrystalReportViewer1.ReportSource = r1
            Form_gozaresh.ShowDialog()

        Else
            Pmsgbox.ShowMessage(1, "فرم  فوق ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Call print1()

    End Sub

    ''' <summary>
    ''' A value the bound column cannot convert shows a message, and CancelEdit restores the cell's
    ''' previous value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        Form_tarif_hasab_a.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reformats the total with thousands separators: "1250000" becomes "1,250,000", and 0 becomes
    ''' an empty string under this pattern. Setting Text raises this handler again, but the second
    ''' pass gives the same text, so it stops there. The caret is then moved to the end.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        TextBox12.Text = Format(Val(Replace(TextBox12.Text, ",", "")), "###,###,###,###,###,###")
        TextBox12.SelectionStart = Len(TextBox12.Text)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
