' Edits one entagal_amval record keyed by the Id in TextBox1, with its header row in
' entagal_amval1 and its numbered lines (column r) in entagal_amval2. Pressing Enter in TextBox2
' runs data(), which checks the date against the sal_mali period and against the dates of
' neighbouring Ids. Only a True result moves focus on to TextBox6, and from there Enter or Down
' hands over to sabt1. insert writes the header and, for a new record, fills TextBox1 so that
' insert1 and db_show then work on that Id. db_show renumbers the lines, then fills the header
' boxes, totals and grid from one of two display views chosen by a sabt_asnad setting, while
' db_sow_k only rebinds the grid. Every SqlCommand built here uses Form_voroda.con, and every
' query using shartsalmalideh splices it in directly before Id, so it must be empty or a complete
' condition ending in a conjunction.
Imports System.Data.SqlClient
Partial Public Class Form_entegal_amval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to "1" by the F1 handler in TextBox6_KeyDown just before Form_entakhab_vahed is shown
    ''' modally.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns True when focus may leave TextBox2. False comes only from an unparseable date, a
    ''' date outside the sal_mali range, or a No answer to the future-date prompt; the neighbour
    ''' warnings still return True. Database errors are not caught here and reach the caller.
    ''' </summary>
    Private Function data() As Boolean
        Dim bol As Boolean = False

        Dim rooz_ta_aval, rooz_ta_akhar As Integer
        Dim b_ad As SqlDataAdapter
        Dim b_ds As DataSet


        ' IsDate returns a Boolean; comparing it with 0 treats False as 0, so this branch runs
        ' when the converted text is not a valid date.
        If IsDate(ShamsiToMiladi(TextBox2.Text)) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' One adapter and its SelectCommand are reused for every query below, each Fill adding
            ' a new table to b_ds.
            b_ad = New SqlDataAdapter
            b_ds = New DataSet
            b_ad.SelectCommand = New SqlCommand
            b_ad.SelectCommand.Connection = Form_voroda.con
            b_ad.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
            ' The name is the tail of namesalmali from its 11th character on, trailing spaces
            ' removed. Rows(0) below assumes a match exists, and its columns 2 and 3 serve as the
            ' period's first and last dates.
            b_ad.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
            b_ad.SelectCommand.CommandType = CommandType.Text
            b_ad.Fill(b_ds, "sal_mali1")
            rooz_ta_aval = DateDiff(DateInterval.Day, CDate(ShamsiToMiladi(TextBox2.Text)), CDate(ShamsiToMiladi(b_ds.Tables("sal_mali1").Rows(0)(2).ToString)))
            rooz_ta_akhar = DateDiff(DateInterval.Day, CDate(ShamsiToMiladi(TextBox2.Text)), CDate(ShamsiToMiladi(b_ds.Tables("sal_mali1").Rows(0)(3).ToString)))

            ' The period test compares trimmed text, not dates, so it orders correctly only when
            ' all three strings share one zero-padded, year-first layout of equal width.
            If Trim(TextBox2.Text) >= Trim(b_ds.Tables("sal_mali1").Rows(0)(2).ToString) And Trim(TextBox2.Text) <= Trim(b_ds.Tables("sal_mali1").Rows(0)(3).ToString) Then
                ' An empty TextBox1 means a record not yet saved, so max_Id() is used as its Id;
                ' otherwise Val takes the number entered. Either way 'max' gets the latest date
                ' among lower Ids and 'min' the earliest among higher Ids.
                If Trim(TextBox1.Text) = "" Then
                    b_ad.SelectCommand.CommandText = "SELECT max(date)  FROM  entagal_amval1  where  " & shartsalmalideh & "  Id<'" & max_Id() & "' "
                    b_ad.SelectCommand.CommandType = CommandType.Text
                    b_ad.Fill(b_ds, "max")

                    b_ad.SelectCommand.CommandText = "SELECT min(date)  FROM  entagal_amval1  where   " & shartsalmalideh & "  Id>'" & max_Id() & "' "
                    b_ad.SelectCommand.CommandType = CommandType.Text
                    b_ad.Fill(b_ds, "min")

                Else
                    b_ad.SelectCommand.CommandText = "SELECT max(date)  FROM  entagal_amval1  where   " & shartsalmalideh & " Id<'" & Val(TextBox1.Text) & "' "
                    b_ad.SelectCommand.CommandType = CommandType.Text
                    b_ad.Fill(b_ds, "max")

                    b_ad.SelectCommand.CommandText = "SELECT min(date)  FROM  entagal_amval1  where  " & shartsalmalideh & "  Id>'" & Val(TextBox1.Text) & "' "
                    b_ad.SelectCommand.CommandType = CommandType.Text
                    b_ad.Fill(b_ds, "min")

                End If


                ' An aggregate without GROUP BY always returns one row, so Rows(0) exists; its
                ' value is DBNull when no Id on that side matches. The branches below cover both
                ' neighbours, only an earlier one, only a later one, and neither.
                If Not IsDBNull(b_ds.Tables("max").Rows(0)(0)) Then
                    If Not IsDBNull(b_ds.Tables("min").Rows(0)(0)) Then


                        ' With both neighbours the date must lie between them, inclusive.
                        ' MiladiDate turns unreadable text into Date.MinValue, so an unreadable
                        ' later bound makes the <= test fail.
                        If MiladiDate(TextBox2.Text) >= MiladiDate(b_ds.Tables("max").Rows(0)(0)) Then
                            If MiladiDate(TextBox2.Text) <= MiladiDate(b_ds.Tables("min").Rows(0)(0)) Then
                                ' A date later than Form_main.data1 asks Yes/No; only Yes sets
                                ' bol, and here also moves focus to TextBox6. No leaves bol False,
                                ' so TextBox2 keeps focus.
                                If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                    If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                        Me.ActiveControl = TextBox6
                                        bol = True
                                    End If

                                Else
                                    bol = True
                                End If

                            Else

                                ' Out-of-order dates only warn: bol is still set True, so the
                                ' caller moves focus on.
                                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                bol = True


                            End If

                        Else

                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            bol = True
                        End If

                    Else
                        ' Only an earlier neighbour exists, so the date must be on or after its
                        ' date.
                        If MiladiDate(TextBox2.Text) >= MiladiDate(b_ds.Tables("max").Rows(0)(0)) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                    bol = True
                                End If

                            Else
                                bol = True
                            End If

                        Else

                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            bol = True
                        End If

                    End If

                Else

                    ' Only a later neighbour exists, so the date must be on or before its date.
                    If Not IsDBNull(b_ds.Tables("min").Rows(0)(0)) Then

                        If MiladiDate(TextBox2.Text) <= MiladiDate(b_ds.Tables("min").Rows(0)(0)) Then

                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then

                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                    bol = True
                                End If

                            Else
                                bol = True
                            End If


                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ  بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            bol = True
                        End If

                    Else



                        ' No neighbours at all, as for the only record in the period: just the
                        ' future-date prompt applies.
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                bol = True
                            End If

                        Else
                            bol = True
                        End If

                    End If


                End If


            Else
                ' Outside the sal_mali range bol stays False.
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        End If

        Return bol

    End Function
    ''' <summary>
    ''' Enter validates the date and advances only on success; on failure the text is selected for
    ''' retyping. Up goes back to TextBox1.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then

            If data() Then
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

            ' TextBox9 is set first so its value is already in place while the modal dialog runs.
            Form_entakhab_vahed.ShowDialog()
        End If
        ' TextBox7 must be non-empty to proceed, and focus moves to TextBox8 before sabt1 runs.
        ' This block and the one below are tested in turn with TextBox7 read again, so what sabt1
        ' leaves in it decides whether the error block also fires.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox7.Text) <> "" Then

            Me.ActiveControl = TextBox8
            sabt1()

        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectionStart = Len(TextBox2.Text)
        End If
        ' With TextBox7 empty the entry is rejected and TextBox6 cleared so a new value can be
        ' typed.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox7.Text) = "" Then

            Pmsgbox.ShowMessage(1, "کد واحد موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox6.Clear()

        End If


    End Sub

    ''' <summary>
    ''' Converts without calling CDate on bad text: an unparseable value yields Date.MinValue, which
    ''' sorts before every real date.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Writes the header row to entagal_amval1. Both CodeK columns are fixed at 102. The two CodeM
    ''' columns take Val of TextBox6 and TextBox8 (Mid from position 1 is the whole string), so "25
    ''' x" gives 25 and non-numeric text gives 0. The date is stored as typed, not converted.
    ''' </summary>
    Private Sub insert()
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con


        cmd.CommandText = "insert into entagal_amval1(salmali,Id,Date,CodeKMabda,CodeMMabda,CodeKMagsad,CodeMMagsad,sharh)values(@salmali,@Id,@Date,@CodeKMabda,@CodeMMabda,@CodeKMagsad,@CodeMMagsad,@sharh)"

        cmd.Parameters.AddWithValue("@salmali", Trim(Form_main.TextBox5.Text))
        ' For a new record max_Id() supplies the Id; it is called again after the insert below.
        If Trim(TextBox1.Text) = "" Then
            cmd.Parameters.AddWithValue("@Id", max_Id())
        Else
            cmd.Parameters.AddWithValue("@Id", Trim(TextBox1.Text))
        End If
        cmd.Parameters.AddWithValue("@Date", TextBox2.Text)
        cmd.Parameters.AddWithValue("@CodeKMabda", 102)
        cmd.Parameters.AddWithValue("@CodeMMabda", Val(Mid(TextBox6.Text, 1)))
        cmd.Parameters.AddWithValue("@CodeKMagsad", 102)
        cmd.Parameters.AddWithValue("@CodeMMagsad", Val(Mid(TextBox8.Text, 1)))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox11.Text))


        ' A failed insert is reported and TextBox1 is left as it was.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' max_Id() is read again after the row exists and one is subtracted: if it gave 41 before
        ' the insert and 42 after, TextBox1 shows 41, the Id just written. Filling TextBox1
        ' switches later calls of data, insert1 and db_show to this Id.
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = max_Id() - 1
        End If
    End Sub
    ''' <summary>
    ''' Adds a line to entagal_amval2 for the Id in TextBox1, with r one past the grid's row count
    ''' (3 rows shown gives r = 4). db_show's grid is sorted by r, so the last row selected is the
    ''' highest r. Any exception in the insert or reload is caught and dropped, so TextBox22 changes
    ''' only when every step succeeds.
    ''' </summary>
    Private Sub insert1()
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con


        cmd.CommandText = "insert into entagal_amval2(salmali,Id,r)values(@salmali,@Id,@r)"

        cmd.Parameters.AddWithValue("@salmali", Trim(Form_main.TextBox5.Text))
        cmd.Parameters.AddWithValue("@Id", (TextBox1.Text))
        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)


        Try
            cmd.ExecuteNonQuery()
            db_show()
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.Focus()
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Reloads the record in TextBox1; if EndEdit throws, nothing is reloaded. The raw lines are
    ''' first bound sorted by r and renumbered 1, 2, 3 in that order, closing gaps: 1, 3, 4 become
    ''' 1, 2, 3. Each update matches the old r from the local DataSet, so two lines sharing r are
    ''' both matched and 1, 1 ends as 2, 2.
    ''' </summary>
    Public Sub db_show()

        Dim dt As DataTable
        Dim b_ad As SqlDataAdapter
        Dim b_ds As DataSet
        Try
            DataGridView1.EndEdit()

        Catch ex As Exception
            Exit Sub
        End Try


        DataGridView1.DataSource = Nothing
        b_ad = New SqlDataAdapter
        b_ds = New DataSet
        b_ad.SelectCommand = New SqlCommand
        b_ad.SelectCommand.Connection = Form_voroda.con
        b_ad.SelectCommand.Parameters.AddWithValue("@Id", TextBox1.Text)
        b_ad.SelectCommand.CommandText = "SELECT * FROM  entagal_amval2 where    " & shartsalmalideh & "  Id=@Id "
        b_ad.SelectCommand.CommandType = CommandType.Text
        b_ad.Fill(b_ds, "factor_kh22")

        DataGridView1.AutoGenerateColumns = False
        Dim dt1 As New DataView(b_ds.Tables("factor_kh22"))
        dt1.Sort = "r"

        DataGridView1.DataSource = dt1
        DataGridView1.Columns(0).DataPropertyName = "r"


        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update entagal_amval2 set r=@r  where    " & shartsalmalideh & "  Id=@Id  and r=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@r", i + 1)
                cmd.Parameters.AddWithValue("@Id", TextBox1.Text)
                cmd.ExecuteNonQuery()
            Next
        End If
        dt = New DataTable

        ' Any sabt_asnad row with VabasteShAmval='1' selects entagal_amval_showa here, otherwise
        ' entagal_amval_show; the totals query below repeats the same choice.
        dt = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then
            ' The SelectCommand still carries the @Id parameter added above, so the reused command
            ' needs no new parameter.
            b_ad.SelectCommand.CommandText = "SELECT * FROM  entagal_amval_showa where    " & shartsalmalideh & "  Id=@Id  "
        Else

            b_ad.SelectCommand.CommandText = "SELECT * FROM  entagal_amval_show where    " & shartsalmalideh & "  Id=@Id  "
        End If



        b_ad.SelectCommand.CommandType = CommandType.Text
        b_ad.Fill(b_ds, "factor_b_kharid2")

        ' With no rows for this Id the header boxes and totals keep whatever they held before.
        If b_ds.Tables("factor_b_kharid2").Rows.Count > 0 Then
            ' TextBox10 holds "1" when the record's sabt flag is True and is empty otherwise.
            If b_ds.Tables("factor_b_kharid2").Rows(0)("sabt") = True Then
                TextBox10.Text = "1"
            Else
                TextBox10.Text = ""
            End If
            TextBox2.Text = Trim(b_ds.Tables("factor_b_kharid2").Rows(0)("Date").ToString)
            TextBox6.Text = Val(b_ds.Tables("factor_b_kharid2").Rows(0)("codeMMabda").ToString)
            TextBox8.Text = Val(b_ds.Tables("factor_b_kharid2").Rows(0)("codeMMagsad").ToString)
            TextBox11.Text = Trim(b_ds.Tables("factor_b_kharid2").Rows(0)("sharh").ToString)


            If dt.Rows.Count > 0 Then
                b_ad.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entagal_amval_showa where    " & shartsalmalideh & "  Id=@Id "
            Else
                b_ad.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entagal_amval_show where    " & shartsalmalideh & "  Id=@Id "
            End If


            b_ad.SelectCommand.CommandType = CommandType.Text
            b_ad.Fill(b_ds, "factor_kh921")

            ' SUM returns one row even when there are no lines; its DBNull then shows as empty
            ' text.
            If b_ds.Tables("factor_kh921").Rows.Count > 0 Then
                TextBox5.Text = Trim(b_ds.Tables("factor_kh921").Rows(0)(0).ToString)
                TextBox4.Text = Trim(b_ds.Tables("factor_kh921").Rows(0)(1).ToString)

            End If

        End If


        DataGridView1.AutoGenerateColumns = False
        Dim dtv2 As DataView
        dtv2 = New DataView(b_ds.Tables("factor_b_kharid2"))
        dtv2.Sort = "r"
        ' Lines with r of 0 or less stay in the DataSet but are hidden from the grid.
        dtv2.RowFilter = "r>0"

        DataGridView1.DataSource = dtv2

        ' Columns are bound by position, so the grid must keep at least eleven columns in this
        ' order.
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "IdAmval"

        DataGridView1.Columns(2).DataPropertyName = "code_h_k"



        DataGridView1.Columns(3).DataPropertyName = "name_k"
        DataGridView1.Columns(4).DataPropertyName = "codeMTahvilgirande"
        DataGridView1.Columns(5).DataPropertyName = "name_h_Tahvilgirande"


        DataGridView1.Columns(6).DataPropertyName = "tadad"

        DataGridView1.Columns(7).DataPropertyName = "mab_v"
        DataGridView1.Columns(8).DataPropertyName = "mablag_k"

        DataGridView1.Columns(9).DataPropertyName = "code_k_k"
        DataGridView1.Columns(10).DataPropertyName = "code_m_k"

        ' Clears the default selection on the first cell.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If


        b_ds = Nothing
    End Sub
    ''' <summary>
    ''' Rebinds only the grid for the Id in TextBox1, with no renumbering, header boxes, totals or
    ''' r&gt;0 filter, so lines of any r appear. The view choice is the reverse of db_show: a
    ''' VabasteShAmval='1' row selects entagal_amval_show, otherwise entagal_amval_showa.
    ''' </summary>
    Public Sub db_sow_k()


        Dim dt As DataTable
        Dim b_ad As SqlDataAdapter
        Dim b_ds As DataSet

        Try
            DataGridView1.EndEdit()

        Catch ex As Exception
            Exit Sub
        End Try


        DataGridView1.DataSource = Nothing
        b_ad = New SqlDataAdapter
        b_ds = New DataSet
        b_ad.SelectCommand = New SqlCommand
        b_ad.SelectCommand.Connection = Form_voroda.con
        b_ad.SelectCommand.Parameters.AddWithValue("@Id", TextBox1.Text)

        dt = New DataTable

        dt = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then
            b_ad.SelectCommand.CommandText = "SELECT * FROM  entagal_amval_show where    " & shartsalmalideh & "  Id=@Id "
        Else

            b_ad.SelectCommand.CommandText = "SELECT * FROM  entagal_amval_showa where    " & shartsalmalideh & "  Id=@Id "
        End If

        b_ad.SelectCommand.CommandType = CommandType.Text
        b_ad.Fill(b_ds, "factor_b_kharid2")

        DataGridView1.AutoGenerateColumns = False
        Dim dtv2 As DataView
        dtv2 = New DataView(b_ds.Tables("factor_b_kharid2"))
        dtv2.Sort = "r"
        DataGridView1.DataSource = dtv2
        ' Same positional column binding as in db_show.
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "IdAmval"

        DataGridView1.Columns(2).DataPropertyName = "code_h_k"
        DataGridView1.Columns(3).DataPropertyName = "name_k"
        DataGridView1.Columns(4).DataPropertyName = "codeMTahvilgirande"
        DataGridView1.Columns(5).DataPropertyName = "name_h_Tahvilgirande"

        DataGridView1.Columns(6).DataPropertyName = "tadad"

        DataGridView1.Columns(7).DataPropertyName = "mab_v"
        DataGridView1.Columns(8).DataPropertyName = "mablag_k"

        DataGridView1.Columns(9).DataPropertyName = "code_k_k"
        DataGridView1.Columns(10).DataPropertyName = "code_m_k"

        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        b_ds = Nothing
    End Sub

End Class
