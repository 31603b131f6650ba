' Runs the header of a stock-transfer document between two warehouse codes, stored as rows of
' entegal_anbar_m keyed by the document code in TextBox1 and the fiscal-year value. A date typed
' in TextBox2 is checked by data() against the fiscal-year bounds and the dates of neighbouring
' documents. The origin warehouse goes in TextBox6 and the destination in TextBox8. Enter in
' TextBox8 writes a row through insert or insert1, then db_show reloads, renumbers the r column
' and refills the fields. Every query goes through the shared connection Form_voroda.con, which
' this code never opens or closes.
Option Explicit On
Imports System.Data.SqlClient
Imports calriro.mod_tanzim
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class Form_entegal_anbar_m
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calling ShamsiToMiladi and returning Date.MinValue on failure lets callers compare dates
    ''' without a conversion exception. An unreadable neighbour date therefore counts as the
    ''' earliest possible date.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Returns True when the date in TextBox2 may be accepted and focus may move on. It stays False
    ''' for an unconvertible date, a date outside the fiscal year, or a No answer to the system-date
    ''' prompt.
    ''' </summary>
    Private Function data() As Boolean
        Dim flag As Boolean = False
        If IsDate(ShamsiToMiladi(TextBox2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            ' The fiscal-year name is taken from the eleventh character of namesalmali onward,
            ' right-trimmed. A matching sal_mali row must exist, because Rows(0) is read below
            ' without a check.
            da.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sal_mali1")
            ' The parameter is added to the same command after the first Fill, so every later
            ' query on da.SelectCommand can use @salmali. The @name parameter stays attached but
            ' those queries do not refer to it.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            Dim rooz_ta_aval As Integer
            Dim rooz_ta_akhar As Integer
            rooz_ta_aval = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(2).ToString))
            rooz_ta_akhar = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(3).ToString))
            ' Columns 2 and 3 of the fiscal-year row are the bounds, compared as strings. That
            ' matches calendar order only when both sides share one fixed-width layout. For
            ' example, "1402/03/09" < "1402/10/01" holds, but "1402/3/9" compares '3' against '1'
            ' and sorts after it.
            If Trim((TextBox2.Text)) >= Trim(ds.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim((TextBox2.Text)) <= Trim(ds.Tables("sal_mali1").Rows(0).Item(3).ToString) Then




                ' An empty TextBox1 means a new document, so max_code() is the reference code;
                ' otherwise the numeric value of TextBox1 is used. Each pair of queries finds the
                ' latest date among lower codes and the earliest date among higher codes in the
                ' same fiscal year.
                If Trim(TextBox1.Text) = "" Then


                    da.SelectCommand.CommandText = "SELECT max(date)  FROM  entegal_anbar_m  where code<'" & max_code() & "' and salmali=@salmali"
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "max")



                    da.SelectCommand.CommandText = "SELECT min(date)  FROM  entegal_anbar_m  where code>'" & max_code() & "' and salmali=@salmali"
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "min")

                Else

                    da.SelectCommand.CommandText = "SELECT max(date)  FROM  entegal_anbar_m  where code<'" & Val(TextBox1.Text) & "' and salmali=@salmali"
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "max")



                    da.SelectCommand.CommandText = "SELECT min(date)  FROM  entegal_anbar_m  where code>'" & Val(TextBox1.Text) & "' and salmali=@salmali"
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "min")

                End If
                ' The four branches cover which neighbours exist. Example: previous max
                ' 1402/05/01, next min 1402/05/20, entered 1402/05/10. That date passes both
                ' checks, leaving only the comparison with Form_main.data1, where a later date
                ' needs a Yes answer.
                If IsDBNull(ds.Tables("max").Rows(0).Item(0)) = False Then
                    If IsDBNull(ds.Tables("min").Rows(0).Item(0)) = False Then


                        If MiladiDate(TextBox2.Text) >= MiladiDate(CStr(ds.Tables("max").Rows(0).Item(0))) Then
                            If MiladiDate(TextBox2.Text) <= MiladiDate(CStr(ds.Tables("min").Rows(0).Item(0))) Then

                                If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                    If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                        Me.ActiveControl = TextBox6
                                        flag = True
                                    End If

                                Else


                                    flag = True
                                End If
                            Else
                                ' The ordering messages use the information icon and flag is still
                                ' set to True, so the date goes through after the notice.
                                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                                flag = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                            flag = True
                        End If

                    Else
                        ' Only earlier documents exist here, so the entered date is checked
                        ' against their latest date alone.
                        If MiladiDate(TextBox2.Text) >= MiladiDate(CStr(ds.Tables("max").Rows(0).Item(0))) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                                    flag = True
                                End If

                            Else

                                flag = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                            flag = True
                        End If
                    End If
                Else
                    ' Only later documents exist here, so the entered date must not pass their
                    ' earliest date.
                    If IsDBNull(ds.Tables("min").Rows(0).Item(0)) = False Then

                        If MiladiDate(TextBox2.Text) <= MiladiDate(CStr(ds.Tables("min").Rows(0).Item(0))) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                                    flag = True
                                End If

                            Else

                                flag = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ  بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                            flag = True
                        End If
                    Else
                        ' With no neighbouring documents, only the system-date comparison applies.
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                                flag = True
                            End If

                        Else

                            flag = True
                        End If
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
        Return flag
    End Function

    ''' <summary>
    ''' Enter runs data() and moves to TextBox6 on success. On failure it returns to TextBox2 with
    ''' its text selected for retyping. Up returns to the code field.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim flag As Boolean

            flag = data()
            If flag = True Then
                Me.ActiveControl = TextBox6
            Else

                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()

            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()

        End If
    End Sub




    ''' <summary>
    ''' F1 opens the selection dialog with its form field set to 5; the TextBox8 handler uses 6
    ''' instead. Enter or Down continues only when TextBox7 is non-empty. Otherwise the typed code
    ''' is cleared with an error, and exactly one of the two blocks runs.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F1 Then

            Form_entakhab_anbar_a1.form = 5
            Form_entakhab_anbar_a1.ShowDialog()

        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox7.Text) <> "" Then
            Me.ActiveControl = TextBox8
            sabt1()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectionStart = Len((TextBox2.Text))
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد انبار موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox6.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Writes a new row under the code returned by max_code(), with date, origin and destination
    ''' taken from the text boxes.
    ''' </summary>
    Private Sub insert()
        Dim c As New SqlClient.SqlCommand

        c.Connection = Form_voroda.con


        c.CommandText = "insert into entegal_anbar_m(salmali,code,date,code_a1,code_a2,r)values(@salmali,@code,@date,@code_a1,@code_a2,@r)"
        c.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        c.Parameters.AddWithValue("@code", max_code())
        c.Parameters.AddWithValue("@date", TextBox2.Text)
        c.Parameters.AddWithValue("@code_a1", TextBox6.Text)
        c.Parameters.AddWithValue("@code_a2", TextBox8.Text)

        ' The row count plus one is only a provisional position, since db_show renumbers r right
        ' after.
        c.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        c.ExecuteNonQuery()

        ' max_code() is called again after the insert, and TextBox1 gets that result minus one.
        ' db_show then loads the document with that code.
        TextBox1.Text = (max_code() - 1)
        db_show()
        ' Rows(0) assumes the reload returned at least one row for the code now in TextBox1.
        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Me.ActiveControl = DataGridView1
        DataGridView1.Focus()

    End Sub
    ''' <summary>
    ''' Unlike insert, this keeps the code already typed in TextBox1 and sets falag to True.
    ''' TextBox8 calls it when a code is present but the grid has no rows.
    ''' </summary>
    Private Sub insert1()
        Dim c As New SqlClient.SqlCommand

        c.Connection = Form_voroda.con


        c.CommandText = "insert into entegal_anbar_m(salmali,code,date,code_a1,code_a2,r,falag)values(@salmali,@code,@date,@code_a1,@code_a2,@r,@falag)"
        c.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        c.Parameters.AddWithValue("@code", TextBox1.Text)
        c.Parameters.AddWithValue("@date", TextBox2.Text)
        c.Parameters.AddWithValue("@code_a1", TextBox6.Text)
        c.Parameters.AddWithValue("@code_a2", TextBox8.Text)
        c.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        c.Parameters.AddWithValue("@falag", True)
        ' If the insert fails, the error is shown, the grid is not reloaded and TextBox22
        ' keeps its value.
        Try
            ' If the insert fails, the error is shown, the grid is not reloaded and TextBox22
            ' keeps its value.
            c.ExecuteNonQuery()
            db_show()
            Me.ActiveControl = DataGridView1
            ' Selects the last row, where the newly added line sorts after renumbering.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.Focus()

            TextBox22.Text = Trim(TextBox1.Text)

            Exit Sub
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Loads every row of the current document and the fiscal year. It rewrites r in the database
    ''' as 1..n in r order, reloads, and fills the header fields, the quantity total and the grid.
    ''' </summary>
    Sub db_show()
        Try
            ' If a pending cell edit cannot be committed, the method returns before anything is
            ' unbound or reloaded.
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try


        DataGridView1.DataSource = Nothing

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' Val turns an empty TextBox1 into 0, so code=0 is queried. The update commands below
        ' instead pass TextBox1.Text itself as @code.
        da.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh22")


        DataGridView1.AutoGenerateColumns = False
        Dim ds_p As DataView = New DataView(ds.Tables("factor_kh22"))
        ds_p.Sort = "r"
        DataGridView1.DataSource = ds_p
        ' The renumbering loop reads r through column 0, so only that column is mapped for this
        ' first binding.
        DataGridView1.Columns(0).DataPropertyName = "r"

        If DataGridView1.Rows.Count > 0 Then
            ' Rows arrive in ascending r order. Each update sets one row to the negative of its new
            ' number, so rows already renumbered are never matched again and rows that share one
            ' r value get separate numbers. Example: r values 2, 5, 9 become 1, 2, 3. The signs
            ' are turned back in one update after the loop.
            For h As Integer = 0 To DataGridView1.Rows.Count - 1

                Dim c1 As New SqlClient.SqlCommand
                c1.Connection = Form_voroda.con
                c1.CommandText = " update top (1) entegal_anbar_m set r=@r  where code=@code and salmali=@salmali and r=" & Val(DataGridView1.Rows(h).Cells(0).Value.ToString) & ""
                c1.CommandType = CommandType.Text
                c1.Parameters.AddWithValue("@r", -(h + 1))
                c1.Parameters.AddWithValue("@code", TextBox1.Text)
                c1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                c1.ExecuteNonQuery()
            Next
            Dim c2 As New SqlClient.SqlCommand
            c2.Connection = Form_voroda.con
            c2.CommandText = " update entegal_anbar_m set r=-r  where code=@code and salmali=@salmali and r<0"
            c2.CommandType = CommandType.Text
            c2.Parameters.AddWithValue("@code", TextBox1.Text)
            c2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            c2.ExecuteNonQuery()
        End If

        ' The reload is needed because the renumbering changed r in the database, not in the
        ' factor_kh22 table already held in ds.
        da.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_b_kharid2")


        If ds.Tables("factor_b_kharid2").Rows.Count > 0 Then


            ' Header values are read from the first row by ordinal position 2, 3, 4 and 12, so a
            ' change in the table's column order shifts them. Val turns an empty or null value
            ' into 0, which shows as "0".
            TextBox2.Text = Trim(ds.Tables("factor_b_kharid2").Rows(0).Item(2).ToString)
            TextBox6.Text = Val(ds.Tables("factor_b_kharid2").Rows(0).Item(3).ToString)
            TextBox8.Text = Val(ds.Tables("factor_b_kharid2").Rows(0).Item(4).ToString)
            TextBox10.Text = Val(ds.Tables("factor_b_kharid2").Rows(0).Item(12).ToString)
            ' SUM yields one row even when no rows match, so the count test passes and a DBNull
            ' total shows as an empty TextBox5.
            da.SelectCommand.CommandText = "SELECT sum(tadad) FROM  entegal_anbar_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh921")
            If ds.Tables("factor_kh921").Rows.Count > 0 Then

                TextBox5.Text = Trim(ds.Tables("factor_kh921").Rows(0).Item(0).ToString)

            End If

        End If

        ' The second binding maps grid columns 0 to 6 by index, so the grid must define at least
        ' seven columns.
        DataGridView1.AutoGenerateColumns = False
        Dim ds_p1 As DataView = New DataView(ds.Tables("factor_b_kharid2"))
        ds_p1.Sort = "r"
        DataGridView1.DataSource = ds_p1
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "vahad"
        DataGridView1.Columns(4).DataPropertyName = "tadad"

        DataGridView1.Columns(5).DataPropertyName = "code_k_g"
        DataGridView1.Columns(6).DataPropertyName = "code_k_k"

        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        ds = Nothing
    End Sub


    ''' <summary>
    ''' Rebinds the grid from the database like db_show, but without renumbering r or refreshing the
    ''' header fields and total.
    ''' </summary>
    Sub db_sow_k()

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        DataGridView1.DataSource = Nothing

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con


        da.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_b_kharid2")

        DataGridView1.AutoGenerateColumns = False

        Dim ds_p As DataView = New DataView(ds.Tables("factor_b_kharid2"))
        ds_p.Sort = "r"
        DataGridView1.DataSource = ds_p


        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "vahad"
        DataGridView1.Columns(4).DataPropertyName = "tadad"
        DataGridView1.Columns(5).DataPropertyName = "code_k_g"
        DataGridView1.Columns(6).DataPropertyName = "code_k_k"

        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        ds = Nothing
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown

        ' F1 opens the same selection dialog as TextBox6, with its form field set to 6.
        If e.KeyCode = Keys.F1 Then

            Form_entakhab_anbar_a1.form = 6
            Form_entakhab_anbar_a1.ShowDialog()


        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox6
            TextBox6.SelectionStart = Len((TextBox6.Text))
        End If

        ' An empty TextBox3 makes Enter or Down reject the destination code and clear it.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد انبار موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox8.Clear()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' A destination equal to the origin is cleared with a message. The empty-text test
            ' keeps two blank boxes from triggering it.
            If Trim(TextBox8.Text) = Trim(TextBox6.Text) And Trim(TextBox8.Text) <> "" Then
                TextBox8.Text = ""
                Pmsgbox.ShowMessage(1, "انبار مقصد نمی تواند با انبار مبدا یکی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End If
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox3.Text) <> "" Then

            sabt1()
            ' The checks run in order and read state that insert changes. insert fills TextBox1
            ' and reloads the grid, so the following test sees the updated values. insert1 runs
            ' only when a code was typed but no rows are loaded.
            If DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) = "" Then
                insert()
            End If
            If DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) <> "" Then
                insert1()
            End If
            ' sabt1 is called both before and after the possible insert.
            sabt1()
            ' Focus moves into the grid only once it holds rows and TextBox3 is still filled.
            If DataGridView1.Rows.Count > 0 And Trim(TextBox3.Text) <> "" Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' On every tick TextBox1 is enabled when TextBox10 is nonzero, TextBox1 is empty, or the grid
    ''' has no rows. Example: code 15 loaded with three rows and TextBox10 at 0 locks the field, so
    ''' the key of a loaded document cannot be edited.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub


End Class
