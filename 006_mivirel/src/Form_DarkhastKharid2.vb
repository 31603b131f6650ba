' Edits a two-level record: one header row in Darkhastkharid1 and numbered lines (r) in
' Darkhastkharid2, both keyed by code_g (t1) and salmali, with the grid and totals read back
' through Darkhastkharid. On Shown, the code comes from whichever caller form is visible;
' insert1_aval then either opens an existing header through db_show1 or inserts a new header and
' first line. db_show1 renumbers the lines, loads the header fields and calls db_show, which
' rebinds the grid and recomputes the totals. TextBox22 holds the code that was last opened or
' created; sabt1 and sabt2 write back the header and the current line only while t1 still equals
' it. TextBox10 holds the header's sabt value: insert2 appends lines only while it is 0, and
' FormClosing refuses to close while it is empty.
Partial Public Class Form_DarkhastKharid2
    Inherits System.Windows.Forms.Form

    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents t10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ttt1 As System.Windows.Forms.TextBox
    Friend WithEvents ttt2 As System.Windows.Forms.TextBox
    Friend WithEvents th As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Set in CellBeginEdit to the numeric value a price, name or description cell had before
    ''' editing began.
    ''' </summary>
    Dim mab As Decimal
    ''' <summary>
    ''' sabt1 writes these four codes to the header as they are held here; db_show1 reads the stored
    ''' columns into t3 and t5 and does not assign these fields.
    ''' </summary>
    Dim Code1D As Integer
    Dim Code2D As Integer
    Dim Code1M As Integer
    Dim Code2M As Integer
    ''' <summary>
    ''' Opens request t1 when its header exists (as its twin Form_DarkhastKharid1 does); else
    ''' inserts the header with falag 1 and its first line. If the insert fails, the error is
    ''' swallowed and TextBox22 keeps its old value, so sabt1 and sabt2 will not treat this code as
    ''' saved.
    ''' </summary>
    Private Sub insert1_aval()
        ' A count above zero means a header for this code and year already exists. Doubling
        ' apostrophes keeps codesalmali inside one SQL string literal.
        If Val(objDbfunctions.FunQry("SELECT count(*) FROM Darkhastkharid1 where code_g=" & Val(t1.Text) & " and salmali='" & Replace(codesalmali, "'", "''") & "'", ClsFunction.DataType.Int32) & "") > 0 Then
            TextBox22.Text = Trim(t1.Text)
            db_show1()
            Exit Sub
        End If
        Dim CmdAdd As New SqlClient.SqlCommand
        CmdAdd.Connection = Form_voroda.con
        CmdAdd.CommandText = "insert into Darkhastkharid1(salmali,code_g,date,falag,sharh,DateHavale)values(@salmali,@code_g,@date,@falag,@sharh,@DateHavale)"
        CmdAdd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        CmdAdd.Parameters.AddWithValue("@code_g", Trim(t1.Text))
        CmdAdd.Parameters.AddWithValue("@date", Trim(t2.Text))
        CmdAdd.Parameters.AddWithValue("@falag", 1)
        CmdAdd.Parameters.AddWithValue("@sharh", Trim(t7.Text))
        CmdAdd.Parameters.AddWithValue("@DateHavale", Trim(th.Text))
        Try
            ' On failure, control jumps straight to the empty Catch, so neither TextBox22 nor the
            ' first line is set.
            CmdAdd.ExecuteNonQuery()
            TextBox22.Text = Trim(t1.Text)
            satr_aval()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>Writes the first, empty line of a new request, which insert2 then follows.</summary>
    Private Sub satr_aval()
        Dim CmdAdd As New SqlClient.SqlCommand("insert into Darkhastkharid2(salmali,code_g,r,tadad,mab_v)values(@salmali,@code_g,1,0,0)", Form_voroda.con)
        CmdAdd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        CmdAdd.Parameters.AddWithValue("@code_g", Val(t1.Text))
        ' An exception here is not caught locally; it reaches the Try in insert1_aval, leaving the
        ' header inserted and TextBox22 already set.
        CmdAdd.ExecuteNonQuery()
        db_show()
    End Sub

    ''' <summary>
    ''' Appends an empty line after the last one, but only when the user is on the last grid row in
    ''' column 9 and that row is filled in.
    ''' </summary>
    Private Sub insert2()
        ' Every test must hold: TextBox10 is 0, the caret is at column 9 of the last row, the item
        ' code (3) is non-blank, and the quantity (6) and both item codes (10, 11) are non-zero.
        ' Val treats blank or non-numeric text as 0, so any empty cell among 6, 10 and 11 blocks
        ' the insert. Because And does not short-circuit, every cell is read even when an earlier
        ' test fails.
        If Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 9 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0 Then
            Dim CmdAdd As New SqlClient.SqlCommand
            CmdAdd.Connection = Form_voroda.con
            CmdAdd.CommandText = "insert into Darkhastkharid2(salmali,code_g,r,tadad,mab_v)values(@salmali,@code_g,@r,@tadad,@mab_v)"
            CmdAdd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            CmdAdd.Parameters.AddWithValue("@code_g", Val(t1.Text))
            ' max_r supplies the line number for the new row; quantity and unit price start at 0,
            ' as in satr_aval.
            CmdAdd.Parameters.AddWithValue("@r", max_r())
            CmdAdd.Parameters.AddWithValue("@tadad", 0)
            CmdAdd.Parameters.AddWithValue("@mab_v", 0)
            CmdAdd.ExecuteNonQuery()
            db_show()
            ' After the rebind, the caret is moved to the first cell of the new last row so typing
            ' can continue there.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Loads an existing request: it closes gaps in line numbers, fills the header boxes and
    ''' rebinds the grid. Any error in the first two steps is swallowed, leaving the boxes partly
    ''' filled.
    ''' </summary>
    Sub db_show1()

        Dim dt As DataTable
        dt = New DataTable
        Dim salmaliText As String = Replace(codesalmali, "'", "''")
        Try
            ' Distinct r values in ascending order, so the i-th value becomes i + 1.
            dt = objDbfunctions.FunQry("SELECT DISTINCT r FROM  Darkhastkharid2 (nolock) where  code_g=" & Val(t1.Text) & " and salmali='" & salmaliText & "'  order by r", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim CmdAdd As New SqlClient.SqlCommand
                    CmdAdd.Connection = Form_voroda.con
                    ' Example: lines numbered 2, 5 and 9 become 1, 2 and 3. In ascending order,
                    ' each new number is no larger than the value being replaced. For whole
                    ' numbers of at least 1, it therefore never equals a value still waiting to be
                    ' renumbered, so no two lines are merged.
                    CmdAdd.CommandText = " update  Darkhastkharid2 set r=@r  where  code_g=" & Val(t1.Text) & "  and salmali=@salmali  and r=" & Val(dt.Rows(i)(0).ToString)
                    CmdAdd.CommandType = CommandType.Text
                    CmdAdd.Parameters.AddWithValue("@r", i + 1)
                    CmdAdd.Parameters.AddWithValue("@salmali", codesalmali)
                    CmdAdd.ExecuteNonQuery()
                Next
            End If

            ' Header columns are read partly by position (0 to 8) and partly by name, so this
            ' column order must match the indexes used below.
            dt = objDbfunctions.FunQry("SELECT date,sabt,sharh as sharh,Code1D,Code2D,Code1M,Code2M,ShAndikator,DateAndikator,foroshandeh,foroshandehadress,DateHavale  FROM  Darkhastkharid1  where  code_g=" & Val(t1.Text) & " and salmali='" & salmaliText & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t2.Text = Trim(dt.Rows(0)(0).ToString)
                th.Text = Trim(dt.Rows(0)("DateHavale").ToString)
                ' When the stored DateHavale does not convert to a Gregorian date, the box falls
                ' back to the header date.
                If IsDate(ShamsiToMiladi(th.Text)) = False Then
                    th.Text = Trim(dt.Rows(0)(0).ToString)
                End If
                TextBox10.Text = Trim(dt.Rows(0)(1).ToString)
                t7.Text = Trim(dt.Rows(0)(2).ToString)
                ' The two stored parts are joined as text and then read as one number. For
                ' example, "12" and "345" become 12345; if both are empty, the result is 0.
                t3.Text = Val(dt.Rows(0)(3).ToString.Trim & dt.Rows(0)(4).ToString.Trim)
                t5.Text = Val(dt.Rows(0)(5).ToString.Trim & dt.Rows(0)(6).ToString.Trim)
                TextBox1.Text = Trim(dt.Rows(0)(7).ToString)
                TextBox2.Text = Trim(dt.Rows(0)(8).ToString)
                ttt1.Text = Trim(dt.Rows(0)("foroshandeh").ToString)
                ttt2.Text = Trim(dt.Rows(0)("foroshandehadress").ToString)
                db_show()
            End If
        Catch ex As Exception
        End Try

        Try
            ' Quantity total rounded to 2 decimals. Any failure, including a query or conversion
            ' error, leaves the box empty instead of showing a stale total.
            t9.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  Darkhastkharid where  code_g='" & Val(t1.Text) & "' and salmali='" & salmaliText & "' ", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            t9.Text = ""
        End Try
        Try
            ' The amount total has no digits argument, so it is rounded to a whole number using
            ' banker's rounding (2.5 becomes 2).
            t10.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  Darkhastkharid where  code_g='" & Val(t1.Text) & "' and salmali='" & salmaliText & "' ", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            t10.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Rebinds the grid to the current request's lines in r order and refreshes both totals.
    ''' insert2, satr_aval and db_show1 depend on it to show their changes.
    ''' </summary>
    Sub db_show()

        ' Commits any pending cell edit first. If the edit cannot be committed, the reload is
        ' skipped and the grid keeps its current state.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Return
        End Try
        ' The old source is detached before the new table is bound.
        DataGridView1.DataSource = Nothing
        Dim dt As DataTable
        dt = New DataTable
        Dim salmaliText As String = Replace(codesalmali, "'", "''")
        dt = objDbfunctions.FunQry("SELECT *   FROM  Darkhastkharid (nolock) where  code_g=" & Val(t1.Text) & " and salmali='" & salmaliText & "'    order by r ", ClsFunction.DataType.DataTable)

        ' Columns are designer-made and mapped by index, so sabt2, insert2 and check_tadad read
        ' the same indexes: 0 line number, 3 item code, 6 quantity, 7 unit price, 9 notes, 10 and
        ' 11 item group and item codes.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt

        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(3).DataPropertyName = "code_k"
        DataGridView1.Columns(4).DataPropertyName = "name2"
        DataGridView1.Columns(5).DataPropertyName = "Moshakhasat"
        ' Numeric formats depend on the decimal-place settings. For example, with TadadAshar = 2
        ' the format is "N2", and 1234.5 shows as 1,234.50.
        DataGridView1.Columns(6).DefaultCellStyle.Format = "N" & TadadAshar
        DataGridView1.Columns(7).DefaultCellStyle.Format = "N" & TadadMablagVahed
        DataGridView1.Columns(6).DataPropertyName = "tadad"
        DataGridView1.Columns(7).DataPropertyName = "mab_v"
        DataGridView1.Columns(8).DataPropertyName = "mab_k"
        DataGridView1.Columns(9).DataPropertyName = "Tozihat"
        DataGridView1.Columns(10).DataPropertyName = "code_g_k"
        DataGridView1.Columns(11).DataPropertyName = "code_m_k"
        DataGridView1.Columns(12).DataPropertyName = "vahad"

        ' Removes the automatic selection of the first cell after binding.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows.Item(0).Cells(0).Selected = False
        End If

        Try
            ' Same totals as at the end of db_show1, recomputed here so that callers that only
            ' rebind the grid also refresh t9 and t10.
            t9.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  Darkhastkharid where code_g='" & Val(t1.Text) & "' and salmali='" & salmaliText & "'", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            t9.Text = ""
        End Try
        Try
            t10.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  Darkhastkharid where code_g='" & Val(t1.Text) & "' and salmali='" & salmaliText & "'", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            t10.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Writes the header boxes back to Darkhastkharid1, keyed by code_g and salmali.
    ''' </summary>
    Private Sub sabt1()
        ' Only the code that was opened or created (TextBox22) may be written. If t1 has been
        ' retyped since then, nothing is saved.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
        Else
            If t1.Text <> "" Then
                Dim CmdAdd As New SqlClient.SqlCommand
                CmdAdd.Connection = Form_voroda.con
                CmdAdd.CommandText = " update Darkhastkharid1 set DateHavale=@DateHavale,date=@date,sharh=@sharh,Code1D=@Code1D,Code2D=@Code2D,Code1M=@Code1M,Code2M=@Code2M,ShAndikator=@ShAndikator,DateAndikator=@DateAndikator, foroshandeh=@foroshandeh, foroshandehadress=@foroshandehadress where code_g=@code_g    and salmali=@salmali "
                CmdAdd.CommandType = CommandType.Text
                CmdAdd.Parameters.AddWithValue("@code_g", t1.Text)
                CmdAdd.Parameters.AddWithValue("@salmali", codesalmali)
                CmdAdd.Parameters.AddWithValue("@DateHavale", Trim(th.Text))
                CmdAdd.Parameters.AddWithValue("@date", Trim(t2.Text))
                CmdAdd.Parameters.AddWithValue("@sharh", Trim(t7.Text))
                CmdAdd.Parameters.AddWithValue("@Code1D", Code1D)
                CmdAdd.Parameters.AddWithValue("@Code2D", Code2D)
                CmdAdd.Parameters.AddWithValue("@Code1M", Code1M)
                CmdAdd.Parameters.AddWithValue("@Code2M", Code2M)
                CmdAdd.Parameters.AddWithValue("@ShAndikator", Trim(TextBox1.Text))
                ' DateAndikator is stored as an empty string unless the text converts to a
                ' Gregorian date through ShamsiToMiladi.
                If IsDate(ShamsiToMiladi(Trim(TextBox2.Text))) = False Then
                    CmdAdd.Parameters.AddWithValue("@DateAndikator", "")
                Else
                    CmdAdd.Parameters.AddWithValue("@DateAndikator", Trim(TextBox2.Text))
                End If
                CmdAdd.Parameters.AddWithValue("@foroshandeh", Trim(ttt1.Text))
                CmdAdd.Parameters.AddWithValue("@foroshandehadress", Trim(ttt2.Text))
                ' A failed update is swallowed, and no message is shown.
                Try
                    CmdAdd.ExecuteNonQuery()
                Catch ex As Exception
                End Try

            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the grid's current row to its line in Darkhastkharid2, matched by the line number in
    ''' cell 0. It uses the same guard against a retyped code as sabt1.
    ''' </summary>
    Private Sub sabt2()


        If Trim(t1.Text) <> Trim(TextBox22.Text) Then

        Else
            ' Skips the write while no column is on screen.
            If DataGridView1.DisplayedColumnCount(True) > 0 Then
                Dim CmdAdd As New SqlClient.SqlCommand
                CmdAdd.Connection = Form_voroda.con
                CmdAdd.CommandText = " update Darkhastkharid2 set code_k=@code_k,tadad=@tadad,mab_v=@mab_v,code_g_k=@code_g_k,code_m_k=@code_m_k,Moshakhasat=@Moshakhasat,Tozihat=@Tozihat   where code_g=@code_g and  salmali=@salmali and r=@r "
                CmdAdd.CommandType = CommandType.Text
                CmdAdd.Parameters.AddWithValue("@code_g", t1.Text)
                CmdAdd.Parameters.AddWithValue("@salmali", codesalmali)
                ' Val turns the line number into a number; a blank cell gives 0, which matches no
                ' line when numbering starts at 1, as db_show1 renumbers it.
                CmdAdd.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value))
                CmdAdd.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                ' Val reads only a leading number, so text such as "12abc" is saved as 12, and
                ' text with no leading digits is saved as 0.
                CmdAdd.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                CmdAdd.Parameters.AddWithValue("@mab_v", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                CmdAdd.Parameters.AddWithValue("@code_g_k", Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                CmdAdd.Parameters.AddWithValue("@code_m_k", Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString))
                CmdAdd.Parameters.AddWithValue("@Moshakhasat", DataGridView1.CurrentRow.Cells(5).Value.ToString.Trim)
                CmdAdd.Parameters.AddWithValue("@Tozihat", DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim)

                ' Unlike sabt1, this update has no Try, so a database error reaches the caller.
                CmdAdd.ExecuteNonQuery()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Blocks closing while an opened request with lines has an empty TextBox10 (sabt).
    ''' </summary>
    Private Sub Form_Gabz_Anbar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing is allowed when TextBox10 holds any value, when no code is entered, or when the
        ' grid has no rows. Otherwise the message "form number … has not been registered" is
        ' shown, and the close is cancelled.
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Return
        End If
        ' On an allowed close, t1 is set to "-1". The Shown handler treats that value like an
        ' empty code, so if this instance is shown again it calls ne() first.
        t1.Text = "-1"
    End Sub
    ''' <summary>
    ''' Prepares the grid style and then takes the request code from whichever caller form is
    ''' visible.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim k As New DataGridViewCellStyle
        k.Alignment = DataGridViewContentAlignment.BottomRight
        Dim k1 As New DataGridViewCellStyle
        k1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = k1
        Dim k2 As New DataGridViewCellStyle
        k2.Format = "c"
        k2.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Runs only when no real code is present: an empty box or the "-1" left by FormClosing.
        If Trim(t1.Text) = "" Or Trim(t1.Text) = "-1" Then
            ne()
        End If
        t2.SelectAll()
        Try
            ' The close is attempted regardless, and any error from it is ignored.
            Form_entakhab_anbar_a1.Close()
        Catch ex As Exception
        End Try
        ' The checks run in order, and each visible form overwrites t1, so if several are open,
        ' the last visible one wins. The first error, such as a caller with no current row,
        ' silently skips the remaining checks.
        Try
            If Form_Gabz_Anbar_riyali_amvalSanad1.Visible = True Then
                t1.Text = Val(Form_Gabz_Anbar_riyali_amvalSanad1.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            If Form_Gabz_Anbar_riyali1.Visible = True Then
                t1.Text = Val(Form_Gabz_Anbar_riyali1.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            If Form_entakhab_DarkhatA.Visible = True Then
                t1.Text = Val(Form_entakhab_DarkhatA.GridEX1.CurrentRow.Cells(1).Value.ToString)
            End If

            If Form_moro_anbarmval.Visible = True Then
                ' This caller keeps the code in cell 3; the other three use cell 1. Val also drops
                ' leading zeros, so "007" becomes 7.
                t1.Text = Val(Form_moro_anbarmval.DataGridView1.CurrentRow.Cells(3).Value.ToString)
            End If

        Catch ex As Exception
        End Try
        t2.Focus()
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub
    ''' <summary>
    ''' Both buttons close the form, so the FormClosing guard still applies.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Computes the stock balance of the current row's item as of the date in t2 and shows it in
    ''' t8. A failure leaves t8 unchanged.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try

            Dim dt2 As New DataTable
            Dim mojodi As String = ""
            Dim tarikh As String = t2.Text.Trim.Replace("'", "''")

            mojodi = ""
            ' Each subquery sums one movement type, with null treated as 0. The balance is type 2
            ' − type 10 + type 1 + type 4 − type 8. For example, 100 − 30 + 20 + 5 − 10 = 85.
            mojodi = mojodi & "(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='2' and date<='" & tarikh & "'  )"
            ' Dates are compared as text, so entries are ordered correctly only when every date
            ' uses the same fixed-width format.
            mojodi = mojodi & "-(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & " and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='10' and date<='" & tarikh & "' )"
            mojodi = mojodi & " + (  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='1' and date<='" & tarikh & "' )"
            mojodi = mojodi & "+(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='4' and date<='" & tarikh & "' )"
            mojodi = mojodi & "-(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='8'  and date<='" & tarikh & "')"

            ' The item is read from cells 10 and 11. The outer query returns the same value once per
            ' movement row, and only the first row is used.
            dt2 = objDbfunctions.FunQry(" SELECT  ( " & mojodi & ") AS tadad FROM kardaks_kala as a where     salmali=" & Val(Form_main.TextBox5.Text).ToString & "  and code_k_g='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString).ToString & "' and code_k_k='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString).ToString & "' and date<='" & tarikh & "'", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                ' If the item has no movement up to that date, no row comes back and t8 is
                ' cleared.
                t8.Text = Val(dt2.Rows(0)(0).ToString)
            Else
                t8.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Before an edit begins in column 4, 5 or 7, the cell's prior value is kept in mab.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

        If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
            ' Val reads only a leading number, so the name and description texts in columns 4 and
            ' 5 usually give 0.
            mab = Val(DataGridView1.CurrentCell.Value.ToString)

        End If
    End Sub


End Class
