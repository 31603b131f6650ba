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
            dg.CurrentRow.ReadOnly = sabt
            If Not sabt Then
                For Each c As DataGridViewCell In dg.CurrentRow.Cells
                    Try
                        ' A column the designer made read-only stays so.
                        c.ReadOnly = Array.IndexOf(cols, c.ColumnIndex) < 0
                    Catch ex As Exception
                    End Try
                Next
            End If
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

    ''' <summary>A totals box: its number shown with thousands separators, the caret kept at the end.</summary>
    Public Sub Thousands(ByVal t As TextBox)
        Dim v As Decimal
        If Not Decimal.TryParse(Replace(t.Text, ",", ""), v) Then Exit Sub
        Dim s As String = Format(v, "###,###,###,###,###,###,###,###")
        If s <> t.Text Then t.Text = s
        t.SelectionStart = Len(t.Text)
    End Sub

    ''' <summary>
    ''' KeyDown of an entry field: Enter (and Down, but not in a list) moves to the next field in
    ''' tab order, Up to the previous one.
    ''' </summary>
    Public Sub NextField(ByVal f As Form, ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim c As Control = TryCast(sender, Control)
        If c Is Nothing Then Exit Sub
        Dim list As Boolean = TypeOf c Is ComboBox
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.Down And Not list) Then
            e.SuppressKeyPress = True
            f.SelectNextControl(c, True, True, True, True)
        ElseIf e.KeyCode = Keys.Up And Not list Then
            e.SuppressKeyPress = True
            f.SelectNextControl(c, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Marks this unit's budget of the year registered (value 1) or open again (0) in budje_date:
    ''' flagField is the stage's sabt_ column; dateField, when given, takes dateText.
    ''' </summary>
    Public Sub Register(ByVal flagField As String, ByVal dateField As String, ByVal dateText As String, ByVal value As Integer)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = "update budje_date set " & flagField & "=@v" & If(dateField <> "", ", " & dateField & "=@d", "") &
            " where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali"
        cmd.Parameters.AddWithValue("@v", value)
        cmd.Parameters.AddWithValue("@d", Trim(If(dateText, "")))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Reads whether this unit's budget of the year is registered at the stage (flagField) and its
    ''' date (dateField, into dateText); when budje_date has no line yet, adds one, unregistered,
    ''' dated today.
    ''' </summary>
    Public Function Registered(ByVal flagField As String, ByVal dateField As String, ByRef dateText As String) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = "select " & dateField & ", " & flagField & " from budje_date where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali"
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        If dt.Rows.Count > 0 Then
            dateText = Trim(dt.Rows(0)(0).ToString)
            If dateText = "" Then dateText = set_data.date_roze
            Return Val(dt.Rows(0)(1).ToString) = 1 Or dt.Rows(0)(1).ToString = "True"
        End If
        dateText = set_data.date_roze
        cmd.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy," & dateField & "," & flagField & ") values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy,@d,0)"
        cmd.Parameters.AddWithValue("@d", If(dateText, ""))
        cmd.ExecuteNonQuery()
        Return False
    End Function
End Module

