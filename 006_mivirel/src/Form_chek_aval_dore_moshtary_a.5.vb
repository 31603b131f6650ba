' Validates three grids against the database for the financial year in codesalmali, using the
' shared connection Form_voroda.con. The chek_nazde_sandog functions report False when a column-11
' cheque code already exists in chek_bargashty (and, for DataGridView2, also in
' chek_vosoly_moshtary). The code_hasab functions look a typed account code up in hasab_moein,
' copy the matching row's third column into the cell beside it, or warn the user, reset the cell
' and store its position in j/k, j1/k1 or j2/k2. Ending an edit in DataGridView1 reformats date
' columns, sets i, runs chek_data1 to chek_data4 and sabt2, optionally checks the account code,
' then refreshes the two total boxes.
Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    Private i As Integer
    ''' <summary>
    ''' Returns True only if no row of DataGridView2 has its column-11 cheque code in either table
    ''' for this year. The loop never exits early and nothing sets the result back to True, so one
    ''' matching row anywhere makes the result False. Val turns the cell text into a number, so
    ''' "12a" is searched as 12 and text with no leading digits as 0.
    ''' </summary>
    Private Function chek_nazde_sandog1() As Boolean
        chek_nazde_sandog1 = True
        For gf = 0 To DataGridView2.Rows.Count - 1
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' If(codesalmali, "") sends an empty string when codesalmali is Nothing, so the
            ' parameter always carries a value.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=" & Val(DataGridView2.Rows(gf).Cells(11).Value.ToString) & " and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(ds, "sanad1")

            ' The same adapter and parameter are reused with only the text swapped. The second
            ' Fill goes into its own table, sanad2, so both results stay in ds for the test below.
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosoly_moshtary where code_chek=" & Val(DataGridView2.Rows(gf).Cells(11).Value.ToString) & " and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text

            da.Fill(ds, "sanad2")

            ' Or evaluates both counts. A hit in either table is enough to mark the grid as
            ' failing.
            If ds.Tables("sanad1").Rows.Count > 0 Or ds.Tables("sanad2").Rows.Count > 0 Then chek_nazde_sandog1 = False
            ds = Nothing
        Next
    End Function
    ''' <summary>
    ''' Checks only the current row of DataGridView3, and only the returned-cheque table. An empty
    ''' current row or cheque cell leaves the result True; any other exception makes it False.
    ''' </summary>
    Private Function chek_nazde_sandog2_m() As Boolean
        Try
            chek_nazde_sandog2_m = True
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=" & Val(DataGridView3.CurrentRow.Cells(11).Value.ToString) & " and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            If ds.Tables("sanad1").Rows.Count > 0 Then chek_nazde_sandog2_m = False
            ds = Nothing
        Catch ex As Exception
            If Not TypeOf ex Is NullReferenceException Then chek_nazde_sandog2_m = False
        End Try
    End Function
    ''' <summary>
    ''' Like chek_nazde_sandog1, but for DataGridView3 and the returned table only. A row with no
    ''' cheque code is skipped; a lookup that fails on the database sets the result to False.
    ''' </summary>
    Private Function chek_nazde_sandog2() As Boolean
        chek_nazde_sandog2 = True
        For gf = 0 To DataGridView3.Rows.Count - 1
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ' Building the text reads cell 11. If that cell has no value, ToString throws here and
            ' the row is skipped before any query is sent, which is how blank rows pass.
            Try
                da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=" & Val(DataGridView3.Rows(gf).Cells(11).Value.ToString) & " and   salmali=@salmali"
                da.SelectCommand.CommandType = CommandType.Text
            Catch ex As Exception
                Continue For
            End Try
            ' Fill is wrapped on its own, so a database error marks the result False but the loop
            ' still goes on to the remaining rows.
            Try
                da.Fill(ds, "sanad1")


                If ds.Tables("sanad1").Rows.Count > 0 Then chek_nazde_sandog2 = False
            Catch ex As Exception
                chek_nazde_sandog2 = False
            End Try
            ds = Nothing
        Next
    End Function
    ''' <summary>
    ''' Regroups a typed date as 4/2/2 for the date columns of DataGridView1 and DataGridView2.
    ''' Typed digits are regrouped, so 12345678 becomes 1234/56/78; with slashes, each part is
    ''' padded, so 1402/1/5 becomes 1402/01/05.
    ''' </summary>
    Private Function pad_date(ByVal d As String) As String
        Dim p() As String = d.Split("/"c)
        If p.Length = 3 Then
            ' Each part goes through Val before padding, so a non-numeric part becomes zero:
            ' 1402/x/5 gives 1402/00/05.
            Return Format(Val(p(0)), "0000") & "/" & Format(Val(p(1)), "00") & "/" & Format(Val(p(2)), "00")
        End If
        ' Any count of slashes other than two lands here. "1402/0105" loses its slash, Val reads
        ' 14020105, and the digit placeholders regroup it as 1402/01/05.
        Return Format(Val(Replace(d, "/", "")), "####/##/##")
    End Function
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Columns 3 and 4 hold dates; a cleared cell stays empty.
        If DataGridView1.CurrentCell.ColumnIndex = 3 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Dim d As String = Trim(Convert.ToString(DataGridView1.CurrentCell.Value))
            If d <> "" Then DataGridView1.CurrentCell.Value = pad_date(d)
        End If
        ' Resets the selection colour to white, the same colour the code_hasab lookups set when a
        ' code is rejected.
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' i becomes 0 when the edited row is the grid's last row and 1 for any earlier row. It is
        ' set before chek_data1 to chek_data4 and sabt2 run, so they see the new value.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        chek_data1()
        chek_data2()
        chek_data3()
        chek_data4()
        ' The lookup runs only for column 7. Its Boolean result is ignored, so sabt2 and the
        ' totals below run whether or not the code was found.
        If DataGridView1.CurrentCell.ColumnIndex = 7 Then code_hasab1()
        sabt2()
        ' The total of mablag and the count of r for the year are re-read after every edit end
        ' rather than adjusted by the edited row. The count runs the same way into TextBox11.
        TextBox12.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
        TextBox11.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
    End Sub
    ''' <summary>
    ''' Searches only the hasab_moein rows with code1=103, unlike code_hasab4, which searches the
    ''' whole year. A code matches when the trimmed column 0 and column 1 joined together equal the
    ''' trimmed cell text: "103" and "05" match a cell holding 10305. The loops do not stop at a
    ''' match, so with duplicates fnd ends on the last matching row.
    ''' </summary>
    Private Function code_hasab2() As Boolean
        code_hasab2 = False
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where code1=103 and   ( salmali=@salmali)"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim cd, cdf, fnd As Integer
        cd = 0
        If DataGridView2.CurrentCell.ColumnIndex = 7 Then
            For cdf = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                If Trim(Trim(ds.Tables("hasab_moein").Rows(cdf).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(cdf).Item(1).ToString)) = Trim(DataGridView2.CurrentRow.Cells(7).Value.ToString) Then cd = 1 : fnd = cdf
            Next
        End If
        If DataGridView2.CurrentCell.ColumnIndex = 9 Then
            For cdf = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                If Trim(Trim(ds.Tables("hasab_moein").Rows(cdf).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(cdf).Item(1).ToString)) = Trim(DataGridView2.CurrentRow.Cells(9).Value.ToString) Then cd = 1 : fnd = cdf
            Next
        End If
        ' cd stays 0 when the current column is neither 7 nor 9. The warning and the position
        ' capture then still happen, but no cell is cleared.
        If cd = 0 Then
            DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' The rejected code is replaced by 0 and its name cell is emptied. The row and column
            ' are then kept in j1 and k1.
            If DataGridView2.CurrentCell.ColumnIndex = 7 Then DataGridView2.CurrentRow.Cells(7).Value = 0 : DataGridView2.CurrentRow.Cells(8).Value = ""
            If DataGridView2.CurrentCell.ColumnIndex = 9 Then DataGridView2.CurrentRow.Cells(9).Value = 0 : DataGridView2.CurrentRow.Cells(10).Value = ""
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
            DataGridView2.CurrentCell.Selected = True
            code_hasab2 = False
        Else
            ' On a match, the third column of the found row is written next to the edited code:
            ' cell 8 for column 7, cell 10 for column 9.
            If DataGridView2.CurrentCell.ColumnIndex = 7 Then DataGridView2.CurrentRow.Cells(8).Value = Trim(ds.Tables("hasab_moein").Rows(fnd).Item(2).ToString)
            If DataGridView2.CurrentCell.ColumnIndex = 9 Then DataGridView2.CurrentRow.Cells(10).Value = Trim(ds.Tables("hasab_moein").Rows(fnd).Item(2).ToString)

            code_hasab2 = True
        End If
        ds = Nothing
    End Function
    ''' <summary>
    ''' Version for DataGridView1 that checks column 7 only and searches every hasab_moein row of
    ''' the year. Called from CellEndEdit only when column 7 was edited. If it ran with another
    ''' current column, cd would stay 0 and the not-found branch would clear cells 7 and 8.
    ''' </summary>
    Private Function code_hasab1() As Boolean
        code_hasab1 = False
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim cd, cdf, fnd As Integer
        cd = 0
        If DataGridView1.CurrentCell.ColumnIndex = 7 Then
            For cdf = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                If Trim(Trim(ds.Tables("hasab_moein").Rows(cdf).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(cdf).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) Then cd = 1 : fnd = cdf
            Next
        End If
     
        If cd = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Only column 7 is handled, so the reset clears cells 7 and 8 without testing the
            ' column. The position goes to j and k.
            DataGridView1.CurrentRow.Cells(7).Value = 0 : DataGridView1.CurrentRow.Cells(8).Value = ""
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            DataGridView1.CurrentCell.Selected = True
            code_hasab1 = False
        Else

            DataGridView1.CurrentRow.Cells(8).Value = Trim(ds.Tables("hasab_moein").Rows(fnd).Item(2).ToString)
            code_hasab1 = True
        End If
        ds = Nothing
    End Function
    ''' <summary>
    ''' Same flow as code_hasab2 on DataGridView2, columns 7 and 9, but with no code1 filter. Any
    ''' account of the year is accepted, and a code valid here can be rejected by code_hasab2.
    ''' </summary>
    Private Function code_hasab4() As Boolean
        code_hasab4 = False
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where   ( salmali=@salmali)"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim cd, cdf, fnd As Integer
        cd = 0
        If DataGridView2.CurrentCell.ColumnIndex = 7 Then
            For cdf = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                If Trim(Trim(ds.Tables("hasab_moein").Rows(cdf).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(cdf).Item(1).ToString)) = Trim(DataGridView2.CurrentRow.Cells(7).Value.ToString) Then cd = 1 : fnd = cdf
            Next
        End If
        If DataGridView2.CurrentCell.ColumnIndex = 9 Then
            For cdf = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                If Trim(Trim(ds.Tables("hasab_moein").Rows(cdf).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(cdf).Item(1).ToString)) = Trim(DataGridView2.CurrentRow.Cells(9).Value.ToString) Then cd = 1 : fnd = cdf
            Next
        End If
        ' As in code_hasab2, a current column other than 7 or 9 leaves cd at 0 and reaches this
        ' branch with nothing to clear.
        If cd = 0 Then
            DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            If DataGridView2.CurrentCell.ColumnIndex = 7 Then DataGridView2.CurrentRow.Cells(7).Value = 0 : DataGridView2.CurrentRow.Cells(8).Value = ""
            If DataGridView2.CurrentCell.ColumnIndex = 9 Then DataGridView2.CurrentRow.Cells(9).Value = 0 : DataGridView2.CurrentRow.Cells(10).Value = ""
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
            DataGridView2.CurrentCell.Selected = True
            code_hasab4 = False
        Else
            If DataGridView2.CurrentCell.ColumnIndex = 7 Then DataGridView2.CurrentRow.Cells(8).Value = Trim(ds.Tables("hasab_moein").Rows(fnd).Item(2).ToString)
            If DataGridView2.CurrentCell.ColumnIndex = 9 Then DataGridView2.CurrentRow.Cells(10).Value = Trim(ds.Tables("hasab_moein").Rows(fnd).Item(2).ToString)

            code_hasab4 = True
        End If
        ds = Nothing
    End Function

    ''' <summary>
    ''' DataGridView3 counterpart of code_hasab4. It searches all rows of the year for the code in
    ''' column 7 or 9, fills cell 8 or 10 on a match, and on failure stores the position in j2 and
    ''' k2.
    ''' </summary>
    Private Function code_hasab3() As Boolean
        code_hasab3 = False
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali=@salmali)"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim cd, cdf, fnd As Integer
        cd = 0
        If DataGridView3.CurrentCell.ColumnIndex = 7 Then
            For cdf = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                If Trim(Trim(ds.Tables("hasab_moein").Rows(cdf).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(cdf).Item(1).ToString)) = Trim(DataGridView3.CurrentRow.Cells(7).Value.ToString) Then cd = 1 : fnd = cdf
            Next
        End If
        If DataGridView3.CurrentCell.ColumnIndex = 9 Then
            For cdf = 0 To ds.Tables("hasab_moein").Rows.Count - 1
                ' With duplicate keys, the later row wins because fnd is overwritten on each
                ' match.
                If Trim(Trim(ds.Tables("hasab_moein").Rows(cdf).Item(0).ToString) & Trim(ds.Tables("hasab_moein").Rows(cdf).Item(1).ToString)) = Trim(DataGridView3.CurrentRow.Cells(9).Value.ToString) Then cd = 1 : fnd = cdf
            Next
        End If
        If cd = 0 Then
            DataGridView3.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            If DataGridView3.CurrentCell.ColumnIndex = 7 Then DataGridView3.CurrentRow.Cells(7).Value = 0 : DataGridView3.CurrentRow.Cells(8).Value = ""
            If DataGridView3.CurrentCell.ColumnIndex = 9 Then DataGridView3.CurrentRow.Cells(9).Value = 0 : DataGridView3.CurrentRow.Cells(10).Value = ""
            j2 = DataGridView3.CurrentCell.RowIndex
            k2 = DataGridView3.CurrentCell.ColumnIndex
            DataGridView3.CurrentCell.Selected = True
            code_hasab3 = False
        Else
            ' fnd is only used in this branch, where cd = 1 guarantees it was set by a match in
            ' the loops above.
            If DataGridView3.CurrentCell.ColumnIndex = 7 Then DataGridView3.CurrentRow.Cells(8).Value = Trim(ds.Tables("hasab_moein").Rows(fnd).Item(2).ToString)
            If DataGridView3.CurrentCell.ColumnIndex = 9 Then DataGridView3.CurrentRow.Cells(10).Value = Trim(ds.Tables("hasab_moein").Rows(fnd).Item(2).ToString)

            code_hasab3 = True
        End If
        ds = Nothing
    End Function
End Class
