' Shows a customer cheque form for the fiscal year held in codesalmali: four routines each load
' one table for that year into their own grid, number the rows and write the row count and amount
' total into a pair of text boxes. When the form is shown it clears every grid and box, then tries
' to take a per-year edit lock by setting falag_form.chek_moshtary to 1. TextBox14 records whether
' this instance took the lock ("1") or not ("0"). That marker decides whether checkbox column 7 of
' grids 1 to 5 is editable, whether Button1 may toggle those checkboxes, and whether closing the
' form releases the lock. All queries run on the shared connection Form_voroda.con.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataGridView3 from chek_vosoly_moshtary, then puts the row count in TextBox3 and the
    ''' total of grid column 1 in TextBox6.
    ''' </summary>
    Private Sub datag3_show()
        Dim da As New System.Data.SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New System.Data.SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The year filter is passed as a parameter, and date_chek ordering makes the row numbers
        ' follow cheque date.
        da.SelectCommand.CommandText = "SELECT *  FROm chek_vosoly_moshtary where salmali=@salmali order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh2")
        Dim i As Integer
        i = 0
        ' شروع حلقه تا رکورد آخر
        DataGridView3.Rows.Clear()
        ' With zero rows the grid stays cleared, and the count and total below come out as 0.
        If ds.Tables("factor_kh2").Rows.Count > 0 Then
            For i = 0 To ds.Tables("factor_kh2").Rows.Count - 1

                ' Grid cells are positional: cell 0 is the 1-based row number and cell 1 is Val of
                ' field 2, so an empty or null amount becomes 0. Cell 7 is the checkbox, seeded
                ' unchecked. After it come fields 8 to 11, then 18 and 19 ahead of 12 to 17.
                DataGridView3.Rows.Add(i + 1, Val(ds.Tables("factor_kh2").Rows(i).Item(2).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(3).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(4).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(5).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(7).ToString), "false", Trim(ds.Tables("factor_kh2").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(18).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(19).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(13).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(14).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(15).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(16).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(17).ToString))

            Next i

        End If
        ' Any failure in counting or summing is swallowed, which leaves the boxes as they were.
        Try
            TextBox3.Text = DataGridView3.Rows.Count
            Dim sum As Double = 0
            For i = 0 To DataGridView3.Rows.Count - 1
                ' The total adds cell 1 of each row; for example, amounts 1500000 and 2500000 give
                ' 4000000 in TextBox6.
                sum = sum + DataGridView3.Rows(i).Cells(1).Value
            Next i
            TextBox6.Text = sum

            ' CurrentRow is Nothing when the grid is empty, and this inner Try absorbs that case
            ' so no row appears highlighted.
            Try
                DataGridView3.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Same pattern as datag3_show for chek_vagozarshode_moshtary, writing to DataGridView4,
    ''' TextBox7 and TextBox8.
    ''' </summary>
    Private Sub datag4_show()
        Dim da As New System.Data.SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New System.Data.SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *  FROm chek_vagozarshode_moshtary where salmali=@salmali order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh1")
        Dim i As Integer
        i = 0
        ' شروع حلقه تا رکورد آخر
        DataGridView4.Rows.Clear()
        If ds.Tables("factor_kh1").Rows.Count > 0 Then
            For i = 0 To ds.Tables("factor_kh1").Rows.Count - 1
                ' Here the fields map in order: field 2 into cell 1, fields 3 to 7 into cells 2 to
                ' 6, an unchecked cell 7, then fields 8 to 16 into cells 8 to 16.
                DataGridView4.Rows.Add(i + 1, Val(ds.Tables("factor_kh1").Rows(i).Item(2).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(3).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(4).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(5).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(7).ToString), "False", Trim(ds.Tables("factor_kh1").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(13).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(14).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(15).ToString), Trim(ds.Tables("factor_kh1").Rows(i).Item(16).ToString))

            Next i

        End If
        Try
            TextBox7.Text = DataGridView4.Rows.Count
            Dim sum As Double = 0
            For i = 0 To DataGridView4.Rows.Count - 1
                sum = sum + DataGridView4.Rows(i).Cells(1).Value
            Next i
            TextBox8.Text = sum

            Try
                DataGridView4.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
        ds = Nothing
        ' Post-pass over the filled grid: cell 14 holds field 14, and a value of 0 there is shown
        ' as blank rather than "0".
        If DataGridView4.Rows.Count > 0 Then
            For i = 0 To DataGridView4.Rows.Count - 1
                ' Val treats an empty string as 0, so both empty and zero values end up blank.
                If Val(DataGridView4.Rows(i).Cells(14).Value.ToString) = 0 Then
                    DataGridView4.Rows(i).Cells(14).Value = ""
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for chek_bargashty into DataGridView5, with count in TextBox9 and total in
    ''' TextBox10.
    ''' </summary>
    Private Sub datag5_show()
        Dim da As New System.Data.SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New System.Data.SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *  FROm chek_bargashty  where   salmali=@salmali order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh2")
        Dim i As Integer
        i = 0
        ' شروع حلقه تا رکورد آخر
        DataGridView5.Rows.Clear()
        If ds.Tables("factor_kh2").Rows.Count > 0 Then
            For i = 0 To ds.Tables("factor_kh2").Rows.Count - 1

                ' Fields 2 to 20 map in order around the unchecked cell 7, so cell n holds field
                ' n+1 for cells 1 to 6 and field n for cells 8 to 20.
                DataGridView5.Rows.Add(i + 1, Val(ds.Tables("factor_kh2").Rows(i).Item(2).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(3).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(4).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(5).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(7).ToString), "false", Trim(ds.Tables("factor_kh2").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(13).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(14).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(15).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(16).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(17).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(18).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(19).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(20).ToString))

            Next i

        End If
        Try
            TextBox9.Text = DataGridView5.Rows.Count
            Dim sum As Double = 0
            For i = 0 To DataGridView5.Rows.Count - 1
                sum = sum + DataGridView5.Rows(i).Cells(1).Value
            Next i
            TextBox10.Text = sum

            Try
                DataGridView5.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Unlike the other three loaders, failures while filling show the error message instead of
    ''' being dropped, and the row numbers are written in a separate pass after loading.
    ''' </summary>
    Sub datag6_show()

        Try
            ' The grid is cleared first, so a failed query leaves it empty rather than showing
            ' stale rows.
            DataGridView6.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim da As New System.Data.SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New System.Data.SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The whole year's cheques are listed. s1 through s17 hold the printed report's formula
        ' pieces, which are no SQL, so they stay out of this query.
        da.SelectCommand.CommandText = "SELECT *  FROm chek_kol_m  where  salmali=@salmali order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' If Fill fails, the table does not exist and the loop below throws; that error is
        ' swallowed by the surrounding Try.
        Try
            da.Fill(ds, "factor_kh5")
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Dim i As Integer
        Dim v As Double
        Try


            If ds.Tables("factor_kh5").Rows.Count > 0 Then
                For i = 0 To ds.Tables("factor_kh5").Rows.Count - 1
                    ' sita starts as "" for each row, so a status code outside 1..5 shows no
                    ' label.
                    Dim sita As String = ""
                    ' Field 23 is a numeric status code that is turned into a text label for the
                    ' last grid column.
                    v = Val(ds.Tables("factor_kh5").Rows(i).Item(23).ToString)
                    If v = 1 Then
                        sita = "نزد صندوق"
                    ElseIf v = 2 Then
                        sita = "نزد بانک"
                    ElseIf v = 3 Then
                        sita = "واگذار شده"
                    ElseIf v = 4 Then
                        sita = "وصولی"
                    ElseIf v = 5 Then
                        sita = "برگشتی"
                    End If
                    ' Cell 0 starts empty and is numbered later; cell 1 is Val of field 0. Fields
                    ' 1 to 19 fill cells 2 to 20, then field 22, Val of field 20, field 21 and the
                    ' status label.
                    DataGridView6.Rows.Add("", Val(ds.Tables("factor_kh5").Rows(i).Item(0).ToString), Val(ds.Tables("factor_kh5").Rows(i).Item(1).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(2).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(3).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(4).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(5).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(7).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(13).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(14).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(15).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(16).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(17).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(18).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(19).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(22).ToString), Val(ds.Tables("factor_kh5").Rows(i).Item(20).ToString), Trim(ds.Tables("factor_kh5").Rows(i).Item(21).ToString), sita)

                Next i
            End If
        Catch ex As Exception
        End Try

        ' Numbering runs over the grid, not the dataset, so it still covers whatever rows were
        ' added before a failure.
        For i = 0 To DataGridView6.Rows.Count - 1
            DataGridView6.Rows(i).Cells(0).Value = i + 1
        Next
        ds = Nothing

        Try
            TextBox11.Text = DataGridView6.Rows.Count
            Dim sum As Double = 0
            For i = 0 To DataGridView6.Rows.Count - 1
                ' In this grid, cell 1 holds Val of field 0 rather than field 2, so TextBox12
                ' totals that field.
                sum = sum + DataGridView6.Rows(i).Cells(1).Value
            Next i
            TextBox12.Text = sum
            Try
                DataGridView6.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the form is shown: it resets the display, then tries to take the per-year
    ''' edit lock that FormClosed later releases.
    ''' </summary>
    Private Sub Form_chek_moshtary_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try


        Catch ex As Exception
        End Try

        Dim style_number As New DataGridViewCellStyle
        style_number.Alignment = DataGridViewContentAlignment.BottomRight

        ' Every second row of all six grids gets a WhiteSmoke background.
        Dim styleSezMll As New DataGridViewCellStyle
        styleSezMll.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = styleSezMll
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = styleSezMll
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = styleSezMll
        Me.DataGridView4.AlternatingRowsDefaultCellStyle = styleSezMll
        Me.DataGridView5.AlternatingRowsDefaultCellStyle = styleSezMll
        Me.DataGridView6.AlternatingRowsDefaultCellStyle = styleSezMll


        'falag_efzayesh:باز کردن بسته شدن فرم دیگران برای استفاده همزمان
        Me.TabControl1.SelectedTab = Me.TabItem1

        ' Clearing happens before any loading, so each showing starts from empty grids and count
        ' and total boxes.
        Try
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            DataGridView3.Rows.Clear()
            DataGridView4.Rows.Clear()
            DataGridView5.Rows.Clear()
            DataGridView6.Rows.Clear()
        Catch ex As Exception
        End Try

        TextBox5.Clear()
        TextBox4.Clear()
        TextBox1.Clear()
        TextBox2.Clear()

        TextBox7.Clear()
        TextBox8.Clear()

        TextBox3.Clear()
        TextBox6.Clear()
        TextBox9.Clear()
        TextBox10.Clear()

        TextBox11.Clear()
        TextBox12.Clear()

        Try


        Catch ex As Exception

        End Try


        Dim da As New System.Data.SqlClient.SqlDataAdapter
        Dim ds As New DataSet


        da.SelectCommand = New System.Data.SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Reads the year's lock flag; only the first returned row is used.
        da.SelectCommand.CommandText = "SELECT chek_moshtary  FROM  falag_form  where  salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "s")
        ' gotLock stays False unless this instance's own update actually changed the flag.
        Dim gotLock As Boolean = False
        ' A null or empty flag counts as 0 through Val, so a never-set flag is treated as free.
        If Val(Trim(ds.Tables("s").Rows(0).Item(0).ToString)) = 0 Then
            Dim cmd11 As New System.Data.SqlClient.SqlCommand()
            cmd11.Connection = Form_voroda.con
            ' The WHERE clause checks the flag again inside the update, so if two clients both
            ' read 0, only the first update matches a row and the other sees 0 rows affected.
            cmd11.CommandText = " update falag_form set chek_moshtary=1 where  salmali=@salmali and (chek_moshtary is null or chek_moshtary<>1)"
            cmd11.Parameters.AddWithValue("@salmali", codesalmali)
            cmd11.CommandType = CommandType.Text
            ' For example, if another client set the flag between the read and this update,
            ' ExecuteNonQuery returns 0 and this form opens read-only.
            gotLock = cmd11.ExecuteNonQuery() > 0
        End If
        ' With the lock held, column 7 of grids 1 to 5 becomes editable and TextBox14 is set to
        ' "1", the marker that Button1_Click and FormClosed check.
        If gotLock Then
            TextBox1.Text = 1

            DataGridView1.Columns(7).ReadOnly = False
            DataGridView2.Columns(7).ReadOnly = False
            DataGridView3.Columns(7).ReadOnly = False
            DataGridView4.Columns(7).ReadOnly = False
            DataGridView5.Columns(7).ReadOnly = False

            TextBox14.Text = "1"

        Else
            ' Without the lock the user is told that another user has the form open, and the
            ' checkbox columns are locked.
            Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            DataGridView1.Columns(7).ReadOnly = True
            DataGridView2.Columns(7).ReadOnly = True
            DataGridView3.Columns(7).ReadOnly = True
            DataGridView4.Columns(7).ReadOnly = True
            DataGridView5.Columns(7).ReadOnly = True

            ' The "0" marker stops this instance from toggling checkboxes or clearing the other
            ' holder's flag on close.
            TextBox14.Text = "0"
        End If
        ds = Nothing
        'falag_efzayesh:باز کردن بسته شدن فرم دیگران برای استفاده همزمان

        Me.Focus()
        ' Focus goes to DataGridView1 so the keyboard starts in the first grid.
        Me.ActiveControl = DataGridView1

    End Sub

    ''' <summary>
    ''' Releases the edit lock, but only if this instance took it in the Shown handler.
    ''' </summary>
    Private Sub Form_chek_moshtary_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Instances that opened read-only skip this block, so they never reset a flag held by
        ' another client.
        If Trim(TextBox14.Text) = "1" Then

            Dim da As New System.Data.SqlClient.SqlDataAdapter
            Dim ds As New DataSet

            da.SelectCommand = New System.Data.SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT chek_moshtary  FROM  falag_form  where  salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "s")
            ' The flag is read again and reset only if it is still 1; a flag that is already 0 is
            ' left unchanged.
            If Val(Trim(ds.Tables("s").Rows(0).Item(0).ToString)) = 1 Then
                TextBox1.Text = 1
                Dim cmd11 As New System.Data.SqlClient.SqlCommand()
                cmd11.Connection = Form_voroda.con
                cmd11.CommandText = " update falag_form set chek_moshtary=0 where  salmali=@salmali"
                cmd11.Parameters.AddWithValue("@salmali", codesalmali)
                cmd11.CommandType = CommandType.Text
                cmd11.ExecuteNonQuery()

            End If
            ds = Nothing
        End If

        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggles every checkbox in column 7 of DataGridView1 together, and only while this form holds
    ''' the edit lock.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox14.Text) = "1" Then
            Try
                ' The first row's checkbox decides the direction: if it is unchecked, all rows
                ' become checked, otherwise all become unchecked. On an empty grid, Rows(0)
                ' throws, the exception is swallowed, and nothing changes.
                If DataGridView1.Rows(0).Cells(7).Value = False Then
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        DataGridView1.Rows(i).Cells(7).Value = True
                    Next
                Else
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        DataGridView1.Rows(i).Cells(7).Value = False
                    Next
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub


End Class
