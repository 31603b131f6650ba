' Edits one stored document, whose header row sits in DarkastAnbar1 and whose item rows sit in
' DarkastAnbar2, both keyed by code_a (TextBox7), code_g (TextBox1) and codesalmali. db_show fills
' the grid and the total in TextBox5. Each finished cell edit goes through
' DataGridView1_CellEndEdit, which cleans the quantity, checks the item code against kala through
' test_code_kala, refreshes the stock figure through check_tadad, and then writes the current row
' with sabt2. sabt1 and sabt2 write only while TextBox1 and TextBox22 hold the same trimmed text.
' FormClosing and Shown use the value "-1" in TextBox1 so that the next showing starts a fresh
' document.
Partial Public Class Form_DarkhastAsAnbar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by CellEndEdit: 0 when the edited cell is on the grid's last row, otherwise 1.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' Row index of the cell whose entry was just rejected or questioned, recorded before each
    ''' error message.
    ''' </summary>
    Public j As Integer
    Dim s As String
    ''' <summary>
    ''' Receives the kardaks rows whose t_m is negative each time check_tadad completes.
    ''' </summary>
    Dim mojo As DataTable
    ''' <summary>
    ''' Column index that goes with j, recorded at the same points.
    ''' </summary>
    Dim k As Integer
    ''' <summary>
    ''' Sent unchanged into the header row by sabt1; as Integer fields they are 0 until assigned.
    ''' </summary>
    Private Code1D, Code2D, Code1M, Code2M As Integer

    ''' <summary>
    ''' Its text is read with Val as code_a in every query, so a blank or non-numeric entry becomes
    ''' 0.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds code_g. "-1" is written on close and makes Shown call ne() the next time.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Binds the grid and the total to the document named by TextBox7 and TextBox1. When no
    ''' DarkastAnbar2 lines exist, the grid stays unbound and empty.
    ''' </summary>
    Public Sub db_show()
        Try
            ' Commits any cell still being edited, which raises CellEndEdit and saves that row
            ' before the reload. If committing throws, nothing is reloaded.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        DataGridView1.DataSource = Nothing
        Dim dt As New DataTable

        ' This query only tests whether lines exist; the rows actually shown come from
        ' DarkastAnbar on the next line.
        dt = objDbfunctions.FunQry("SELECT * FROM  DarkastAnbar2 (nolock) where code_a=" & Val(Me.TextBox7.Text) & " and code_g=" & Val(Me.TextBox1.Text) & " and salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' Grouping by every selected column merges rows that are identical in all eight values
            ' into a single grid row.
            dt = objDbfunctions.FunQry("SELECT r,code_k,name2,tozihat,tadad,code_g_k,code_m_k,vahad   FROM  DarkastAnbar (nolock) where code_a=" & Val(Me.TextBox7.Text) & " and code_g=" & Val(Me.TextBox1.Text) & " and salmali='" & codesalmali & "' group by r,code_k,name2,tozihat,tadad,code_g_k,code_m_k,vahad  order by r ", ClsFunction.DataType.DataTable)
            ' The designer's columns are kept and mapped by position. Other methods read cells by
            ' index: 1 item code, 3 notes, 4 quantity, 5 and 6 the code parts, 7 unit.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dt
            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "code_k"
            DataGridView1.Columns(2).DataPropertyName = "name2"
            DataGridView1.Columns(3).DataPropertyName = "tozihat"
            ' With TadadAshar = 2 the format becomes "N2", so 1234.5 shows as 1,234.50.
            DataGridView1.Columns(4).DefaultCellStyle.Format = "N" & TadadAshar
            DataGridView1.Columns(4).DataPropertyName = "tadad"
            DataGridView1.Columns(5).DataPropertyName = "code_g_k"
            DataGridView1.Columns(6).DataPropertyName = "code_m_k"
            DataGridView1.Columns(7).DataPropertyName = "vahad"
        End If
        If DataGridView1.Rows.Count > 0 Then
            Me.DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        Try
            ' The sum is rounded to two decimals. Any exception, such as one from a result that
            ' cannot convert, leaves the box blank.
            Me.TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  DarkastAnbar (nolock) where code_a=" & Val(Me.TextBox7.Text) & " and code_g='" & Val(Me.TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            Me.TextBox5.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the header row of the current document. code_kf is always stored as 101, and a
    ''' non-numeric TextBox11 is stored as 0. It has no Try, so a failed command reaches the caller.
    ''' </summary>
    Private Sub sabt1()
        ' Blocks writing when the displayed number differs from TextBox22.
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then Exit Sub

        If (Me.TextBox1.Text = "") Then Exit Sub

        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = New System.Data.SqlClient.SqlCommand

        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update DarkastAnbar1 set date=@date,code_kf=@code_kf,code_mf=@code_mf,sharh=@sharh,Code1D=@Code1D,Code2D=@Code2D,ShAndikator=@ShAndikator,DateAndikator=@DateAndikator,Code1M=@Code1M,Code2M=@Code2M  where code_g=@code_g and code_a=" & Val(Me.TextBox7.Text) & "   and salmali='" & codesalmali & "'"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@date", Trim(Me.TextBox2.Text))
        cmd.Parameters.AddWithValue("@code_kf", 101)
        cmd.Parameters.AddWithValue("@code_mf", Val(Me.TextBox11.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(Me.TextBox15.Text))
        cmd.Parameters.AddWithValue("@Code1D", Code1D)
        cmd.Parameters.AddWithValue("@Code2D", Code2D)
        cmd.Parameters.AddWithValue("@ShAndikator", Trim(Me.TextBox4.Text))
        cmd.Parameters.AddWithValue("@DateAndikator", Trim(Me.TextBox6.Text))
        cmd.Parameters.AddWithValue("@Code1M", Code1M)
        cmd.Parameters.AddWithValue("@Code2M", Code2M)
        cmd.Parameters.AddWithValue("@code_g", Me.TextBox1.Text)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes the grid's current row back to DarkastAnbar2. The row is matched by Val of column 0,
    ''' so a row whose r cell is empty targets r = 0.
    ''' </summary>
    Private Sub sabt2()
        If Trim(Me.TextBox1.Text) <> Trim(Me.TextBox22.Text) Then Exit Sub

        ' No displayed columns means there is no current row to read.
        If (Me.DataGridView1.DisplayedColumnCount(True) <= 0) Then Exit Sub

        Dim cmd As System.Data.SqlClient.SqlCommand
        cmd = New System.Data.SqlClient.SqlCommand

        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update DarkastAnbar2 set code_k=@code_k,tadad=@tadad,code_g_k=@code_g_k,code_m_k=@code_m_k,tozihat=@tozihat   where code_g=@code_g and code_a=" & Val(Me.TextBox7.Text) & " and salmali='" & codesalmali & "' and r='" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value) & "'"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_k", Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString))
        ' Val keeps the leading number, so "12.5kg" is stored as 12.5.
        cmd.Parameters.AddWithValue("@tadad", Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString))
        cmd.Parameters.AddWithValue("@code_g_k", Trim(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString))
        cmd.Parameters.AddWithValue("@code_m_k", Trim(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString))
        cmd.Parameters.AddWithValue("@tozihat", Trim(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString))
        cmd.Parameters.AddWithValue("@code_g", Me.TextBox1.Text)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Closing is allowed when TextBox10 has text, when there is no document number, or when the
    ''' grid has no rows. In every other case a message is shown and the close is cancelled.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (Trim(Me.TextBox10.Text) <> "") Or (Trim(Me.TextBox1.Text) = "") Or (Me.DataGridView1.Rows.Count < 1) Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " + Me.TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        ' Marks the document as finished so that Shown starts a new one.
        Me.TextBox1.Text = "-1"
    End Sub

    ''' <summary>
    ''' Every handled key is tested on its own, so a single KeyUp runs at most one action.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_magdari_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F4 Then 'sabt F4
            Call sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then 'pak kardane F5
            Call del()
        End If
        If e.KeyCode = Keys.F2 Then 'new F2
            Call ne()
        End If
        If e.KeyCode = Keys.F8 Then 'b_ sabt F8
            Call b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then 'print F6
            Call print()
        End If
    End Sub

    ''' <summary>
    ''' The only part of this handler that changes the grid's look is the alternating-row colour.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim columnStyle As New DataGridViewCellStyle()
        columnStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        Dim moneyStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        moneyStyle.Format = "c"
        moneyStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Starts a fresh document when none is loaded or when the last one was closed with "-1".
        If Trim(Me.TextBox1.Text) = "" Or Trim(Me.TextBox1.Text) = "-1" Then
            ne()
        End If
        Me.TextBox2.SelectAll()
        Try
            ' Any error while closing the other form is ignored.
            Form_entakhab_anbar_a1.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Call ne()

    End Sub

    ''' <summary>
    ''' Both buttons go through FormClosing, so an unsaved document still blocks them.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads stock for the current row into Form_kardaks_kalaa1 and copies its t_m into TextBox3,
    ''' then resets that form with new1. Any exception, for example when there is no current row, is
    ''' swallowed and TextBox3 keeps its old text. No value is returned, so callers get False.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.TextBox6.Text = Val(Me.TextBox7.Text)
            ' CInt rounds the Val result, so "12.6" becomes 13 and "12.5" becomes 12 because ties
            ' go to the even number.
            Form_kardaks_kalaa1.c_g_k = CInt(Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString))
            Form_kardaks_kalaa1.c_m_k = CInt(Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString))
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Call Form_kardaks_kalaa1.kardaks()
            Me.TextBox3.Text = Form_kardaks_kalaa1.t_m
            Form_kardaks_kalaa1.new1()
            mojo = objDbfunctions.FunQry("SELECT t_m FROM kardaks where t_m<0 ", ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Clicking column 0 selects the whole row. Any click on a visible row also refreshes the stock
    ''' figure.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    Me.DataGridView1.CurrentRow.Selected = True
                End If
            End If
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the code typed in column 1 into an item. It loads every kala row for codesalmali
    ''' whose group (code1) is in groh_kala with khadamat other than '1'. A row matches when its
    ''' trimmed column 0 joined to its trimmed column 1 equals the typed code.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Try
            Dim da As New SqlClient.SqlDataAdapter()
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT *FROM kala where     ( salmali='" & codesalmali & "')  and code1 in ( select code from groh_kala where  salmali='" & codesalmali & "'  and (khadamat<>'1' )  )"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")
            Dim found As Integer = 0
            Dim r As Integer
            Dim tedad As Integer = 0
            For a = 0 To (ds.Tables("kala").Rows.Count - 1)
                ' Joining makes "12" + "045" match "12045". It also lets different pairs such as
                ' "1" + "2045" produce the same text, which is why matches are counted.
                If Trim(Trim(ds.Tables("kala").Rows(a).Item(0).ToString) & Trim(ds.Tables("kala").Rows(a).Item(1).ToString)) = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    found = 1
                    r = a
                    tedad = tedad + 1
                End If
            Next
            ' No match shows an error, resets the row's code cells, and returns False.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CurrentRow.Cells(1).Value = 0
                Me.DataGridView1.CurrentRow.Cells(2).Value = ""
                Me.DataGridView1.CurrentRow.Cells(7).Value = ""
                Me.DataGridView1.CurrentRow.Cells(5).Value = 0
                Me.DataGridView1.CurrentRow.Cells(6).Value = 0
                Return False
            ElseIf tedad = 1 Then
                Me.DataGridView1.CurrentRow.Cells(2).Value = Trim(ds.Tables("kala").Rows(r).Item(2).ToString)
                Me.DataGridView1.CurrentRow.Cells(7).Value = Trim(ds.Tables("kala").Rows(r).Item(3).ToString)
                Me.DataGridView1.CurrentRow.Cells(5).Value = Trim(ds.Tables("kala").Rows(r).Item(0).ToString)
                Me.DataGridView1.CurrentRow.Cells(6).Value = Trim(ds.Tables("kala").Rows(r).Item(1).ToString)
                Return True
            Else
                Form_select_kalaa.s = " and code_k=" & Val(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) & " "
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Me.DataGridView1.CurrentRow.Cells(2).Value = ""
                Me.DataGridView1.CurrentRow.Cells(1).Value = 0
                Me.DataGridView1.CurrentRow.Cells(7).Value = ""
                Me.DataGridView1.CurrentRow.Cells(5).Value = 0
                Me.DataGridView1.CurrentRow.Cells(6).Value = 0
                Form_select_kalaa.ShowDialog()
                Return False
            End If
            ds = Nothing
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as test_code_kala, except that several matches change nothing and return False.
    ''' An exception also returns False.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Try
            Dim da As New SqlClient.SqlDataAdapter()
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = " SELECT * FROM kala where     ( salmali='" & codesalmali & "')  and code1 in ( select code from groh_kala where  salmali='" & codesalmali & "'  and (khadamat<>'1' )  ) "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "kala")
            Dim found As Integer = 0
            Dim r As Integer
            Dim tedad As Integer = 0
            For a = 0 To (ds.Tables("kala").Rows.Count - 1)
                If Trim(Trim(ds.Tables("kala").Rows(a).Item(0).ToString) & Trim(ds.Tables("kala").Rows(a).Item(1).ToString)) = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    found = 1
                    r = a
                    tedad = tedad + 1
                End If
            Next
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CurrentRow.Cells(1).Value = 0
                Me.DataGridView1.CurrentRow.Cells(2).Value = ""
                Me.DataGridView1.CurrentRow.Cells(7).Value = ""
                Me.DataGridView1.CurrentRow.Cells(5).Value = 0
                Me.DataGridView1.CurrentRow.Cells(6).Value = 0
                Return False
            ElseIf tedad = 1 Then
                Me.DataGridView1.CurrentRow.Cells(2).Value = Trim(ds.Tables("kala").Rows(r).Item(2).ToString)
                Me.DataGridView1.CurrentRow.Cells(7).Value = Trim(ds.Tables("kala").Rows(r).Item(3).ToString)
                Me.DataGridView1.CurrentRow.Cells(5).Value = Trim(ds.Tables("kala").Rows(r).Item(0).ToString)
                Me.DataGridView1.CurrentRow.Cells(6).Value = Trim(ds.Tables("kala").Rows(r).Item(1).ToString)
                Return True
            Else
            End If
            ds = Nothing
        Catch ex As Exception
        End Try
    End Function

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Columns 4 and 6 are forced to non-negative numbers. Val reads "-12abc" as -12, so it is
        ' stored as 12.
        If Me.DataGridView1.CurrentCell.ColumnIndex = 4 Or Me.DataGridView1.CurrentCell.ColumnIndex = 6 Then
            Try
                Me.DataGridView1.CurrentCell.Value = Math.Abs(Val(Me.DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception
            End Try
        End If
        ' Turns off the light-blue selection that CellClick sets.
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        If (Me.DataGridView1.CurrentCell.RowIndex = Me.DataGridView1.RowCount - 1) Then
            i = 0
        Else
            i = 1
        End If
        ' Only edits to the item-code column trigger the lookup.
        If (Me.DataGridView1.CurrentCell.ColumnIndex = 1) Then
            Call test_code_kala()
        End If

        ' A zero quantity produces only a warning. The row is still saved below with 0.
        If (Me.DataGridView1.CurrentCell.ColumnIndex = 4) AndAlso (Val(Convert.ToString(Me.DataGridView1.CurrentRow.Cells(4).Value)) = 0) Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        check_tadad()
        Dim da As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' For quantity edits, the forosh_ba_mojode_manfi setting is fetched and the stock figure
        ' is refreshed a second time.
        If (Me.DataGridView1.CurrentCell.ColumnIndex = 4) Then
            da.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "anbar")
            check_tadad()
            ds = Nothing
        End If
        Try
            ' Because Abs has already been applied, both 12000000 and -12000000 are caught here
            ' and reset to 0.
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 4) And (Val(Me.DataGridView1.CurrentCell.Value.ToString) > 9999999) Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CurrentCell.Value = 0
                Me.DataGridView1.CurrentRow.Cells(4).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception
        End Try
        ' Runs after every edit, even after a rejected code or quantity, so the cleared or zeroed
        ' values are what gets stored. It has no Try, so a failure from sabt2 reaches the grid.
        sabt2()

        Try
            ' Recomputes the total after saving, the same way db_show does.
            Me.TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  DarkastAnbar where code_a=" & Val(Me.TextBox7.Text) & " and code_g='" & Val(Me.TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            Me.TextBox5.Text = ""
        End Try
    End Sub
End Class
