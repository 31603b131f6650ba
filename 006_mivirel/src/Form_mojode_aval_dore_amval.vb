' Backs a form for browsing and checking records of the mojode_aval_dore_amval table. TextBox1
' holds the current code, and the toolbar handlers move it to the next smaller or larger code. The
' date typed in TextBox2 is checked against the fiscal year row in sal_mali, against the dates of
' the neighbouring codes and against Form_main.data1. TextBox6 fills TextBox7 from the anbar
' table. The two max_shamval functions compute the next sh_amval number from sh_amval and
' mojode_aval_dore_amval_vahedha. Every query splices shartsalmalideh in right before a code or
' code_g_k condition.
Imports System.Data.SqlClient
Partial Public Class Form_mojode_aval_dore_amval
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    ''' <summary>
    ''' Pasted into SQL text directly ahead of a condition, so it must be empty or end with a
    ''' connective such as "and" for the queries to parse.
    ''' </summary>
    Dim shartsalmalideh As String
    ''' <summary>
    ''' Shown in the message raised when TextBox1 and TextBox22 disagree.
    ''' </summary>
    Dim namekarbar As String

    ''' <summary>
    ''' TextBox1 holds the current code, TextBox2 a yyyy/mm/dd Shamsi date, TextBox6 an anbar code,
    ''' and TextBox7 shows that anbar row's second column.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Moves TextBox1 to the nearest smaller code. For codes 5, 7 and 9, with 7 showing, max(code)
    ''' &lt; 7 gives 5. When no smaller code exists, max returns NULL and TextBox1 stays as it is.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        ' Navigation is refused while the trimmed TextBox1 and TextBox22 differ; the message names
        ' the code and namekarbar.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
            Exit Sub
        End If
        ' Moving is allowed only when TextBox10 holds a nonzero number, the code is blank or the
        ' grid has no rows; otherwise an information message is shown instead.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Dim objcmdDS As New SqlDataAdapter
            Dim objDS As New DataSet
            objcmdDS.SelectCommand = New SqlCommand
            objcmdDS.SelectCommand.Connection = Form_voroda.con
            ' With no current code, max_code() serves as the upper bound, so the step lands on the
            ' largest code below it.
            If Trim(TextBox1.Text) = "" Then
                objcmdDS.SelectCommand.CommandText = "SELECT max(code) FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & "  code < '" & max_code() & "' "
            Else
                objcmdDS.SelectCommand.CommandText = "SELECT max(code) FROM  mojode_aval_dore_amval  where   " & shartsalmalideh & " code < @code "
                objcmdDS.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            End If
            objcmdDS.SelectCommand.CommandType = CommandType.Text
            objcmdDS.Fill(objDS, "factor_b_kharid1")
            If Not IsDBNull(objDS.Tables("factor_b_kharid1").Rows(0).Item(0)) Then TextBox1.Text = (objDS.Tables("factor_b_kharid1").Rows(0).Item(0))
            objDS = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)

        End If
    End Sub

    ''' <summary>
    ''' Mirror of Button8_Click that takes min(code) greater than the current code, so it steps
    ''' forward; it applies the same guard and the same NULL handling.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
            Exit Sub
        End If
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Dim objcmdDS As New SqlDataAdapter
            Dim objDS As New DataSet
            objcmdDS.SelectCommand = New SqlCommand
            objcmdDS.SelectCommand.Connection = Form_voroda.con
            objcmdDS.SelectCommand.CommandText = "SELECT min(code)  FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & "   code > @code "
            objcmdDS.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            objcmdDS.SelectCommand.CommandType = CommandType.Text
            objcmdDS.Fill(objDS, "factor_b_kharid1")

            If Not IsDBNull(objDS.Tables("factor_b_kharid1").Rows(0).Item(0)) Then TextBox1.Text = (objDS.Tables("factor_b_kharid1").Rows(0).Item(0))
            objDS = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)

        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Strips slashes and reformats the digits, so typing 14020115 gives 1402/01/15. Setting
        ' Text re-raises this event, but the second pass yields the same text. The caret is then
        ' moved to the end so typing continues after the inserted slashes.
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Converts a yyyy/mm/dd Shamsi string to a Gregorian short-date string in the current culture.
    ''' Any failure returns 0, so callers test the result with IsDate.
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Only the digits are checked here; the slashes are assumed to sit at positions 4 and 7,
        ' because the parts are read by fixed offsets below.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0
        End If
        Try

            If (ShamsiDate.Length <> 10) Then
                Return 0
            End If

            Dim P As New System.Globalization.PersianCalendar
            ' The substrings are converted to integers implicitly. An out-of-range month or day
            ' throws, and the Catch turns that into 0.
            Dim dt As Date = P.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            Dim md As String = String.Empty
            md = dt.ToShortDateString

            Return md

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' A date that can't be converted becomes Date.MinValue, so in the comparisons of data() it
    ''' counts as earlier than any real date.
    ''' </summary>
    Private Function MiladiDate(ByVal ShamsiDate As String) As Date
        Dim md As String = ShamsiToMiladi(ShamsiDate)
        If IsDate(md) Then Return CDate(md)
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' Validates the TextBox2 date and returns True when the caller may move on. Failing to
    ''' convert, or falling outside the fiscal year, returns False. Out-of-order dates only show a
    ''' message, and the function still returns True. A date later than Form_main.data1 returns True
    ''' only if the user answers Yes.
    ''' </summary>
    Private Function data() As Boolean
        data = False
        Dim rooz_ta_akhar, rooz_ta_aval As Integer
        If IsDate(ShamsiToMiladi(TextBox2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
            Exit Function
        End If

        Dim objcmdDS As New SqlDataAdapter
        Dim objDS As New DataSet
        objcmdDS.SelectCommand = New SqlCommand
        objcmdDS.SelectCommand.Connection = Form_voroda.con
        ' Reads the sal_mali row whose name equals namesalmali from character 11 onward. Columns 2
        ' and 3 of that row serve as the fiscal year's first and last dates.
        objcmdDS.SelectCommand.CommandText = "SELECT *FROM sal_mali where name='" & RTrim(Mid(namesalmali, 11, Len(namesalmali))) & "'"
        objcmdDS.SelectCommand.CommandType = CommandType.Text
        objcmdDS.Fill(objDS, "sal_mali1")
        rooz_ta_aval = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(objDS.Tables("sal_mali1").Rows(0).Item(2).ToString))
        rooz_ta_akhar = DateDiff("d", ShamsiToMiladi(TextBox2.Text), ShamsiToMiladi(objDS.Tables("sal_mali1").Rows(0).Item(3).ToString))
        ' Compares the dates as trimmed strings. Zero-padded yyyy/mm/dd text sorts the same as the
        ' calendar, so 1402/01/15 >= 1402/01/01 holds.
        If Trim(TextBox2.Text) >= Trim(objDS.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(TextBox2.Text) <= Trim(objDS.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
            ' Loads the latest date among smaller codes into "max" and the earliest date among
            ' larger codes into "min". A blank code uses max_code() as the pivot.
            If Trim(TextBox1.Text) = "" Then
                objcmdDS.SelectCommand.CommandText = "SELECT max(date)  FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & " code<'" & max_code() & "' "
                objcmdDS.SelectCommand.CommandType = CommandType.Text
                objcmdDS.Fill(objDS, "max")
                objcmdDS.SelectCommand.CommandText = "SELECT min(date)  FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & " code>'" & max_code() & "' "
                objcmdDS.SelectCommand.CommandType = CommandType.Text
                objcmdDS.Fill(objDS, "min")
            Else
                objcmdDS.SelectCommand.CommandText = "SELECT max(date)  FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & " code<'" & Val(TextBox1.Text) & "' "
                objcmdDS.SelectCommand.CommandType = CommandType.Text
                objcmdDS.Fill(objDS, "max")
                objcmdDS.SelectCommand.CommandText = "SELECT min(date)  FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & " code>'" & Val(TextBox1.Text) & "' "
                objcmdDS.SelectCommand.CommandType = CommandType.Text
                objcmdDS.Fill(objDS, "min")
            End If
            ' These fills target the same "max" and "min" tables; the checks below read only
            ' Rows(0) of each.
            objcmdDS.SelectCommand.CommandText = "SELECT max(date)  FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & " code<'" & Val(TextBox1.Text) & "' "
            objcmdDS.SelectCommand.CommandType = CommandType.Text
            objcmdDS.Fill(objDS, "max")
            objcmdDS.SelectCommand.CommandText = "SELECT min(date)  FROM  mojode_aval_dore_amval  where  " & shartsalmalideh & " code>'" & Val(TextBox1.Text) & "' "
            objcmdDS.SelectCommand.CommandType = CommandType.Text
            objcmdDS.Fill(objDS, "min")
            ' With both neighbours present, the date must lie between them. For neighbour dates
            ' 1402/02/10 and 1402/03/01, the entry 1402/02/20 passes. If Form_main.data1 is
            ' 1402/02/15, the user is also asked to confirm the later date.
            If Not IsDBNull(objDS.Tables("max").Rows(0).Item(0)) Then
                If Not IsDBNull(objDS.Tables("min").Rows(0).Item(0)) Then
                    If MiladiDate(TextBox2.Text) >= MiladiDate(objDS.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) <= MiladiDate(objDS.Tables("min").Rows(0).Item(0)) Then
                            If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly) = System.Windows.Forms.DialogResult.Yes Then

                                    ' On Yes, focus moves straight to TextBox6 here, as well as in
                                    ' the KeyDown handler.
                                    Me.ActiveControl = TextBox6
                                    data = True
                                End If
                            Else
                                data = True
                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
                            data = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
                        data = True
                    End If

                Else
                    ' Only a smaller code exists, so the date need not be earlier than anything,
                    ' only not before that record's date.
                    If MiladiDate(TextBox2.Text) >= MiladiDate(objDS.Tables("max").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly) = System.Windows.Forms.DialogResult.Yes Then data = True
                        Else
                            data = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فاکتور های  قبلی کوچکتر می باشد", "پیغام ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
                        data = True
                    End If

                End If
            Else
                ' Only a larger code exists, so the date is checked just against that record's
                ' date.
                If Not IsDBNull(objDS.Tables("min").Rows(0).Item(0)) Then
                    If MiladiDate(TextBox2.Text) <= MiladiDate(objDS.Tables("min").Rows(0).Item(0)) Then
                        If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly) = System.Windows.Forms.DialogResult.Yes Then data = True
                        Else
                            data = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ  بعدی بزرگتر می باشد", "پیغام ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
                        data = True
                    End If
                Else
                    ' With no neighbours, only the comparison with the system date remains.
                    If MiladiDate(TextBox2.Text) > MiladiDate(RTrim(Form_main.data1)) Then
                        If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly) = System.Windows.Forms.DialogResult.Yes Then data = True
                    Else
                        data = True
                    End If

                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, vbOKOnly)
            Exit Function

        End If
    End Function

    ''' <summary>
    ''' Enter accepts the date only when data() returns True, moving to TextBox6; otherwise TextBox2
    ''' is reselected for correction. Up returns to TextBox1.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If data() Then
                Me.ActiveControl = TextBox6
            Else
                Me.ActiveControl = TextBox2
                TextBox2.SelectAll()
            End If
        End If
        If (e.KeyCode = Keys.Up) Then

            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and looks up the anbar row for the numeric code in the current
    ''' codesalmali. Non-numeric text gives Val 0. With no match, TextBox7 is cleared.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox6.TextChanged
        Dim objcmdDS As New SqlDataAdapter
        Dim objDS As New DataSet
        objcmdDS.SelectCommand = New SqlCommand
        objcmdDS.SelectCommand.Connection = Form_voroda.con
        objcmdDS.SelectCommand.CommandText = " SELECT *  FROM anbar where code= " & Val(TextBox6.Text) & " and ( salmali='" & codesalmali & "')  "
        objcmdDS.SelectCommand.CommandType = CommandType.Text
        objcmdDS.Fill(objDS, "hasab_kol")
        If objDS.Tables("hasab_kol").Rows.Count > 0 Then
            TextBox7.Text = Trim(objDS.Tables("hasab_kol").Rows(0).Item(1))

        Else
            TextBox7.Text = ""
        End If
        objDS = Nothing
    End Sub

    ''' <summary>
    ''' Gives the current grid row an sh_amval number. If any sabt_asnad row has VabasteShAmval '0',
    ''' the number already in Cells(3) is returned unchanged. Otherwise the next number within the
    ''' group in Cells(8) is computed and written back to Cells(3).
    ''' </summary>
    Public Function max_shamvalKala() As Integer
        Dim tbl2 As New DataTable
        Dim gt As Integer
        Dim shart As Boolean = False
        tbl2 = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='0' ", ClsFunction.DataType.DataTable)
        If tbl2.Rows.Count > 0 Then
            shart = False
            gt = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            Return gt
        End If
        ' Zeroes this row's stored number first, matched by code and by r from Cells(0), so its
        ' old value can't push the maximum up.
        objDbfunctions.FunQry(" update mojode_aval_dore_amval_vahedha set sh_amval='0'  where   " & shartsalmalideh & "  code='" & Replace(TextBox1.Text, "'", "''") & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "' ", ClsFunction.DataType.DataTable)
        Dim tbl1 As DataTable
        gt = 1
        tbl1 = New DataTable
        ' max over no rows returns NULL, which ToString and Val turn into 0, giving 1.
        tbl1 = objDbfunctions.FunQry("select max(sh_amval) from sh_amval where  " & shartsalmalideh & " code_g_k='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count > 0 Then
            gt = Val(tbl1.Rows(0).Item(0).ToString) + 1
        End If
        ' Takes the larger of the two counters. If sh_amval tops out at 12 and this table at 15,
        ' gt goes from 13 to 16.
        tbl1 = objDbfunctions.FunQry("select max(sh_amval) from mojode_aval_dore_amval_vahedha  where  " & shartsalmalideh & "  code_k_g='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count > 0 Then
            If gt <= Val(tbl1.Rows(0).Item(0).ToString) Then
                gt = Val(tbl1.Rows(0).Item(0).ToString) + 1
            End If

        End If

        DataGridView1.CurrentRow.Cells(3).Value = gt
        Return gt
    End Function


    ''' <summary>
    ''' Computes the next sh_amval number across all groups. If any sabt_asnad row has
    ''' VabasteShAmval '1', it exits with the Integer default of 0.
    ''' </summary>
    Public Function max_shamval() As Integer
        Dim tbl2 As New DataTable
        Dim gt As Integer
        Dim nwhere As String


        gt = 0
        Dim shart As Boolean = False
        tbl2 = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
        If tbl2.Rows.Count > 0 Then
            shart = True
            gt = 0
            Exit Function
        End If
        gt = 1
        nwhere = ""
        ' When NoeMali is 3, both maxima are limited to the fiscal years whose code_dy matches
        ' Classfrm.code_dy; otherwise the tables are searched unfiltered.
        If Fensaro.set_narmafzar.NoeMali = 3 Then nwhere = "  where  salmali in(select code from  sal_mali where  code_dy='" & Classfrm.code_dy & "')   "
        tbl2 = New DataTable
        tbl2 = objDbfunctions.FunQry("select max(sh_amval) from sh_amval " & nwhere, ClsFunction.DataType.DataTable)
        If tbl2.Rows.Count > 0 Then
            gt = Val(tbl2.Rows(0).Item(0).ToString) + 1
        End If
        ' Moves past this table's maximum too, so the result exceeds both tables, for example 12
        ' and 15 give 16.
        tbl2 = objDbfunctions.FunQry("select max(sh_amval) from mojode_aval_dore_amval_vahedha " & nwhere, ClsFunction.DataType.DataTable)
        If tbl2.Rows.Count > 0 Then
            If gt <= Val(tbl2.Rows(0).Item(0).ToString) Then
                gt = Val(tbl2.Rows(0).Item(0).ToString) + 1
            End If

        End If
        Return gt
    End Function


End Class
