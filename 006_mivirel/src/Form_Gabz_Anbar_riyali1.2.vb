' Lets the user view and edit one warehouse document (type 'a'), identified by the warehouse
' number in TextBox7, the document number in TextBox1 and the fiscal-year code codesalmali.
' db_show1 renumbers the item rows, fills the header boxes and the six extra amounts, and calls
' db_show, which rebinds the grid and recomputes the quantity and amount totals. sabt1 writes the
' header back to g_anbar1 and sabt2 writes the current grid row back to g_anbar2, each only while
' TextBox1 matches TextBox22. Clicking a cell calls check_tadad, which shows in TextBox3 the
' selected item's stock as of the document date.
Partial Public Class Form_Gabz_Anbar_riyali1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the value a cell in column 6, 7 or 9 had when editing began, captured in
    ''' DataGridView1_CellBeginEdit.
    ''' </summary>
    Private mab As Decimal


    ''' <summary>
    ''' Loads the whole document: the renumbering must run before db_show, which sorts the grid rows
    ''' by r.
    ''' </summary>
    Sub db_show1()

        Dim dt As New DataTable
        Try
            ' Reads the distinct row numbers in ascending order so they can be packed into 1, 2, 3
            ' and so on.
            dt = objDbfunctions.FunQry("SELECT DISTINCT r FROM  g_anbar2 (nolock) where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' and  noe='a' order by r", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Dim i As Integer = 0

                For i = 0 To dt.Rows.Count - 1


                    Dim cmd1 As New SqlClient.SqlCommand
                    cmd1.Connection = Form_voroda.con
                    ' Each pass moves the rows holding the i-th smallest old number to i + 1. For
                    ' example, old numbers 3, 5, 9 become 1, 2, 3. Because the values are
                    ' processed in ascending order and each new number is no larger than its old
                    ' one, a row already renumbered is never matched by a later pass, assuming the
                    ' old numbers are positive whole numbers.
                    cmd1.CommandText = " update  g_anbar2 set r=@r  where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and salmali=@salmali and  noe='a' and r=" & Val(dt.Rows(i).Item(0).ToString) & ""
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@r", i + 1)
                    cmd1.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd1.ExecuteNonQuery()
                Next
                ' Column order in this SELECT fixes the Item indexes below: 0 date, 1 sum of
                ' mab_v, 2 sum of tadad, 3 sabt, 4 sharh.
                dt = objDbfunctions.FunQry("SELECT min(date),sum(mab_v),sum(tadad),min(sabt), min(sharh) as sharh FROM  g_anbar (nolock) where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' and  noe='a' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then

                    TextBox2.Text = Trim(dt.Rows(0).Item(0).ToString)
                    TextBox5.Text = Trim(dt.Rows(0).Item(2).ToString)
                    TextBox10.Text = Trim(dt.Rows(0).Item(3).ToString)
                    TextBox4.Text = Trim(dt.Rows(0).Item(1).ToString)

                    TextBox15.Text = Trim(dt.Rows(0).Item(4).ToString)
                    ' db_show rebinds the grid and overwrites TextBox5 and TextBox4 again with its
                    ' own totals.
                    db_show()
                End If


            End If
        Catch ex As Exception
            ' Any failure in the renumbering or the header load lands here. It shows a
            ' right-aligned error box, and the total and extra-amount steps below still run.
            ShowMessage(1, ex.Message, "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try


        Try

            ' Total quantity, rounded to 2 decimals. If the query or the conversion throws, the
            ' box is left blank instead of showing a stale value.
            TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  g_anbar where code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "' and  noe='a'", ClsFunction.DataType.Desimal), 2)

        Catch ex As Exception
            TextBox5.Text = ""

        End Try
        Try

            ' Total amount from mab_k, rounded to a whole number. This is also the value sabt1
            ' later saves as sum_k once commas are stripped.
            TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  g_anbar where code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "' and  noe='a'", ClsFunction.DataType.Desimal))


        Catch ex As Exception
            TextBox4.Text = ""

        End Try

        ' This block is outside any Try, so a failing query here propagates to the caller.
        dt = objDbfunctions.FunQry("SELECT DAf, MAf, DKa, MKa, DAz, MAz  FROM  g_anbar1  where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' and  noe='a'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then


            ' Val turns a missing or non-numeric value into 0, so each box shows a number whenever
            ' the header row exists.
            t1.Text = Val(dt.Rows(0).Item(0).ToString)
            t2.Text = Val(dt.Rows(0).Item(1).ToString)
            t3.Text = Val(dt.Rows(0).Item(2).ToString)
            t4.Text = Val(dt.Rows(0).Item(3).ToString)
            t5.Text = Val(dt.Rows(0).Item(4).ToString)
            t6.Text = Val(dt.Rows(0).Item(5).ToString)

        Else
            ' No header row found, so all six boxes are cleared rather than keeping the previous
            ' document's values.
            t1.Text = ""
            t2.Text = ""
            t3.Text = ""
            t4.Text = ""
            t5.Text = ""
            t6.Text = ""


        End If

    End Sub

    ''' <summary>
    ''' Rebinds the grid to the document's rows and refreshes the two totals. Callers rely on it to
    ''' reflect saved changes.
    ''' </summary>
    Sub db_show()

        Try
            ' Commits any pending cell edit first. If that fails, the method leaves without
            ' touching the grid, so an unfinished edit is not lost.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        ' Clearing the source before rebinding makes the designer columns pick up the new
        ' DataPropertyName mapping.
        Me.DataGridView1.DataSource = Nothing
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT *   FROM  g_anbar (nolock) where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "' and  noe='a'   order by r ", ClsFunction.DataType.DataTable)

        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = dt
        Me.DataGridView1.Columns(0).DataPropertyName = "r"
        Me.DataGridView1.Columns(1).DataPropertyName = "code_gKh"
        Me.DataGridView1.Columns(2).DataPropertyName = "rKh"
        Me.DataGridView1.Columns(3).DataPropertyName = "code_k"
        Me.DataGridView1.Columns(4).DataPropertyName = "name2"
        Me.DataGridView1.Columns(5).DataPropertyName = "sh_darkhast"
        Me.DataGridView1.Columns(6).DataPropertyName = "havale_moshatgim"
        Me.DataGridView1.Columns(7).DataPropertyName = "vahad"
        ' The number of decimals comes from settings. For example, TadadAshar = 2 gives "N2", so
        ' 1234.5 shows as 1,234.50.
        Me.DataGridView1.Columns(8).DefaultCellStyle.Format = "N" & TadadAshar
        Me.DataGridView1.Columns(9).DefaultCellStyle.Format = "N" & TadadMablagVahed
        Me.DataGridView1.Columns(8).DataPropertyName = "tadad"
        Me.DataGridView1.Columns(9).DataPropertyName = "mab_v"
        Me.DataGridView1.Columns(10).DataPropertyName = "mab_k"
        Me.DataGridView1.Columns(11).DataPropertyName = "code_g_k"
        Me.DataGridView1.Columns(12).DataPropertyName = "code_m_k"
        Me.DataGridView1.Columns(13).DataPropertyName = "salmaliKh"
        If Me.DataGridView1.Rows.Count > 0 Then
            ' Clears the default selection of the first cell so no row looks highlighted after
            ' loading.
            Me.DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        Try
            TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  g_anbar where code_a=" & Val(TextBox7.Text) & "  and  noe='a' and code_g='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.Desimal), 2)

        Catch ex As Exception
            TextBox5.Text = ""

        End Try
        Try

            TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  g_anbar where code_a=" & Val(TextBox7.Text) & " and  noe='a' and code_g='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.Desimal))


        Catch ex As Exception
            TextBox4.Text = ""

        End Try

    End Sub
    ''' <summary>
    ''' Saves the header fields to g_anbar1, but only when the loaded document number (TextBox1)
    ''' still matches TextBox22 and is not blank.
    ''' </summary>
    Private Sub sabt1()

        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        If TextBox1.Text <> "" Then
            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = Form_voroda.con
            cmd1.CommandText = " update g_anbar1 set date=@date,sum_k=@sum_k,sharh=@sharh,noe=@noe, DAf=@DAf, MAf=@MAf, DKa=@DKa, MKa=@MKa, DAz=@DAz, MAz=@MAz where code_g=@code_g and code_a=" & Val(TextBox7.Text) & "   and salmali=@salmali and noe='a'"
            cmd1.CommandType = CommandType.Text
            cmd1.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            ' Commas are stripped before Val because Val stops at the first comma. "1,250,000"
            ' would become 1, but after Replace it becomes 1250000.
            cmd1.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
            cmd1.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
            cmd1.Parameters.AddWithValue("@noe", "a")
            cmd1.Parameters.AddWithValue("@DAf", Val(Replace(t1.Text, ",", "")))
            cmd1.Parameters.AddWithValue("@MAf", Val(Replace(t2.Text, ",", "")))
            cmd1.Parameters.AddWithValue("@DKa", Val(Replace(t3.Text, ",", "")))
            cmd1.Parameters.AddWithValue("@MKa", Val(Replace(t4.Text, ",", "")))
            cmd1.Parameters.AddWithValue("@DAz", Val(Replace(t5.Text, ",", "")))
            cmd1.Parameters.AddWithValue("@MAz", Val(Replace(t6.Text, ",", "")))
            cmd1.Parameters.AddWithValue("@code_g", TextBox1.Text)
            cmd1.Parameters.AddWithValue("@salmali", codesalmali)
            cmd1.ExecuteNonQuery()


        End If
    End Sub
    ''' <summary>
    ''' Saves the grid's current row back to g_anbar2. The row is matched by its number r in cell 0
    ''' plus the document keys, so it depends on the renumbering in db_show1 matching what is shown.
    ''' </summary>
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        ' Skips the save when the grid shows no columns at all.
        If Me.DataGridView1.DisplayedColumnCount(True) > 0 Then


            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = Form_voroda.con

            cmd1.CommandText = " update g_anbar2 set code_k=@code_k,tadad=@tadad,mab_v=@mab_v,code_g_k=@code_g_k,code_m_k=@code_m_k,sh_darkhast=@sh_darkhast,havale_moshatgim=@havale_moshatgim,noe=@noe   where code_g=@code_g and code_a=" & Val(TextBox7.Text) & " and salmali=@salmali and r='" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value) & "' and noe='a'"
            cmd1.CommandType = CommandType.Text
            ' Cell indexes follow the column mapping set in db_show: 3 code_k, 5 sh_darkhast, 6
            ' havale_moshatgim, 8 tadad, 9 mab_v, 11 code_g_k, 12 code_m_k.
            cmd1.Parameters.AddWithValue("@code_k", Trim((Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)))
            cmd1.Parameters.AddWithValue("@tadad", Val((Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)))
            cmd1.Parameters.AddWithValue("@mab_v", Val((Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)))
            cmd1.Parameters.AddWithValue("@code_g_k", Trim((Me.DataGridView1.CurrentRow.Cells(11).Value.ToString)))
            cmd1.Parameters.AddWithValue("@code_m_k", Trim((Me.DataGridView1.CurrentRow.Cells(12).Value.ToString)))
            cmd1.Parameters.AddWithValue("@sh_darkhast", Val((Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)))
            ' Unlike the other values, this cell's value is passed through unconverted.
            cmd1.Parameters.AddWithValue("@havale_moshatgim", Me.DataGridView1.CurrentRow.Cells(6).Value)
            cmd1.Parameters.AddWithValue("@noe", "a")
            cmd1.Parameters.AddWithValue("@code_g", TextBox1.Text)
            cmd1.Parameters.AddWithValue("@salmali", codesalmali)

            cmd1.ExecuteNonQuery()


        End If

    End Sub
    ''' <summary>
    ''' Blocks closing when a document number is present, the grid has rows and TextBox10 (filled
    ''' from sabt) is blank. Otherwise it lets the form close.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not (Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1) Then
            ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            e.Cancel = True
            Exit Sub
        End If
        ' Marks the form as closed with "-1" so the Shown handler starts a new document if this
        ' instance is shown again.
        TextBox1.Text = "-1"
    End Sub
    Private Sub Form_Gabz_Anbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dataGridViewCellStyle2 As New System.Windows.Forms.DataGridViewCellStyle
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight

        Dim dataGridViewCellStyle1 As New System.Windows.Forms.DataGridViewCellStyle
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1


        Dim DataGridViewCellStyle6 As New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6.Format = "c"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        ' Starts a new document via ne() only when no document number was set before showing, or
        ' the previous close left "-1".
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then ne()
        TextBox2.SelectAll()
        Try
            ' Closes the selection form that opened this one. Any error, for example if it is
            ' already closed, is ignored.
            Form_entakhab_anbar_a1.Close()
        Catch ex As Exception

        End Try

        TextBox2.Focus()
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Puts into TextBox3 the stock of the item in the current grid row (cells 11 and 12), in
    ''' warehouse TextBox7, as of the date in TextBox2. On no data or any error, TextBox3 is blank.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            Dim dt As New DataTable, tbl As String = ""


            tbl = ""



            ' Builds a correlated expression over kardaks_kala rows up to @date, by Expr2 code:
            ' plus code 2, minus code 10, plus code 1, plus code 4, minus code 8. For example, 100
            ' - 30 + 20 + 5 - 10 = 85. The CASE turns an empty sum into 0 so one missing code does
            ' not null the whole result.
            tbl = tbl & "(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & " and a.code_a=code_a and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='2' and date<=@date  )"
            tbl = tbl & "-(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & " and a.code_a=code_a and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='10' and date<=@date )"
            tbl = tbl & " + (  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & " and a.code_a=code_a and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='1' and date<=@date )"
            tbl = tbl & "+(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & " and a.code_a=code_a and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='4' and date<=@date )"
            tbl = tbl & "-(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & " and a.code_a=code_a and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='8'  and date<=@date)"
            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = Form_voroda.con
            ' The outer query returns one row per matching kardex row, each carrying the same
            ' total, so only the first is read. The fiscal year here comes from
            ' Form_main.TextBox5, not codesalmali.
            cmd1.CommandText = " SELECT  ( " & tbl & ") AS tadad FROM kardaks_kala as a where     salmali=" & Val(Form_main.TextBox5.Text).ToString & " and code_a='" & Val(TextBox7.Text).ToString & "' and code_k_g='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString).ToString & "' and code_k_k='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString).ToString & "' and date<=@date"
            cmd1.CommandType = CommandType.Text
            ' A single @date parameter serves the outer filter and all five subqueries.
            cmd1.Parameters.AddWithValue("@date", TextBox2.Text.Trim)
            Dim da As New SqlClient.SqlDataAdapter(cmd1)
            da.Fill(dt)
            ' No kardex rows for the item up to the date gives zero rows, which shows as a blank
            ' rather than 0.
            If dt.Rows.Count > 0 Then
                TextBox3.Text = Val(dt.Rows(0).Item(0).ToString)
            Else
                TextBox3.Text = ""
            End If


        Catch ex As Exception
            TextBox3.Text = ""

        End Try
    End Function
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

        ' Records the value before editing for columns 6, 7 and 9 only.
        If DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 7 Or DataGridView1.CurrentCell.ColumnIndex = 9 Then mab = Val(DataGridView1.CurrentCell.Value.ToString)

    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Any exception in this handler is swallowed, so a click never raises an error box.
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightSkyBlue
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                ' A click in the first column selects the whole row.
                If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then Me.DataGridView1.CurrentRow.Selected = True
            End If
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then

                ' Every click on a visible row refreshes the stock figure for that row's item.
                check_tadad()
            End If


        Catch ex As Exception

        End Try
    End Sub

End Class
