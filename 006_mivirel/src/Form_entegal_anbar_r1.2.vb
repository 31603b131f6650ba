' Validates, saves and reloads one document stored in entegal_anbar, where rows are keyed by code
' (shown in TextBox1) and salmali. Pressing Enter in TextBox2 runs data(), which checks the date
' against the sal_mali row and against the dates of documents with lower and higher codes.
' Pressing Enter in TextBox6 moves focus to TextBox8 and calls sabt1. insert and insert1 write
' rows for the document, and insert1 then calls db_show. db_show renumbers the lines, can rebuild
' entries through Form_kardaks_kalaa1, and refills the header boxes, totals and grid, while
' db_sow_k only refills the grid. Every query here goes through the shared connection
' Form_voroda.con.
Imports System.Data.SqlClient
Partial Public Class Form_entegal_anbar_r1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to "1" by the F1 handler of TextBox6 just before the modal Form_entakhab_anbar_a1 opens,
    ''' so it holds that value while the dialog is shown.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Converts a Shamsi date string through ShamsiToMiladi. If the result is not a valid date, it
    ''' returns Date.MinValue instead of throwing. A bad value therefore compares as earlier than
    ''' every real date: a bad limit never blocks, and a bad input never counts as being in the
    ''' future.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Returns True when the date in TextBox2 may be kept. It returns False only when the date does
    ''' not convert, lies outside the fiscal year, or is later than Form_main.data1 and the user
    ''' answers No. When the date is out of order with neighbouring documents, the user sees a
    ''' message, but the result is still True.
    ''' </summary>
    Private Function data() As Boolean
        data = False
        If (Not IsDate(ShamsiToMiladi(TextBox2.Text))) = True Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            Dim rooz_ta_aval, rooz_ta_akhar As Integer
            Dim da1 As New SqlDataAdapter
            Dim ds1 As New DataSet
            da1.SelectCommand = New SqlClient.SqlCommand
            da1.SelectCommand.Connection = Form_voroda.con
            da1.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            ' Looks up the fiscal year by the part of namesalmali from its 11th character on, with
            ' trailing spaces removed. Row 0 must exist, because the lines below read it without a
            ' check.
            da1.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "sal_mali1")
            rooz_ta_aval = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds1.Tables("sal_mali1").Rows(0).Item(2).ToString))
            rooz_ta_akhar = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds1.Tables("sal_mali1").Rows(0).Item(3).ToString))
            ' The fiscal-year bounds are in columns 2 and 3 of the sal_mali row. They are compared
            ' with TextBox2 as trimmed text, character by character, and not as dates.
            If Trim(TextBox2.Text) >= Trim(ds1.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox2.Text) <= Trim(ds1.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                ' With no code in TextBox1, the document is treated as new and max_code() stands
                ' in for its code. The query then finds the latest date among documents with lower
                ' codes and the earliest date among those with higher codes.
                If Trim(TextBox1.Text) = "" Then
                    ' The code is placed inside quotes in the SQL text, so the comparison with
                    ' code is done on the value as given. The @salmali parameter, added earlier,
                    ' filters both queries.
                    da1.SelectCommand.CommandText = "SELECT max(date)  FROM  entegal_anbar  where code<'" & max_code() & "' and salmali=@salmali"
                    da1.SelectCommand.CommandType = CommandType.Text
                    da1.Fill(ds1, "max")
                    da1.SelectCommand.CommandText = "SELECT min(date)  FROM  entegal_anbar  where code>'" & max_code() & "' and salmali=@salmali"
                    da1.SelectCommand.CommandType = CommandType.Text
                    da1.Fill(ds1, "min")
                Else
                    da1.SelectCommand.CommandText = "SELECT max(date)  FROM  entegal_anbar  where code<'" & Val(TextBox1.Text) & "' and salmali=@salmali"
                    da1.SelectCommand.CommandType = CommandType.Text
                    da1.Fill(ds1, "max")
                    da1.SelectCommand.CommandText = "SELECT min(date)  FROM  entegal_anbar  where code>'" & Val(TextBox1.Text) & "' and salmali=@salmali"
                    da1.SelectCommand.CommandType = CommandType.Text
                    da1.Fill(ds1, "min")
                End If
                ' A MAX or MIN over no rows still returns one row, holding DBNull. This gives four
                ' cases: both neighbours exist, only earlier documents exist, only later ones
                ' exist, or neither. Each case checks the order it can check, then checks against
                ' the system date.
                If (Not IsDBNull(ds1.Tables("max").Rows(0).Item(0))) Then
                    If (Not IsDBNull(ds1.Tables("min").Rows(0).Item(0))) Then
                        If MiladiDate(TextBox2.Text) >= MiladiDate(ds1.Tables("max").Rows(0).Item(0)) Then
                            If MiladiDate(TextBox2.Text) <= MiladiDate(ds1.Tables("min").Rows(0).Item(0)) Then
                                ' A date later than Form_main.data1 is accepted only if the user
                                ' answers Yes to the prompt.
                                If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                    If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                                        Me.ActiveControl = TextBox6
                                        data = True
                                    End If
                                Else
                                    data = True
                                End If
                            Else
                                ' Out-of-order dates only produce a message. data is still set to
                                ' True, so the caller moves on to TextBox6.
                                Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                                data = True
                            End If
                        Else
                            Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                            data = True
                        End If

                    Else
                        If MiladiDate(TextBox2.Text) >= MiladiDate(ds1.Tables("max").Rows(0).Item(0)) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                                    data = True
                                End If
                            Else
                                data = True
                            End If
                        Else
                            Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                            data = True
                        End If
                    End If
                Else
                    If (Not IsDBNull(ds1.Tables("min").Rows(0).Item(0))) Then
                        If MiladiDate(TextBox2.Text) <= MiladiDate(ds1.Tables("min").Rows(0).Item(0)) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                                    data = True
                                End If
                            Else
                                data = True
                            End If
                        Else
                            Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ  بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                            data = True
                        End If
                    Else
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then

                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then
                                data = True
                            End If

                        Else
                            data = True
                        End If
                    End If
                End If
            Else
                Call Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If
        End If
    End Function

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' data() shows its own messages. On failure, focus stays in TextBox2 with the text
            ' selected, so the user can retype it.
            If data() = True Then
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


    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F1 Then
            TextBox9.Text = "1"
            Form_entakhab_anbar_a1.ShowDialog()
        End If
        ' Enter or Down moves on only when TextBox7 holds a value. The check for an empty TextBox7
        ' below is a separate If that runs after sabt1, so it sees whatever sabt1 leaves in
        ' TextBox7.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox7.Text) <> "" Then
            Me.ActiveControl = TextBox8
            sabt1()

        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectionStart = Len(TextBox2.Text)
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox7.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "کد انبار موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ' Clears TextBox6 after the message, so the user can enter a value again.
            TextBox6.Clear()
        End If
    End Sub


    ''' <summary>
    ''' Writes a row using max_code() as the code, the date and the two values from TextBox6 and
    ''' TextBox8, and a line number of one more than the grid's row count. The salmali value here
    ''' comes from Form_main.TextBox5, not from codesalmali.
    ''' </summary>
    Private Sub insert()
        Dim da1 As New SqlClient.SqlCommand
        da1.Connection = Form_voroda.con
        da1.CommandText = "insert into entegal_anbar(salmali,code,date,code_a1,code_a2,r)values(@salmali,@code,@date,@code_a1,@code_a2,@r)"
        da1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        da1.Parameters.AddWithValue("@code", max_code)
        da1.Parameters.AddWithValue("@date", TextBox2.Text)
        da1.Parameters.AddWithValue("@code_a1", TextBox6.Text)
        da1.Parameters.AddWithValue("@code_a2", TextBox8.Text)
        da1.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)

        da1.ExecuteNonQuery()
        ' TextBox1 is set to one less than the value max_code() returns after the insert.
        TextBox1.Text = max_code() - 1
        ' Reads Rows(0), so the grid must have at least one row when this runs.
        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Me.ActiveControl = DataGridView1
        DataGridView1.Focus()
    End Sub
    ''' <summary>
    ''' Like insert, but the code comes from TextBox1 and falag is set to True. The grid is then
    ''' rebuilt through db_show, and the last row is selected.
    ''' </summary>
    Private Sub insert1()
        Dim da1 As New SqlClient.SqlCommand
        da1.Connection = Form_voroda.con
        da1.CommandText = "insert into entegal_anbar(salmali,code,date,code_a1,code_a2,r,falag)values(@salmali,@code,@date,@code_a1,@code_a2,@r,@falag)"
        da1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        da1.Parameters.AddWithValue("@code", TextBox1.Text)
        da1.Parameters.AddWithValue("@date", TextBox2.Text)
        da1.Parameters.AddWithValue("@code_a1", TextBox6.Text)
        da1.Parameters.AddWithValue("@code_a2", TextBox8.Text)
        da1.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
        da1.Parameters.AddWithValue("@falag", True)
        ' Any failure in the insert or the refresh is caught and its message is shown to the
        ' user.
        Try
            da1.ExecuteNonQuery()
            db_show()
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.Focus()
            ' TextBox22 takes the trimmed document code only after the insert and the refresh have
            ' both succeeded.
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the view of the document whose code is in TextBox1, in three passes. First it
    ''' closes the line numbers r, then it can rebuild entries through Form_kardaks_kalaa1, and last
    ''' it reloads the rows to fill the header boxes, totals and grid.
    ''' </summary>
    Public Sub db_show()
        Try
            ' If the pending grid edit cannot be committed, the method stops before anything is
            ' cleared or changed.
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Nothing
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        da1.SelectCommand = New SqlClient.SqlCommand
        da1.SelectCommand.Connection = Form_voroda.con
        ' The document code is placed in the SQL as a number through Val, so text that is not a
        ' number gives code 0.
        da1.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.Fill(ds1, "factor_kh22")
        DataGridView1.AutoGenerateColumns = False
        ' A first, narrow binding that only maps r, code_k_g and code_k_k. This lets the loops
        ' below read the old r from cell 0 and the two codes from cells 1 and 2, in r order.
        Dim dview1 As New DataView(ds1.Tables("factor_kh22"))
        dview1.Sort = "r"
        DataGridView1.DataSource = dview1
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k_g"
        DataGridView1.Columns(2).DataPropertyName = "code_k_k"

        Dim aspnet_husb As Boolean
        aspnet_husb = False
        Dim dt13 As DataTable
        dt13 = New DataTable()
        ' The first row's Bazsazikardex flag decides whether the entries are rebuilt for each
        ' line. With no row in sabt_asnad, the flag stays False.
        dt13 = objDbfunctions.FunQry("select Bazsazikardex from sabt_asnad  ", ClsFunction.DataType.DataTable)
        If dt13.Rows.Count > 0 Then
            If dt13.Rows(0).Item(0) = True Then
                aspnet_husb = True
            End If
        End If

        If DataGridView1.Rows.Count > 0 Then
            Dim i2 As Integer
            For i2 = 0 To DataGridView1.Rows.Count - 1
                Dim con1 As New SqlClient.SqlCommand
                con1.Connection = Form_voroda.con
                ' Renumbers r to 1..n in the grid's displayed order, which is sorted by r, closing
                ' gaps: rows 1,3,4 become 1,2,3. Each update sets one row to the negative of its
                ' new number, so a renumbered row is never matched again and rows that share an r
                ' value get separate numbers. The signs are turned back after the loop.
                con1.CommandText = " update top (1) entegal_anbar set r=@r  where code=@code and salmali=@salmali and r=" & Val(DataGridView1.Rows(i2).Cells(0).Value.ToString)
                con1.CommandType = CommandType.Text
                con1.Parameters.AddWithValue("@r", -(i2 + 1))
                con1.Parameters.AddWithValue("@code", TextBox1.Text)
                con1.Parameters.AddWithValue("@salmali", codesalmali)
                con1.ExecuteNonQuery()
            Next
            Dim con2 As New SqlClient.SqlCommand
            con2.Connection = Form_voroda.con
            ' Turns every negative r from the loop back to positive in one statement, so the
            ' document ends up numbered 1..n.
            con2.CommandText = " update entegal_anbar set r=-r  where code=@code and salmali=@salmali and r<0"
            con2.Parameters.AddWithValue("@code", TextBox1.Text)
            con2.Parameters.AddWithValue("@salmali", codesalmali)
            con2.ExecuteNonQuery()
            ' The ledgers are rebuilt after the renumbering, so they read the final line numbers.
            For i2 = 0 To DataGridView1.Rows.Count - 1

                If aspnet_husb = True Then
                    Form_kardaks_kalaa1.new1()
                    ' Each line is sent to Form_kardaks_kalaa1.kardaks twice. The first call uses
                    ' column 3 and the second uses column 4 of the first loaded row, which are the
                    ' same columns that fill TextBox6 and TextBox8 below. Both calls use the
                    ' line's code_k_g and code_k_k and the date in TextBox2.
                    Form_kardaks_kalaa1.TextBox6.Text = Val(ds1.Tables("factor_kh22").Rows(0).Item(3).ToString)
                    ' The grid is still bound to the table loaded before the renumbering, so cells
                    ' 1 and 2 still hold each line's codes, even though the r values shown there
                    ' are old.
                    Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.Rows(i2).Cells(1).Value.ToString)
                    Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.Rows(i2).Cells(2).Value.ToString)
                    Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                    Form_kardaks_kalaa1.TextBox4.Text = ""
                    Form_kardaks_kalaa1.kardaks()

                    Form_kardaks_kalaa1.new1()
                    Form_kardaks_kalaa1.TextBox6.Text = Val(ds1.Tables("factor_kh22").Rows(0).Item(4).ToString)
                    Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.Rows(i2).Cells(1).Value.ToString)
                    Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.Rows(i2).Cells(2).Value.ToString)
                    Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                    Form_kardaks_kalaa1.TextBox4.Text = ""
                    Form_kardaks_kalaa1.kardaks()

                End If
            Next
        End If


        ' Reloads the rows after the renumbering into a new table. The loaded rows therefore carry
        ' the final r values. The same @salmali parameter is used again.
        da1.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        da1.SelectCommand.CommandType = CommandType.Text
        da1.Fill(ds1, "factor_b_kharid2")
        If ds1.Tables("factor_b_kharid2").Rows.Count > 0 Then
            ' The header fields come from the first row: column 2 is the date, columns 3 and 4
            ' fill TextBox6 and TextBox8, and column 14 fills TextBox10.
            TextBox2.Text = Trim(ds1.Tables("factor_b_kharid2").Rows(0).Item(2).ToString)
            TextBox6.Text = Val(ds1.Tables("factor_b_kharid2").Rows(0).Item(3).ToString)
            TextBox8.Text = Val(ds1.Tables("factor_b_kharid2").Rows(0).Item(4).ToString)
            TextBox10.Text = Val(ds1.Tables("factor_b_kharid2").Rows(0).Item(14).ToString)


            ' An aggregate query always returns one row, so the check below always passes. If the
            ' sums are NULL, the boxes get empty text.
            da1.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entegal_anbar where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "factor_kh921")
            If ds1.Tables("factor_kh921").Rows.Count > 0 Then
                TextBox5.Text = Trim(ds1.Tables("factor_kh921").Rows(0).Item(0).ToString)
                TextBox4.Text = Trim(ds1.Tables("factor_kh921").Rows(0).Item(1).ToString)
            End If
        End If
        DataGridView1.AutoGenerateColumns = False
        ' Binds the full set of nine columns, sorted by r. The earlier narrow binding is replaced.
        Dim dview As New DataView(ds1.Tables("factor_b_kharid2"))
        dview.Sort = "r"
        DataGridView1.DataSource = dview
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "vahad"
        DataGridView1.Columns(4).DataPropertyName = "tadad"
        DataGridView1.Columns(5).DataPropertyName = "mablag_v"
        DataGridView1.Columns(6).DataPropertyName = "mablag_k"
        DataGridView1.Columns(7).DataPropertyName = "code_k_g"
        DataGridView1.Columns(8).DataPropertyName = "code_k_k"

        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If
        ds1 = Nothing
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reloads and rebinds the grid for the code in TextBox1, mapped the same way as the end of
    ''' db_show. It does no renumbering, no entry rebuild and no refresh of the header or totals, so
    ''' it can be called without changing any data. It stops early if the pending grid edit cannot
    ''' be committed.
    ''' </summary>
    Public Sub db_sow_k()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Nothing
        Dim da1 As New SqlDataAdapter
        Dim ds1 As New DataSet
        da1.SelectCommand = New SqlClient.SqlCommand
        da1.SelectCommand.Connection = Form_voroda.con
        da1.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.Fill(ds1, "factor_b_kharid2")
        DataGridView1.AutoGenerateColumns = False
        Dim dview As New DataView(ds1.Tables("factor_b_kharid2"))
        dview.Sort = "r"
        DataGridView1.DataSource = dview
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "vahad"
        DataGridView1.Columns(4).DataPropertyName = "tadad"
        DataGridView1.Columns(5).DataPropertyName = "mablag_v"
        DataGridView1.Columns(6).DataPropertyName = "mablag_k"
        DataGridView1.Columns(7).DataPropertyName = "code_k_g"
        DataGridView1.Columns(8).DataPropertyName = "code_k_k"


        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If
        ds1 = Nothing
        Exit Sub
    End Sub
End Class
