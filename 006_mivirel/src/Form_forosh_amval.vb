' Runs a data-entry form for forosh_amval records. Typing a code_f into t8 loads that record into
' the fields, sabt validates and then inserts or updates it, delete removes it, and db_show lists
' records in DataGridView1. Load reads the user's access flag and builds shartsalmalideh, a SQL
' prefix that every query places before its own conditions or "1=1". Shown then either closes the
' form or calls reset, which clears the filters, refreshes the grid and puts the next free code_f
' in t8. code_g_k and code_m_k are set by t8, t1_Leave and reset, and they feed the duplicate
' check and the save. print turns the t9/t10 filters and the grid's rows into a Crystal Reports
' selection formula.
Option Explicit On
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Public Class Form_forosh_amval
    ''' <summary>
    ''' Empty unless NoeMali is 3, in which case it ends in "and". That is why each query appends
    ''' another condition (often "1=1") directly after it, so the WHERE clause stays well-formed.
    ''' </summary>
    Dim shartsalmalideh As String = ""
    ''' <summary>
    ''' s1 and s2 are SQL fragments set by the t9/t10 TextChanged handlers and read by db_show. s3
    ''' and s4 are Crystal formula fragments built inside print.
    ''' </summary>
    Dim s1, s2, s3, s4 As String

    ''' <summary>
    ''' Entering either filter box clears the other, so the grid is filtered by sh_amval or by date,
    ''' but not by both at once.
    ''' </summary>
    Private Sub t9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t9.Enter
        t10.Clear()
    End Sub

    Private Sub t10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t10.Enter
        t9.Clear()
    End Sub

    ''' <summary>
    ''' Left arrow jumps between the two filter boxes.
    ''' </summary>
    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        If e.KeyCode = Keys.Left Then t10.Focus()
    End Sub

    Private Sub t10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t10.KeyDown
        If e.KeyCode = Keys.Left Then t9.Focus()
    End Sub
    ''' <summary>
    ''' Only digits and backspace get through to these boxes; setting KeyChar to Chr(0) swallows
    ''' every other key.
    ''' </summary>
    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress, t2.KeyPress, t6.KeyPress, t8.KeyPress, t9.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub t6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        ' Strips commas, takes the numeric value and regroups it in thousands, so "1234567"
        ' becomes "1,234,567". The caret is moved to the end because replacing Text resets it.
        t6.Text = Format(Val(Replace(t6.Text, ",", "")), "###,###,###,###,###,###")
        t6.SelectionStart = Len(t6.Text)
    End Sub

    ''' <summary>
    ''' Handles t4 despite its name. It applies a date mask to the digits, so "14020315" becomes
    ''' "1402/03/15", and an empty box formats as "//".
    ''' </summary>
    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        t4.Text = Format(Val(Replace(t4.Text, "/", "")), "####/##/##")
        t4.SelectionStart = Len(t4.Text)
    End Sub

    ''' <summary>
    ''' Enter or Down moves along the entry chain t8, t1, t4, t5, t6, t7 and then the Save button;
    ''' Up steps back.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t1.Focus()
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' F1 opens Form_entakhab_amval1 as a modal dialog.
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_amval1.ShowDialog()
        ElseIf e.KeyCode = Keys.Up Then
            t8.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        ' Checks the date against shoro and payan of the sal_mali row codesalmali before moving
        ' on. The values are compared as trimmed strings, so the stored dates must share t4's
        ' zero-padded yyyy/mm/dd layout for the order to hold.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Dim dt As DataTable
            dt = objDbfunctions.FunQry(" SELECT shoro,payan  FROM sal_mali  where  code=" & codesalmali & " ", ClsFunction.DataType.DataTable)
            ' When no sal_mali row is found, the range test is skipped and focus moves on.
            If dt.Rows.Count > 0 Then
                If Trim(t4.Text) < Trim(dt.Rows(0)(0).ToString) Or Trim(t4.Text) > Trim(dt.Rows(0)(1).ToString) Then
                    ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t4.Focus()
                    Exit Sub
                End If
            End If
            t5.Focus()
        End If
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' An amount is required only when ComboBox1 is at index 0; index 1 may move on with an
            ' empty or zero amount.
            If Val(Replace(t6.Text, ",", "")) > 0 Or ComboBox1.SelectedIndex = 1 Then
                t7.Focus()
            Else
                ShowMessage(1, "لطفا مبلغ را وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Focus()
            End If

        End If
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then
            t6.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The navigator is made active so the Save button can take selection from the
            ' keyboard.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Picks forosh_amval_showafu when any sabt_asnad row has VabasteShAmval='1', and
    ''' forosh_amval_showfu otherwise. Both return the same columns, with Noe 0 shown as one label
    ''' and anything else as the other. With t9=25 the clause becomes "where 1=1 and sh_amval =25
    ''' order by code_f".
    ''' </summary>
    Private Sub db_show()
        Dim dt As DataTable = New DataTable
        Dim dt1 As DataTable = New DataTable
        dt1 = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            dt = objDbfunctions.FunQry("select code_f,date_f,code_k,name2,sh_amval,mab,sh_soratjalase,sharh,case when  Noe='0' then N'فروش' else N'اسقاط' end as Noe from forosh_amval_showafu('" & code_dy & "')  where    " & shartsalmalideh & " 1=1 " & s1 & s2 & " order by code_f ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("select code_f,date_f,code_k,name2,sh_amval,mab,sh_soratjalase,sharh,case when Noe='0' then N'فروش' else N'اسقاط' end as Noe  from forosh_amval_showfu('" & code_dy & "')  where    " & shartsalmalideh & "  1=1 " & s1 & s2 & " order by code_f ", ClsFunction.DataType.DataTable)

        End If
        ' Clears the grid's own filter condition and its filter-row cells so the new rows are not
        ' hidden by an earlier filter. Failures here are ignored.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = Nothing
            DataGridView1.FilterRow.Cells(1).Value = Nothing
            DataGridView1.FilterRow.Cells(2).Value = Nothing
            DataGridView1.FilterRow.Cells(3).Value = Nothing
            DataGridView1.FilterRow.Cells(4).Value = Nothing
            DataGridView1.FilterRow.Cells(5).Value = Nothing
            DataGridView1.FilterRow.Cells(6).Value = Nothing
            DataGridView1.FilterRow.Cells(7).Value = Nothing
        Catch ex As Exception

        End Try

        ' If unbinding throws, the method returns and leaves the grid as it was.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Columns are bound by position in an order that differs from the query's. print relies on
        ' cell 0 holding code_f and cell 1 holding the Noe label.
        DataGridView1.DataSource = dt
        DataGridView1.RootTable.Columns(0).DataMember = "code_f"
        DataGridView1.RootTable.Columns(1).DataMember = "Noe"
        DataGridView1.RootTable.Columns(2).DataMember = "sh_amval"
        DataGridView1.RootTable.Columns(3).DataMember = "code_k"
        DataGridView1.RootTable.Columns(4).DataMember = "name2"
        DataGridView1.RootTable.Columns(5).DataMember = "date_f"
        DataGridView1.RootTable.Columns(6).DataMember = "mab"
        DataGridView1.RootTable.Columns(7).DataMember = "sh_soratjalase"
        DataGridView1.RootTable.Columns(8).DataMember = "sharh"

        ' Removing sort keys keeps the rows in the code_f order returned by SQL.
        If DataGridView1.RootTable.SortKeys.Count > 0 Then DataGridView1.RootTable.SortKeys.Clear()
        Try
            DataGridView1.Row = -3
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Clearing t9 and t10 fires their TextChanged handlers, which also reload the grid. Clearing
    ''' t8 fires t8_TextChanged, which resets the fields to new-record defaults before the next code
    ''' is written.
    ''' </summary>
    Private Sub reset()
        t9.Clear()
        t10.Clear()
        s1 = ""
        s2 = ""
        t8.Clear()
        db_show()
        Dim dt As DataTable = New DataTable
        ' max(code_f) returns one row even on an empty table; the NULL becomes "", Val gives 0,
        ' and t8 gets 1. If the maximum is 41, t8 gets 42.
        dt = objDbfunctions.FunQry("select max(code_f) from forosh_amval where    " & shartsalmalideh & "  1=1  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t8.Text = Val(dt.Rows(0)(0).ToString) + 1
        Else
            t8.Text = 1

        End If
        ' Runs after t8 has loaded, so a new entry always starts at index 0 with both key fields
        ' at zero.
        ComboBox1.SelectedIndex = 0
        code_g_k = 0
        code_m_k = 0
        t1.Focus()
    End Sub


    ''' <summary>
    ''' Keyboard shortcuts: Esc closes, F2 resets, F4 saves, F5 deletes and F6 prints.
    ''' </summary>
    Private Sub Form_forosh_amval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F2 Then Me.reset()
        If e.KeyCode = Keys.F4 Then Me.sabt()
        If e.KeyCode = Keys.F5 Then Me.delete()
        If e.KeyCode = Keys.F6 Then Me.print()
    End Sub

    Private Sub Form_forosh_amval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = New DataTable
        ' Reads the forosh_amval flag of the current user from vorod; a False value blocks the
        ' form.
        dt = objDbfunctions.FunQry("SELECT forosh_amval FROM vorod where code ='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable)
        ' When the user's forosh_amval flag is false, the form is marked here and closed once it
        ' has been shown.
        dastresi_forosh_amval = (dt.Rows(0)(0) <> False)
        shartsalmalideh = ""
        ' For NoeMali 3, every query is limited to the salmali codes that belong to the current
        ' code_dy.
        If Fensaro.set_narmafzar.NoeMali = 3 Then
            shartsalmalideh = "  salmali in(select code from  sal_mali where  code_dy='" & code_dy & "') and  "
        End If
    End Sub
    ''' <summary>
    ''' True by default and replaced in Load; Shown reads it.
    ''' </summary>
    Private dastresi_forosh_amval As Boolean = True

    Private Sub Form_forosh_amval_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Closing happens in Shown, after Load has already run.
        If Not dastresi_forosh_amval Then
            Me.Close()
            Return
        End If
        reset()
    End Sub

    ''' <summary>
    ''' Runs on every change of the code, whether typed, set by reset or set from the grid. Fields
    ''' are filled by their position in the select list: 3 is sh_amval, 0 is date_f, 1 is code_k,
    ''' and so on. t1 is set before t2 and t3, so the values loaded here overwrite what
    ''' t1_TextChanged puts in them.
    ''' </summary>
    Private Sub t8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        Dim dt As DataTable = New DataTable
        dt = objDbfunctions.FunQry("select date_f,code_k,name2,sh_amval,mab,sh_soratjalase,sharh,code_g_k,code_m_k,Noe from forosh_amval_showfu('" & code_dy & "') where    " & shartsalmalideh & "   code_f=" & Val(t8.Text) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t1.Text = Trim(dt.Rows(0)(3).ToString)
            t4.Text = Trim(dt.Rows(0)(0).ToString)
            t2.Text = Val(dt.Rows(0)(1).ToString)
            t3.Text = Trim(dt.Rows(0)(2).ToString)
            t6.Text = Val(dt.Rows(0)(4).ToString)
            t5.Text = Trim(dt.Rows(0)(5).ToString)
            t7.Text = Trim(dt.Rows(0)(6).ToString)
            ComboBox1.SelectedIndex = Val(dt.Rows(0)("Noe").ToString)
            code_g_k = Val(dt.Rows(0)(7).ToString)
            code_m_k = Val(dt.Rows(0)(8).ToString)

        Else
            ' No record with this code, so the fields get new-record defaults and the date comes
            ' from Form_main.data1. code_g_k and code_m_k keep their previous values until reset
            ' or t1_Leave changes them.
            t4.Text = Form_main.data1
            ComboBox1.SelectedIndex = 0
            t2.Text = ""
            t3.Text = ""
            t1.Text = ""
            t5.Text = ""
            t5.Text = ""
            t6.Text = ""
            t7.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Validates in a fixed order: fiscal year check, code, asset number, date, amount, date range,
    ''' duplicate, existence and receipt date. Each failure shows an error, usually focuses the
    ''' field and exits. Only after a confirmation does it insert or update and then call reset.
    ''' </summary>
    Private Sub sabt()
        Try
            ' The save stops when ClsFunction.test_bastan_salmali fails for the year in
            ' Form_main.TextBox5.
            If Not ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) Then Exit Sub
            If Val(t8.Text) = 0 Then
                ShowMessage(1, "لطفا کد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t8.Focus()
                Exit Sub
            End If

            If Val(t2.Text) = 0 Then
                ShowMessage(1, "لطفا شماره اموال را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Sub
            End If
            ' The date counts as valid only if Form_salmalia.ShamsiToMiladi converts it to
            ' something IsDate accepts.
            If Not IsDate(Form_salmalia.ShamsiToMiladi(t4.Text)) Then
                ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t4.Focus()
                Exit Sub
            End If
            ' Applies the same amount rule as t6_KeyDown: index 0 needs a nonzero amount.
            If Val(Replace(t6.Text, ",", "")) = 0 And ComboBox1.SelectedIndex = 0 Then
                ShowMessage(1, "لطفا مبلغ را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t6.Focus()
                Exit Sub
            End If
            Dim dt As DataTable
            dt = objDbfunctions.FunQry(" SELECT shoro,payan  FROM sal_mali  where  code=" & codesalmali & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Trim(t4.Text) < Trim(dt.Rows(0)(0).ToString) Or Trim(t4.Text) > Trim(dt.Rows(0)(1).ToString) Then
                    ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If

            dt = New DataTable
            Dim dt1 As DataTable = New DataTable
            dt1 = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
            ' code_f<> skips the record being edited so it does not clash with itself. In
            ' VabasteShAmval mode the same sh_amval is allowed under different code_g_k/code_m_k;
            ' otherwise any other record with that sh_amval blocks the save.
            If dt1.Rows.Count > 0 Then
                dt = objDbfunctions.FunQry("select sh_amval from forosh_amval where    " & shartsalmalideh & "  code_f<>" & Val(t8.Text) & " and sh_amval=" & Val(t1.Text) & " and code_g_k=" & code_g_k & " and code_m_k=" & code_m_k & "  ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("select sh_amval from forosh_amval_showfu('" & code_dy & "') where    " & shartsalmalideh & "  code_f<>" & Val(t8.Text) & " and sh_amval=" & Val(t1.Text) & " ", ClsFunction.DataType.DataTable)
            End If
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "شماره اموال قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t1.Focus()
                Exit Sub
            End If
            ' The asset must exist in sh_amval_vahedha, and the first row's date must not be later
            ' than the sale date. A stored "1402/05/01" with t4 "1402/04/30" is rejected.
            dt = objDbfunctions.FunQry(" select date from sh_amval_vahedha where    " & shartsalmalideh & "  sh_amval=" & Val(t1.Text) & " ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Trim(dt.Rows(0)(0).ToString) > Trim(t4.Text) Then
                    ShowMessage(1, "تاریخ فروش کوچکتر از تاریخ قبض اموال می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    t4.Focus()
                    Exit Sub
                End If
            Else
                ShowMessage(1, "شماره اموال موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t1.Focus()
                Exit Sub
            End If
            If ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Whether code_f already exists decides between insert and update.
            dt = objDbfunctions.FunQry("select * from forosh_amval_showfu('" & code_dy & "') where    " & shartsalmalideh & "  code_f=" & Val(t8.Text) & " ", ClsFunction.DataType.DataTable)
            Dim cmdinsert As SqlClient.SqlCommand
            cmdinsert = New SqlClient.SqlCommand
            cmdinsert.Connection = Form_voroda.con
            If dt.Rows.Count < 1 Then
                ' Only an insert writes code_f and salmali (taken from Form_main.TextBox5); an
                ' update leaves both unchanged.
                cmdinsert.CommandText = "insert into forosh_amval(code_f,salmali,code_dy,date_f,sh_amval,mab,sh_soratjalase,sharh,code_g_k,code_m_k,Noe)values(@code_f,@salmali,'" & code_dy & "',@date_f,@sh_amval,@mab,@sh_soratjalase,@sharh,@code_g_k,@code_m_k,@Noe)"
                cmdinsert.Parameters.AddWithValue("@code_f", Val(t8.Text))
                cmdinsert.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            Else
                cmdinsert.CommandText = " update forosh_amval set sh_amval=@sh_amval,date_f=@date_f,mab=@mab,sh_soratjalase=@sh_soratjalase,sharh=@sharh,code_g_k=@code_g_k,code_m_k=@code_m_k,Noe=@Noe where    " & shartsalmalideh & "   code_f='" & Val(t8.Text) & "'"
            End If

            ' These parameters are shared by both statements. mab has its commas removed, so
            ' "1,250,000" is stored as 1250000, and Noe stores ComboBox1's index.
            cmdinsert.Parameters.AddWithValue("@sh_amval", Val(t1.Text))
            cmdinsert.Parameters.AddWithValue("@date_f", Trim(t4.Text))
            cmdinsert.Parameters.AddWithValue("@mab", Val(Replace(t6.Text, ",", "")))
            cmdinsert.Parameters.AddWithValue("@sh_soratjalase", Trim(t5.Text))
            cmdinsert.Parameters.AddWithValue("@sharh", Trim(t7.Text))
            cmdinsert.Parameters.AddWithValue("@code_g_k", code_g_k)
            cmdinsert.Parameters.AddWithValue("@code_m_k", code_m_k)
            cmdinsert.Parameters.AddWithValue("@Noe", ComboBox1.SelectedIndex)
            ' When the statement fails, the form is not reset, so the entered values stay in place
            ' for another try.
            Try
                cmdinsert.ExecuteNonQuery()
            Catch ex As Exception
                ShowMessage(1, "خطا در ثبت اطلاعات: " & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Dim dt2 As DataTable = New DataTable
            dt2 = objDbfunctions.FunQry("select code_a from g_anbar2 where sh_amval='" & Val(t1.Text) & "' and sh_amval not in(select sh_amval from havale_a2 ) " & _
            " union select code_a from mojode_aval_dore_amval where sh_amval='" & Val(t1.Text) & "' and sh_amval not in(select sh_amval from havale_a2 ) " & _
            " union select code_a from mojode_aval_dore_amval_vahedha where sh_amval='" & Val(t1.Text) & "' and sh_amval not in(select sh_amval from havale_a2 )  ", ClsFunction.DataType.DataTable)

            If dt2.Rows.Count > 0 Then

            End If

            ' reset reloads the grid and moves t8 to the next free code.
            reset()
        Catch ex As Exception
            ShowMessage(1, "خطا در ثبت اطلاعات: " & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes only a code that exists in forosh_amval_showfu, and only after the user confirms;
    ''' reset then refreshes the form.
    ''' </summary>
    Private Sub delete()
        If Val(t8.Text) = 0 Then
            ShowMessage(1, "لطفا کد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t8.Focus()
            Exit Sub
        End If
        Dim dt As DataTable = New DataTable
        dt = objDbfunctions.FunQry("select * from forosh_amval_showfu('" & code_dy & "') where   " & shartsalmalideh & "    code_f=" & Val(t8.Text) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "کد مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t8.Focus()
            Exit Sub
        End If
        If ShowMessage(1, "آیا کد مورد نظر حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        objDbfunctions.FunQry("delete from forosh_amval where   " & shartsalmalideh & "   code_f=" & Val(t8.Text) & "", ClsFunction.DataType.DataTable)
        reset()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delete()
    End Sub

    ''' <summary>
    ''' Looks up sh_amval in sh_amval_vahedha and drops any code_g_k/code_m_k/sh_amval combination
    ''' already used by another code_f. t2 and t3 are filled only when exactly one candidate remains
    ''' and cleared otherwise. The key fields are left to t1_Leave.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim dt As DataTable = New DataTable
        Dim shart As String
        shart = " and  code_m_k not in ( select  code_m_k from forosh_amval where   " & shartsalmalideh & "   code_f<>'" & Val(t8.Text) & "' and  sh_amval_vahedha.code_m_k=code_m_k and  sh_amval_vahedha.code_g_k=code_g_k and sh_amval_vahedha.sh_amval=sh_amval)  "
        dt = objDbfunctions.FunQry("select code_k,name2 from sh_amval_vahedha where   " & shartsalmalideh & "   sh_amval=" & Val(t1.Text) & "  " & shart, ClsFunction.DataType.DataTable)
        If dt.Rows.Count = 1 Then
            t2.Text = Val(dt.Rows(0)(0).ToString)
            t3.Text = Trim(dt.Rows(0)(1).ToString)
        Else
            t2.Clear()
            t3.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Builds a Crystal selection formula. It uses {table.field} syntax, '*' wildcards for like and
    ''' [ ] arrays, unlike the SQL fragments db_show uses.
    ''' </summary>
    Private Sub print()


        If Val(t9.Text) <> 0 Then
            s3 = " {forosh_amval_show.sh_amval} =" & Val(t9.Text) & " "
        Else
            s3 = ""
        End If
        If Trim(t10.Text) <> "" And Trim(t10.Text) <> "//" Then
            s4 = " {forosh_amval_show.date_f} like '*" & Trim(t10.Text) & "*' "
        Else
            s4 = ""
        End If

        Dim HesabNaghdReport As forosh_amval
        HesabNaghdReport = New forosh_amval
        Call seting(HesabNaghdReport, "", "", "", "")
        HesabNaghdReport.SetParameterValue("NoeF", ComboBox1.Text + " اموال")
        Dim s5 As String
        s5 = ""
        Dim dt As DataTable = New DataTable
        ' ORs together every salmali code of the current code_dy; codes 3 and 4 give " and (
        ' {forosh_amval_show.salmali}=3 or {forosh_amval_show.salmali}=4 )". The code_dy<>'' test
        ' means an empty code_dy adds no condition.
        dt = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                If i = 0 Then
                    s5 = " {forosh_amval_show.salmali}=" & Val(dt.Rows(i)(0).ToString) & "  "
                Else
                    s5 = s5 & " or  {forosh_amval_show.salmali}=" & Val(dt.Rows(i)(0).ToString) & "  "
                End If
            Next
            s5 = " and (" & s5 & " )"
        End If

        Dim s7 As String
        s7 = ""
        ' Collects the code_f of every grid row into " and {forosh_amval_show.code_f} in [ 5,7,9 ]
        ' ", so the report matches what the grid shows. The NoeF parameter is then overwritten
        ' with the first row's Noe label.
        If DataGridView1.RowCount > 0 Then
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If s7 = "" Then
                    s7 = DataGridView1.GetRows()(i).Cells(0).Value.ToString.Trim.Trim
                Else
                    s7 = s7 & "," & DataGridView1.GetRows()(i).Cells(0).Value.ToString.Trim.Trim
                End If
            Next
        End If
        If s7 <> "" Then
            s7 = " and {forosh_amval_show.code_f} in [ " & s7 & " ] "
            HesabNaghdReport.SetParameterValue("NoeF", DataGridView1.GetRows()(0).Cells(1).Value.ToString.Trim.Trim + " اموال")

        End If

        ' s3 and s4 carry no leading "and", so they open the formula. Without them, "sh_amval>0"
        ' opens it so the "and" of s5 and s7 has a left operand.
        If s3 <> "" Or s4 <> "" Then
            HesabNaghdReport.RecordSelectionFormula = s3 & s4 & s5 & s7
        Else
            HesabNaghdReport.RecordSelectionFormula = " {forosh_amval_show.sh_amval}>0  " & s5 & s7
        End If

        Form_gozaresh.CrystalReportViewer1.ReportSource = HesabNaghdReport
        Form_gozaresh.ShowDialog()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' Rebuilds the sh_amval filter and reloads the grid. It also rewrites t8 with the next free
    ''' code, which sends the entry fields back to new-record defaults.
    ''' </summary>
    Private Sub t9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t9.TextChanged
        If Val(t9.Text) > 0 Then
            s1 = " and sh_amval =" & Val(t9.Text) & ""
        Else
            s1 = ""
        End If
        db_show()
        Dim dt As DataTable = New DataTable
        dt = objDbfunctions.FunQry("select max(code_f) from forosh_amval where   " & shartsalmalideh & "  1=1   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t8.Text = Val(dt.Rows(0)(0).ToString) + 1
        Else
            t8.Text = 1

        End If
    End Sub

    Private Sub t10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t10.TextChanged
        ' Same date mask as t4. "//" is what the mask produces for empty input, so it is treated
        ' as no filter.
        t10.Text = Format(Val(Replace(t10.Text, "/", "")), "####/##/##")
        t10.SelectionStart = Len(t10.Text)

        If Trim(t10.Text) <> "" And Trim(t10.Text) <> "//" Then
            ' The date is matched anywhere inside date_f through SQL like with %.
            s2 = " and date_f like '%" & Trim(t10.Text) & "%' "
        Else
            s2 = ""
        End If
        db_show()
        Dim dt As DataTable = New DataTable
        dt = objDbfunctions.FunQry("select max(code_f) from forosh_amval  where   " & shartsalmalideh & "  1=1  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t8.Text = Val(dt.Rows(0)(0).ToString) + 1
        Else
            t8.Text = 1

        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Starts the help executable under Form_voroda.directory; any failure to start is
            ' ignored.
            Process.Start(Form_voroda.directory & "\help\Page2088.exe")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Scans the kala rows of salmali codesalmali and compares the first two columns, joined, with
    ''' t2; "12" and "5" match "125". No match zeros c_g_k and c_m_k, exactly one match copies them,
    ''' and several matches leave them unchanged.
    ''' </summary>
    Private Sub t2_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali='" & codesalmali & "')"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "kala")
        Dim i As Integer
        Dim found, tedad As Integer
        found = 0
        tedad = 0
        Dim satr As Integer
        For i = 0 To ds.Tables("kala").Rows.Count - 1
            If Trim(Trim(ds.Tables("kala").Rows(i)(0).ToString) & Trim(ds.Tables("kala").Rows(i)(1).ToString)) = Trim(t2.Text) Then
                found = 1
                satr = i
                tedad = tedad + 1
            End If
        Next
        If found = 0 Then
            c_g_k = 0
            c_m_k = 0
        ElseIf tedad = 1 Then
            c_g_k = Val(ds.Tables("kala").Rows(satr)(0).ToString)
            c_m_k = Val(ds.Tables("kala").Rows(satr)(1).ToString)
        ElseIf tedad > 0 Then
        End If
        ds = Nothing
    End Sub
    Dim c_g_k, c_m_k As Integer
    ''' <summary>
    ''' Together with sh_amval these identify the asset; sabt uses them in the duplicate check and
    ''' saves them with the record.
    ''' </summary>
    Public code_g_k, code_m_k As Integer
    Private Sub t1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
    End Sub

    ''' <summary>
    ''' One matching asset fills t2, t3 and both keys. Several matches with a nonblank number clear
    ''' them and open Form_entakhab_amval1 restricted by shartamval; the filter is emptied again
    ''' after the dialog closes. No match zeros the keys.
    ''' </summary>
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        Dim dt As DataTable = New DataTable
        dt = objDbfunctions.FunQry("select code_k,name2, code_g_k, code_m_k from sh_amval_vahedha where  " & shartsalmalideh & " sh_amval=" & Val(t1.Text) & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count = 1 Then
            t2.Text = Val(dt.Rows(0)(0).ToString)
            t3.Text = Trim(dt.Rows(0)(1).ToString)
            code_g_k = Val(dt.Rows(0)(2).ToString)
            code_m_k = Val(dt.Rows(0)(3).ToString)
        ElseIf dt.Rows.Count > 1 And Not t1.Text.Trim = "" Then
            code_g_k = 0
            code_m_k = 0
            t2.Clear()
            t3.Clear()
            Form_entakhab_amval1.shartamval = " and sh_amval ='" & Val(t1.Text) & "'  "
            Form_entakhab_amval1.ShowDialog()
            Form_entakhab_amval1.shartamval = ""
        Else
            code_g_k = 0
            code_m_k = 0
            t2.Clear()
            t3.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Copying the selected row's code_f into t8 loads that record through t8_TextChanged. Errors
    ''' when there is no current row are ignored.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        Try
            t8.Text = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub
End Class
