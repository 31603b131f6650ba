' Checks the item and warehouse codes typed into the invoice grid against the kala and anbar
' tables of the current fiscal year (codesalmali), fills the dependent cells from the matching
' row, and writes the invoice header to factor_forosh1. The test_code_* functions read and write
' DataGridView1.CurrentRow, so the row being edited must be the current row when they are called.
' The functions ending in 1 do the same lookups but show no message boxes. insert_a adds the
' header row only when none exists for the invoice number, and sabt1 then updates that row with
' the full set of header fields, including mande, name_b and code_h. Every query runs on the
' shared connection Form_voroda.con.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text is read as a column ordinal of the matched kala row; that column's value becomes
    ''' the row's cell 7 when cell 7 is still zero.
    ''' </summary>
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox

    Dim anbar As String
    Dim kala As String

    ''' <summary>
    ''' Looks up the item code in cell 1 and returns True only when exactly one kala row matches;
    ''' otherwise the row's item cells are cleared and False is returned.
    ''' </summary>
    Public Function test_code_kala() As Boolean
        Try
            Dim da_kala As New SqlDataAdapter
            Dim ds_kala As New DataSet
            da_kala.SelectCommand = New SqlCommand
            da_kala.SelectCommand.Connection = Form_voroda.con
            ' Every kala row for the year is loaded and matched in memory, because the code typed
            ' into the grid is a concatenation of two columns, not one stored value.
            da_kala.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            da_kala.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da_kala.SelectCommand.CommandType = CommandType.Text
            da_kala.Fill(ds_kala, "kala")
            Dim tf As Integer = 0
            Dim row As Integer
            Dim tedad_tf As Integer = 0
            For i As Integer = 0 To ds_kala.Tables("kala").Rows.Count - 1
                ' A row matches when its trimmed column 0 followed by its trimmed column 1 equals
                ' cell 1; for example, "12" and "034" match a typed "12034". tedad_tf counts the
                ' matches, and row keeps the last match.
                If Trim(Trim(ds_kala.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds_kala.Tables("kala").Rows(i).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString()) Then
                    tf = 1
                    row = i
                    tedad_tf += 1
                End If
            Next
            If tf = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' The current cell's row and column indices are stored in j and k before the row
                ' is cleared.
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                ' Cells 2 and 5 are emptied and cells 1, 9 and 10 are set to zero, so no stale
                ' item data is left in the row.
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0

                Return False
            ElseIf tedad_tf = 1 Then
                ' With a single match, cell 2 takes kala column 2, cell 5 takes column 3, and
                ' cells 9 and 10 take the two code parts.
                DataGridView1.CurrentRow.Cells(2).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(2).ToString())
                DataGridView1.CurrentRow.Cells(5).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(3).ToString())

                DataGridView1.CurrentRow.Cells(9).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(10).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(1).ToString)
                ' Assigning to the function name sets the result without leaving the function, so
                ' the price step below still runs.
                test_code_kala = True
                ' The price is filled only while the user is in the item code column and cell 7
                ' reads as zero, so an empty cell counts as zero and a price already entered is
                ' never overwritten.
                If DataGridView1.CurrentCell.ColumnIndex = 1 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = 0 Then
                    If Trim(TextBox25.Text) <> "" Then
                        Dim colIndex As Integer = CInt(Val(Trim(TextBox25.Text)))
                        ' Thousands separators are removed before Val; if column colIndex holds
                        ' "12,500", cell 7 becomes 12500.
                        DataGridView1.CurrentRow.Cells(7).Value = Val(Replace(Trim(ds_kala.Tables("kala").Rows(row).Item(colIndex).ToString()), ",", ""))
                    End If
                End If

            Else

                ' Several rows share the concatenated code, so the picker form is given an extra
                ' filter on code_k, built from the numeric value of cell 1, before it opens.
                Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString()) & " "
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                test_code_kala = False
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
                ' The picker opens modally after the row has been cleared, and the function has
                ' already set its result to False.
                Form_select_kalaa.ShowDialog()
            End If
            ds_kala = Nothing
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Has no Try block, so a query failure reaches the caller. It returns True and fills cell 4
    ''' only when a warehouse with the code in cell 3 exists for the year.
    ''' </summary>
    Private Function test_code_anbar() As Boolean
        Dim da_anbar As New SqlDataAdapter
        Dim ds_anbar As New DataSet

        da_anbar.SelectCommand = New SqlCommand
        da_anbar.SelectCommand.Connection = Form_voroda.con
        da_anbar.SelectCommand.CommandText = "SELECT * FROM anbar where code=@code and  salmali=@salmali"
        ' The trimmed cell text is passed as it stands; test_code_anbar1 passes it in normalised
        ' numeric form instead.
        da_anbar.SelectCommand.Parameters.AddWithValue("@code", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString()))
        da_anbar.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da_anbar.SelectCommand.CommandType = CommandType.Text
        da_anbar.Fill(ds_anbar, "anbar")
        If ds_anbar.Tables("anbar").Rows.Count < 1 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            DataGridView1.CurrentRow.Cells(3).Value = 0
            DataGridView1.CurrentRow.Cells(4).Value = ""

            Pmsgbox.ShowMessage(1, "انبار موجود نمی باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Return False
        Else
            ' Cell 4 receives column 1 of the first matching warehouse row.
            DataGridView1.CurrentRow.Cells(4).Value = Trim(ds_anbar.Tables("anbar").Rows(0).Item(1).ToString)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Runs the same matching as test_code_kala but shows no message box. Its result is never
    ''' assigned, so it returns False in every case, and only its changes to the row matter.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Try
            Dim da_kala As New SqlDataAdapter
            Dim ds_kala As New DataSet
            da_kala.SelectCommand = New SqlCommand
            da_kala.SelectCommand.Connection = Form_voroda.con
            da_kala.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            da_kala.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da_kala.SelectCommand.CommandType = CommandType.Text
            da_kala.Fill(ds_kala, "kala")
            Dim tf As Integer = 0
            Dim row As Integer
            Dim tedad_tf As Integer = 0
            For i As Integer = 0 To ds_kala.Tables("kala").Rows.Count - 1
                If Trim(Trim(ds_kala.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds_kala.Tables("kala").Rows(i).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString()) Then
                    tf = 1
                    row = i
                    tedad_tf += 1
                End If
            Next
            ' When nothing matches, the row is cleared without any message and without recording j
            ' and k.
            If tf = 0 Then

                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
            ElseIf tedad_tf = 1 Then
                DataGridView1.CurrentRow.Cells(2).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(2).ToString())
                DataGridView1.CurrentRow.Cells(5).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(3).ToString())
                DataGridView1.CurrentRow.Cells(9).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(0).ToString())
                DataGridView1.CurrentRow.Cells(10).Value = Trim(ds_kala.Tables("kala").Rows(row).Item(1).ToString())
                If DataGridView1.CurrentCell.ColumnIndex = 1 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = 0 Then
                    If Trim(TextBox25.Text) <> "" Then
                        Dim colIndex As Integer = CInt(Val(Trim(TextBox25.Text)))
                        DataGridView1.CurrentRow.Cells(7).Value = Val(Replace(Trim(ds_kala.Tables("kala").Rows(row).Item(colIndex).ToString()), ",", ""))
                    End If
                End If
            Else
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
                ' Unlike test_code_kala, this branch leaves Form_select_kalaa.s as it was, so the
                ' picker opens with whatever filter it last received.
                Form_select_kalaa.ShowDialog()
            End If
            ds_kala = Nothing
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Quietly clears cells 3 and 4 when the warehouse does not exist, and changes nothing when it
    ''' does. Its result is never assigned, so it is always False.
    ''' </summary>
    Private Function test_code_anbar1() As Boolean
        Dim da_anbar As New SqlDataAdapter
        Dim ds_anbar As New DataSet

        da_anbar.SelectCommand = New SqlCommand
        da_anbar.SelectCommand.Connection = Form_voroda.con
        da_anbar.SelectCommand.CommandText = "SELECT * FROM anbar where code=@code and  salmali=@salmali"
        ' Val then CStr turns the text into a plain number string, so " 007 " is sent as "7".
        da_anbar.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString()))))
        da_anbar.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da_anbar.SelectCommand.CommandType = CommandType.Text
        da_anbar.Fill(ds_anbar, "anbar")
        If ds_anbar.Tables("anbar").Rows.Count < 1 Then

            DataGridView1.CurrentRow.Cells(3).Value = 0
            DataGridView1.CurrentRow.Cells(4).Value = ""

        Else

        End If
        ds_anbar = Nothing
    End Function

    ''' <summary>
    ''' Saves the header fields into the existing factor_forosh1 row whose code_f_f matches TextBox1
    ''' for the current year. Any exception is reported in a message box.
    ''' </summary>
    Private Sub sabt1()
        Try
            If Trim(TextBox2.Text) <> "" Then
                ' A date is required, and a non-cash invoice must also have its account number in
                ' TextBox7 and its name in TextBox8; a cash invoice (CheckBox1 checked) needs
                ' neither.
                If (Trim(TextBox8.Text) <> "" And Trim(TextBox7.Text) <> "") Or CheckBox1.Checked = True Then
                    Dim CMD1 As SqlCommand
                    CMD1 = New SqlCommand
                    CMD1.Connection = Form_voroda.con

                    CMD1.CommandText = " update factor_forosh1 set date=@date,nagde=@nagde,code1=@code1,code2=@code2,sum_t=@sum_t,sum_k=@sum_k,sharh=@sharh,darsad=@darsad,tachphiph=@tachphiph,mablag_k=@mablag_k,name_m=@name_m,code_b=@code_b,darsad_b=@darsad_b,tachphiph_b=@tachphiph_b,mande=@mande,name_b=@name_b,code_h=@code_h where code_f_f=@code_f_f and salmali=@salmali"
                    CMD1.CommandType = CommandType.Text
                    ' code_f_f and salmali form the WHERE key, so only that invoice's row is
                    ' updated.
                    CMD1.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                    CMD1.Parameters.AddWithValue("@salmali", codesalmali)
                    CMD1.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                    If CheckBox1.Checked = False Then
                        CMD1.Parameters.AddWithValue("@nagde", False)
                    Else
                        CMD1.Parameters.AddWithValue("@nagde", True)
                    End If
                    Dim DA_Moein As New SqlClient.SqlDataAdapter
                    Dim DS_Moein As New DataSet
                    DA_Moein.SelectCommand = New SqlClient.SqlCommand
                    DA_Moein.SelectCommand.Connection = Form_voroda.con
                    DA_Moein.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    ' For a non-cash invoice, the account parts come from TextBox6 and TextBox7.
                    If CheckBox1.Checked = False Then
                        CMD1.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
                        CMD1.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
                    Else
                        ' For a cash invoice, code1 is fixed at 101 and code2 is the default
                        ' account taken from pish_farz.
                        DA_Moein.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where ( code1=101 )  and   salmali=@salmali"
                        DA_Moein.SelectCommand.CommandType = CommandType.Text
                        DA_Moein.Fill(DS_Moein, "pish_farz")
                        CMD1.Parameters.AddWithValue("@code1", 101)
                        ' If pish_farz has no row, the error is swallowed here. The hasab_moein
                        ' lookup further down then fails on the same missing row, and the outer
                        ' handler stops the save.
                        Try
                            CMD1.Parameters.AddWithValue("@code2", Val(DS_Moein.Tables("pish_farz").Rows(0).Item(0).ToString))
                        Catch ex As Exception
                        End Try
                    End If
                    CMD1.Parameters.AddWithValue("@sum_t", Val(TextBox5.Text))
                    CMD1.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
                    CMD1.Parameters.AddWithValue("@sharh", Trim(TextBox17.Text))
                    CMD1.Parameters.AddWithValue("@darsad", TextBox12.Text)
                    CMD1.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
                    CMD1.Parameters.AddWithValue("@mablag_k", Val(Replace(TextBox11.Text, ",", "")))
                    If CheckBox1.Checked = False Then
                        CMD1.Parameters.AddWithValue("@name_m", Trim(TextBox8.Text))
                    Else
                        ' The account name comes from hasab_moein, using the pish_farz code2 value
                        ' that was placed directly into the query text as a number.
                        DA_Moein.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where ( code1=101 ) and code2=" & Val(DS_Moein.Tables("pish_farz").Rows(0).Item(0).ToString) & "  and   salmali=@salmali"
                        DA_Moein.SelectCommand.CommandType = CommandType.Text
                        DA_Moein.Fill(DS_Moein, "pish_farz1")
                        CMD1.Parameters.AddWithValue("@name_m", Trim(DS_Moein.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    End If
                    CMD1.Parameters.AddWithValue("@code_b", Trim(TextBox21.Text))
                    CMD1.Parameters.AddWithValue("@darsad_b", TextBox23.Text)
                    CMD1.Parameters.AddWithValue("@tachphiph_b", Val(Replace(TextBox24.Text, ",", "")))
                    ' mande is taken from the same box as mablag_k, so the stored balance equals
                    ' that amount.
                    CMD1.Parameters.AddWithValue("@mande", Val(Replace(TextBox11.Text, ",", "")))
                    CMD1.Parameters.AddWithValue("@name_b", Trim(TextBox22.Text))
                    If CheckBox1.Checked = False Then
                        ' code_h joins the two code strings before Val, so "101" and "5" give
                        ' 1015.
                        CMD1.Parameters.AddWithValue("@code_h", Val(TextBox6.Text & TextBox7.Text))
                    Else
                        ' Filling the same "pish_farz" table again appends rows, and Rows(0) is
                        ' still the first row fetched, so code_h uses the same code2 value as
                        ' above.
                        DA_Moein.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where ( code1=101 )  and   salmali=@salmali"
                        DA_Moein.SelectCommand.CommandType = CommandType.Text
                        DA_Moein.Fill(DS_Moein, "pish_farz")
                        Try
                            CMD1.Parameters.AddWithValue("@code_h", Val(101 & Trim(DS_Moein.Tables("pish_farz").Rows(0).Item(0).ToString)))
                        Catch ex As Exception
                        End Try
                    End If

                    ' The update runs only after every parameter has been added. An exception
                    ' raised before this point skips it.
                    CMD1.ExecuteNonQuery()
                    DS_Moein = Nothing

                End If
            End If
        Catch ex As Exception
            ' Any failure, including a missing lookup row, ends here with its message shown, and
            ' nothing is written.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub
    ''' <summary>
    ''' Creates the factor_forosh1 header row for the invoice if it does not yet exist, then moves
    ''' the user into the item grid.
    ''' </summary>
    Private Sub insert_a()
        ' TextBox1 must match TextBox27; otherwise an error naming the invoice number is shown and
        ' nothing is inserted.
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim Da_SANAD As New SqlClient.SqlDataAdapter
        Dim DS_SANAD As New DataSet
        Da_SANAD.SelectCommand = New SqlClient.SqlCommand
        Da_SANAD.SelectCommand.Connection = Form_voroda.con
        ' Checks whether a header row already exists for this number and year.
        Da_SANAD.SelectCommand.CommandText = "SELECT code_f_f FROM  factor_forosh1  where code_f_f=@code_f_f and salmali=@salmali"
        Da_SANAD.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
        Da_SANAD.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        Da_SANAD.SelectCommand.CommandType = CommandType.Text
        Da_SANAD.Fill(DS_SANAD, "sanad50")
        ' The insert and the move to the grid happen only when no row was found; an existing
        ' invoice is left untouched.
        If DS_SANAD.Tables("sanad50").Rows.Count < 1 Then
            Dim CMD1 As SqlCommand
            CMD1 = New SqlCommand
            CMD1.Connection = Form_voroda.con
            CMD1.CommandText = "insert into factor_forosh1(salmali,code_f_f,date,nagde,code1,code2,sum_t,sum_k,sharh,darsad,tachphiph,mablag_k,name_m,code_b,darsad_b,tachphiph_b)values(@salmali,@code_f_f,@date,@nagde,@code1,@code2,@sum_t,@sum_k,@sharh,@darsad,@tachphiph,@mablag_k,@name_m,@code_b,@darsad_b,@tachphiph_b)"
            ' The year value here comes from Form_main.TextBox5, while the existence check above
            ' uses codesalmali.
            CMD1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            If Trim(TextBox1.Text) = "" Then
                ' A blank invoice number is replaced by the value that max_code() returns.
                CMD1.Parameters.AddWithValue("@code_f_f", max_code())
            Else
                CMD1.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
            End If
            CMD1.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            If CheckBox1.Checked = False Then
                CMD1.Parameters.AddWithValue("@nagde", False)
            Else
                CMD1.Parameters.AddWithValue("@nagde", True)
            End If
            ' The account always comes from TextBox6 and TextBox7 here, whatever CheckBox1 says.
            ' The cash-account lookup, mande, name_b and code_h are filled only by sabt1.
            CMD1.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
            CMD1.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
            CMD1.Parameters.AddWithValue("@sum_t", Val(TextBox5.Text))
            CMD1.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
            CMD1.Parameters.AddWithValue("@sharh", Trim(TextBox17.Text))
            CMD1.Parameters.AddWithValue("@darsad", TextBox12.Text)
            CMD1.Parameters.AddWithValue("@tachphiph", Val(Replace(TextBox10.Text, ",", "")))
            CMD1.Parameters.AddWithValue("@mablag_k", Val(Replace(TextBox11.Text, ",", "")))
            CMD1.Parameters.AddWithValue("@name_m", Trim(TextBox8.Text))
            CMD1.Parameters.AddWithValue("@code_b", Trim(TextBox21.Text))
            CMD1.Parameters.AddWithValue("@darsad_b", TextBox23.Text)
            CMD1.Parameters.AddWithValue("@tachphiph_b", Val(Replace(TextBox24.Text, ",", "")))
            CMD1.ExecuteNonQuery()
            ' For a generated number, TextBox1 shows the value max_code() returns after the
            ' insert, minus one.
            If Trim(TextBox1.Text) = "" Then
                TextBox1.Text = max_code() - 1
            End If
            ' Selection moves from the first row's cell 0 to its item code cell 1, and the grid
            ' takes focus so entry can start there.
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.Rows(0).Cells(0).Selected = False
                DataGridView1.Rows(0).Cells(1).Selected = True
            End If
            DataGridView1.Focus()

        End If
    End Sub
End Class
