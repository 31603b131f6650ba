' Keeps rows of the amzakonadegan table for the scope given by set_data's five codes (code_a,
' code_sh, code_b, code_da, code_dy), driven from the form's toolbar. Saving checks the inputs and
' the date range, refuses a range that overlaps another row with the same amzakonade value, and
' asks for confirmation. It then inserts or updates by code, either in the current scope or, with
' CheckBox14 ticked, in every dehyari scope flagged sabt='1'. Deleting first checks that the code
' exists in the current scope, and both actions end with reset. Grid handlers copy the chosen code
' into t1 and limit typing in DataGridView3's numeric columns; Option Compare Text makes string
' comparisons here textual rather than binary.
Option Compare Text
Imports System.Math
Imports System.Data.SqlClient
Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every input in order and stops at the first failure, focusing the offending control.
    ''' Nothing is written until both overlap queries return no rows and the user confirms.
    ''' </summary>
    Private Sub sabt()
        ' The toolbar buttons fire on any tab, so saving only goes ahead while the TabItem2 page
        ' is showing.
        If TabControl1.SelectedTab.Name <> "TabItem2" Then
            Exit Sub
        End If
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If
        If Trim(t2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سمت را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t2.Focus()
            Exit Sub
        End If
        If Trim(t3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام  را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t3.Focus()
            Exit Sub
        End If

        ' Only the converted value from tabdil is checked with IsDate. The trimmed text as typed
        ' is what gets stored in date_as and date_ta.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(t4.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t4.Focus()
            Exit Sub
        End If
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(t5.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ تا) را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t5.Focus()
            Exit Sub
        End If
        ' This is a string comparison, not a date comparison. It only matches calendar order when
        ' both dates share one zero-padded layout, for example "1402/01/05" < "1402/02/01".
        If Trim(t5.Text) < Trim(t4.Text) Then
            Pmsgbox.ShowMessage(1, "تاریخ تا) از (تاریخ از) کوچکتر می باشد)", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t5.Focus()
            Exit Sub
        End If
        Dim dtab_1 As New DataTable
        ' Single quotes are doubled so the dates can sit inside the quoted literals of the
        ' concatenated overlap queries.
        Dim sqlDateAs As String = Replace(Trim(t4.Text), "'", "''")
        Dim sqlDateTa As String = Replace(Trim(t5.Text), "'", "''")
        ' Finds rows whose [date_as, date_ta] range meets the new one. The second clause drops
        ' ranges that end entirely before the new start, and the third drops ranges that start
        ' entirely after it. Touching endpoints count as a conflict: an existing range ending
        ' 1401/12/29 blocks a new range starting 1401/12/29. code<>Val(t1.Text) keeps the record
        ' being edited from clashing with itself.
        dtab_1 = objDbfunctions.FunQry(" select date_as,date_ta from amzakonadegan where (('" & sqlDateTa & "' >= date_as or  '" & sqlDateAs & "'<= date_ta) and (not('" & sqlDateAs & "' < date_as and '" & sqlDateAs & "'<  date_ta  and '" & sqlDateTa & "' < date_as and '" & sqlDateTa & "'<  date_ta)) and (not('" & sqlDateAs & "' > date_as and '" & sqlDateAs & "'>  date_ta  and '" & sqlDateTa & "' > date_as and '" & sqlDateTa & "'>  date_ta))) and code<>" & Val(t1.Text) & " and  amzakonade='" & Replace(Trim(ComboBox3.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtab_1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده سالهای قبل می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t4.Focus()
            Exit Sub
        End If
        ' Runs the same overlap query again, but passes amzakonade as an N'' Unicode literal. This
        ' catches matches stored as Unicode text.
        dtab_1 = objDbfunctions.FunQry(" select date_as,date_ta from amzakonadegan where (('" & sqlDateTa & "' >= date_as or  '" & sqlDateAs & "'<= date_ta) and (not('" & sqlDateAs & "' < date_as and '" & sqlDateAs & "'<  date_ta  and '" & sqlDateTa & "' < date_as and '" & sqlDateTa & "'<  date_ta)) and (not('" & sqlDateAs & "' > date_as and '" & sqlDateAs & "'>  date_ta  and '" & sqlDateTa & "' > date_as and '" & sqlDateTa & "'>  date_ta))) and code<>" & Val(t1.Text) & " and  amzakonade=N'" & Replace(Trim(ComboBox3.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtab_1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده سالهای قبل می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t4.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' Unchecked, the save goes only to the current set_data scope. Checked, it goes to each
        ' dehyari scope flagged sabt='1'.
        If CheckBox14.Checked = False Then
            ' Whether a row with this code exists in the scope decides between INSERT and UPDATE.
            ' The result goes into the dtab field, which del also reuses.
            dtab = objDbfunctions.FunQry(" SELECT *  from amzakonadegan  where code ='" & Val(t1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim cmd As New SqlCommand
            Dim con As SqlConnection = ClsFunction.setcon
            cmd.Connection = con
            If dtab.Rows.Count < 1 Then
                ' Only the insert path supplies code as a new column value. The update path uses
                ' code with the five scope codes purely to locate the row.
                cmd.CommandText = "insert into amzakonadegan (code,amzakonade,semat,name,date_as,date_ta,code_a,code_sh,code_b,code_da,code_dy,AsKarbar,AsEmza)values(@code,@amzakonade,@semat,@name,@date_as,@date_ta,@code_a,@code_sh,@code_b,@code_da,@code_dy,@AsKarbar,@AsEmza)"
                cmd.Parameters.AddWithValue("@code", Trim(t1.Text))
            Else
                cmd.CommandText = " update amzakonadegan set amzakonade=@amzakonade,semat=@semat,name=@name,date_as=@date_as,date_ta=@date_ta,AsKarbar=@AsKarbar,AsEmza=@AsEmza where code=@code and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                cmd.Parameters.AddWithValue("@code", t1.Text)
                cmd.CommandType = CommandType.Text

            End If
            cmd.Parameters.AddWithValue("@amzakonade", Trim(ComboBox3.Text))
            cmd.Parameters.AddWithValue("@semat", Trim(t2.Text))
            cmd.Parameters.AddWithValue("@name", Trim(t3.Text))
            cmd.Parameters.AddWithValue("@date_as", Trim(t4.Text))
            cmd.Parameters.AddWithValue("@date_ta", Trim(t5.Text))
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

            ' AsKarbar takes the checkbox's Boolean. AsEmza takes ComboBox16's SelectedIndex,
            ' which WinForms sets to -1 when nothing is selected.
            cmd.Parameters.AddWithValue("@AsKarbar", Ch_1.Checked)
            cmd.Parameters.AddWithValue("@AsEmza", ComboBox16.SelectedIndex)

            cmd.ExecuteNonQuery()
            reset()
        Else

            Dim dtab1 As New DataTable
            ' Each returned row supplies the five scope codes for one save. If no rows come back,
            ' nothing is written, but reset at the end still runs.
            dtab1 = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari where sabt='1' ", ClsFunction.DataType.DataTable)
            If dtab1.Rows.Count > 0 Then
                For i As Integer = 0 To dtab1.Rows.Count - 1
                    ' The insert-or-update choice is made per scope, so one code can be inserted
                    ' in some scopes and updated in others. Each pass builds a fresh SqlCommand,
                    ' so parameters never carry over between scopes.
                    dtab = objDbfunctions.FunQry(" SELECT *  from amzakonadegan  where code ='" & Val(t1.Text) & "' and code_a='" & dtab1.Rows(i).Item(0).ToString.Trim & "'  and code_sh='" & dtab1.Rows(i).Item(1).ToString.Trim & "' and code_b='" & dtab1.Rows(i).Item(2).ToString.Trim & "' and code_da='" & dtab1.Rows(i).Item(3).ToString.Trim & "' and code_dy='" & dtab1.Rows(i).Item(4).ToString.Trim & "'", ClsFunction.DataType.DataTable)
                    Dim cmd As New SqlCommand
                    Dim con As SqlConnection = ClsFunction.setcon
                    cmd.Connection = con
                    If dtab.Rows.Count < 1 Then
                        cmd.CommandText = "insert into amzakonadegan (code,amzakonade,semat,name,date_as,date_ta,code_a,code_sh,code_b,code_da,code_dy,AsKarbar,AsEmza)values(@code,@amzakonade,@semat,@name,@date_as,@date_ta,@code_a,@code_sh,@code_b,@code_da,@code_dy,@AsKarbar,@AsEmza)"
                        cmd.Parameters.AddWithValue("@code", Trim(t1.Text))
                    Else
                        cmd.CommandText = " update amzakonadegan set amzakonade=@amzakonade,semat=@semat,name=@name,date_as=@date_as,date_ta=@date_ta,AsKarbar=@AsKarbar,AsEmza=@AsEmza where code=@code and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                        cmd.Parameters.AddWithValue("@code", t1.Text)
                        cmd.CommandType = CommandType.Text

                    End If
                    cmd.Parameters.AddWithValue("@amzakonade", Trim(ComboBox3.Text))
                    cmd.Parameters.AddWithValue("@semat", Trim(t2.Text))
                    cmd.Parameters.AddWithValue("@name", Trim(t3.Text))
                    cmd.Parameters.AddWithValue("@date_as", Trim(t4.Text))
                    cmd.Parameters.AddWithValue("@date_ta", Trim(t5.Text))

                    cmd.Parameters.AddWithValue("@code_a", dtab1.Rows(i).Item(0).ToString.Trim)
                    cmd.Parameters.AddWithValue("@code_sh", dtab1.Rows(i).Item(1).ToString.Trim)
                    cmd.Parameters.AddWithValue("@code_b", dtab1.Rows(i).Item(2).ToString.Trim)
                    cmd.Parameters.AddWithValue("@code_da", dtab1.Rows(i).Item(3).ToString.Trim)
                    cmd.Parameters.AddWithValue("@code_dy", dtab1.Rows(i).Item(4).ToString.Trim)

                    cmd.Parameters.AddWithValue("@AsKarbar", Ch_1.Checked)
                    cmd.Parameters.AddWithValue("@AsEmza", ComboBox16.SelectedIndex)

                    cmd.ExecuteNonQuery()

                Next

            End If
            reset()
        End If
    End Sub

    ''' <summary>
    ''' Deletes only within the current set_data scope. Copies of the same code saved into other
    ''' scopes are left alone.
    ''' </summary>
    Private Sub del()
        If TabControl1.SelectedTab.Name <> "TabItem2" Then Exit Sub
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد شرح را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If
        ' The existence check comes before the confirmation prompt, so the user is never asked to
        ' delete a code that has no row.
        dtab = objDbfunctions.FunQry("SELECT code  from amzakonadegan  where code ='" & Replace(Trim(t1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد شرح " & t1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & t1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' The DELETE runs through FunQry, and its returned table is ignored.
        objDbfunctions.FunQry(" delete from amzakonadegan where   code='" & Replace(Trim(t1.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        reset()

    End Sub
    ''' <summary>
    ''' Entering any cell copies the row's first cell into t1 through Val, so "12abc" becomes 12.
    ''' Any exception, such as no current row, is swallowed.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            t1.Text = Val(DataGridView2.CurrentRow.Cells(0).Value)
            DataGridView2.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>
    ''' Every typed character is discarded. ComboBox3 can only change through its list, which keeps
    ''' amzakonade limited to the offered entries.
    ''' </summary>
    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBox3.KeyPress
        e.KeyChar = Chr(0)
        e.Handled = True
    End Sub


    ''' <summary>
    ''' The message and CancelEdit sit in separate Try blocks, so a failure showing the message
    ''' still lets the cell return to its value from before the edit.
    ''' </summary>
    Private Sub DataGridView3_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView3.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Catch ex As Exception
        End Try
        Try
            DataGridView3.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub



    ''' <summary>
    ''' In columns 0, 1 and 3, only Enter (13), Backspace (8) and characters that IsNumeric accepts
    ''' reach the cell. Everything else is marked handled and dropped.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If DataGridView3.CurrentCell.ColumnIndex = 0 Or DataGridView3.CurrentCell.ColumnIndex = 1 Or DataGridView3.CurrentCell.ColumnIndex = 3 Then
            If (Asc(e.KeyChar) <> 13) AndAlso Asc(e.KeyChar) <> 8 AndAlso Not _
                      IsNumeric(e.KeyChar) Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' DataGridView reuses its editing control across cells. Removing validatecell before adding it
    ''' keeps the handler from stacking, and removing a handler that isn't attached does nothing.
    ''' </summary>
    Private Sub DataGridView3_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView3.EditingControlShowing
        If DataGridView3.CurrentCell.ColumnIndex = 0 Or DataGridView3.CurrentCell.ColumnIndex = 1 Or DataGridView3.CurrentCell.ColumnIndex = 3 Then

            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            ' Detaching here stops the same reused control from still filtering keys when it is
            ' editing a column other than 0, 1 or 3.
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If
    End Sub
End Class
