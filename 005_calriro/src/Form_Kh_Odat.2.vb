' Event handlers for this form's editing screen. They lock grid cells, keep a second grid scrolled
' in step with the first, and reformat and filter typed text. They also move focus between text
' boxes on Enter and arrow keys, and check the date in t2 against the fiscal-year row in sal_mali
' and against neighbouring records in odat_chek_dayafti1. Every query is scoped by the same six
' set_data values (id_salmali, code_a, code_sh, code_b, code_da, code_dy). A positive value in t3
' drives several controls: column 7, c1, r1 and r2. Text comparison mode also governs the string
' range check in date1.
Option Compare Text
Imports Fensaro

Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Partial Public Class Form_Kh_Odat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On entering any cell, re-applies per-row locks so only column 7 can ever be edited, and only
    ''' while t3 holds no positive number. Any exception, such as when CurrentRow is Nothing, is
    ''' swallowed and leaves the locks unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter


        Try


            ' Val reads only the leading numeric part, so "5x" gives 5 and locks column 7, while
            ' empty text or "abc" gives 0 and unlocks it.
            If Val(t3.Text) > 0 Then
                DataGridView1.CurrentRow.Cells(7).ReadOnly = True
            Else
                DataGridView1.CurrentRow.Cells(7).ReadOnly = False
            End If
            ' Columns 0 to 6 and 8 to 14 are locked on every entry, so this row's cells stay
            ' read-only even if something else unlocked them.
            DataGridView1.CurrentRow.Cells(0).ReadOnly = True
            DataGridView1.CurrentRow.Cells(1).ReadOnly = True
            DataGridView1.CurrentRow.Cells(2).ReadOnly = True
            DataGridView1.CurrentRow.Cells(3).ReadOnly = True
            DataGridView1.CurrentRow.Cells(4).ReadOnly = True
            DataGridView1.CurrentRow.Cells(5).ReadOnly = True
            DataGridView1.CurrentRow.Cells(6).ReadOnly = True
            DataGridView1.CurrentRow.Cells(8).ReadOnly = True
            DataGridView1.CurrentRow.Cells(9).ReadOnly = True
            DataGridView1.CurrentRow.Cells(10).ReadOnly = True
            DataGridView1.CurrentRow.Cells(11).ReadOnly = True
            DataGridView1.CurrentRow.Cells(12).ReadOnly = True
            DataGridView1.CurrentRow.Cells(13).ReadOnly = True
            DataGridView1.CurrentRow.Cells(14).ReadOnly = True


        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        ' One-way sync: only DataGridView1 scrolling moves DataGridView2, keeping its columns
        ' aligned under the first grid.
        DataGridView2.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closes the form with no save or prompt here.
        Me.Close()
    End Sub

    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' A lone "0" is cleared, which fires this handler again with empty text, so the Else
        ' branch and set_sabt run once in the nested call and again when the outer call continues.
        If Trim(t3.Text) = "0" Then
            t3.Clear()

        End If


        ' Column-level ReadOnly here matches the per-cell rule applied in DataGridView1_CellEnter.
        If Val(t3.Text) > 0 Then
            DataGridView1.Columns(7).ReadOnly = True
            ' Setting the other index first forces SelectedIndexChanged to fire even when c1
            ' already sits on the target index, ending on 1 for a positive t3 and on 0 otherwise.
            ' This needs at least two items in c1.
            c1.SelectedIndex = 0
            c1.SelectedIndex = 1
            c1.Enabled = False
        Else
            DataGridView1.Columns(7).ReadOnly = False
            c1.SelectedIndex = 1
            c1.SelectedIndex = 0
            c1.Enabled = True
        End If


        ' Runs after every change to t3, including the cleared-zero case.
        set_sabt()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged

        ' Slashes are stripped, the digits parsed with Val and regrouped right to left, so typing
        ' 14020101 shows "1402/01/01". Setting Text fires this handler again, but reformatting an
        ' already formatted value gives the same string, so it settles.
        t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret to the start, so it is put back at the end to let typing
        ' continue.
        t2.SelectionStart = Len(t2.Text)

    End Sub

    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' When the whole text is selected and a digit is typed, the box is cleared first so the
        ' digit replaces the old value. An empty box also matches and is simply cleared.
        If Trim(t1.SelectedText) = Trim(t1.Text) And IsNumeric(e.KeyChar) Then
            t1.Clear()
        End If

        ' Only digits and Backspace get through. Any other key is replaced by Chr(0), which the
        ' text box ignores.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(Keys.Back) Then
            e.KeyChar = Chr(0)
        End If


    End Sub

    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged

        ' Commas are removed before Val, because Val stops at the first comma ("1,234" would read
        ' as 1). The number is then regrouped, so 1234567 becomes "1,234,567". The re-entrant
        ' TextChanged sees the same string and settles.
        t5.Text = Format(Val(Replace(t5.Text, ",", "")), "###,###,###,###,###,###")
        t5.SelectionStart = Len(t5.Text)


        ' r1 and r2 are disabled when t5 or t3 is positive and enabled only when t5 is zero and t3
        ' is not positive. A negative t5 leaves them unchanged. A change to t3 alone does not
        ' re-run this check.
        If Val(Replace(t5.Text, ",", "")) > 0 Or Val(t3.Text) > 0 Then
            r1.Enabled = False
            r2.Enabled = False
        ElseIf Val(Replace(t5.Text, ",", "")) = 0 Then
            r1.Enabled = True
            r2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the next code for the current scope: the highest existing code plus one, so a max of
    ''' 17 yields 18. When no row matches, MAX gives NULL, its ToString is empty and Val returns 0,
    ''' so the result is 1.
    ''' </summary>
    Private Function max_code() As Integer
        Dim dtable As DataTable = New DataTable
        dtable = objDbfunctions.FunQry("SELECT max(code) as [max] FROM  odat_chek_dayafti1  where salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        If dtable.Rows.Count > 0 Then
            Return CInt(Val(dtable.Rows(0).Item(0).ToString) + 1)
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the date in t2 converts, falls inside the fiscal year, and the user
    ''' accepts any future-date prompt. If the conversion fails, an error is shown and the default
    ''' False is returned.
    ''' </summary>
    Private Function date1() As Boolean
        If Not IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim sqldataadpter As New SqlDataAdapter
            Dim datadet As New DataSet
            sqldataadpter.SelectCommand = New SqlClient.SqlCommand

            sqldataadpter.SelectCommand.Connection = ClsFunction.setcon()
            sqldataadpter.SelectCommand.CommandText = "SELECT *FROM sal_mali where code=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            sqldataadpter.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(set_data.id_salmali), ""))
            sqldataadpter.SelectCommand.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            sqldataadpter.SelectCommand.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            sqldataadpter.SelectCommand.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            sqldataadpter.SelectCommand.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            sqldataadpter.SelectCommand.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            sqldataadpter.SelectCommand.CommandType = CommandType.Text
            ' Expects a matching sal_mali row. Rows(0) is read without a count check, and items 2
            ' and 3 hold the fiscal year's start and end dates.
            sqldataadpter.Fill(datadet, "sal_mali1")
            Dim d_diff6 As Integer
            Dim d_diff7 As Integer
            Try
                d_diff6 = CInt(DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(datadet.Tables("sal_mali1").Rows(0).Item(2).ToString)))
                d_diff7 = CInt(DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(datadet.Tables("sal_mali1").Rows(0).Item(3).ToString)))
            Catch ex As Exception

            End Try

            ' A plain string comparison, which orders dates correctly only while both sides are
            ' zero-padded yyyy/mm/dd. For example, "1402/05/10" lies between "1402/01/01" and
            ' "1402/12/29".
            If Trim(t2.Text) >= Trim(datadet.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(t2.Text) <= Trim(datadet.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                ' With t1 empty the record is new, so the pivot is max_code(). Neighbours are then
                ' the latest date below it and the earliest date above it, which for a new record
                ' is usually NULL. Otherwise the pivot is the existing code typed in t1.
                If Trim(t1.Text) = "" Then
                    sqldataadpter.SelectCommand.CommandText = "SELECT max(date)  FROM  odat_chek_dayafti1  where code<@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    ' @code is added once and only its value is changed for the min query. Adding
                    ' it again would raise a duplicate-parameter error.
                    sqldataadpter.SelectCommand.Parameters.AddWithValue("@code", CStr(max_code()))
                    sqldataadpter.SelectCommand.CommandType = CommandType.Text
                    sqldataadpter.Fill(datadet, "max")
                    sqldataadpter.SelectCommand.CommandText = "SELECT min(date)  FROM  odat_chek_dayafti1  where code>@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    sqldataadpter.SelectCommand.Parameters("@code").Value = CStr(max_code())
                    sqldataadpter.SelectCommand.CommandType = CommandType.Text
                    sqldataadpter.Fill(datadet, "min")
                Else
                    sqldataadpter.SelectCommand.CommandText = "SELECT max(date)  FROM  odat_chek_dayafti1  where code<@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    sqldataadpter.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(t1.Text)))
                    sqldataadpter.SelectCommand.CommandType = CommandType.Text
                    sqldataadpter.Fill(datadet, "max")
                    sqldataadpter.SelectCommand.CommandText = "SELECT min(date)  FROM  odat_chek_dayafti1  where code>@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    sqldataadpter.SelectCommand.Parameters("@code").Value = CStr(Val(t1.Text))
                    sqldataadpter.SelectCommand.CommandType = CommandType.Text
                    sqldataadpter.Fill(datadet, "min")
                End If

                ' Four cases follow: both neighbours exist, only an earlier one, only a later one,
                ' or neither. In each, a date after set_data.date_roze triggers a Yes/No prompt,
                ' where Yes returns True and No leaves False.
                If Not IsDBNull(datadet.Tables("max").Rows(0).Item(0)) Then
                    If Not IsDBNull(datadet.Tables("min").Rows(0).Item(0)) Then

                        ' Both sides go through shamsi_to_miliadi.tabdil, so these checks compare
                        ' converted dates rather than strings.
                        If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(datadet.Tables("max").Rows(0).Item(0)) Then
                            If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(datadet.Tables("min").Rows(0).Item(0)) Then
                                If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                                    Dim r As Windows.Forms.DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    If r = Windows.Forms.DialogResult.Yes Then
                                        date1 = True
                                    End If
                                Else
                                    date1 = True

                                End If
                            Else
                                ' The out-of-order messages are informational only: date1 still
                                ' returns True, so focus moves on.
                                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                date1 = True
                            End If

                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    Else
                        If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(datadet.Tables("max").Rows(0).Item(0)) Then
                            If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                                Dim r As Windows.Forms.DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                If r = Windows.Forms.DialogResult.Yes Then
                                    date1 = True
                                End If
                            Else
                                date1 = True

                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If

                    End If
                Else
                    If Not IsDBNull(datadet.Tables("min").Rows(0).Item(0)) Then

                        If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(datadet.Tables("min").Rows(0).Item(0)) Then
                            If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                                Dim r As Windows.Forms.DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                If r = Windows.Forms.DialogResult.Yes Then
                                    date1 = True
                                End If
                            Else
                                date1 = True

                            End If
                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                        End If
                    Else


                        If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(RTrim(set_data.date_roze)) Then
                            Dim r As Windows.Forms.DialogResult = Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            If r = Windows.Forms.DialogResult.Yes Then
                                date1 = True
                            End If
                        Else
                            date1 = True

                        End If
                    End If
                End If
            Else
                ' The only branch that explicitly returns False, used when the date lies outside
                ' the fiscal year range.
                date1 = False
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If


        End If

    End Function

    ''' <summary>
    ''' Enter or Down moves straight to t2 without validating t1.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        ' Focus leaves t2 only when date1 passes. On failure t2 keeps focus, so the date must be
        ' corrected first.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If date1() Then
                Me.ActiveControl = t4
            Else
                Me.ActiveControl = t2
            End If
        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If
        ' Enter and Down both first move to t6. Enter then runs test_shabake and finally lands on
        ' ButtonX1, or on t1 after the error message naming t1's code and namekarbar, so only Down
        ' ends on t6.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            If test_shabake() = False Then
                Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            Else
                ButtonX1.Focus()
            End If
        End If

    End Sub


End Class