''' <summary>
''' The budget forms' menus: each opens the sibling form of the same stage (pi proposed, ms
''' approved, mtp proposed amendment, mt amendment), as the forms' own menu handlers do.
''' </summary>
Friend Module BudgetMenu

    ''' <summary>The stage a form's noe_form names.</summary>
    Public Function StageOf(ByVal noe_form As String) As String
        Select Case LCase(If(noe_form, ""))
            Case "budget_mosavab" : Return "ms"
            Case "budget_motamem" : Return "mt"
            Case "budget_motamem_p" : Return "mtp"
            Case Else : Return "pi"
        End Select
    End Function

    Private Function NoeForm(ByVal stage As String) As String
        Select Case stage
            Case "ms" : Return "Budget_Mosavab"
            Case "mt" : Return "Budget_Motamem"
            Case "mtp" : Return "Budget_Motamem_P"
            Case Else : Return "Budget_Pishnahadi"
        End Select
    End Function

    Private Function Allowed(ByVal right As String) As Boolean
        If DastrasiKarbaranJadid = True Then Return True
        Try
            Return CBool(set_data.dtab.Rows(0).Item(right))
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The years and kinds whose budget uses the 99 forms.</summary>
    Private Function Is99() As Boolean
        Return (set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1) Or (set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3)
    End Function

    Private Sub Open(ByVal f As Form)
        f.ShowDialog()
        f.Dispose()
    End Sub

    Public Sub OpenDaramad(ByVal stage As String)
        Try
            Select Case stage
                Case "ms"
                    If Allowed("budje_ms_d") Then Open(Form_Budget_Mosavab_Daramad1)
                Case "mt"
                    If Allowed("budje_mt_d") Then Open(Form_Budget_Motamem_Daramad)
                Case "mtp"
                    If Allowed("budje_mt_p_d") Then Open(Form_Budget_Motamem_Daramad_p)
                Case Else
                    If Not Allowed("budje_p_d") Then Exit Sub
                    If set_narmafzar.NoeMali = 5 Then
                        Open(Form_Budget_Pishnahadi_Daramad11shora)
                    ElseIf set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                        Open(Form_Budget_Pishnahadi_Daramad99)
                    Else
                        Open(Form_Budget_Pishnahadi_Daramad11a)
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Public Sub OpenJari(ByVal stage As String)
        Try
            Select Case stage
                Case "ms"
                    If Not Allowed("budje_ms_h_j") Then Exit Sub
                    If Is99() Then Open(Form_Budget_Mosavab_Hazine_Jari99) Else Open(Form_Budget_Mosavab_Hazine_Jari)
                Case "mt"
                    If Not Allowed("budje_mt_h_d") Then Exit Sub
                    If Is99() Then Open(Form_Budget_Motamem_Hazine_Jari99) Else Open(Form_Budget_Motamem_Hazine_Jari)
                Case "mtp"
                    If Not Allowed("budje_mt_p_h_j") Then Exit Sub
                    If Is99() Then Open(Form_Budget_Motamem_Hazine_Jari_p99) Else Open(Form_Budget_Motamem_Hazine_Jari_p)
                Case Else
                    If Not Allowed("budje_p_h_j") Then Exit Sub
                    If set_narmafzar.NoeMali = 5 And set_data.salmali > 1400 Then
                        Open(Form_Budget_Pishnahadi_Hazine_JariShora1401)
                    ElseIf set_narmafzar.NoeMali = 5 Then
                        Open(Form_Budget_Pishnahadi_Hazine_JariShora)
                    ElseIf set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                        Open(Form_Budget_Pishnahadi_Hazine_Jari99)
                    Else
                        Open(Form_Budget_Pishnahadi_Hazine_Jari11)
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Public Sub OpenOmrani(ByVal stage As String)
        Try
            If stage = "ms" AndAlso Not Allowed("budje_ms_h_o") Then Exit Sub
            If stage = "mt" AndAlso Not Allowed("budje_mt_h_o") Then Exit Sub
            If stage = "mtp" AndAlso Not Allowed("budje_mt_p_h_o") Then Exit Sub
            If Is99() Then
                Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = NoeForm(stage)
                Open(Form_Budget_Pishnahadi_Hazine_Omrani99)
            Else
                Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = NoeForm(stage)
                Open(Form_Budget_Pishnahadi_Hazine_Omrani1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub OpenSabt(ByVal stage As String)
        Form_Budget_Mosavab1.noe_form = NoeForm(stage)
        Open(Form_Budget_Mosavab1)
    End Sub

    ''' <summary>The chart of accounts, where the main form lets this user open it.</summary>
    Public Sub OpenTarifHasab()
        Try
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then
                Form_tarif_hasab.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The help page of the stage.</summary>
    Public Sub Help(ByVal stage As String)
        Dim page As String
        Select Case stage
            Case "ms" : page = "Page3309.htm"
            Case "mt" : page = "Page2907.htm"
            Case "mtp" : page = "Page291.htm"
            Case Else : page = "Page3306.htm"
        End Select
        Try
            Process.Start(set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\" & page)
        Catch ex As Exception
        End Try
    End Sub
End Module

