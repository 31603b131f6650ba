' Loads and saves one payment record for the current `codesalmali`, keyed by the number in
' TextBox1. The header row comes from pardakht1 into text boxes, and detail rows come from
' pardakht2 and pardakht3 into DataGridView2 and DataGridView1. Every query goes through the
' shared connection `Form_voroda.con`. Each grid loader first rewrites the stored "r" values to
' 1..n in sorted order and then reads the table again, so the grids show the renumbered values. A
' timer keeps the total refreshed through `sum_show` and decides whether TextBox1 may be edited.
' `sabt11` writes the header boxes back to pardakht1, and several amount boxes regroup their
' digits as they change.
Imports Fensaro
Partial Public Class Form_pardakhta
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' On every tick the total is recomputed first. TextBox1 is then locked only when TextBox10 is
    ''' empty and both TextBox1 and TextBox4 hold text; if any one of those three tests passes, it
    ''' stays editable. For example, TextBox10 "", TextBox1 "15" and TextBox4 "2,000" gives False.
    ''' </summary>
    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        sum_show()

        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' Fills the header boxes from the first pardakht1 row matching TextBox1 and `codesalmali`, or
    ''' calls `ne1` when no row matches. Any later matching rows are ignored.
    ''' </summary>
    Private Sub factor_forosh1_show()

        Dim apt As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        apt.SelectCommand = New SqlClient.SqlCommand
        apt.SelectCommand.Connection = Form_voroda.con
        apt.SelectCommand.CommandText = "SELECT * FROM  pardakht1 where code_p=@code_p and salmali=@salmali"
        ' `Val` keeps only the leading number, so "12abc" is sent as "12" and an empty box is sent
        ' as "0".
        apt.SelectCommand.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
        ' When `codesalmali` is Nothing, an empty string is sent instead, so the parameter always
        ' has a value.
        apt.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        apt.SelectCommand.CommandType = CommandType.Text
        apt.Fill(ds, "factor_forosh1")
        If ds.Tables("factor_forosh1").Rows.Count > 0 Then
            ' These two boxes are cleared before the new values go in.
            TextBox7.Clear()
            TextBox6.Clear()

            ' Columns are read by position (2 to 7, then 10, 11, 18, 19) from `SELECT *`. The
            ' mapping therefore depends on the table's column order.
            TextBox2.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(2).ToString)

            TextBox9.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(3).ToString)
            TextBox7.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(4).ToString)

            TextBox11.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(5).ToString)
            TextBox8.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(6).ToString)

            TextBox12.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(7).ToString)
            TextBox13.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(10).ToString)
            TextBox10.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(11).ToString)
            TextBox18.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(18).ToString)
            TextBox24.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(19).ToString)

        Else
            ' Reached only when no pardakht1 row exists for this number and `codesalmali`.
            ne1()
        End If
        ds = Nothing

    End Sub
    ''' <summary>
    ''' Rebinds DataGridView2 to the pardakht2 rows of the current number, after making their "r"
    ''' values a gapless sequence starting at 1.
    ''' </summary>
    Private Sub db_show()
        Try
            ' Commits any cell being edited before the grid is unbound. If that throws, the whole
            ' refresh is abandoned.
            DataGridView2.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView2.DataSource = Nothing
        Dim apt As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        apt.SelectCommand = New SqlClient.SqlCommand
        apt.SelectCommand.Connection = Form_voroda.con
        apt.SelectCommand.CommandText = "SELECT * FROM  pardakht2 where code_p=@code_p and salmali=@salmali"
        apt.SelectCommand.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
        apt.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        apt.SelectCommand.CommandType = CommandType.Text
        apt.Fill(ds, "factor_kh22")
        Dim dv As DataView
        DataGridView2.AutoGenerateColumns = False

        dv = New DataView(ds.Tables("factor_kh22"))

        ' Sorting by "r" makes the loop below visit rows in their current order, so the
        ' renumbering keeps that order.
        dv.Sort = "r"
        DataGridView2.DataSource = dv

        DataGridView2.Columns(0).DataPropertyName = "r"

        If DataGridView2.Rows.Count > 0 Then
            ' Each row is written as i + 1, matched on its old "r". Stored values 2, 5, 9 become
            ' 1, 2, 3. The `code_p` and `salmali` conditions limit each update to this record's
            ' rows.
            For i As Integer = 0 To DataGridView2.Rows.Count - 1

                Dim SCmd As New SqlClient.SqlCommand
                SCmd.Connection = Form_voroda.con
                SCmd.CommandText = " update pardakht2 set r=@r  where code_p=@code_p and salmali=@salmali and r=@r_old"
                SCmd.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
                SCmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                ' The old value is read back from the bound cell and passed through `Val`, so the
                ' text "5" matches r = 5.
                SCmd.Parameters.AddWithValue("@r_old", Val(DataGridView2.Rows(i).Cells(0).Value.ToString))
                SCmd.CommandType = CommandType.Text
                SCmd.Parameters.AddWithValue("@r", i + 1)
                SCmd.ExecuteNonQuery()
            Next
        End If

        ' A second fill into a new table name reads the renumbered rows from the database. The
        ' adapter's parameters from the first fill are reused unchanged.
        apt.SelectCommand.CommandText = "SELECT * FROM  pardakht2 where code_p=@code_p and salmali=@salmali"
        apt.SelectCommand.CommandType = CommandType.Text
        apt.Fill(ds, "factor_forosh2")
        DataGridView2.AutoGenerateColumns = False

        Dim dv1 As DataView
        dv1 = New DataView(ds.Tables("factor_forosh2"))

        dv1.Sort = "r"

        DataGridView2.DataSource = dv1

        ' Binding is by column index, so the grid's designer column order must match these field
        ' names.
        DataGridView2.Columns(0).DataPropertyName = "r"
        DataGridView2.Columns(3).DataPropertyName = "mab_chek"
        DataGridView2.Columns(4).DataPropertyName = "sh_chek"
        DataGridView2.Columns(5).DataPropertyName = "date_chek"
        DataGridView2.Columns(1).DataPropertyName = "code_bank"
        DataGridView2.Columns(2).DataPropertyName = "name_bank"
        DataGridView2.Columns(6).DataPropertyName = "code_chek"


        ' Clears the selection on the first cell, which the grid gives by default after binding.
        If DataGridView2.RowCount > 0 Then
            DataGridView2.Rows(0).Cells(0).Selected = False
        End If
        ' With no detail rows the grid is left unbound rather than showing an empty view.
        If ds.Tables("factor_forosh2").Rows.Count < 1 Then
            DataGridView2.DataSource = Nothing
        End If
        ds = Nothing

    End Sub

    ''' <summary>
    ''' Does the same load, renumber and reload for pardakht3 into DataGridView1. Any exception
    ''' after the first step is swallowed, which can leave the grid unbound. Unlike `db_show`, an
    ''' empty result stays bound.
    ''' </summary>
    Sub db1_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        Try

            DataGridView1.DataSource = Nothing
            Dim apt As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            apt.SelectCommand = New SqlClient.SqlCommand
            apt.SelectCommand.Connection = Form_voroda.con
            apt.SelectCommand.CommandText = "SELECT * FROM  pardakht3 where code_p=@code_p and salmali=@salmali"
            apt.SelectCommand.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
            apt.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            apt.SelectCommand.CommandType = CommandType.Text
            ' The two fills use different table names, "factor_kh26" and then "factor_kh22", so
            ' the second read does not merge into the first table.
            apt.Fill(ds, "factor_kh26")
            DataGridView1.AutoGenerateColumns = False

            Dim dv As DataView
            dv = New DataView(ds.Tables("factor_kh26"))

            dv.Sort = "r"

            DataGridView1.DataSource = dv

            DataGridView1.Columns(0).DataPropertyName = "r"


            If DataGridView1.Rows.Count > 0 Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1

                    Dim SCmd As New SqlClient.SqlCommand
                    SCmd.Connection = Form_voroda.con
                    SCmd.CommandText = " update pardakht3 set r=@r  where code_p=@code_p and salmali=@salmali and r=@r_old"
                    SCmd.Parameters.AddWithValue("@code_p", CStr(Val(TextBox1.Text)))
                    SCmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    ' Same renumbering as `db_show`: a row stored with r = 4 in third position
                    ' becomes 3.
                    SCmd.Parameters.AddWithValue("@r_old", Val(DataGridView1.Rows(i).Cells(0).Value.ToString))
                    SCmd.CommandType = CommandType.Text
                    SCmd.Parameters.AddWithValue("@r", i + 1)
                    SCmd.ExecuteNonQuery()
                Next
            End If

            apt.SelectCommand.CommandText = "SELECT * FROM  pardakht3 where code_p=@code_p and salmali=@salmali"
            apt.SelectCommand.CommandType = CommandType.Text
            apt.Fill(ds, "factor_kh22")
            DataGridView1.AutoGenerateColumns = False

            Dim dv1 As DataView
            dv1 = New DataView(ds.Tables("factor_kh22"))

            dv1.Sort = "r"

            DataGridView1.DataSource = dv1

            ' Fifteen columns are bound by index, from 0 to 14. Adding or moving designer columns
            ' changes which field each one shows.
            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "mab_chek"
            DataGridView1.Columns(2).DataPropertyName = "sh_chek"
            DataGridView1.Columns(3).DataPropertyName = "date_chek"
            DataGridView1.Columns(4).DataPropertyName = "sh_jari"
            DataGridView1.Columns(5).DataPropertyName = "name_bank"
            DataGridView1.Columns(6).DataPropertyName = "code_pay"
            DataGridView1.Columns(7).DataPropertyName = "name_pay"
            DataGridView1.Columns(8).DataPropertyName = "entakhab"
            DataGridView1.Columns(9).DataPropertyName = "code_chek"
            DataGridView1.Columns(10).DataPropertyName = "date_daryaft"
            DataGridView1.Columns(11).DataPropertyName = "daryaft"
            DataGridView1.Columns(12).DataPropertyName = "sanad_daryaft"
            DataGridView1.Columns(13).DataPropertyName = "code_daryaft"
            DataGridView1.Columns(14).DataPropertyName = "name_daryaft"


            ds = Nothing


            If DataGridView1.RowCount > 0 Then
                DataGridView1.Rows(0).Cells(0).Selected = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Steps to the next saved number above the current one in pardakht1. It does this only under
    ''' the same condition the timer uses to keep TextBox1 editable.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Pending grid edits are committed. A failure here is ignored and navigation
            ' continues.
            DataGridView2.EndEdit()
        Catch ex As Exception
        End Try
        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then
            Dim apt As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            apt.SelectCommand = New SqlClient.SqlCommand
            apt.SelectCommand.Connection = Form_voroda.con
            ' With TextBox1 empty, the search starts after the value returned by `max_code()`.
            ' Otherwise it starts after the number shown.
            If Trim(TextBox1.Text) = "" Then
                apt.SelectCommand.CommandText = "SELECT min(code_p)  FROM  pardakht1  where  code_p > @code_p and salmali=@salmali"
                apt.SelectCommand.Parameters.AddWithValue("@code_p", CStr(max_code()))
            Else
                apt.SelectCommand.CommandText = "SELECT min(code_p)  FROM  pardakht1  where  code_p > @code_p and salmali=@salmali"
                apt.SelectCommand.Parameters.AddWithValue("@code_p", Val(TextBox1.Text))
            End If
            apt.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            apt.SelectCommand.CommandType = CommandType.Text
            apt.Fill(ds, "factor_forosh1")
            ' `MIN` over no rows still returns one row holding NULL, so with no higher number
            ' TextBox1 is left unchanged. For example, with codes 3, 7 and 9 stored and 7 shown,
            ' the box becomes 9; with 9 shown, it stays 9.
            If Not IsDBNull(ds.Tables("factor_forosh1").Rows(0).Item(0)) Then
                TextBox1.Text = ds.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            ds = Nothing

        Else
            ' Otherwise a right-aligned message built around the number in TextBox1 is shown
            ' through `Pmsgbox`, and nothing is loaded.
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    ''' <summary>
    ''' Updates the existing pardakht1 header row; no insert happens here. It runs only when
    ''' TextBox2, TextBox1 and TextBox8 all hold text. Any database error is swallowed silently.
    ''' </summary>
    Private Sub sabt11()
        Try
            If Trim(TextBox2.Text) <> "" Then
                If Trim(TextBox1.Text) <> "" And Trim(TextBox8.Text) <> "" Then
                    Dim SCmd As New SqlClient.SqlCommand
                    SCmd.Connection = Form_voroda.con
                    SCmd.CommandText = " update pardakht1 set date=@date,code_k_d=@code_k_d,code_m_d=@code_m_d,code_k_p=@code_k_p,code_m_p=@code_m_p,vaghe_nagde=@vaghe_nagde,chek_shercat=@chek_shercat,chek_moshtary=@chek_moshtary,sharh=@sharh,sum=@sum,code_dar=@code_dar,code_pay=@code_pay where code_p=@code_p and salmali=@salmali"
                    ' The row is located by the number in TextBox22, not TextBox1.
                    SCmd.Parameters.AddWithValue("@code_p", Val(TextBox22.Text))
                    SCmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    SCmd.CommandType = CommandType.Text
                    SCmd.Parameters.AddWithValue("@date", TextBox2.Text)
                    SCmd.Parameters.AddWithValue("@code_k_d", Val(TextBox9.Text))
                    SCmd.Parameters.AddWithValue("@code_m_d", Val(TextBox7.Text))
                    SCmd.Parameters.AddWithValue("@code_k_p", Val(TextBox11.Text))
                    SCmd.Parameters.AddWithValue("@code_m_p", Val(TextBox8.Text))
                    ' Grouping commas are stripped before `Val`, so "1,250,000" is saved as
                    ' 1250000 instead of 1.
                    SCmd.Parameters.AddWithValue("@vaghe_nagde", Val(Replace(Me.TextBox12.Text, ",", "")))
                    ' Both flags are written as True on every save, whatever their stored values
                    ' were.
                    SCmd.Parameters.AddWithValue("@chek_shercat", True)
                    SCmd.Parameters.AddWithValue("@chek_moshtary", True)
                    SCmd.Parameters.AddWithValue("@sharh", TextBox13.Text)
                    SCmd.Parameters.AddWithValue("@sum", Val(Replace(Me.TextBox4.Text, ",", "")))
                    ' The two codes are joined as text, not added: TextBox9 "12" and TextBox7
                    ' "045" give "12045". `code_pay` is built the same way.
                    SCmd.Parameters.AddWithValue("@code_dar", Trim(TextBox9.Text) & Trim(TextBox7.Text))
                    SCmd.Parameters.AddWithValue("@code_pay", Trim(TextBox11.Text) & Trim(TextBox8.Text))
                    SCmd.ExecuteNonQuery()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub


    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        ' Commas are removed, the number is re-read and grouped again, so typing 1234567 shows
        ' "1,234,567". With this pattern a value of 0 shows as an empty box. The box is left as
        ' typed while it holds a ".", so the digits after it are not run into the whole part.
        If InStr(Me.TextBox12.Text, ".") > 0 Then Exit Sub
        TextBox12.Text = Format(Val(Replace(Me.TextBox12.Text, ",", "")), "###,###,###,###,###,###")
        TextBox12.SelectionStart = Len(Me.TextBox12.Text)
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        ' Regroups on every change, with no early exit for "." as in TextBox12. Setting `Text`
        ' raises this event again, but the second pass produces the same string. Moving the caret
        ' to the end keeps typing at the right.
        TextBox17.Text = Format(Val(Replace(Me.TextBox17.Text, ",", "")), "###,###,###,###,###,###")
        TextBox17.SelectionStart = Len(Me.TextBox17.Text)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Same regrouping as TextBox17. Because `Val` stops at the first non-digit, "12a3" becomes
        ' "12".
        TextBox5.Text = Format(Val(Replace(Me.TextBox5.Text, ",", "")), "###,###,###,###,###,###")
        TextBox5.SelectionStart = Len(Me.TextBox5.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' TextBox4 is regrouped the same way. Its text is also tested by the timer and by
        ' `Button5_Click`, and `sabt11` saves it as the sum after stripping commas.
        TextBox4.Text = Format(Val(Replace(Me.TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(Me.TextBox4.Text)
    End Sub

End Class
