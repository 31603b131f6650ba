Option Compare Text

''' <summary>
''' What the budget forms' grids (DataGridView1 of every Form_Budget_*) share: writing an edited
''' amount back to its budget line, the search boxes' filter, number-only typing and the
''' read-only rule of the current row. Each form's handlers call these with its own table and
''' its own editable columns.
''' </summary>
Friend Module BudgetGrid

    ''' <summary>
    ''' Writes the cell (row, col) of the grid to the column of the same name (its
    ''' DataPropertyName) of table's line for this unit, year and the row's account codes
    ''' (code_g .. code_t2, read from the row's cells of those names), inserting the line when
    ''' there is none. Rows without an account (code_g below 1, the total row) are left.
    ''' </summary>
    Public Sub SaveCell(ByVal dg As DataGridView, ByVal table As String, ByVal row As Integer, ByVal col As Integer)
        If row < 0 Or row >= dg.Rows.Count Or col < 0 Then Exit Sub
        Dim field As String = dg.Columns(col).DataPropertyName
        If field = "" Then Exit Sub
        Dim r As DataGridViewRow = dg.Rows(row)
        Dim codes As String() = {"code_g", "code_k", "code_m", "code_t", "code_t2"}
        Dim vals(4) As Double
        For k As Integer = 0 To 4
            vals(k) = -1
            For Each c As DataGridViewColumn In dg.Columns
                If c.DataPropertyName = codes(k) Then vals(k) = Val(r.Cells(c.Index).Value & "")
            Next
            If vals(k) < 0 Then Exit Sub
        Next
        If vals(0) < 1 Then Exit Sub
        Dim kelid As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 "
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = "if exists (select code_g from " & table & " where " & kelid & ") " &
            " update " & table & " set " & field & "=@v where " & kelid &
            " else insert into " & table & "(salmali,code_a,code_sh,code_b,code_da,code_dy,code_g,code_k,code_m,code_t,code_t2," & field & ") " &
            " values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_g,@code_k,@code_m,@code_t,@code_t2,@v)"
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        For k As Integer = 0 To 4
            cmd.Parameters.AddWithValue("@" & codes(k), vals(k))
        Next
        cmd.Parameters.AddWithValue("@v", Val(Replace(r.Cells(col).Value & "", ",", "")))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows only the rows whose name (column 1) holds nameText and whose code (column 0) starts
    ''' with codeText; both empty shows every row.
    ''' </summary>
    Public Sub Filter(ByVal dg As DataGridView, ByVal nameText As String, ByVal codeText As String)
        Dim dt As DataTable = TryCast(dg.DataSource, DataTable)
        If dt Is Nothing Then Exit Sub
        Dim f As String = ""
        Dim nameCol As String = dg.Columns(1).DataPropertyName
        Dim codeCol As String = dg.Columns(0).DataPropertyName
        If Trim(nameText) <> "" AndAlso dt.Columns.Contains(nameCol) Then
            f = "[" & nameCol & "] like '*" & Quote(Trim(nameText)) & "*'"
        End If
        If Trim(codeText) <> "" AndAlso dt.Columns.Contains(codeCol) Then
            If f <> "" Then f &= " and "
            f &= "convert([" & codeCol & "], 'System.String') like '" & Quote(Trim(codeText)) & "*'"
        End If
        Try
            dt.DefaultView.RowFilter = f
        Catch ex As Exception
            dt.DefaultView.RowFilter = ""
        End Try
    End Sub

    Private Function Quote(ByVal s As String) As String
        ' RowFilter literals: a quote is doubled, and the wildcard and bracket characters are
        ' taken literally by enclosing them in brackets.
        Dim b As New System.Text.StringBuilder
        For Each ch As Char In s
            Select Case ch
                Case "'"c : b.Append("''")
                Case "*"c, "%"c, "["c, "]"c : b.Append("[" & ch & "]")
                Case Else : b.Append(ch)
            End Select
        Next
        Return b.ToString
    End Function

    ''' <summary>KeyPress of a grid's editing box: digits, one minus sign and control keys only.</summary>
    Public Sub NumberKey(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then Exit Sub
        If e.KeyChar = "-"c Then Exit Sub
        e.Handled = True
    End Sub

    ''' <summary>
    ''' EditingControlShowing: the editing box of an amount column (one of cols) takes numbers
    ''' only; of any other column, anything.
    ''' </summary>
    Public Sub EditingControl(ByVal dg As DataGridView, ByVal e As DataGridViewEditingControlShowingEventArgs, ByVal ParamArray cols() As Integer)
        RemoveHandler e.Control.KeyPress, AddressOf NumberKey
        If dg.CurrentCell IsNot Nothing AndAlso Array.IndexOf(cols, dg.CurrentCell.ColumnIndex) >= 0 Then
            AddHandler e.Control.KeyPress, AddressOf NumberKey
        End If
    End Sub

    ''' <summary>
    ''' CellEnter: once the budget is registered (sabt) every cell is read-only; before that only
    ''' the cells of cols may be edited. The last row (the totals) is always read-only.
    ''' </summary>
    Public Sub LockCells(ByVal dg As DataGridView, ByVal sabt As Boolean, ByVal ParamArray cols() As Integer)
        Try
            If dg.CurrentRow Is Nothing Then Exit Sub
            For Each c As DataGridViewCell In dg.CurrentRow.Cells
                c.ReadOnly = sabt OrElse Array.IndexOf(cols, c.ColumnIndex) < 0
            Next
            dg.Rows(dg.Rows.Count - 1).ReadOnly = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>DataError: a value the column cannot hold is refused and the cell keeps its old value.</summary>
    Public Sub DataError(ByVal dg As DataGridView, ByVal e As DataGridViewDataErrorEventArgs)
        e.ThrowException = False
        e.Cancel = False
        Try
            dg.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub
End Module
