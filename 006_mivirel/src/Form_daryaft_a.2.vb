' Keeps one row of the daryaft1 table, keyed by code_d and fiscal year, in step with the form's
' text boxes, and adds child rows to daryaft2. The key handlers move focus from field to field and
' call sabt1 after each entry they accept, so the stored row is rewritten as the user fills the
' form. insert creates the row first. When TextBox1 is empty it takes the code from max_code and
' copies the result into TextBox1 and TextBox22, and sabt1 writes only while those two boxes
' agree. date1 checks the entered Shamsi date against the fiscal year and the neighbouring records
' before it is accepted. All SQL runs on the shared connection Form_voroda.con.
Imports System.data.SqlClient

Imports Janus.Windows.GridEX

Partial Public Class Form_daryaft_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox22 is compared with TextBox1 in sabt1, and insert sets both to the same value, so
    ''' saving is allowed only for the record this form created or loaded.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns True when the Shamsi date in TextBox2 may be used, and False when it is not a valid
    ''' date, lies outside the fiscal year, or is a future date the user declines. Messages about
    ''' order with neighbouring records only inform the user; those branches still return True.
    ''' </summary>
    Private Function date1() As Boolean

        date1 = False
        ' ShamsiToMiladi converts the text first, so any input it cannot turn into a real date is
        ' rejected here before any query runs.
        If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Return False
        End If
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM sal_mali where name=@name"
        ' The fiscal-year name is namesalmali with its first 10 characters and any trailing spaces
        ' removed. This lookup must return at least one row, because Rows(0) is read below without
        ' a check.
        da.SelectCommand.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sal_mali1")

        Dim int_start As Integer
        Dim int_end As Integer
        Try
            int_start = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(2).ToString))
            int_end = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(ds.Tables("sal_mali1").Rows(0).Item(3).ToString))
        Catch ex As Exception

        End Try

        ' This is an ordinal comparison of trimmed strings against columns 2 and 3 of the
        ' fiscal-year row, the start and end bounds. It orders dates correctly only when both
        ' sides share the same zero-padded year/month/day layout.
        If Trim(Me.TextBox2.Text) >= Trim(ds.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(Me.TextBox2.Text) <= Trim(ds.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
            ' The reference code is max_code() for a record not yet numbered, or the number typed
            ' in TextBox1. The two queries find the latest date among lower codes and the earliest
            ' date among higher codes in the same fiscal year.
            If Trim(TextBox1.Text) = "" Then
                da.SelectCommand.CommandText = "SELECT max(date)  FROM  daryaft1  where code_d<@code_d and salmali=@salmali"
                ' The first query's @name parameter is still attached, so Clear must run before
                ' the new parameters are added.
                da.SelectCommand.Parameters.Clear()
                da.SelectCommand.Parameters.AddWithValue("@code_d", CStr(max_code()))
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da.SelectCommand.CommandType = CommandType.Text
                ' An aggregate with no matching rows still returns one row holding DBNull, so the
                ' IsDBNull checks below are safe to index Rows(0).
                da.Fill(ds, "max")

                da.SelectCommand.CommandText = "SELECT min(date)  FROM  daryaft1  where code_d>@code_d and salmali=@salmali"
                da.SelectCommand.Parameters.Clear()
                da.SelectCommand.Parameters.AddWithValue("@code_d", CStr(max_code()))
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "min")

            Else
                da.SelectCommand.CommandText = "SELECT max(date)  FROM  daryaft1  where code_d<@code_d and salmali=@salmali"
                da.SelectCommand.Parameters.Clear()
                da.SelectCommand.Parameters.AddWithValue("@code_d", CStr(Val(TextBox1.Text)))
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "max")

                da.SelectCommand.CommandText = "SELECT min(date)  FROM  daryaft1  where code_d>@code_d and salmali=@salmali"
                da.SelectCommand.Parameters.Clear()
                da.SelectCommand.Parameters.AddWithValue("@code_d", CStr(Val(TextBox1.Text)))
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "min")
            End If

            ' There are four cases. With both neighbours, the date must lie between them. With
            ' only a previous record, it must be on or after it. With only a later record, it must
            ' be on or before it. With neither, only the future-date check applies.
            If Not IsDBNull(ds.Tables("max").Rows(0).Item(0)) Then
                If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                    ' The stored dates are read back as text and converted the same way as the
                    ' input, so the comparison is done on real dates.
                    If ShamsiToMiladi(Me.TextBox2.Text
                        ) >= ShamsiToMiladi(CType(ds.Tables("max").Rows(0).Item(0), String)
                            ) Then

                        If ShamsiToMiladi(Me.TextBox2.Text
                        ) <= ShamsiToMiladi(CType(ds.Tables("min").Rows(0).Item(0), String)
                            ) Then
                            ' A date later than Form_main.data1 is accepted only if the user
                            ' answers Yes; answering No leaves the result False.
                            If ShamsiToMiladi(Me.TextBox2.Text
                            ) > ShamsiToMiladi(RTrim(Form_main.data1)
                                ) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                    date1 = True
                                End If
                            Else
                                date1 = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                    End If
                Else
                    ' Only a previous record exists, so only the lower bound is checked.
                    If ShamsiToMiladi(Me.TextBox2.Text
                    ) >= ShamsiToMiladi(CType(ds.Tables("max").Rows(0).Item(0), String)
                        ) Then
                        If ShamsiToMiladi(Me.TextBox2.Text
                        ) > ShamsiToMiladi(RTrim(Form_main.data1)
                            ) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                date1 = True
                            End If
                        Else
                            date1 = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                    End If

                End If
            Else

                ' Only a later record exists, so only the upper bound is checked.
                If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                    If ShamsiToMiladi(Me.TextBox2.Text
                    ) <= ShamsiToMiladi(CType(ds.Tables("min").Rows(0).Item(0), String)
                        ) Then
                        If ShamsiToMiladi(Me.TextBox2.Text
                        ) > ShamsiToMiladi(RTrim(Form_main.data1)
                            ) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                                date1 = True
                            End If
                        Else
                            date1 = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                    End If
                Else
                    ' This date has no neighbouring records in the fiscal year, so only the
                    ' comparison with Form_main.data1 remains.
                    If ShamsiToMiladi(Me.TextBox2.Text
                    ) > ShamsiToMiladi(RTrim(Form_main.data1)
                        ) Then
                        If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                            date1 = True
                        End If
                    Else
                        date1 = True
                    End If
                End If
            End If
        Else
            ' This is the only path, apart from the invalid-date check and a declined future date,
            ' that returns False.
            date1 = False
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Function

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' sabt1 runs only after the date passes, so a rejected date never reaches the UPDATE;
            ' the text is selected instead for retyping.
            If date1() Then
                Me.ActiveControl = TextBox7
                sabt1()
            Else
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Both the code and the name box must be filled. If either is empty, the code is
            ' cleared so a bad account code cannot be saved.
            If Trim(TextBox6.Text) <> "" And Trim(TextBox7.Text) <> "" And Trim(TextBox6.Text) <> "" Then
                TextBox12.Focus()
                sabt1()

            Else
                TextBox7.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox9
        End If
        If e.KeyCode = Keys.F1 Then
            ' TextBox19 is set before the modal lookup opens, so it holds 1 when opened from this
            ' box and 2 when opened from TextBox8.
            TextBox19.Text = "1"
            Form_code_moein_302_a.ShowDialog()

        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' This mirrors the payer check: the receiver code in TextBox8 and its name in TextBox3
            ' must both be present before saving.
            If Trim(TextBox3.Text) <> "" And Trim(TextBox8.Text) <> "" And Trim(TextBox3.Text) <> "" Then
                TextBox12.Focus()
                sabt1()

            Else
                TextBox8.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox11
        End If
        If e.KeyCode = Keys.F1 Then
            TextBox19.Text = "2"
            Form_code_moein_302_a.ShowDialog()
        End If
    End Sub

    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' The amount box always saves on Enter. sabt1 strips its thousands separators, so a
            ' value like 1,250,000 is stored as 1250000.
            Me.ActiveControl = TextBox21
            sabt1()

        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox8
        End If

    End Sub



    ''' <summary>
    ''' This handler has no Handles clause; if attached, Enter saves and moves to the description
    ''' box TextBox13, and Up returns to the amount.
    ''' </summary>
    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = TextBox13
            sabt1()

        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox12
        End If

        If e.KeyCode = Keys.Space Then

        End If
    End Sub

    ''' <summary>
    ''' Creates the daryaft1 row only when none exists for TextBox1's code in the current fiscal
    ''' year. If a sales invoice or purchase-return form is open, it also links that document's
    ''' number, but only if no receipt already references it.
    ''' </summary>
    Private Sub insert()


        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  daryaft1  where code_d=@code_d and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_d", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh1")

        ' Each flag is 1 only when its form is visible and its document number is not yet used in
        ' daryaft1; in every other case it is -2, and the insert stores 0 for that link.
        Dim fr_sel_f_f As Integer = -1
        Dim fr_sel_f_b_kh As Integer = -1
        If Form_factor_forosh_a.Visible Then
            da.SelectCommand.CommandText = "SELECT code_f_f FROM  daryaft1  where code_f_f=@code_f_f and salmali=@salmali"
            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.Parameters.AddWithValue("@code_f_f", Form_factor_forosh_a.TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh2")
            If ds.Tables("factor_forosh2").Rows.Count <= 0 Then
                fr_sel_f_f = 1
            Else
                fr_sel_f_f = -2
            End If
        Else
            fr_sel_f_f = -2
        End If
        If Form_factor_b_kharid_A.Visible Then
            da.SelectCommand.CommandText = "SELECT code_f_b_kh FROM  daryaft1  where code_f_b_kh=@code_f_b_kh and salmali=@salmali"
            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.Parameters.AddWithValue("@code_f_b_kh", Form_factor_b_kharid_A.TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh3")
            If ds.Tables("factor_forosh3").Rows.Count <= 0 Then
                fr_sel_f_b_kh = 1
            Else
                fr_sel_f_b_kh = -2
            End If
        Else
            fr_sel_f_b_kh = -2
        End If
        ' An existing row is left unchanged; later changes reach it only through the UPDATE in
        ' sabt1.
        If ds.Tables("factor_forosh1").Rows.Count <= 0 Then
            Dim da_insert As New SqlCommand
            da_insert.Connection = Form_voroda.con
            da_insert.CommandText = "insert into daryaft1(salmali,code_d,date,code_pay_k,code_pay_m,code_daryaft_k,code_daryaft_m,vaghe_nagde,chek,sharh,code_f_f,code_f_b_kh)values(@salmali,@code_d,@date,@code_pay_k,@code_pay_m,@code_daryaft_k,@code_daryaft_m,@vaghe_nagde,@chek,@sharh,@code_f_f,@code_f_b_kh)"
            ' The fiscal year for the insert comes from Form_main.TextBox5, while every lookup and
            ' update here filters on codesalmali. The two must hold the same value, or the new row
            ' will not be found again.
            da_insert.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            If Trim(Me.TextBox1.Text) = "" Then
                ' A blank TextBox1 means a new record; it is numbered from max_code at the moment
                ' of insert.
                da_insert.Parameters.AddWithValue("@code_d", max_code)
            Else
                da_insert.Parameters.AddWithValue("@code_d", TextBox1.Text)
            End If


            da_insert.Parameters.AddWithValue("@date", TextBox2.Text)
            da_insert.Parameters.AddWithValue("@code_pay_k", TextBox9.Text)
            da_insert.Parameters.AddWithValue("@code_pay_m", TextBox7.Text)
            da_insert.Parameters.AddWithValue("@code_daryaft_k", TextBox11.Text)
            da_insert.Parameters.AddWithValue("@code_daryaft_m", TextBox8.Text)
            da_insert.Parameters.AddWithValue("@vaghe_nagde", Val(Replace(TextBox12.Text, ",", "")))
            ' chek is stored as True on every insert and every update in this code.
            da_insert.Parameters.AddWithValue("@chek", True)
            da_insert.Parameters.AddWithValue("@sharh", TextBox13.Text)

            If fr_sel_f_f = 1 Then
                da_insert.Parameters.AddWithValue("@code_f_f", Trim(Form_factor_forosh_a.TextBox1.Text))
            Else
                da_insert.Parameters.AddWithValue("@code_f_f", 0)
            End If
            If fr_sel_f_b_kh = 1 Then
                da_insert.Parameters.AddWithValue("@code_f_b_kh", Trim(Form_factor_b_kharid_A.TextBox1.Text))
            Else
                da_insert.Parameters.AddWithValue("@code_f_b_kh", 0)
            End If
            ' A failed insert shows its error and returns before the code fields below are filled.
            Try
                da_insert.ExecuteNonQuery()

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

        End If
        ' Clearing the DataSet here happens after a successful insert or when the row already
        ' exists; the failure path above returns before this point.
        ds = Nothing

        ' For a new record, both boxes get max_code minus one, which is the number that max_code
        ' returns after the insert, less one. Keeping them equal lets sabt1 proceed.
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = max_code - 1
            TextBox22.Text = max_code - 1
        End If


    End Sub
    ''' <summary>
    ''' Adds a daryaft2 line for the current record only when Val(TextBox10) is 0, which also covers
    ''' an empty or non-numeric box.
    ''' </summary>
    Private Sub insert1()
        If Val(TextBox10.Text) = 0 Then
            Dim da As New SqlCommand
            da.Connection = Form_voroda.con
            da.CommandText = "insert into daryaft2(salmali,code_d,date_chek,r,code_chek)values(@salmali,@code_d,@date_chek,@r,@code_chek)"
            da.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            da.Parameters.AddWithValue("@code_d", TextBox1.Text)
            da.Parameters.AddWithValue("@date_chek", Form_main.data1)
            ' The line number comes from the grid, so with 3 rows shown the new row gets r = 4.
            ' code_chek is one above what max_code_chek returns, and the date is Form_main.data1.
            da.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
            da.Parameters.AddWithValue("@code_chek", max_code_chek() + 1)

            Try
                da.ExecuteNonQuery()
                ' After the insert, the grid is reloaded through db_show and the cursor is placed
                ' on the first cell of the last row so the new line can be edited.
                db_show()
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            Catch ex As Exception

            End Try

        End If
    End Sub



    ''' <summary>
    ''' Rewrites every editable column of the current daryaft1 row. It does nothing unless TextBox1
    ''' equals TextBox22, the date is filled, and both the record number and receiver code are
    ''' present.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Exit Sub
        End If
        If Trim(TextBox2.Text) <> "" Then
            If Trim(TextBox1.Text) <> "" And Trim(TextBox8.Text) <> "" Then


                    Dim da_update As New SqlCommand
                    da_update.Connection = Form_voroda.con
                    ' This is an UPDATE only, so no row is created when code_d is missing; insert
                    ' must run first. The code_f_f and code_f_b_kh links set at insert are not
                    ' touched here.
                    da_update.CommandText = " update daryaft1 set date=@date,code_pay_k=@code_pay_k,code_pay_m=@code_pay_m,name_pay=@name_pay,code_daryaft_k=@code_daryaft_k,code_daryaft_m=@code_daryaft_m,name_daryaft=@name_daryaft,vaghe_nagde=@vaghe_nagde,chek=@chek,sharh=@sharh,sum=@sum,code_pay=@code_pay,code_dar=@code_dar,sh_fish=@sh_fish where code_d=@code_d and salmali=@salmali"
                    da_update.CommandType = CommandType.Text

                    da_update.Parameters.AddWithValue("@date", TextBox2.Text)
                    da_update.Parameters.AddWithValue("@code_pay_k", TextBox9.Text)
                    da_update.Parameters.AddWithValue("@code_pay_m", TextBox7.Text)
                    da_update.Parameters.AddWithValue("@name_pay", TextBox6.Text)
                    da_update.Parameters.AddWithValue("@code_daryaft_k", TextBox11.Text)
                    da_update.Parameters.AddWithValue("@code_daryaft_m", TextBox8.Text)
                    da_update.Parameters.AddWithValue("@name_daryaft", TextBox3.Text)
                    da_update.Parameters.AddWithValue("@vaghe_nagde", Val(Replace(TextBox12.Text, ",", "")))
                    da_update.Parameters.AddWithValue("@chek", True)
                    da_update.Parameters.AddWithValue("@sharh", TextBox13.Text)
                    ' The total in TextBox4 is stored after commas are removed, the same way as
                    ' the amount.
                    da_update.Parameters.AddWithValue("@sum", Val(Replace(TextBox4.Text, ",", "")))
                    ' The combined account codes join the trimmed parts without a separator; for
                    ' example, 12 and 034 become 12034.
                    da_update.Parameters.AddWithValue("@code_pay", Trim(TextBox9.Text) & Trim(TextBox7.Text))
                    da_update.Parameters.AddWithValue("@code_dar", Trim(TextBox11.Text) & Trim(TextBox8.Text))
                    ' Val turns an empty or non-numeric slip number into 0.
                    da_update.Parameters.AddWithValue("@sh_fish", Val(TextBox21.Text))
                    da_update.Parameters.AddWithValue("@code_d", Me.TextBox1.Text)
                    da_update.Parameters.AddWithValue("@salmali", codesalmali)
                    da_update.ExecuteNonQuery()




            End If
        End If
    End Sub
End Class
