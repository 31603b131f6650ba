' Loads cheque rows for codesalmali from four SQL sources into four grids:
' chek_vosolnashode_shercat, chek_vosolshode_shercat, chek_bargashty_shercat and chek_kol_sh.
' Beside each grid, a pair of text boxes shows its row count and the total of its amount column.
' On Shown the form clears everything and checks the chek_shercat flag in falag_form; if the flag
' is 0 it sets it to 1 and unlocks tick column 7 in the first three grids, otherwise it warns and
' keeps those ticks read-only. A grid is loaded only when TextBox13 becomes "1", and then only the
' grid on the selected tab. The tick checks chek_sabt1-3, chek_date and test_chek1 read cells by
' index, so they depend on the column layout the show methods build.
Partial Public Class Form_chek_sherkat_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets these designer controls be wired with Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    Private Sub datag1_show()
        Dim i As Integer
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' codesalmali is bound as a parameter, and rows come back oldest date_chek first, so row
        ' numbers follow cheque date order.
        da.SelectCommand.CommandText = "SELECT *  FROm chek_vosolnashode_shercat  where  salmali=@salmali" & " order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' The table name "factor_kh2" is only a key within this local DataSet and must match the
        ' lookups below.
        da.Fill(ds, "factor_kh2")
        ' Clearing first makes a reload replace the grid's rows rather than append to them.
        DataGridView1.Rows.Clear()
        i = 0
        If ds.Tables("factor_kh2").Rows.Count > 0 Then
            For i = 0 To ds.Tables("factor_kh2").Rows.Count - 1

                With DataGridView1
                    ' Cell 0 is a 1-based row number and cell 1 is the amount, read through Val so
                    ' that non-numeric text becomes 0. Cell 7 starts as the text "False" and is
                    ' the tick column, while source items 3-12 fill cells 2-6 and 8-12. Item 12
                    ' therefore lands in cell 12, which test_chek1 reads as code_chek.
                    .Rows.Add(i + 1, _
                              Val(ds.Tables("factor_kh2").Rows(i).Item(2).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(3).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(4).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(5).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(7).ToString), "False", Trim(ds.Tables("factor_kh2").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(12).ToString))


                End With
            Next
        End If
        ' Any failure while counting or summing is swallowed, which leaves the text boxes as they
        ' were.
        Try
            TextBox5.Text = CStr(DataGridView1.Rows.Count)
            Dim sum As Double = 0

            ' Sums cell 1 across every row through late binding; for example, amounts 1500 and
            ' 2500 give TextBox4 "4000" and TextBox5 "2".
            For j = 0 To DataGridView1.Rows.Count - 1
                sum = sum + DataGridView1.Rows(j).Cells.Item(1).Value
            Next

            TextBox4.Text = sum
            Try
                ' CurrentRow is Nothing on an empty grid, so the inner Try keeps that case from
                ' skipping nothing else but this deselect.
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try


        ds = Nothing
    End Sub

    Private Sub datag2_show()
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Same flow as datag1_show, but over chek_vosolshode_shercat, with totals in TextBox1 and
        ' TextBox2.
        da.SelectCommand.CommandText = "SELECT *  FROm chek_vosolshode_shercat where salmali=@salmali" & " order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh2")
        DataGridView2.Rows.Clear()
        Dim i As Integer

        If ds.Tables("factor_kh2").Rows.Count > 0 Then
            For i = 0 To ds.Tables("factor_kh2").Rows.Count - 1

                With DataGridView2
                    ' This grid takes one more source column than DataGridView1: items 8-13 fill
                    ' cells 8-13.
                    .Rows.Add(i + 1, _
                              Val(ds.Tables("factor_kh2").Rows(i).Item(2).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(3).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(4).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(5).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(7).ToString), "false", Trim(ds.Tables("factor_kh2").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(13).ToString))


                End With
            Next

        End If
        Try
            TextBox1.Text = CStr(DataGridView2.Rows.Count)
            Dim sum As Double = 0

            For j = 0 To DataGridView2.Rows.Count - 1
                sum = sum + DataGridView2.Rows(j).Cells.Item(1).Value
            Next

            TextBox2.Text = sum
            Try
                DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try


        ds = Nothing

    End Sub
    Private Sub datag3_show()
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Same flow again for chek_bargashty_shercat, with the count in TextBox3 and the total in
        ' TextBox6.
        da.SelectCommand.CommandText = "SELECT *  FROm chek_bargashty_shercat where salmali=@salmali" & " order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh2")
        Dim i As Integer = 0
        DataGridView3.Rows.Clear()
        If ds.Tables("factor_kh2").Rows.Count > 0 Then
            For i = 0 To ds.Tables("factor_kh2").Rows.Count - 1

                With DataGridView3
                    .Rows.Add(i + 1, _
                              Val(ds.Tables("factor_kh2").Rows(i).Item(2).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(3).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(4).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(5).ToString), _
                              Trim(ds.Tables("factor_kh2").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(7).ToString), "false", Trim(ds.Tables("factor_kh2").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(13).ToString))


                End With
            Next

        End If
        Try
            TextBox3.Text = CStr(DataGridView3.Rows.Count)
            Dim sum As Double = 0

            For j = 0 To DataGridView3.Rows.Count - 1
                sum = sum + DataGridView3.Rows(j).Cells.Item(1).Value
            Next

            TextBox6.Text = sum
            Try
                DataGridView3.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try


        ds = Nothing

    End Sub
    ''' <summary>
    ''' Unlike the other three show methods this one is Public, and it builds its filter from extra
    ''' text fragments.
    ''' </summary>
    Public Sub datag4_show()

        Try
            DataGridView4.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The fragments s1 through s11 are appended as raw SQL after the salmali condition and
        ' before ORDER BY, so each must be empty or a complete clause that continues the WHERE.
        da.SelectCommand.CommandText = "SELECT *" & "  FROm chek_kol_sh where salmali=@salmali" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & " order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh3")
        Dim b As Boolean
        Dim vazeat As String = ""

        If ds.Tables("factor_kh3").Rows.Count > 0 Then
            For i = 0 To ds.Tables("factor_kh3").Rows.Count - 1
                ' Item 12 holds a numeric status: 1, 2 and 3 map to the labels for not collected,
                ' collected and returned. vazeat is not reset for each row, so any other value
                ' shows the previous row's label, or "" on the first row.
                b = Val(ds.Tables("factor_kh3").Rows(i).Item(12).ToString) = 1
                If b = True Then
                    vazeat = "وصول نشده"

                Else
                    b = Val(ds.Tables("factor_kh3").Rows(i).Item(12).ToString) = 2
                    If b = True Then
                        vazeat = "وصول شده"
                    Else
                        b = Val(ds.Tables("factor_kh3").Rows(i).Item(12).ToString) = 3
                        If b = True Then
                            vazeat = "برگشتی"


                        End If
                    End If
                End If

                With DataGridView4
                    ' Cell 0 starts empty and is numbered in the summing loop below. Cell 1 is
                    ' item 0 through Val, and items 1-11 and 13 follow. Item 12 is left out
                    ' because the status label in the last cell replaces it.
                    .Rows.Add("", _
                              Val(ds.Tables("factor_kh3").Rows(i).Item(0).ToString), _
                              Trim(ds.Tables("factor_kh3").Rows(i).Item(1).ToString), _
                              Trim(ds.Tables("factor_kh3").Rows(i).Item(2).ToString), _
                              Trim(ds.Tables("factor_kh3").Rows(i).Item(3).ToString), _
                              Trim(ds.Tables("factor_kh3").Rows(i).Item(4).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(5).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(7).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(8).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(11).ToString), Trim(ds.Tables("factor_kh3").Rows(i).Item(13).ToString), vazeat)

                End With
            Next

        End If
        Try
            TextBox7.Text = CStr(DataGridView4.Rows.Count)
            Dim sum As Double = 0

            For j = 0 To DataGridView4.Rows.Count - 1
                ' Numbers the rows 1..n here because the fill loop passed "" for cell 0.
                Me.DataGridView4.Rows(j).Cells.Item(0).Value = (j + 1)
                sum = sum + DataGridView4.Rows(j).Cells.Item(1).Value
            Next

            TextBox8.Text = sum
            Try
                DataGridView4.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try


        ds = Nothing

    End Sub
    ''' <summary>
    ''' Runs once when the form first appears. The order matters: grids and boxes are emptied, and
    ''' only then is the edit lock decided.
    ''' </summary>
    Private Sub Form_chek_sherkat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try

        Catch ex As Exception

        End Try

        Dim style, SW As DataGridViewCellStyle
        SW = New DataGridViewCellStyle
        SW.Alignment = DataGridViewContentAlignment.BottomRight

        style = New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke

        DataGridView1.AlternatingRowsDefaultCellStyle = style
        DataGridView2.AlternatingRowsDefaultCellStyle = style
        DataGridView3.AlternatingRowsDefaultCellStyle = style
        DataGridView4.AlternatingRowsDefaultCellStyle = style
        ' TabItem1 is selected first, so a later TextBox13 trigger loads DataGridView1.
        TabControl1.SelectedTab = TabItem1


        Try
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            DataGridView3.Rows.Clear()
            DataGridView4.Rows.Clear()

        Catch ex As Exception

        End Try
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox3.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()

        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT chek_shercat " + " FROM  falag_form  where  salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' At least one falag_form row must exist for codesalmali, since Rows(0) is read without
        ' checking the count.
        da.Fill(ds, "s")

        ' A chek_shercat value of 0 means no open copy holds the lock; this copy then sets it to 1
        ' and becomes the editor.
        If Val(Trim(ds.Tables("s").Rows(0).Item(0).ToString)) = 0 Then

            TextBox1.Text = 1


            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update falag_form set chek_shercat=1 where  salmali=@salmali"
            cmd.Parameters.AddWithValue("@salmali", codesalmali)
            cmd.CommandType = CommandType.Text
            ' ExecuteNonQuery, unlike Fill, needs Form_voroda.con to be open already.
            cmd.ExecuteNonQuery()
            ' Column 7 is the tick column that chek_sabt1-3, chek_date and test_chek1 read.
            DataGridView1.Columns.Item(7).ReadOnly = False
            DataGridView2.Columns.Item(7).ReadOnly = False
            DataGridView3.Columns.Item(7).ReadOnly = False

            ' TextBox14 records which branch ran: "1" when this copy holds the lock and "0" when
            ' it is read-only.
            TextBox14.Text = "1"
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ' When the flag was already set, ticks stay read-only here and TextBox14 is "0".
            DataGridView1.Columns.Item(7).ReadOnly = True
            DataGridView2.Columns.Item(7).ReadOnly = True
            DataGridView3.Columns.Item(7).ReadOnly = True
            TextBox14.Text = "0"
        End If
        ds = Nothing
        Me.ActiveControl = Me.DataGridView1
    End Sub

    ''' <summary>
    ''' Any text other than "1" does nothing. For "1", the tab name picks the grid: TabItem1,
    ''' TabItem4, TabItem5 and TabItem6 load grids 1, 2, 3 and 4. Other tabs load nothing.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        If Trim(TextBox13.Text) = "1" Then
            If Trim(TabControl1.SelectedTab.Name) = "TabItem1" Then ' the code to show datag1

                datag1_show()

            End If

            If Trim(TabControl1.SelectedTab.Name) = "TabItem4" Then

                datag2_show()

            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem5" Then

                datag3_show()

            End If
            If Trim(TabControl1.SelectedTab.Name) = "TabItem6" Then

                datag4_show()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False if any ticked row in DataGridView1 has a cell 3 value greater than
    ''' Form_main.data1. Both sides are compared as text, character by character, so the result is
    ''' right only when both use the same fixed-width format; "9" counts as greater than "10".
    ''' </summary>
    Private Function chek_date() As Boolean
        Dim sw As Boolean = True
        Dim i As Integer
        For i = 0 To DataGridView1.RowCount - 1
            ' Cell 7 holds the text "False" or a checkbox value, and the late-bound comparison
            ' with True converts either form.
            If DataGridView1.Rows(i).Cells(7).Value = True Then
                If Trim(DataGridView1.Rows(i).Cells(3).Value.ToString) > RTrim(Form_main.data1) Then
                    sw = False
                End If
            End If
        Next
        Return sw
    End Function
    ''' <summary>
    ''' Returns True as soon as one row of DataGridView1 is ticked in column 7, and False for an
    ''' empty grid.
    ''' </summary>
    Private Function chek_sabt1() As Boolean
        Dim j As Integer
        Dim sw As Boolean = False
        If DataGridView1.Rows.Count > 0 Then
            For j = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(j).Cells(7).Value = True Then
                    sw = True
                    Exit For
                End If

            Next
        End If
        Return sw

    End Function
    ''' <summary>
    ''' Same check as chek_sabt1, run against DataGridView2.
    ''' </summary>
    Private Function chek_sabt2() As Boolean
        Dim j As Integer
        Dim sw As Boolean = False
        If DataGridView2.Rows.Count > 0 Then
            For j = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(j).Cells(7).Value = True Then
                    sw = True
                    Exit For
                End If

            Next
        End If
        Return sw

    End Function
    ''' <summary>
    ''' Same check as chek_sabt1, run against DataGridView3.
    ''' </summary>
    Private Function chek_sabt3() As Boolean
        Dim j As Integer
        Dim sw As Boolean = False
        If DataGridView3.Rows.Count > 0 Then
            For j = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Rows(j).Cells(7).Value = True Then
                    sw = True
                    Exit For
                End If

            Next
        End If
        Return sw

    End Function

    ''' <summary>
    ''' Checks each ticked row of DataGridView1 against chek_vosolnashode_shercat at the time of the
    ''' call, using cell 12 as code_chek. Cell 12 goes through Val, so blank or non-numeric text
    ''' searches for code 0.
    ''' </summary>
    Private Function test_chek1() As Boolean
        Dim i As Integer
        Dim sw As Boolean = True
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1

                If DataGridView1.Rows(i).Cells(7).Value = True Then
                    Dim dtl As New DataTable
                    dtl = objDbfunctions.FunQry("select (code_chek) from chek_vosolnashode_shercat where   salmali='" & codesalmali & "' and code_chek=" & Val(DataGridView1.Rows(i).Cells(12).Value.ToString) & "", ClsFunction.DataType.DataTable)

                    ' At the first ticked row that has no match, the user is told the cheque is
                    ' not among the uncollected ones. The loop then stops and the method returns
                    ' False.
                    If dtl.Rows.Count < 1 Then
                        sw = False
                        Pmsgbox.ShowMessage(1, "از چکهای فوق نزد چکهای وصول نشده موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit For
                    End If
                End If
            Next
        End If
        Return sw
    End Function

End Class
