' Lists receipt and payment records for the year held in codesalmali, each on its own tab with its
' own grid, totals and filter. The data_show and data_show1 routines query the database through
' the connection held by Form_voroda, then compute extra grid columns and running totals. The
' public fragments s1 to s9 come between the salmali condition and the ORDER BY of the receipt
' query, so bar1 and bar2 reset them before the filter forms run. Deletion checks the ticked rows
' first with shariyed or shariyed1, and only then deletes the rows and reloads the grid.
Imports System.Data.SqlClient
Partial Public Class Form_moro_daryaft_pardakhta
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    Private con As SqlConnection


    ''' <summary>
    ''' Running totals built by data_show: j sums grid column 8 and k sums grid column 9 over every
    ''' loaded row.
    ''' </summary>
    Dim j As Double
    Dim k As Double

    ''' <summary>
    ''' Filter fragments for the receipt query. data_show pastes s1 through s9 as raw text after the
    ''' salmali condition, so each one must be empty or valid SQL that begins with its own
    ''' connector.
    ''' </summary>
    Public s1 As String
    Public s2 As String
    Public s3 As String
    Public s4 As String
    Public s5 As String
    Public s6 As String
    Public s7 As String
    Public s8 As String
    Public s9 As String
    Public s10 As String
    ''' <summary>
    ''' Reloads DataGridView1 from moror_daryaft for the current codesalmali and the active filter
    ''' fragments, fills the computed columns and writes the row count and totals into TextBox7,
    ''' TextBox10, TextBox9 and TextBox6.
    ''' </summary>
    Public Sub data_show()
        Dim ds As System.Data.DataSet = New System.Data.DataSet
        Dim rightCellStyle1 As New DataGridViewCellStyle()
        rightCellStyle1.Alignment = DataGridViewContentAlignment.BottomRight
        Dim MyCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        MyCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = MyCellStyle
        Dim da1 As SqlDataAdapter = New SqlDataAdapter
        da1.SelectCommand = New SqlCommand
        da1.SelectCommand.Connection = Form_voroda.con
        ' The fragments are joined in order s1 to s9 with no separator between them. With every
        ' fragment empty, the query returns all rows for the year sorted by code_d.
        da1.SelectCommand.CommandText = "SELECT  * from moror_daryaft where salmali =@salmali   " & s1 + s2 + s3 + s4 + s5 + s6 + s7 + s8 + s9 + " order by code_d "
        da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da1.SelectCommand.CommandType = CommandType.Text
        ' Turning off auto-generation keeps the designer's column layout, so only the
        ' DataPropertyName assignments below decide which grid columns are bound.
        DataGridView1.AutoGenerateColumns = False


        da1.Fill(ds, "anbar")

        Dim dataView1 As New DataView(ds.Tables("anbar"))
        ' The view sorts on the same key as the ORDER BY, so grid row i shows table row i. The
        ' loop below depends on this when it reads the table by index and writes into the grid by
        ' the same index.
        dataView1.Sort = "code_d"

        DataGridView1.DataSource = dataView1

        ' Only columns 0, 1, 3, 5, 7, 8, 9 and 11 are bound. Columns 2, 4, 6 and 10 are filled by
        ' the loop, and column 12 is the tick box that shariyed and del1 read.
        DataGridView1.Columns(0).DataPropertyName = "code_d"
        DataGridView1.Columns(1).DataPropertyName = "date"
        DataGridView1.Columns(3).DataPropertyName = "sanad"
        DataGridView1.Columns(5).DataPropertyName = "name2"
        DataGridView1.Columns(7).DataPropertyName = "name_daryaft"
        DataGridView1.Columns(8).DataPropertyName = "vaghe_nagde"
        DataGridView1.Columns(9).DataPropertyName = "Expr1"
        DataGridView1.Columns(11).DataPropertyName = "Expr3"

        ' The totals are reset on every reload. Without this, repeated header clicks would keep
        ' adding to the old sums.
        k = 0
        j = 0

        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To ds.Tables("anbar").Rows.Count - 1

                ' The third field returned by SELECT * decides the status text: any value that Val
                ' reads as nonzero gets the first label, and zero, empty or non-numeric text gets
                ' the second.
                If Val(ds.Tables("anbar").Rows(i).Item(2).ToString) <> 0 Then
                    DataGridView1.Rows(i).Cells(2).Value = "ثبت شده"
                Else
                    DataGridView1.Rows(i).Cells(2).Value = "پیش نویس"
                End If
                ' Two table fields are trimmed, joined as text and read as one number. For
                ' example, "12" and "034" become "12034", which Val turns into 12034. If the first
                ' field is empty, only the second counts.
                DataGridView1.Rows(i).Cells(4).Value = Val(Trim(ds.Tables("anbar").Rows(i).Item(3).ToString) & Trim(ds.Tables("anbar").Rows(i).Item(4).ToString))
                DataGridView1.Rows(i).Cells(6).Value = Val(Trim(ds.Tables("anbar").Rows(i).Item(6).ToString) & Trim(ds.Tables("anbar").Rows(i).Item(7).ToString))
                ' Column 10 holds the row total of columns 8 and 9. For example, 500000 and 250000
                ' give 750000, and the same two values are added to j and k below.
                DataGridView1.Rows(i).Cells(10).Value = Val(DataGridView1.Rows(i).Cells(8).Value.ToString) + Val(DataGridView1.Rows(i).Cells(9).Value.ToString)

                j = (Val(DataGridView1.Rows(i).Cells(8).Value.ToString) + (j))
                k = (Val(DataGridView1.Rows(i).Cells(9).Value.ToString) + (k))

            Next
        End If
        ' The totals are written as plain numbers, and the TextChanged handlers then add thousands
        ' separators. For example, j = 1500000 shows as "1,500,000".
        TextBox7.Text = DataGridView1.Rows.Count
        TextBox10.Text = j
        TextBox9.Text = k
        TextBox6.Text = j + k
        Try
            ds = Nothing
            ds.Tables("anbar").Clear()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Starts a fresh receipt search: it clears every fragment, runs the filter form's new_m_d
    ''' routine, then requeries. Only fragments set after the clearing reach the query.
    ''' </summary>
    Public Sub bar1()

        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s8 = ""
        s9 = ""
        s10 = ""
        Form_filter_moro_daryafta.new_m_d()
        Call data_show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Call bar1()
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' Removes the commas, reads the number and formats it with thousands separators. For
        ' example, "1234567" becomes "1,234,567". A zero or empty value formats as empty text
        ' because the pattern has no mandatory digit. Val stops at the first non-numeric
        ' character, so stray text is dropped.
        TextBox10.Text = Format(Val(Replace(TextBox10.Text, ",", "")), "###,###,###,###,###,###")
        ' Reassigning Text moves the caret, so it is put back at the end so that typing continues
        ' after the new separators.
        TextBox10.SelectionStart = Len(TextBox10.Text)
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        TextBox9.Text = Format(Val(Replace(TextBox9.Text, ",", "")), "###,###,###,###,###,###")
        TextBox9.SelectionStart = Len(TextBox9.Text)
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, ",", "")), "###,###,###,###,###,###")
        TextBox6.SelectionStart = Len(TextBox6.Text)
    End Sub

    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        TextBox20.Text = Format(Val(Replace(TextBox20.Text, ",", "")), "###,###,###,###,###,###")
        TextBox20.SelectionStart = Len(TextBox20.Text)
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        TextBox19.Text = Format(Val(Replace(TextBox19.Text, ",", "")), "###,###,###,###,###,###")
        TextBox19.SelectionStart = Len(TextBox19.Text)
    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        TextBox16.Text = Format(Val(Replace(TextBox16.Text, ",", "")), "###,###,###,###,###,###")
        TextBox16.SelectionStart = Len(TextBox16.Text)
    End Sub

    ''' <summary>
    ''' Payment-tab counterpart of bar1: it clears the same shared fragments, runs new_m_p on the
    ''' payment filter form, then reloads through data_show1.
    ''' </summary>
    Public Sub bar2()

        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s8 = ""
        s9 = ""
        s10 = ""
        Form_filter_moro_pardakhta.new_m_p()
        Call data_show1()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Call bar2()
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        TextBox14.Text = Format(Val(Replace(TextBox14.Text, ",", "")), "###,###,###,###,###,###")
        TextBox14.SelectionStart = Len(TextBox14.Text)
    End Sub

    ''' <summary>
    ''' Changing tabs unbinds both grids and empties every total and counter box, so figures from
    ''' one tab never show under the other. The lists stay empty until a search button is pressed.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedTabChanged
        Try
            DataGridView1.DataSource = Nothing
            DataGridView2.DataSource = Nothing

            TextBox7.Clear()
            TextBox5.Clear()
            TextBox10.Clear()
            TextBox9.Clear()
            TextBox6.Clear()
            TextBox17.Clear()
            TextBox8.Clear()
            TextBox14.Clear()
            TextBox20.Clear()
            TextBox19.Clear()
            TextBox16.Clear()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' On first display the form starts empty on the receipt tab with the focus in its grid. Errors
    ''' while clearing are ignored, but the focus is always set.
    ''' </summary>
    Private Sub Form_moro_daryaft_pardakht_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.DataSource = Nothing
            DataGridView2.DataSource = Nothing
            TextBox7.Clear()
            TextBox5.Clear()
            TextBox10.Clear()
            TextBox9.Clear()
            TextBox6.Clear()
            TextBox17.Clear()
            TextBox8.Clear()
            TextBox14.Clear()
            TextBox20.Clear()
            TextBox19.Clear()
            TextBox16.Clear()
            TabControl1.SelectedTab = TabItem1
        Catch ex As Exception
        End Try
        Me.ActiveControl = DataGridView1
    End Sub

    ''' <summary>
    ''' Despite its method name, this handler is wired to Button20 and opens its dialog without any
    ''' check.
    ''' </summary>
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Form_contorl_dar_pay.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wired to Button18. The dialog opens only while Form_moro_asnad_a.b_hasab is True, and
    ''' otherwise the click does nothing.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        If Form_moro_asnad_a.b_hasab Then
            Form_darg_dar_pay.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Wired to Button17 and gated on the same b_hasab flag as the Button18 handler.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If Form_moro_asnad_a.b_hasab Then
            Form_shomaregozari_dar_paya.ShowDialog()
        End If
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Form_sabt_dar_paya.ShowDialog()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Form_bargash_sabt_pay_dar_a.ShowDialog()
    End Sub
    ''' <summary>
    ''' Checks the ticked receipt rows (column 12) before deletion and returns 0 if none are ticked,
    ''' 1 if every ticked row is clear, 2 if one already has a sanad, or 3 if one has falag equal to
    ''' 1. The first 2 or 3 ends the scan at once.
    ''' </summary>
    Private Function shariyed() As Integer

        Dim l As Integer = 0
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(12).Value = True Then
                Dim da1 As SqlDataAdapter = New SqlDataAdapter
                Dim ds1 As System.Data.DataSet = New System.Data.DataSet
                da1.SelectCommand = New SqlCommand
                da1.SelectCommand.Connection = Form_voroda.con
                ' Counts as having a sanad only when the value is neither '0' nor NULL.
                da1.SelectCommand.CommandText = " SELECT  sanad from daryaft1 where code_d=@code_d and  salmali=@salmali and sanad <> '0' and sanad is not  null"
                da1.SelectCommand.Parameters.AddWithValue("@code_d", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da1.SelectCommand.CommandType = CommandType.Text

                da1.Fill(ds1, "anbar")

                ' The same command and its parameters are reused, so falag is read for the same
                ' code_d and salmali. The falag test comes before the sanad test, so a row
                ' matching both gives 3.
                da1.SelectCommand.CommandText = " SELECT  falag  from daryaft1 where code_d=@code_d and  salmali=@salmali "
                da1.SelectCommand.CommandType = CommandType.Text

                da1.Fill(ds1, "sabt")

                ' Example: ticked rows A (no sanad, falag 0) and B (sanad 17, falag 0) set l to 1
                ' at A, then 2 at B, and the scan stops there.
                If Val(ds1.Tables("sabt").Rows(0).Item(0).ToString) = 1 Then
                    l = 3
                    Exit For
                ElseIf ds1.Tables("anbar").Rows.Count > 0 Then
                    l = 2
                    Exit For
                Else
                    l = 1
                    ds1 = Nothing
                End If
            End If
        Next
        Return l
    End Function
    ''' <summary>
    ''' Payment-tab version of shariyed. It reads tick column 13 of DataGridView2 and checks
    ''' pardakht1 by code_p, with the same return codes and the same stop rule.
    ''' </summary>
    Private Function shariyed1() As Integer

        Dim l As Integer = 0
        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(i).Cells(13).Value = True Then

                Dim da1 As SqlDataAdapter = New SqlDataAdapter
                Dim ds1 As System.Data.DataSet = New System.Data.DataSet
                da1.SelectCommand = New SqlCommand
                da1.SelectCommand.Connection = Form_voroda.con
                da1.SelectCommand.CommandText = " SELECT  sanad from pardakht1 where code_p=@code_p and  salmali=@salmali and sanad <> '0' and sanad is not  null"
                da1.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView2.Rows(i).Cells(0).Value.ToString))
                da1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da1.SelectCommand.CommandType = CommandType.Text

                da1.Fill(ds1, "anbar")

                da1.SelectCommand.CommandText = " SELECT  falag  from pardakht1 where code_p=@code_p and  salmali=@salmali "
                da1.SelectCommand.CommandType = CommandType.Text

                da1.Fill(ds1, "sabt")

                If Val(ds1.Tables("sabt").Rows(0).Item(0).ToString) = 1 Then
                    l = 3
                    Exit For
                ElseIf ds1.Tables("anbar").Rows.Count > 0 Then
                    l = 2
                    Exit For
                Else
                    l = 1
                    ds1 = Nothing
                End If
            End If
        Next
        Return l
    End Function
    ''' <summary>
    ''' Deletes the ticked receipts only when shariyed returns 1. Codes 2 and 3 show a message and
    ''' delete nothing, and 0 asks the user to select documents.
    ''' </summary>
    Private Sub del1()
        Dim l As Integer = shariyed()

        Select Case l
            Case 1
                If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه های انتخابی حذف شوند؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    ' Deletion runs only after the user answers Yes. Each row that is still ticked
                    ' is removed from daryaft1 and then from daryaft2 for the same code_d and
                    ' salmali.
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If DataGridView1.Rows(i).Cells(12).Value = True Then
                            Dim d6 As New SqlCommand()
                            d6.Connection = Form_voroda.con
                            d6.CommandText = " delete from daryaft1 where code_d=@code_d and salmali=@salmali"
                            d6.Parameters.AddWithValue("@code_d", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                            d6.Parameters.AddWithValue("@salmali", codesalmali)
                            d6.CommandType = CommandType.Text
                            d6.ExecuteNonQuery()

                            ' Only the text changes: the @code_d and @salmali values set above are
                            ' reused for the second table.
                            d6.CommandText = " delete from daryaft2 where code_d=@code_d and salmali=@salmali"
                            d6.CommandType = CommandType.Text
                            d6.ExecuteNonQuery()
                        End If
                    Next
                    ' Reloading afterwards removes the deleted rows from the grid and recomputes
                    ' the totals.
                    TextBox5.Clear()
                    Call data_show()
                End If
            Case 2
                Pmsgbox.ShowMessage(1, "از برگه های انتخابی ثبت شده است", " خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Case 3
                Pmsgbox.ShowMessage(1, "از برگه های انتخابی  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Case Else
                Pmsgbox.ShowMessage(1, "لطفا اسناد مورد نظر را انتخاب کنید", " خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Select
    End Sub
    ''' <summary>
    ''' Payment-side deletion driven by shariyed1. On confirmation, each ticked row is deleted from
    ''' pardakht1, pardakht2 and pardakht3 in that order, one command being reused with the same
    ''' parameters.
    ''' </summary>
    Private Sub del2()

        Dim l As Integer = shariyed1()

        Select Case l
            Case 1
                If Pmsgbox.ShowMessage(1, "آیا می خواهید برگه های انتخابی حذف شوند؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    For i As Integer = 0 To DataGridView2.Rows.Count - 1
                        If DataGridView2.Rows(i).Cells(13).Value = True Then
                            Dim d6 As New SqlCommand()
                            d6.Connection = Form_voroda.con
                            d6.CommandText = " delete from pardakht1 where code_p=@code_p and salmali=@salmali"
                            d6.Parameters.AddWithValue("@code_p", Trim(DataGridView2.Rows(i).Cells(0).Value.ToString))
                            d6.Parameters.AddWithValue("@salmali", codesalmali)
                            d6.CommandType = CommandType.Text
                            d6.ExecuteNonQuery()

                            d6.CommandText = " delete from pardakht2 where code_p=@code_p and salmali=@salmali"
                            d6.CommandType = CommandType.Text
                            d6.ExecuteNonQuery()

                            d6.CommandText = " delete from pardakht3 where code_p=@code_p and salmali=@salmali"
                            d6.CommandType = CommandType.Text
                            d6.ExecuteNonQuery()
                        End If
                    Next

                    ' TextBox8 is cleared and the payment list reloaded so the grid and totals
                    ' match what is left.
                    TextBox8.Clear()
                    Call data_show1()
                End If
            Case 2
                Pmsgbox.ShowMessage(1, "از برگه های انتخابی ثبت شده است", " خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Case 3
                Pmsgbox.ShowMessage(1, "از برگه های انتخابی  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Case Else
                Pmsgbox.ShowMessage(1, "لطفا اسناد مورد نظر را انتخاب کنید", " خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Select
    End Sub
    ''' <summary>
    ''' Opens the receipt or payment form for the current row of the visible tab and passes the
    ''' row's code through Val into the form's TextBox1. For example, "0045" becomes 45. Errors,
    ''' such as having no current row, are ignored and nothing opens.
    ''' </summary>
    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click

        Try

            If TabControl1.SelectedTab.Name = "TabItem1" Then
                Form_daryaft_a.TextBox1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)


                Form_daryaft_a.ShowDialog()
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                Form_pardakhta.TextBox1.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)

                Form_pardakhta.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the receipt or payment form for the visible tab without setting a code first.
    ''' </summary>
    Private Sub جدیدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جدیدToolStripMenuItem.Click

        If TabControl1.SelectedTab.Name = "TabItem1" Then

            Form_daryaft_a.ShowDialog()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then

            Form_pardakhta.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' A click or double-click on a header requeries the whole receipt list instead of sorting the
    ''' grid, so the code_d order and the totals are restored.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseDoubleClick, DataGridView1.ColumnHeaderMouseClick
        Call data_show()
    End Sub

    ''' <summary>
    ''' Same as the DataGridView1 header handler, for the payment grid through data_show1.
    ''' </summary>
    Private Sub DataGridView2_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.ColumnHeaderMouseDoubleClick, DataGridView2.ColumnHeaderMouseClick
        Call data_show1()
    End Sub

End Class
