' Builds a six-row reconciliation grid that compares ledger balances with cheque register totals
' for three cheque states: in the cash box, at the bank, and returned. db_show runs paired
' aggregate queries, adds one row per account and its contra account, then binds the table to the
' grid. reset calls db_show and focuses the first cell, and runs when the form is shown. The menu
' handler passes the selected row's description to Form_TestAsnadBaDaryaft and opens it modally.
Option Compare Text
Public Class Form_TestAsnadBaDaryaft1

    Public noe As Integer
    Dim dtab As New DataTable
    ''' <summary>
    ''' Scratch table that every aggregate query in db_show overwrites in turn.
    ''' </summary>
    Dim dt As New DataTable
    Dim s1, s2 As String

    ''' <summary>
    ''' Handles both Button1 and ToolStripButton2, so either one closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid, then selects its first cell. Any exception from focusing or selecting is
    ''' swallowed, so the form still opens.
    ''' </summary>
    Private Sub reset()

        db_show()
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
        s1 = ""
        s2 = ""
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal. For example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub db_show()
        Dim dsanad1, dsanad2 As Double

        Dim dt_moghayerat As New DataTable
        ' This query supplies a table with the four columns the grid binds to. Column a repeats
        ' mab_bas and carries the difference in the rows added below.
        dt_moghayerat = objDbfunctions.FunQry(" select   sharh_articl, mab_bad, mab_bas,mab_bas as a from sanad2 where salmali='-100'  ", ClsFunction.DataType.DataTable)

        dsanad1 = 0 : dsanad2 = 0
        ' Sums cheque amounts in either cash-box state for the fiscal year and the five current
        ' codes. Here id_salmali goes through Val and is compared unquoted, unlike the sanad2
        ' queries.
        dt = objDbfunctions.FunQry(" select sum(mablag_chek) from daftar_asnad_daryaftani_show_max_bank where mablag_chek>'0'  and   salmali=" & Val(id_salmali) & " and (vaziat='nazdesandog' or vaziat='nazdesandogbargashti') " & _
                                      " and code_a='" & SqlQuote(code_a) & "'  and code_sh='" & SqlQuote(code_sh) & "' and code_b='" & SqlQuote(code_b) & "' and code_da='" & SqlQuote(code_da) & "' and code_dy='" & SqlQuote(code_dy) & "'   ", ClsFunction.DataType.DataTable)
        ' SUM always returns one row. With no matches its value is DBNull, whose ToString is "",
        ' and Val("") gives 0.
        If dt.Rows.Count > 0 Then dsanad1 = Val(dt.Rows(0).Item(0).ToString)

        ' Debit minus credit on account 9/15/1 for the year. Closing entries for temporary and
        ' permanent accounts are left out.
        dt = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from sanad2 where    salmali='" & SqlQuote(id_salmali) & "'and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' and  (code_g = 9) AND (code_k = 15) AND (code_m = 1)     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad2 = Val(dt.Rows(0).Item(0).ToString)

        ' Each row holds the description, the ledger balance under mab_bad, the cheque total under
        ' mab_bas, and their difference in a. Example: a ledger of 500 and cheques of 300 give
        ' 200.
        dt_moghayerat.Rows.Add("91501- اسناد دریافتنی نزد صندوق", dsanad2, dsanad1, dsanad2 - dsanad1)

        ' Only dsanad2 is reset, so the contra row reuses the same cheque total from dsanad1.
        dsanad2 = 0
        ' The contra account 9/16/1 is summed as credit minus debit, the opposite sign of its
        ' counterpart.
        dt = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2 where   salmali='" & SqlQuote(id_salmali) & "'and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' and  (code_g = 9) AND (code_k = 16) AND (code_m = 1)     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad2 = Val(dt.Rows(0).Item(0).ToString)

        dt_moghayerat.Rows.Add("91601- طرف اسناد دریافتنی نزد صندوق", dsanad2, dsanad1, dsanad2 - dsanad1)
        '****************************************************************************************************************
        dsanad1 = 0 : dsanad2 = 0
        ' Same pattern for cheques at the bank, matched against code_m = 2.
        dt = objDbfunctions.FunQry(" select sum(mablag_chek) from daftar_asnad_daryaftani_show_max_bank where mablag_chek>'0'  and   salmali=" & Val(id_salmali) & " and vaziat='nazdebank'" & _
                                      " and code_a='" & SqlQuote(code_a) & "'  and code_sh='" & SqlQuote(code_sh) & "' and code_b='" & SqlQuote(code_b) & "' and code_da='" & SqlQuote(code_da) & "' and code_dy='" & SqlQuote(code_dy) & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad1 = Val(dt.Rows(0).Item(0).ToString)

        dt = objDbfunctions.FunQry("select sum(mab_bad-mab_bas) from sanad2 where   salmali='" & SqlQuote(id_salmali) & "' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' and  (code_g = 9) AND (code_k = 15) AND (code_m = 2)     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad2 = Val(dt.Rows(0).Item(0).ToString)

        dt_moghayerat.Rows.Add("91502- اسناد دریافتنی نزد بانک", dsanad2, dsanad1, dsanad2 - dsanad1)
        '------------
        dsanad2 = 0
        dt = objDbfunctions.FunQry("select sum(mab_bas-mab_bad) from sanad2 where     salmali='" & SqlQuote(id_salmali) & "' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' and  (code_g = 9) AND (code_k = 16) AND (code_m = 2)     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad2 = Val(dt.Rows(0).Item(0).ToString)

        dt_moghayerat.Rows.Add("91602- طرف اسناد دریافتنی نزد بانک", dsanad2, dsanad1, dsanad2 - dsanad1)
        '****************************************************************************************************************
        dsanad1 = 0 : dsanad2 = 0
        ' Same pattern for returned cheques, matched against code_m = 3.
        dt = objDbfunctions.FunQry(" select sum(mablag_chek) from daftar_asnad_daryaftani_show_max_bank where mablag_chek>'0'  and   salmali=" & Val(id_salmali) & " and vaziat='bargashti'" & _
                                      " and code_a='" & SqlQuote(code_a) & "'  and code_sh='" & SqlQuote(code_sh) & "' and code_b='" & SqlQuote(code_b) & "' and code_da='" & SqlQuote(code_da) & "' and code_dy='" & SqlQuote(code_dy) & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad1 = Val(dt.Rows(0).Item(0).ToString)

        dt = objDbfunctions.FunQry("select sum(mab_bad- mab_bas) from sanad2 where     salmali='" & SqlQuote(id_salmali) & "' and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' and  (code_g = 9) AND (code_k = 15) AND (code_m = 3)     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad2 = Val(dt.Rows(0).Item(0).ToString)

        dt_moghayerat.Rows.Add("91503- اسناد دریافتنی برگشتی", dsanad2, dsanad1, dsanad2 - dsanad1)
        '------------
        dsanad2 = 0
        dt = objDbfunctions.FunQry("select sum(mab_bas- mab_bad) from sanad2 where     salmali='" & SqlQuote(id_salmali) & "'  and  sharh_articl<>N'بابت بستن حسابهای موقت'and  sharh_articl<>N'بابت بستن حسابهای دائمی' and  (code_g = 9) AND (code_k = 16) AND (code_m = 3)     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then dsanad2 = Val(dt.Rows(0).Item(0).ToString)

        dt_moghayerat.Rows.Add("91603- طرف اسناد دریافتنی برگشتی", dsanad2, dsanad1, dsanad2 - dsanad1)


        ' Clearing DataSource before rebinding with AutoGenerateColumns off keeps only the
        ' designer columns. Those columns are then mapped by index 0 to 3, so all four must exist.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt_moghayerat
        DataGridView1.Columns(0).DataPropertyName = "sharh_articl"
        DataGridView1.Columns(1).DataPropertyName = "mab_bad"
        DataGridView1.Columns(2).DataPropertyName = "mab_bas"
        DataGridView1.Columns(3).DataPropertyName = "a"

        Dim dtaicon As New DataGridViewCellStyle
        dtaicon.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dtaicon ' قرار دادن رنگ یک در میان ردیف ها 
        Try
            ' Leaves no cell current after binding. reset then selects the first cell itself.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_Entekhabe_Deh_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub Form_Entekhabe_Deh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Loads the data only once the form is visible.
    ''' </summary>
    Private Sub Form_Tarif_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub

    Private Sub مغایرتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مغایرتToolStripMenuItem.Click
        Try
            ' Passes the trimmed description of the current row, such as its "91501- ..." label.
            ' If there is no current row or the cell is empty, the exception is swallowed and the
            ' dialog does not open.
            Form_TestAsnadBaDaryaft.shart = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim()
            Form_TestAsnadBaDaryaft.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
End Class
