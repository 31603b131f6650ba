' Edits budget amounts for one fiscal year (id_salmali) and one context given by code_a, code_sh,
' code_b, code_da and code_dy, one category at a time. Choosing a category in ComboBoxEx1 makes
' db_show load matching boje_kol rows into the grid, narrowed by the code and name filters held in
' s1 and s2. Each finished cell edit runs sabt, which writes that row's amount back to boje, and
' then sum_mab_K, which recomputes the totals from the database. The shared sabt_form flag tracks
' whether the loaded form is registered: sabt_k sets it to -1 and b_sabt sets it back to 0, and
' while it is non-zero the amount column is read-only and del refuses to run. Option Compare Text
' makes the caption comparisons that pick a category case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class Form_Sabte_Budge
    ''' <summary>
    ''' Last result loaded by db_show. When the combo text matches none of the four captions,
    ''' db_show leaves it unchanged, so the grid is bound again to the previous rows.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' Registration state: 0 means not registered and -1 means registered. db_show sets it from
    ''' column 9 of the first loaded row, sabt_k and b_sabt set it directly, and reset clears it to
    ''' 0. CellEnter, sabt_k, b_sabt and del all branch on it.
    ''' </summary>
    Dim sabt_form As Integer = 0
    ''' <summary>
    ''' SQL fragments appended to db_show's WHERE clause. s1 filters code_h from TextBoxX12 and s2
    ''' filters name_t2 from TextBoxX11. Each is either empty or begins with " and ", so the
    ''' concatenated clause stays well-formed.
    ''' </summary>
    Dim s1, s2 As String
#Region "کنترل_کلید_در_وارد_کردن"

    Private Sub TextBoxX12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX12.KeyPress
        ' Only digit keys and backspace get through. Any other character is replaced by Chr(0) and
        ' dropped, so the code filter built from typed input stays numeric.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub
   
#End Region

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal; for example ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    
    ''' <summary>
    ''' After a cell edit ends, the current row is saved first and the database totals are refreshed
    ''' second, so the new totals already include the saved amount.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt()
        sum_mab_K()
    End Sub
    ''' <summary>
    ''' The amount column (index 2) is editable only while sabt_form is 0, so the amounts of a
    ''' registered form cannot be changed from the grid.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If sabt_form = 0 Then
            Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = False
        Else
            Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Shared shortcut handler for the text boxes, the grid and the navigator. F4 runs sabt_k, F5
    ''' runs del, F8 runs b_sabt and F6 runs print. The Escape branch has no effect.
    ''' </summary>
    Private Sub TextBoxX4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyUp, _
        DataGridView1.KeyUp, TextBoxX12.KeyUp, TextBoxX11.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.Escape Then
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_k()
        End If

        If e.KeyCode = Keys.F5 Then
            del()
        End If


        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state. It clears the category, the filters and the grid total,
    ''' unbinds the grid, puts focus on the combo, and clears s1, s2 and sabt_form so the next load
    ''' starts unfiltered with sabt_form at 0.
    ''' </summary>
    Sub reset()
        Me.ComboBoxEx1.Text = ""
        Me.TextBoxX11.Clear()
        Me.TextBoxX12.Clear()
        Me.TextBoxX4.Clear()
        Me.DataGridView1.DataSource = Nothing
        Me.ComboBoxEx1.Focus()
        s1 = ""
        s2 = ""
        sabt_form = 0
    End Sub
    ''' <summary>
    ''' Discards every typed character. The category can then only change by picking an item or
    ''' through the Delete shortcut in ComboBoxEx1_KeyUp.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEx1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        ' Text that is empty once separators are removed is left alone. This also ends the chain
        ' of events when Clear below raises TextChanged again.
        If Trim(Replace(TextBoxX4.Text, ",", "")) = "" Then Exit Sub
        ' Reformats the grid total with thousands separators; for example 1234567 becomes
        ' 1,234,567, with no decimal places shown. Setting Text raises this event again, but the
        ' second pass yields the same string, so the text stops changing. The caret is then moved
        ' to the end.
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
        ' A zero total is shown as an empty box rather than as 0.
        If Trim(TextBoxX4.Text) = "0" Then
            TextBoxX4.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Raised when a typed value cannot be stored in the bound column. It shows a message asking
    ''' for numeric input and then cancels the edit. Each step has its own Try, so a failing message
    ''' still lets CancelEdit run.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
        End Try
        Try
            Me.DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Enter with a category chosen moves into the first row's amount cell when rows are loaded.
    ''' Enter on an empty combo shows an error and keeps focus on the combo.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEx1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(ComboBoxEx1.Text) <> "" Then
                If DataGridView1.Rows.Count > 0 Then
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBoxEx1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up, Enter and Down move focus along the chain combo, code filter, name filter;
    ''' TextBoxX11_KeyDown continues the chain into the grid.
    ''' </summary>
    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ComboBoxEx1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.TextBoxX11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' From the name filter, Enter or Down goes to the first row's amount cell, but only when the
    ''' grid has rows.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBoxX12.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs one query per category caption: ComboItem1 selects code_g=7, and ComboItem2 to
    ''' ComboItem4 select code_g=8 with code_k 1, 2 and 3. Every query also limits rows to the
    ''' fiscal year and context codes and appends s1 and s2. It excludes rows whose fahal is 1,
    ''' keeping those where fahal is NULL, and orders by code_k, code_m and code_t.
    ''' </summary>
    Sub db_show()
        If Trim(Me.ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then
            dtab = objDbfunctions.FunQry("select * from boje_kol where salmali=" & Trim(id_salmali.ToString) & " and code_g=7 " & s1 & s2 & " and (fahal <> 1 or fahal is null)and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by code_k,code_m,code_t   ", ClsFunction.DataType.DataTable)
        End If
        If Trim(Me.ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then
            dtab = objDbfunctions.FunQry("select * from boje_kol where salmali=" & Trim(id_salmali.ToString) & " and code_g=8 and code_k=1 " & s1 & s2 & "and (fahal <> 1 or fahal is null)and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'  order by code_k,code_m,code_t  ", ClsFunction.DataType.DataTable)
        End If
        If Trim(Me.ComboBoxEx1.Text) = Trim(ComboItem3.Text) Then
            dtab = objDbfunctions.FunQry("select * from boje_kol where salmali=" & Trim(id_salmali.ToString) & " and code_g=8 and code_k=2 " & s1 & s2 & "and (fahal <> 1 or fahal is null) and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by code_k,code_m,code_t  ", ClsFunction.DataType.DataTable)
        End If
        If Trim(Me.ComboBoxEx1.Text) = Trim(ComboItem4.Text) Then
            dtab = objDbfunctions.FunQry("select * from boje_kol where salmali=" & Trim(id_salmali.ToString) & " and code_g=8  and code_k=3 " & s1 & s2 & "and (fahal <> 1 or fahal is null) and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by code_k,code_m,code_t  ", ClsFunction.DataType.DataTable)

        End If
        ' Reads the registration state from column 9 of the first row: true gives -1 and false
        ' gives 0. With no rows, or a value CBool cannot convert, the exception is swallowed and
        ' sabt_form keeps its previous value.
        Try
            sabt_form = If(CBool(dtab.Rows(0).Item(9)), -1, 0)
        Catch ex As Exception

        End Try

        ' Unbinding first and turning off AutoGenerateColumns keeps the designer's columns, which
        ' are then mapped by index. Column 2 shows the column whose name is held in mablag.
        ' Columns 3 to 7 carry the codes sabt uses to find the row to update.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.DataSource = dtab

        Me.DataGridView1.Columns(0).DataPropertyName = "code_h"
        Me.DataGridView1.Columns(1).DataPropertyName = "name_t2"
        Me.DataGridView1.Columns(2).DataPropertyName = mablag
        Me.DataGridView1.Columns(3).DataPropertyName = "code_g"
        Me.DataGridView1.Columns(4).DataPropertyName = "code_k"
        Me.DataGridView1.Columns(5).DataPropertyName = "code_m"
        Me.DataGridView1.Columns(6).DataPropertyName = "code_t"
        Me.DataGridView1.Columns(7).DataPropertyName = "code_t2"
        Dim row2 As New DataGridViewCellStyle
        row2.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = row2
        ' Leaves no cell selected after a reload; any failure here is ignored.
        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        ' The grid total goes into TextBoxX4 and the database totals are refreshed, so both
        ' reflect the rows just loaded.
        TextBoxX4.Text = CStr(sum_mab())
        sum_mab_K()
    End Sub
    ''' <summary>
    ''' Adds the amount column (index 2) over all grid rows. Every cell must convert with CDec, and
    ''' with no rows the result is 0.
    ''' </summary>
    Private Function sum_mab() As Decimal
        Dim sum As Decimal
        Dim i As Integer = 0
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                sum = CDec(Trim(DataGridView1.Rows(i).Cells(2).Value.ToString)) + sum

            Next
        End If
        Return sum
    End Function
    ''' <summary>
    ''' Fills three total boxes from boje_kol for the year and context, ignoring the chosen category
    ''' and the s1/s2 filters. TextBoxX3 sums mab_m over code_g=7, TextBoxX1 sums it over code_g=8,
    ''' and TextBoxX2 holds their difference. A query that fails or returns nothing convertible
    ''' leaves its box empty.
    ''' </summary>
    Private Sub sum_mab_K()
        Try
            TextBoxX3.Text = CDec(objDbfunctions.FunQry("select sum(mab_m) from boje_kol where salmali=" & Trim(id_salmali.ToString) & " and code_g=7 and (fahal <> 1 or fahal is null) and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' ", ClsFunction.DataType.Desimal).ToString)
        Catch ex As Exception
            TextBoxX3.Text = ""
        End Try
        Try
            TextBoxX1.Text = CDec(objDbfunctions.FunQry("select sum(mab_m) from boje_kol where salmali=" & Trim(id_salmali.ToString) & " and (code_g=8 ) and (fahal <> 1 or fahal is null) and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' ", ClsFunction.DataType.Desimal).ToString)
        Catch ex As Exception
            TextBoxX1.Text = ""
        End Try

        Try
            ' Commas are stripped first because Val stops at the first comma, so 5,000 would read
            ' as 5. For example, 5,000 minus 3,200 gives 1800, which TextBoxX2_TextChanged shows
            ' as 1,800. An empty box counts as 0.
            TextBoxX2.Text = CStr(Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", "")))
        Catch ex As Exception
            TextBoxX2.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Handles TextChanged despite its name. Clearing the two filter boxes raises their TextChanged
    ''' handlers, each of which reruns db_show with the now-empty filter. db_show then runs once
    ''' more here, and an empty combo resets the whole form.
    ''' </summary>
    Private Sub ComboBoxEx1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEx1.TextChanged
        s1 = ""
        s2 = ""
        Me.TextBoxX11.Clear()
        Me.TextBoxX12.Clear()
        db_show()
        If Trim(Me.ComboBoxEx1.Text) = "" Then
            reset()
        End If

    End Sub

    ''' <summary>
    ''' Starts empty and shows the year's totals before any category is picked, then sets
    ''' ComboItem3's caption. db_show, del and print compare the combo text with that caption to
    ''' choose the code_g=8, code_k=2 branch.
    ''' </summary>
    Private Sub Form_Sabte_Budge_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Call reset()
        sum_mab_K()
        ComboItem3.Text = "وظیفه خدمات شهری"
    End Sub

    ''' <summary>
    ''' Builds the code filter. Val turns the digits into a number, so leading zeros drop: typing
    ''' 007 searches code_h like '%7%'. Each change reloads the grid.
    ''' </summary>
    Private Sub TextBoxX12_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxX12.TextChanged
        If Trim(Me.TextBoxX12.Text) = "" Then
            s1 = ""
        Else
            s1 = " and code_h like '%" & Val(TextBoxX12.Text) & "%' "
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Builds the name filter as an N'' Unicode pattern with quotes escaped by SqlText. The clause
    ''' is passed through ClsFunction.toPersianSQL before " and " is prefixed, and each keystroke
    ''' reloads the grid.
    ''' </summary>
    Private Sub TextBoxX11_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxX11.TextChanged
        If Trim(Me.TextBoxX11.Text) = "" Then
            s2 = ""
        Else
            s2 = " and " + ClsFunction.toPersianSQL("name_t2 like N'%" & SqlText(Trim(TextBoxX11.Text)) & "%' ")
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Writes the current row's amount to boje. The row is identified by the hidden code_g/k/m/t/t2
    ''' cells plus the year and context. The amount is a parameter; an emptied amount cell is
    ''' saved as 0.
    ''' </summary>
    Private Sub sabt()
        Dim cm As New SqlCommand
        cm.Connection = ClsFunction.setcon()
        ' Each code cell is read through Val, so an empty or non-numeric code becomes 0, and is
        ' compared as a quoted literal. The year and context conditions are the same ones db_show
        ' uses, so the update targets the row with the same keys as the one shown. The column
        ' written is the one named by mablag.
        cm.CommandText = " update boje set " & mablag & "=@mab_m where code_k='" & Val((DataGridView1.CurrentRow.Cells(4).Value.ToString)) & "'and code_g='" & Val((DataGridView1.CurrentRow.Cells(3).Value.ToString)) & "'and code_m='" & Val((DataGridView1.CurrentRow.Cells(5).Value.ToString)) & "' and code_t='" & Val((DataGridView1.CurrentRow.Cells(6).Value.ToString)) & "'and code_t2='" & Val((DataGridView1.CurrentRow.Cells(7).Value.ToString)) & "' and salmali=" & Trim(id_salmali.ToString) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'"
        cm.CommandType = CommandType.Text
        ' An emptied amount cell is set to 0 first, so the CDec below has a number to convert.
        If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "" Then DataGridView1.CurrentRow.Cells(2).Value = 0D
        cm.Parameters.AddWithValue("@mab_m", CDec(DataGridView1.CurrentRow.Cells(2).Value.ToString))
        cm.ExecuteNonQuery()
        ' Only the grid total is recomputed here. DataGridView1_CellEndEdit refreshes the database
        ' totals right after this returns.
        TextBoxX4.Text = CStr(sum_mab())
    End Sub

    ''' <summary>
    ''' Registers the form. It refuses an empty grid or an already registered form. On confirmation
    ''' it sets sabt_b to 1 for every boje row of the year and context, across all categories, then
    ''' sets sabt_form to -1 so the amounts become read-only.
    ''' </summary>
    Private Sub sabt_k()
        Try
            ' Leaving the current cell ends any edit in progress, so that edit is not left open
            ' while the checks and update below run.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق  خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If sabt_form = -1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا فرم فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            Dim cm As New SqlCommand
            cm.Connection = ClsFunction.setcon()
            cm.CommandText = " update boje set sabt_b=@sabt_b where  salmali=" & Trim(id_salmali.ToString) & "and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'"
            cm.CommandType = CommandType.Text
            cm.Parameters.AddWithValue("@sabt_b", 1)
            cm.ExecuteNonQuery()
            sabt_form = -1


        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_k()
    End Sub
    ''' <summary>
    ''' Reverses registration. It is allowed only when sabt_form is non-zero and stops when
    ''' bastab_hasab.test() returns true. On confirmation it sets sabt_b to 0 for the same rows
    ''' sabt_k marks and clears sabt_form.
    ''' </summary>
    Private Sub b_sabt()
        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        If sabt_form = 0 Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If bastab_hasab.test() Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا فرم فوق برگشت ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            Dim cm As New SqlCommand
            cm.Connection = ClsFunction.setcon()
            cm.CommandText = " update boje set sabt_b=@sabt_b where  salmali=" & Trim(id_salmali.ToString) & "and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'"
            cm.CommandType = CommandType.Text
            cm.Parameters.AddWithValue("@sabt_b", 0)
            cm.ExecuteNonQuery()
            sabt_form = 0


        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Zeroes rather than deletes. It is refused when the grid is empty or the form is registered.
    ''' On confirmation it writes 0 into the mablag column for every row of the chosen category in
    ''' the year and context, without the s1/s2 filters, then reloads through db_show, which also
    ''' refreshes the totals.
    ''' </summary>
    Private Sub del()
        Dim cm As SqlCommand
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق  خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        If sabt_form = -1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            If Me.ComboBoxEx1.Text = Trim(ComboItem1.Text) Then
                cm = New SqlCommand
                cm.Connection = ClsFunction.setcon()
                cm.CommandText = " update boje set " & mablag & "=@mab_m where  salmali=" & Trim(id_salmali.ToString) & "and code_g=7 and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@mab_m", 0)
                cm.ExecuteNonQuery()
                db_show()
                Exit Sub
            End If
            If Me.ComboBoxEx1.Text = Trim(ComboItem2.Text) Then
                cm = New SqlCommand
                cm.Connection = ClsFunction.setcon()
                cm.CommandText = " update boje set " & mablag & "=@mab_m where  salmali=" & Trim(id_salmali.ToString) & "and code_g=8 and code_k=1 and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@mab_m", 0)
                cm.ExecuteNonQuery()
                db_show()
                Exit Sub
            End If
            If Me.ComboBoxEx1.Text = Trim(ComboItem3.Text) Then
                cm = New SqlCommand
                cm.Connection = ClsFunction.setcon()
                cm.CommandText = " update boje set " & mablag & "=@mab_m where  salmali=" & Trim(id_salmali.ToString) & "and code_g=8 and code_k=2 and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@mab_m", 0)
                cm.ExecuteNonQuery()
                db_show()
                Exit Sub
            End If
            If Me.ComboBoxEx1.Text = Trim(ComboItem4.Text) Then
                cm = New SqlCommand
                cm.Connection = ClsFunction.setcon()
                cm.CommandText = " update boje set " & mablag & "=@mab_m where  salmali=" & Trim(id_salmali.ToString) & "and code_g=8 and code_k=3 and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@mab_m", 0)
                cm.ExecuteNonQuery()
                db_show()
                Exit Sub
            End If
            ' Reached only when the combo text matches none of the four captions, because every
            ' matching branch exits right after db_show.
            sum_mab_K()

        End If
    End Sub
    
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        del()
    End Sub

    ''' <summary>
    ''' Entering any of the four total boxes sends focus back to the grid, so the totals can be read
    ''' but not typed into.
    ''' </summary>
    Private Sub TextBoxX4_Enter(sender As Object, e As System.EventArgs) Handles TextBoxX3.Enter, TextBoxX4.Enter, TextBoxX2.Enter, TextBoxX1.Enter
        Me.ActiveControl = Me.DataGridView1
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ends any pending edit, then builds the sabte_boodjeye_mosavab report for the chosen
    ''' category. Its parameters are the date, name_shercat, the category caption and the three
    ''' totals with commas removed. The report is shown modally in Form_gozaresh. Its record formula
    ''' leaves out s1 and s2, so it covers the whole category even when the grid is filtered.
    ''' </summary>
    Private Sub print()
        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then
            Dim frm_rpt As New sabte_boodjeye_mosavab
            chap_samat = True
            rep_set.seting(frm_rpt)
            frm_rpt.SetParameterValue("tarikh", date_roze)
            frm_rpt.SetParameterValue("name_sh", Trim(name_shercat))
            frm_rpt.SetParameterValue("name_hesab", Trim(Me.ComboBoxEx1.Text))
            frm_rpt.SetParameterValue("daramad", CDec(Replace(TextBoxX3.Text, ",", "")))
            frm_rpt.SetParameterValue("hazene", CDec(Replace(TextBoxX1.Text, ",", "")))
            frm_rpt.SetParameterValue("tafazol", CDec(Replace(TextBoxX2.Text, ",", "")))

            ' Keeps records whose fahal is NULL or false, which mirrors the (fahal <> 1 or fahal
            ' is null) condition in db_show. The year, code_g and context conditions also match
            ' that query.
            frm_rpt.RecordSelectionFormula = "{boje_kol.salmali}=" & Trim(id_salmali.ToString) & "and {boje_kol.code_g}=7 and  (isnull({boje_kol.fahal})=true or {boje_kol.fahal}=false) and {boje_kol.code_a}='" & code_a & "' and {boje_kol.code_sh}='" & code_sh & "' and {boje_kol.code_b}='" & code_b & "' and {boje_kol.code_da}='" & code_da & "' and {boje_kol.code_dy}='" & code_dy & "' "
            Form_gozaresh.CrystalReportViewer1.ReportSource = frm_rpt
            Form_gozaresh.ShowDialog()
        End If
        If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then
            Dim frm_rpt As New sabte_boodjeye_mosavab
            rep_set.seting(frm_rpt)
            frm_rpt.SetParameterValue("tarikh", date_roze)
            frm_rpt.SetParameterValue("name_sh", Trim(name_shercat))
            frm_rpt.SetParameterValue("name_hesab", Trim(Me.ComboBoxEx1.Text))
            frm_rpt.SetParameterValue("daramad", CDec(Replace(TextBoxX3.Text, ",", "")))
            frm_rpt.SetParameterValue("hazene", CDec(Replace(TextBoxX1.Text, ",", "")))
            frm_rpt.SetParameterValue("tafazol", CDec(Replace(TextBoxX2.Text, ",", "")))

            ' Same report and formula as above, narrowed to code_g=8 and code_k=1.
            frm_rpt.RecordSelectionFormula = "{boje_kol.salmali}=" & Trim(id_salmali.ToString) & "and {boje_kol.code_g}=8 and {boje_kol.code_k}=1 and  (isnull({boje_kol.fahal})=true or {boje_kol.fahal}=false) and {boje_kol.code_a}='" & code_a & "' and {boje_kol.code_sh}='" & code_sh & "' and {boje_kol.code_b}='" & code_b & "' and {boje_kol.code_da}='" & code_da & "' and {boje_kol.code_dy}='" & code_dy & "' "
            Form_gozaresh.CrystalReportViewer1.ReportSource = frm_rpt
            Form_gozaresh.ShowDialog()
        End If
        If Trim(ComboBoxEx1.Text) = Trim(ComboItem3.Text) Then
            Dim frm_rpt As New sabte_boodjeye_mosavab
            chap_samat = True
            rep_set.seting(frm_rpt)
            frm_rpt.SetParameterValue("tarikh", date_roze)
            frm_rpt.SetParameterValue("name_sh", Trim(name_shercat))
            frm_rpt.SetParameterValue("name_hesab", Trim(Me.ComboBoxEx1.Text))
            frm_rpt.SetParameterValue("daramad", CDec(Replace(TextBoxX3.Text, ",", "")))
            frm_rpt.SetParameterValue("hazene", CDec(Replace(TextBoxX1.Text, ",", "")))
            frm_rpt.SetParameterValue("tafazol", CDec(Replace(TextBoxX2.Text, ",", "")))

            frm_rpt.RecordSelectionFormula = "{boje_kol.salmali}=" & Trim(id_salmali.ToString) & "and {boje_kol.code_g}=8 and {boje_kol.code_k}=2 and  (isnull({boje_kol.fahal})=true or {boje_kol.fahal}=false) and {boje_kol.code_a}='" & code_a & "' and {boje_kol.code_sh}='" & code_sh & "' and {boje_kol.code_b}='" & code_b & "' and {boje_kol.code_da}='" & code_da & "' and {boje_kol.code_dy}='" & code_dy & "' "
            Form_gozaresh.CrystalReportViewer1.ReportSource = frm_rpt
            Form_gozaresh.ShowDialog()
        End If
        If Trim(ComboBoxEx1.Text) = Trim(ComboItem4.Text) Then
            Dim frm_rpt As New sabte_boodjeye_mosavab
            chap_samat = True
            rep_set.seting(frm_rpt)
            frm_rpt.SetParameterValue("tarikh", date_roze)
            frm_rpt.SetParameterValue("name_sh", Trim(name_shercat))
            frm_rpt.SetParameterValue("name_hesab", Trim(Me.ComboBoxEx1.Text))
            frm_rpt.SetParameterValue("daramad", CDec(Replace(TextBoxX3.Text, ",", "")))
            frm_rpt.SetParameterValue("hazene", CDec(Replace(TextBoxX1.Text, ",", "")))
            frm_rpt.SetParameterValue("tafazol", CDec(Replace(TextBoxX2.Text, ",", "")))

            frm_rpt.RecordSelectionFormula = "{boje_kol.salmali}=" & Trim(id_salmali.ToString) & "and {boje_kol.code_g}=8 and {boje_kol.code_k}=3  and  (isnull({boje_kol.fahal})=true or {boje_kol.fahal}=false) and {boje_kol.code_a}='" & code_a & "' and {boje_kol.code_sh}='" & code_sh & "' and {boje_kol.code_b}='" & code_b & "' and {boje_kol.code_da}='" & code_da & "' and {boje_kol.code_dy}='" & code_dy & "' "
            Form_gozaresh.CrystalReportViewer1.ReportSource = frm_rpt
            Form_gozaresh.ShowDialog()
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the current cell on close so any edit in progress is ended; errors are ignored.
    ''' </summary>
    Private Sub Form_Sabte_Budge_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form_tarif_hasab modally.
    ''' </summary>
    Private Sub دفترحسابToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles دفترحسابToolStripMenuItem.Click
        Form_tarif_hasab.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens Form_Motamem_Budge modally, ignoring any exception it raises.
    ''' </summary>
    Private Sub بودجهمصوبToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles بودجهمصوبToolStripMenuItem.Click
        Try
            Form_Motamem_Budge.ShowDialog()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same shortcuts as TextBoxX4_KeyUp, plus Delete. Delete sets the combo to ComboItem1's
    ''' caption, and through the combo's TextChanged handler that loads the code_g=7 rows.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEx1.KeyUp
        If e.KeyCode = Keys.Escape Then
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_k()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.Delete Then
            Me.ComboBoxEx1.Text = Trim(ComboItem1.Text)
        End If
        

    End Sub

    ''' <summary>
    ''' Same thousands-separator formatting and zero-to-empty rule as TextBoxX4_TextChanged, here
    ''' for the code_g=8 total.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Trim(Replace(TextBoxX1.Text, ",", "")) = "" Then Exit Sub
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
        If Trim(TextBoxX1.Text) = "0" Then
            TextBoxX1.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Same formatting for the code_g=7 total. An empty box stays empty, and the Clear for a 0
    ''' result ends the chain of events.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxX3.TextChanged
        If Trim(Replace(TextBoxX3.Text, ",", "")) = "" Then Exit Sub
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
        If Trim(TextBoxX3.Text) = "0" Then
            TextBoxX3.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same formatting for the difference. A negative value keeps its minus sign, so -1800 becomes
    ''' -1,800.
    ''' </summary>
    Private Sub TextBoxX2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxX2.TextChanged
        If Trim(Replace(TextBoxX2.Text, ",", "")) = "" Then Exit Sub
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
        If Trim(TextBoxX2.Text) = "0" Then
            TextBoxX2.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Opens the help page under set_data.buffer through the shell; failures such as a missing file
    ''' are ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page487.htm")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles this form's Load. It looks up the Vorod_mali row for the
    ''' current set_data code and ramz, and closes the form when column 9 of that row is False. With
    ''' no matching row, the form stays open.
    ''' </summary>
    Private Sub Form_Tarif_Sharh_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry_sys(" SELECT *  FROM Vorod_mali where code='" & SqlText(set_data.code) & "'  and ramze='" & SqlText(set_data.ramz) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(9) = False Then
                Me.Close()
            End If
        End If
    End Sub

   
End Class
