' Lists the dehyari rows with sabt=1 that have a sal_mali row for the year picked in ComboBox1,
' lets the user tick rows and enter a payment number, date and bank for each row, and prints
' billing reports from the ticked rows. Changing the year calls db_show, which rebuilds the grid
' table and merges in stored details from Table_MoshtariyanPricePay. Each finished cell edit
' writes that row's details back, first with an insert and then with an update. The three print
' buttons share one flow: check that a row is ticked, read the price row for the year and the
' first row's code_a, fill FactorFensaro rows in a DataSetSanad, and show the Crystal report in
' Form_gozaresh. The set_data codes are copied on Shown and written back on close.
Option Compare Text
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Fensaro.modPublic
Imports Newtonsoft.Json
Imports System.Data.Odbc
Public Class Form_PrintFactorDeh
    Private s1, s2 As String
 

    ''' <summary>
    ''' Rebuilds the grid for the year in ComboBox1. It reads the matching dehyari rows, adds an
    ''' unticked en column and blank date, somare and bank columns, copies any stored payment
    ''' details into those blank columns, and then rebinds DataGridView2 and maps its columns.
    ''' </summary>
    Private Sub db_show()
        Dim dt As New DataTable
        ' The year is quoted and matched against shoro as the start of that year. For example,
        ' "1402" gives shoro='1402/01/01'. The code_a, code_sh, code_b and code_da columns tie
        ' each sal_mali row to the same dehyari row. Rows are sorted by code_dy.
        dt = objDbfunctions.FunQry(" SELECT code_dy,name_dy,cast( 0 as bit) as en,code_a,code_sh,code_b,code_da,'' as date,'' as somare,'' as bank   FROM dehyari as a  where  sabt=1  and code_dy in(select code_dy  from sal_mali as b  where shoro='" & ComboBox1.Text.Trim.Replace("'", "''") & "/01/01'  and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_a=code_a       )  order by code_dy  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim dt1 As New DataTable
            ' Payment rows are fetched once, using the code_a, code_sh and code_b of the first
            ' listed row and the year. They are then matched to each row by code_da and code_dy
            ' only.
            Dim da1 As New SqlClient.SqlDataAdapter(" select date,shomare,bank,code_da,code_dy  from  Table_MoshtariyanPricePay    where    code_a=@code_a and   code_sh=@code_sh and  code_b=@code_b  and   sal=@sal  ", cone)
            da1.SelectCommand.Parameters.AddWithValue("@code_a", dt.Rows(0)(3).ToString)
            da1.SelectCommand.Parameters.AddWithValue("@code_sh", dt.Rows(0)(4).ToString)
            da1.SelectCommand.Parameters.AddWithValue("@code_b", dt.Rows(0)(5).ToString)
            da1.SelectCommand.Parameters.AddWithValue("@sal", ComboBox1.Text.Trim)
            da1.Fill(dt1)
            If dt1.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim dt2 As New DataTable
                    ' dt2 is the same object as dt1, so each pass replaces the RowFilter on dt1's
                    ' default view. Only the first matching view row is copied. The code values
                    ' are put into the filter without quotes.
                    dt2 = dt1
                    dt2.DefaultView.RowFilter = ""
                    dt2.DefaultView.RowFilter = " code_da=" & dt.Rows(i)(6).ToString & " and  code_dy=" & dt.Rows(i)(0).ToString
                    If dt2.DefaultView.Count > 0 Then
                        ' In dt, ordinal 7 is date, 8 is somare and 9 is bank. The payment columns
                        ' arrive in the order date, shomare, bank, so they map across in that same
                        ' order.
                        dt.Rows(i)(7) = dt2.DefaultView(0)(0)
                        dt.Rows(i)(8) = dt2.DefaultView(0)(1)
                        dt.Rows(i)(9) = dt2.DefaultView(0)(2)

                    End If
                Next
            End If
        End If
        ' Any filter the user typed is cleared so that the new rows are not hidden. An error while
        ' clearing, for example when there are fewer filter cells than written here, is ignored.
        DataGridView2.RootTable.FilterCondition = Nothing
        Try
            DataGridView2.FilterRow.Cells(0).Value = ""
            DataGridView2.FilterRow.Cells(1).Value = ""
            DataGridView2.FilterRow.Cells(2).Value = ""
            DataGridView2.FilterRow.Cells(3).Value = ""
            DataGridView2.FilterRow.Cells(4).Value = ""
            DataGridView2.FilterRow.Cells(5).Value = ""
            DataGridView2.FilterRow.Cells(6).Value = ""
            DataGridView2.FilterRow.Cells(7).Value = ""
            DataGridView2.FilterRow.Cells(8).Value = ""
            DataGridView2.FilterRow.Cells(9).Value = ""
            DataGridView2.FilterRow.Cells(10).Value = ""
            DataGridView2.FilterRow.Cells(11).Value = ""
        Catch ex As Exception

        End Try
        ' If the old source cannot be detached, the method stops here and the grid keeps its
        ' previous rows.
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView2.DataSource = Nothing
        DataGridView2.DataSource = dt
        ' Grid column 7 shows somare and grid column 8 shows date, the reverse of their table
        ' ordinals. CellEdited and the Enter-key handlers work by these grid indexes: 7 is the
        ' number, 8 is the date and 9 is the bank.
        DataGridView2.RootTable.Columns(0).DataMember = "code_dy"
        DataGridView2.RootTable.Columns(1).DataMember = "name_dy"
        DataGridView2.RootTable.Columns(2).DataMember = "en"
        DataGridView2.RootTable.Columns(3).DataMember = "code_a"
        DataGridView2.RootTable.Columns(4).DataMember = "code_sh"
        DataGridView2.RootTable.Columns(5).DataMember = "code_b"
        DataGridView2.RootTable.Columns(6).DataMember = "code_da"
        DataGridView2.RootTable.Columns(7).DataMember = "somare"
        DataGridView2.RootTable.Columns(8).DataMember = "date"
        DataGridView2.RootTable.Columns(9).DataMember = "bank"

        ' This moves the current cell to row -2, column 2, before the sort and filters are reset.
        ' Failures are ignored.
        Try
            DataGridView2.Focus()
            DataGridView2.Row = -2
            DataGridView2.CurrentColumn = DataGridView2.RootTable.Columns(2)
        Catch ex As Exception

        End Try
        DataGridView2.RootTable.SortKeys.Clear()
        DataGridView2.RootTable.FilterCondition = Nothing
        Try
            DataGridView2.FilterRow.Cells(0).Value = ""
            DataGridView2.FilterRow.Cells(1).Value = ""
            DataGridView2.FilterRow.Cells(2).Value = ""
            DataGridView2.FilterRow.Cells(3).Value = ""
            DataGridView2.FilterRow.Cells(4).Value = ""
            DataGridView2.FilterRow.Cells(5).Value = ""
            DataGridView2.FilterRow.Cells(6).Value = ""
            DataGridView2.FilterRow.Cells(7).Value = ""
            DataGridView2.FilterRow.Cells(8).Value = ""
            DataGridView2.FilterRow.Cells(9).Value = ""
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each code is held twice. The plain fields and the ones ending in "a" are both filled from
    ''' set_data on Shown, and only the copies ending in "a" are written back on close.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
    Public id_salmali As String
    Public code_aa As String
    Public code_sha As String
    Public code_ba As String
    Public code_daa As String
    Public code_dya As String
    Public id_salmalia As String
    Public noe As Integer = 0
    ''' <summary>
    ''' Restores set_data to the values it held when the form was shown, so any change made to
    ''' set_data while this form was open is undone.
    ''' </summary>
    Private Sub Form_entakhab_shand_a_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        set_data.code_a = code_aa
        set_data.code_sh = code_sha
        set_data.code_b = code_ba
        set_data.code_da = code_daa
        set_data.code_dy = code_dya
        set_data.id_salmali = id_salmalia
    End Sub
    Private Sub Form_entakhab_shand_a_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Prints one report row for each ticked dehyari row, with Noe "0" and Tedad "1".
    ''' </summary>
    Private Sub PrintToolStripButton_Click(sender As Object, e As EventArgs) Handles PrintToolStripButton.Click

        ' The cursor is moved to row -2, column 2, before the tick column is read, with any error
        ' ignored.
        Dim deh_entekhabi As Boolean = False
        Try
            DataGridView2.Focus()
            DataGridView2.Row = -2
            DataGridView2.CurrentColumn = DataGridView2.RootTable.Columns(2)
        Catch ex As Exception

        End Try

        ' Both an empty grid and a grid with no ticked row give the same message and print
        ' nothing.
        If DataGridView2.RowCount < 1 Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام")
            Exit Sub
        End If
        For i1 As Integer = 0 To DataGridView2.RowCount - 1
            If DataGridView2.GetRow(i1).Cells(2).Value = True Then
                deh_entekhabi = True
                Exit For
            End If

        Next

        If deh_entekhabi = False Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام")
            Exit Sub
        End If
        ' Only the first grid row supplies code_a1. It picks the price row and decides the "04"
        ' branch for every ticked row.
        Dim code_a1 As String = DataGridView2.GetRows(0).Cells(3).Value.ToString
        Dim code_sh1 As String = DataGridView2.GetRows(0).Cells(4).Value.ToString

        Dim ds As New DataSetSanad
        Dim dt As New DataTable
        ' Ordinals in dt are: 3 Price, 4 ShHesab and 5 darsadAvarez. Later lines read these
        ' ordinals.
        Dim da As New SqlClient.SqlDataAdapter(" SELECT    code_a, name_a, sal, Price, ShHesab, darsadAvarez   FROM       Table_MoshtariyanPrice   where  sal=@sal and  code_a=@code_a   ", cone)
        da.SelectCommand.Parameters.AddWithValue("@sal", ComboBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@code_a", code_a1)
        Dim dt1 As New DataTable
        ' A failed query is swallowed. Both a failure and the lack of a price row for this year
        ' and code_a end at the message below.
        Try
            da.Fill(dt)
        Catch
        End Try
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "ارتباط با چکاد برقرار نمی باشد", "پیغام")
            Exit Sub
        End If


        For i1 As Integer = 0 To DataGridView2.RowCount - 1
            If DataGridView2.GetRow(i1).Cells(2).Value = True Then

                If code_a1.Trim = "04" Then
                    Dim dt2 As New DataTable
                    ' The amount column is built from the year. Val("1402") gives column mab1402.
                    ' Text that is not a number gives Val 0 and column mab0.
                    Dim da2 As New SqlClient.SqlDataAdapter(" SELECT    mab" & Val(ComboBox1.Text.Trim).ToString & "   FROM          [2deh]     where     code_dy=@code_dy   ", cone)
                    da2.SelectCommand.Parameters.AddWithValue("@code_dy", DataGridView2.GetRow(i1).Cells(0).Value.ToString.Trim)
                    Dim dt22 As New DataTable
                    Try
                        da2.Fill(dt2)
                    Catch ex As Exception
                        ' Here a query error is shown and printing stops. The same step in
                        ' ToolStripButton1 and ToolStripButton7 ignores the error.
                        Pmsgbox.ShowMessage(1, ex.Message, "پیغام")
                        Exit Sub
                    End Try

                    ' A ticked row with no [2deh] row for its code_dy gets no report row.
                    If dt2.Rows.Count > 0 Then

                        ' Each report row holds the heading text with the dehyari name, the amount
                        ' and ShHesab from the price row.
                        ds.Tables("FactorFensaro").Rows.Add("دهیاری محترم " & DataGridView2.GetRows(i1).Cells(1).Value.ToString.Trim, Val(dt2.Rows(0)(0).ToString), dt.Rows(0)(4).ToString.Trim)
                    End If
                Else
                    ' Outside "04", every ticked row gets the same Price from the single price
                    ' row.
                    ds.Tables("FactorFensaro").Rows.Add("دهیاری محترم " & DataGridView2.GetRows(i1).Cells(1).Value.ToString.Trim, Val(dt.Rows(0)(3).ToString), dt.Rows(0)(4).ToString.Trim)
                End If

            End If

        Next
        ' "04" uses the FactorFensaroOr report and all other codes use FactorFensaro. Both get
        ' darsadAvarez as darsadav, the year as sal, and fixed Tedad and Noe values.
        If code_a1.Trim = "04" Then
            Dim rp As New FactorFensaroOr
            rp.SetDataSource(ds)
            rp.SetParameterValue("darsadav", Val(dt.Rows(0)(5).ToString))
            rp.SetParameterValue("sal", ComboBox1.Text.Trim)
            rp.SetParameterValue("Tedad", "1")
            rp.SetParameterValue("Noe", "0")
            My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            My.Forms.Form_gozaresh.ShowDialog()
        Else
            Dim rp As New FactorFensaro
            rp.SetDataSource(ds)
            rp.SetParameterValue("darsadav", Val(dt.Rows(0)(5).ToString))
            rp.SetParameterValue("sal", ComboBox1.Text.Trim)
            rp.SetParameterValue("Tedad", "1")
            rp.SetParameterValue("Noe", "0")
            My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            My.Forms.Form_gozaresh.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 raises SelectedIndexChanged when the index changes, and that is
    ''' how db_show first fills the grid.
    ''' </summary>
    Private Sub Form_entakhab_shand_a_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckBox1.Checked = False
        ComboBox1.SelectedIndex = 0
        ' ToolStripButton1 is shown only when set_data.code is 110.
        If set_data.code <> 110 Then
            ToolStripButton1.Visible = False
        End If
        Dim dt As New DataTable
        ' If any dehyari row with sabt=1 has code_a '04', the summary button ToolStripButton7 is
        ' hidden.
        dt = objDbfunctions.FunQry(" SELECT  code_a  FROM dehyari as a  where  sabt=1  and code_a='04'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ToolStripButton7.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Copies the set_data codes into both sets of fields so that FormClosing can put them back.
    ''' The grid is then made the active control.
    ''' </summary>
    Private Sub e_p_moein_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        id_salmali = set_data.id_salmali
        code_aa = set_data.code_a
        code_sha = set_data.code_sh
        code_ba = set_data.code_b
        code_daa = set_data.code_da
        code_dya = set_data.code_dy
        id_salmalia = set_data.id_salmali


        ' s1 becomes a SQL between clause over set_data.date_s and set_data.date_p, and s2 a fixed
        ' text.
        s1 = "between '" & set_data.date_s & "' and '" & set_data.date_p & "'"
        s2 = "فقط شش دانگ"
        Dim Style0 As DataGridViewCellStyle
        Style0 = New DataGridViewCellStyle
        Style0.Alignment = DataGridViewContentAlignment.BottomRight
        Dim Style11 As DataGridViewCellStyle
        Style11 = New DataGridViewCellStyle
        Style11.BackColor = Color.WhiteSmoke
        Dim Style1 As DataGridViewCellStyle
        Style1 = New DataGridViewCellStyle
        Style1.Format = "c"
        Style1.Alignment = DataGridViewContentAlignment.MiddleRight

        Me.ActiveControl = DataGridView2

    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

  
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Writes the check box state into tick column 2 of every row by moving the current row and
    ''' calling SetValue. An error ends the loop silently, which can leave the later rows unchanged.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        Try
            For i As Integer = 0 To DataGridView2.RowCount - 1
                DataGridView2.Row = i
                DataGridView2.SetValue(2, CheckBox1.Checked)
            Next
        Catch ex As Exception

        End Try
    End Sub

   

    ''' <summary>
    ''' Escape on the check box repeats the same write to every row's tick column.
    ''' </summary>
    Private Sub CheckBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles CheckBox1.KeyUp
        If e.KeyCode = Keys.Escape Then
            Try
                For i As Integer = 0 To DataGridView2.RowCount - 1
                    DataGridView2.Row = i
                    DataGridView2.SetValue(2, CheckBox1.Checked)
                Next
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each change of year reloads the grid. Ticks and unsaved edits from the previous year are
    ''' lost.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        db_show()
    End Sub

    Private Sub DataGridView2_CellEdited(sender As Object, e As ColumnActionEventArgs) Handles DataGridView2.CellEdited
        Try
            ' Insert is tried first. Any exception from it, not only a duplicate, leads to the
            ' update below, and a failed update is shown to the user.
            Dim cmd As New SqlClient.SqlCommand(" insert into  Table_MoshtariyanPricePay  SELECT    @code_a as code_a,  @code_sh as code_sh,  @code_b as code_b, @code_da as code_da,  @code_dy as code_dy,  @sal as sal,  @date as date, @shomare as shomare, @bank as bank, @NameDy as NameDy   ", cone)
            ' The INSERT has no column list, so the SELECT values go in by position. The table's
            ' columns must therefore be in the order code_a, code_sh, code_b, code_da, code_dy,
            ' sal, date, shomare, bank, NameDy. Grid cell 7 feeds shomare and cell 8 feeds date.
            cmd.Parameters.AddWithValue("@code_a", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            cmd.Parameters.AddWithValue("@code_sh", DataGridView2.CurrentRow.Cells(4).Value.ToString)
            cmd.Parameters.AddWithValue("@code_b", DataGridView2.CurrentRow.Cells(5).Value.ToString)
            cmd.Parameters.AddWithValue("@code_da", DataGridView2.CurrentRow.Cells(6).Value.ToString)
            cmd.Parameters.AddWithValue("@code_dy", DataGridView2.CurrentRow.Cells(0).Value.ToString)
            cmd.Parameters.AddWithValue("@sal", ComboBox1.Text.Trim)
            cmd.Parameters.AddWithValue("@date", DataGridView2.CurrentRow.Cells(8).Value.ToString)
            cmd.Parameters.AddWithValue("@shomare", DataGridView2.CurrentRow.Cells(7).Value.ToString)
            cmd.Parameters.AddWithValue("@bank", DataGridView2.CurrentRow.Cells(9).Value.ToString)
            cmd.Parameters.AddWithValue("@NameDy", DataGridView2.CurrentRow.Cells(1).Value.ToString)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Try
                ' The update keys on six columns and changes only date, shomare and bank. NameDy
                ' keeps whatever the first insert stored.
                Dim cmd As New SqlClient.SqlCommand(" update Table_MoshtariyanPricePay  set    date=@date , shomare=@shomare , bank=@bank  where    code_a=@code_a and   code_sh=@code_sh and  code_b=@code_b and  code_da=@code_da and  code_dy=@code_dy and   sal=@sal  ", cone)
                cmd.Parameters.AddWithValue("@date", DataGridView2.CurrentRow.Cells(8).Value.ToString)
                cmd.Parameters.AddWithValue("@shomare", DataGridView2.CurrentRow.Cells(7).Value.ToString)
                cmd.Parameters.AddWithValue("@bank", DataGridView2.CurrentRow.Cells(9).Value.ToString)
                cmd.Parameters.AddWithValue("@code_a", DataGridView2.CurrentRow.Cells(3).Value.ToString)
                cmd.Parameters.AddWithValue("@code_sh", DataGridView2.CurrentRow.Cells(4).Value.ToString)
                cmd.Parameters.AddWithValue("@code_b", DataGridView2.CurrentRow.Cells(5).Value.ToString)
                cmd.Parameters.AddWithValue("@code_da", DataGridView2.CurrentRow.Cells(6).Value.ToString)
                cmd.Parameters.AddWithValue("@code_dy", DataGridView2.CurrentRow.Cells(0).Value.ToString)
                cmd.Parameters.AddWithValue("@sal", ComboBox1.Text.Trim)
                cmd.ExecuteNonQuery()
            Catch ex1 As Exception
                Pmsgbox.ShowMessage(1, ex1.Message, "پیغام")
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' On Enter in columns 7 to 9, the handler marks the key handled and records the starting row
    ''' and column. It then moves through the If blocks below. For example, from row 3, column 7, it
    ''' steps to 8, then 9, then row 4, column 7. KeyUp then corrects the cell to row 3, column 8.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Return Then
            Try
                ' Enter in columns 0 to 6 is left to the grid's default handling.
                If Me.DataGridView2.CurrentColumn.Index > 6 Then
                    e.Handled = True

                    radif_enter = Me.DataGridView2.Row
                    sotoon_enter = Me.DataGridView2.CurrentColumn.Index
                End If
                ' These If blocks are not exclusive, so after one move the next test can also
                ' match. KeyUp then sets the cell from radif_enter and sotoon_enter.
                If Me.DataGridView2.CurrentColumn.Index = 7 Then
                    e.Handled = True


                    Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(8)
                End If
                If Me.DataGridView2.CurrentColumn.Index = 8 Then
                    e.Handled = True


                    Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(9)
                End If
                If Me.DataGridView2.CurrentColumn.Index = 9 Then
                    e.Handled = True


                    Me.DataGridView2.Row = Me.DataGridView2.Row + 1
                    Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(7)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub DataGridView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView2.KeyPress

        If Asc(e.KeyChar) = 13 Then

        End If
    End Sub


    ''' <summary>
    ''' -1 in radif_enter and sotoon_enter means no Enter move is pending from KeyDown.
    ''' </summary>
    Dim radif_enter As Integer = -1, sotoon_enter As Integer = -1
    ''' <summary>
    ''' Finishes an Enter move recorded by KeyDown. Column 7 goes to 8 and column 8 goes to 9 on the
    ''' same row, and column 9 goes to column 7 on the next row.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView2.KeyUp
        Try
            If e.KeyCode = Keys.Return Then
                If radif_enter > -1 Then


                    If sotoon_enter = 7 Then

                        Me.DataGridView2.Row = radif_enter

                        Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(8)
                    End If
                    If sotoon_enter = 8 Then

                        Me.DataGridView2.Row = radif_enter

                        Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(9)
                    End If
                    If sotoon_enter = 9 Then

                        Me.DataGridView2.Row = radif_enter + 1

                        Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(7)
                    End If
                End If
                ' The markers are reset after every Enter release, so a later Enter that started
                ' in columns 0 to 6 moves nothing here. Errors, such as stepping past the last
                ' row, are ignored.
                radif_enter = -1
                sotoon_enter = -1

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as the print button, but sends Noe "1" and ignores [2deh] query
    ''' errors. This button is visible only when set_data.code is 110.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Dim deh_entekhabi As Boolean = False
        Try

            DataGridView2.Focus()
            DataGridView2.Row = -2
            DataGridView2.CurrentColumn = DataGridView2.RootTable.Columns(2)
        Catch ex As Exception

        End Try

        If DataGridView2.RowCount < 1 Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام")
            Exit Sub
        End If
        For i1 As Integer = 0 To DataGridView2.RowCount - 1
            If DataGridView2.GetRow(i1).Cells(2).Value = True Then
                deh_entekhabi = True
                Exit For
            End If

        Next

        If deh_entekhabi = False Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام")
            Exit Sub
        End If
        Dim code_a1 As String = DataGridView2.GetRows(0).Cells(3).Value.ToString
        Dim code_sh1 As String = DataGridView2.GetRows(0).Cells(4).Value.ToString

        Dim ds As New DataSetSanad
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(" SELECT    code_a, name_a, sal, Price, ShHesab, darsadAvarez   FROM       Table_MoshtariyanPrice   where  sal=@sal and  code_a=@code_a   ", cone)
        da.SelectCommand.Parameters.AddWithValue("@sal", ComboBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@code_a", code_a1)
        Dim dt1 As New DataTable
        Try
            da.Fill(dt)
        Catch
        End Try
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "ارتباط با چکاد برقرار نمی باشد", "پیغام")
            Exit Sub
        End If
        ' The report table is emptied before it is filled, so it holds only the rows added below.
        ds.Tables("FactorFensaro").Rows.Clear()


        For i1 As Integer = 0 To DataGridView2.RowCount - 1
            If DataGridView2.GetRow(i1).Cells(2).Value = True Then

                If code_a1.Trim = "04" Then
                    Dim dt2 As New DataTable
                    Dim da2 As New SqlClient.SqlDataAdapter(" SELECT    mab" & Val(ComboBox1.Text.Trim).ToString & "   FROM          [2deh]     where     code_dy=@code_dy   ", cone)
                    da2.SelectCommand.Parameters.AddWithValue("@code_dy", DataGridView2.GetRow(i1).Cells(0).Value.ToString.Trim)
                    Dim dt22 As New DataTable
                    Try
                        da2.Fill(dt2)
                    Catch
                    End Try

                    If dt2.Rows.Count > 0 Then
                        ds.Tables("FactorFensaro").Rows.Add("دهیاری محترم " & DataGridView2.GetRows(i1).Cells(1).Value.ToString.Trim, Val(dt2.Rows(0)(0).ToString), dt.Rows(0)(4).ToString.Trim)
                    End If
                Else
                    ds.Tables("FactorFensaro").Rows.Add("دهیاری محترم " & DataGridView2.GetRows(i1).Cells(1).Value.ToString.Trim, Val(dt.Rows(0)(3).ToString), dt.Rows(0)(4).ToString.Trim)
                End If

            End If

        Next
        If code_a1.Trim = "04" Then
            Dim rp As New FactorFensaroOr
            rp.SetDataSource(ds)
            rp.SetParameterValue("darsadav", Val(dt.Rows(0)(5).ToString))
            rp.SetParameterValue("sal", ComboBox1.Text.Trim)
            rp.SetParameterValue("Tedad", "1")
            rp.SetParameterValue("Noe", "1")
            My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            My.Forms.Form_gozaresh.ShowDialog()
        Else
            Dim rp As New FactorFensaro
            rp.SetDataSource(ds)
            rp.SetParameterValue("darsadav", Val(dt.Rows(0)(5).ToString))
            rp.SetParameterValue("sal", ComboBox1.Text.Trim)
            rp.SetParameterValue("Tedad", "1")
            rp.SetParameterValue("Noe", "1")
            My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            My.Forms.Form_gozaresh.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' Prints one summary row that totals the amounts of all ticked rows and is headed with the
    ''' section name. The whole body is wrapped in a Try, so any error ends it silently with no
    ''' message.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Try
            Dim deh_entekhabi As Boolean = False
            Try
                DataGridView2.Focus()
                DataGridView2.Row = -2
                DataGridView2.CurrentColumn = DataGridView2.RootTable.Columns(2)
            Catch ex As Exception

            End Try

            If DataGridView2.RowCount < 1 Then
                Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام")
                Exit Sub
            End If
            For i1 As Integer = 0 To DataGridView2.RowCount - 1
                If DataGridView2.GetRow(i1).Cells(2).Value = True Then
                    deh_entekhabi = True
                    Exit For
                End If

            Next

            If deh_entekhabi = False Then
                Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام")
                Exit Sub
            End If
            Dim code_a1 As String = DataGridView2.GetRows(0).Cells(3).Value.ToString
            Dim code_sh1 As String = DataGridView2.GetRows(0).Cells(4).Value.ToString

            Dim ds As New DataSetSanad
            Dim dt As New DataTable
            Dim da As New SqlClient.SqlDataAdapter(" SELECT    code_a, name_a, sal, Price, ShHesab, darsadAvarez   FROM       Table_MoshtariyanPrice   where  sal=@sal and  code_a=@code_a   ", cone)
            da.SelectCommand.Parameters.AddWithValue("@sal", ComboBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@code_a", code_a1)
            Dim dt1 As New DataTable
            Try
                da.Fill(dt)
            Catch
            End Try
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "ارتباط با چکاد برقرار نمی باشد", "پیغام")
                Exit Sub
            End If
            ' The table is emptied so that only the single summary row is printed.
            ds.Tables("FactorFensaro").Rows.Clear()

            ' mab is the total amount and tedad_deh is the number of ticked villages.
            Dim mab As Double = 0
            Dim tedad_deh As Integer = 0
            For i1 As Integer = 0 To DataGridView2.RowCount - 1
                If DataGridView2.GetRow(i1).Cells(2).Value = True Then

                    If code_a1.Trim = "04" Then
                        Dim dt2 As New DataTable
                        Dim da2 As New SqlClient.SqlDataAdapter(" SELECT    mab" & Val(ComboBox1.Text.Trim).ToString & "   FROM          [2deh]     where     code_dy=@code_dy   ", cone)
                        da2.SelectCommand.Parameters.AddWithValue("@code_dy", DataGridView2.GetRow(i1).Cells(0).Value.ToString.Trim)
                        Dim dt22 As New DataTable
                        Try
                            da2.Fill(dt2)
                        Catch
                        End Try

                        If dt2.Rows.Count > 0 Then
                            mab += Val(dt2.Rows(0)(0).ToString)
                        End If
                    Else
                        ' For example, three ticked rows with a Price of 5000000 give mab 15000000
                        ' and tedad_deh 3.
                        mab += Val(dt.Rows(0)(3).ToString)
                    End If
                    ' An "04" village with no [2deh] row is still counted in tedad_deh, though it adds
                    ' nothing to mab.
                    tedad_deh += 1
                End If

            Next
            Dim namebakh As String = ""
            Dim dt3 As New DataTable
            ' The section name comes from the first show_dehyari row with sabt='1'. If there is no
            ' row, the heading ends with an empty name.
            dt3 = objDbfunctions.FunQry(" select top(1) name_b,name_sh  from show_dehyari as a   where sabt='1' ", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then
                namebakh = dt3.Rows(0)(0).ToString.Trim
                ' The variants here differ only in how the kaf and yeh letters are written. When
                ' any of them matches, the heading becomes "بخش " followed by name_b and name_sh.
                ' Any other name_b is used as it stands.
                If namebakh = "مرکزی" Or namebakh = "مرکزي" Or namebakh = "مركزئ" Or namebakh = "مركزئ" Or namebakh = "مركزي" Or namebakh = "مرکزي" Or namebakh = "مرکزی" Then
                    namebakh = "بخش " & dt3.Rows(0)(0).ToString.Trim & " " & dt3.Rows(0)(1).ToString.Trim
                End If
            End If
            ' One row only, holding the section heading, the total amount and ShHesab from the
            ' price row.
            ds.Tables("FactorFensaro").Rows.Add("بخشداری محترم " & namebakh, mab, dt.Rows(0)(4).ToString.Trim)
            If code_a1.Trim = "04" Then
                Dim rp As New FactorFensaroOr
                rp.SetDataSource(ds)
                rp.SetParameterValue("darsadav", Val(dt.Rows(0)(5).ToString))
                rp.SetParameterValue("sal", ComboBox1.Text.Trim)
                ' Tedad carries the number of ticked rows, not the number of report rows.
                rp.SetParameterValue("Tedad", tedad_deh.ToString)
                rp.SetParameterValue("Noe", "0")
                My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rp
                My.Forms.Form_gozaresh.ShowDialog()
            Else
                Dim rp As New FactorFensaro
                rp.SetDataSource(ds)
                rp.SetParameterValue("darsadav", Val(dt.Rows(0)(5).ToString))
                rp.SetParameterValue("sal", ComboBox1.Text.Trim)
                rp.SetParameterValue("Tedad", tedad_deh.ToString)
                rp.SetParameterValue("Noe", "0")
                My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rp
                My.Forms.Form_gozaresh.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
