' Validates and acts on checks ticked in a set of grids, where column 7 of each grid holds the
' tick box. Each action button runs its checks in a fixed order: a due-date test for some buttons,
' then whether any row is ticked, then a query confirming each ticked check exists in
' chek_nazde_sandog or chek_nazde_bank for the current salmali. When all of these pass, a numeric
' action code is written to TextBox13 and Form_sanad_vosol_cheka or Form_sabt_sanada is shown
' modally. TextBox13_TextChanged reloads all six grids only when the text is not one of those
' codes. Several numeric text boxes reformat themselves with thousands separators on every edit.
Imports System.Data.SqlClient
Imports mivirel.Pmsgbox
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False if any ticked row of DataGridView1 has a column-3 value greater than
    ''' Form_main.data1. An empty grid or no ticked rows gives True.
    ''' </summary>
    Private Function chek_date() As Boolean
        Dim flag As Boolean = True

        ' Keeps scanning after the first failure, so the result is simply whether any ticked row
        ' failed.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(7).Value = True Then
                ' This is a plain string comparison. Ordering holds only when both values share
                ' one fixed-width layout, because a shorter or differently padded value compares
                ' character by character.
                If Trim(DataGridView1.Rows(i).Cells(3).Value.ToString) > Microsoft.VisualBasic.RTrim(Form_main.data1) Then
                    flag = False
                End If

            End If
        Next
        Return flag
    End Function
    ''' <summary>
    ''' Stops at the first ticked row of DataGridView1 and returns True. It returns False for an
    ''' empty grid or when nothing is ticked.
    ''' </summary>
    Private Function chek_sabt1() As Boolean
        chek_sabt1 = False
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(7).Value = True Then
                    chek_sabt1 = True
                    Exit Function
                End If
            Next
        End If
        Return chek_sabt1
    End Function
    ''' <summary>
    ''' Same scan as chek_sabt1, applied to DataGridView2.
    ''' </summary>
    Private Function chek_sabt2() As Boolean
        chek_sabt2 = False
        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i).Cells(7).Value = True Then
                    chek_sabt2 = True
                    Exit Function
                End If
            Next
        End If
        Return chek_sabt2
    End Function
    ''' <summary>
    ''' Same scan, but it reads DataGridView4.
    ''' </summary>
    Private Function chek_sabt3() As Boolean
        chek_sabt3 = False
        If DataGridView4.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView4.Rows.Count - 1
                If DataGridView4.Rows(i).Cells(7).Value = True Then
                    chek_sabt3 = True
                    Exit Function
                End If
            Next
        End If
        Return chek_sabt3
    End Function
    ''' <summary>
    ''' Same scan, but it reads DataGridView3.
    ''' </summary>
    Private Function chek_sabt4() As Boolean
        chek_sabt4 = False
        If DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Rows(i).Cells(7).Value = True Then
                    chek_sabt4 = True
                    Exit Function
                End If
            Next
        End If
        Return chek_sabt4
    End Function
    ''' <summary>
    ''' Same scan, applied to DataGridView5.
    ''' </summary>
    Private Function chek_sabt5() As Boolean
        chek_sabt5 = False
        If DataGridView5.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView5.Rows.Count - 1
                If DataGridView5.Rows(i).Cells(7).Value = True Then
                    chek_sabt5 = True
                    Exit Function
                End If
            Next
        End If
        Return chek_sabt5
    End Function

    ''' <summary>
    ''' Starts from True and queries the database once for each ticked row of DataGridView1. The
    ''' first ticked check not found shows an error, sets False and leaves at once, so any later
    ''' rows are not checked.
    ''' </summary>
    Private Function test_chek() As Boolean
        test_chek = True
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(7).Value = True Then
                    Dim dt8 As New DataTable
                    ' Column 12 supplies the check code. Val turns a blank or non-numeric cell
                    ' into 0, which is then looked up like any other code.
                    dt8 = objDbfunctions.FunQry("select (code_chek) from chek_nazde_sandog where   salmali='" & modPublic.codesalmali & "' and code_chek=" & Val(DataGridView1.Rows(i).Cells(12).Value.ToString) & "  ", ClsFunction.Datatype.datatable)
                    If dt8.Rows.Count < 1 Then
                        test_chek = False
                        ShowMessage(1, "از چکهای فوق نزد صندوق موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Function
                    End If

                End If
            Next
        End If

    End Function


    ''' <summary>
    ''' Runs three checks in order: the due-date test, then that something is ticked, then that the
    ''' checks exist. Only if all three pass does it set code 8 and open Form_sanad_vosol_cheka.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If chek_date() Then
            If chek_sabt1() Then
                If test_chek() Then
                    ' The dialog opens after TextBox13 is set. Because 8 is one of the excluded
                    ' values, TextBox13_TextChanged does not reload the grids here.
                    TextBox13.Text = 8
                    Form_sanad_vosol_cheka.ShowDialog()
                End If
            Else
                ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            ShowMessage(1, "تاریخ سررسید چکهای انتخابی فرا نرسیده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Setting TextBox13 to 3, 4, 5, 6, 8 or 9 leaves the grids untouched. Any other value,
    ''' including "2" or an empty string, reloads all six grids through the datag*_show methods.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        If Trim(TextBox13.Text) <> "8" And Trim(TextBox13.Text) <> "9" And Trim(TextBox13.Text) <> "6" And Trim(TextBox13.Text) <> "3" And Trim(TextBox13.Text) <> "4" And Trim(TextBox13.Text) <> "5" Then
            datag1_show()
            datag3_show()
            datag2_show()
            datag4_show()
            datag5_show()
            datag6_show()
        End If


    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Strips existing commas, parses the digits and re-inserts separators, so typing 1234567
        ' shows "1,234,567". Zero or empty input formats to an empty string.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        ' Setting Text raises this handler again, but the second pass produces the same string, so
        ' it stops there. Moving SelectionStart to the end keeps the caret after the last digit.
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, ",", "")), "###,###,###,###,###,###")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, ",", "")), "###,###,###,###,###,###")
        TextBox6.SelectionStart = Len(TextBox6.Text)
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        TextBox10.Text = Format(Val(Replace(TextBox10.Text, ",", "")), "###,###,###,###,###,###")
        TextBox10.SelectionStart = Len(TextBox10.Text)
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        TextBox12.Text = Format(Val(Replace(TextBox12.Text, ",", "")), "###,###,###,###,###,###")
        TextBox12.SelectionStart = Len(TextBox12.Text)
    End Sub
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged


        TextBox8.Text = Format(Val(Replace(TextBox8.Text, ",", "")), "###,###,###,###,###,###")
        TextBox8.SelectionStart = Len(TextBox8.Text)
    End Sub
    ''' <summary>
    ''' Same flow as Button14_Click with code 9, but it skips the due-date test.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If chek_sabt1() Then
            If test_chek() Then
                TextBox13.Text = 9
                Form_sanad_vosol_cheka.ShowDialog()
            End If
        Else
            ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    ''' <summary>
    ''' Entering a column-0 cell selects the whole row. Any exception, for example when there is no
    ''' current row, is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            If DataGridView2.CurrentCell.ColumnIndex = 0 Then DataGridView2.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView3_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        Try
            If DataGridView3.CurrentCell.ColumnIndex = 0 Then DataGridView3.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView4_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        Try
            If DataGridView4.CurrentCell.ColumnIndex = 0 Then DataGridView4.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView5_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellEnter
        Try
            If DataGridView5.CurrentCell.ColumnIndex = 0 Then DataGridView5.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView6_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView6.CellEnter

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox13.Text = 2
        Form_sabt_sanada.ShowDialog()
    End Sub


    ''' <summary>
    ''' Checks that rows are ticked and exist in chek_nazde_sandog, then sets code 3 and opens
    ''' Form_sabt_sanada.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If chek_sabt1() Then
            If test_chek() Then
                TextBox13.Text = 3
                Form_sabt_sanada.ShowDialog()
            End If
        Else
            ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Works only when TextBox14 holds "1". The first row's tick decides the direction: if it is
    ''' unticked every row is ticked, otherwise every row is cleared. On an empty grid Rows(0)
    ''' throws, and the Catch turns the click into a no-op.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Try
            If Trim(TextBox14.Text) = "1" Then
                If DataGridView2.Rows(0).Cells(7).Value = False Then
                    For i As Integer = 0 To DataGridView2.Rows.Count - 1
                        DataGridView2.Rows(i).Cells(7).Value = True

                    Next
                Else
                    For i As Integer = 0 To DataGridView2.Rows.Count - 1
                        DataGridView2.Rows(i).Cells(7).Value = False

                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same due-date test as chek_date, applied to the ticked rows of DataGridView2.
    ''' </summary>
    Private Function chek_date1() As Boolean
        Dim flag As Boolean = True

        For i As Integer = 0 To DataGridView2.RowCount - 1
            If DataGridView2.Rows(i).Cells(7).Value = True Then
                If Trim(DataGridView2.Rows(i).Cells(3).Value.ToString) > Microsoft.VisualBasic.RTrim(Form_main.data1) Then
                    flag = False
                End If

            End If
        Next
        Return flag
    End Function
    ''' <summary>
    ''' Bank counterpart of test_chek. It reads the check code from column 15 of DataGridView2 and
    ''' looks it up in chek_nazde_bank. On the first miss it shows an error and returns False.
    ''' </summary>
    Private Function test_chek1() As Boolean
        test_chek1 = True
        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i).Cells(7).Value = True Then
                    Dim dt8 As New DataTable
                    dt8 = objDbfunctions.FunQry("select (code_chek) from chek_nazde_bank where   salmali='" & modPublic.codesalmali & "' and code_chek=" & Val(DataGridView2.Rows(i).Cells(15).Value.ToString) & "", ClsFunction.Datatype.datatable)
                    If dt8.Rows.Count < 1 Then
                        test_chek1 = False
                        ShowMessage(1, "از چکهای فوق نزد بانک موجود نمی باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        Exit Function
                    End If

                End If
            Next
        End If


    End Function
    ''' <summary>
    ''' The bank-side flow. It runs the due-date test, then the selection test, then the
    ''' chek_nazde_bank lookup, and on success sets code 4 and opens Form_sabt_sanada.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If chek_date1() Then
            If chek_sabt2() Then
                If test_chek1() Then
                    TextBox13.Text = 4
                    Form_sabt_sanada.ShowDialog()
                End If
            Else
                ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            ShowMessage(1, "تاریخ سررسید چکهای انتخابی فرا نرسیده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Like Button17_Click without the due-date test, and it passes code 5.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If chek_sabt2() Then
            If test_chek1() Then
                TextBox13.Text = 5
                Form_sabt_sanada.ShowDialog()
            End If
        Else
            ShowMessage(1, "لطفا چکهای مورد نظر را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Same toggle rule as Button13_Click, gated by TextBox14 being "1", applied to DataGridView3.
    ''' The Try sits inside the gate, so an empty grid fails silently.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If Trim(TextBox14.Text) = "1" Then
            Try
                If DataGridView3.Rows(0).Cells(7).Value = False Then
                    For i As Integer = 0 To DataGridView3.Rows.Count - 1
                        DataGridView3.Rows(i).Cells(7).Value = True

                    Next
                Else
                    For i As Integer = 0 To DataGridView3.Rows.Count - 1
                        DataGridView3.Rows(i).Cells(7).Value = False

                    Next
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same toggle applied to DataGridView5.
    ''' </summary>
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        If Trim(TextBox14.Text) = "1" Then
            Try
                If DataGridView5.Rows(0).Cells(7).Value = False Then
                    For i As Integer = 0 To DataGridView5.Rows.Count - 1
                        DataGridView5.Rows(i).Cells(7).Value = True

                    Next
                Else
                    For i As Integer = 0 To DataGridView5.Rows.Count - 1
                        DataGridView5.Rows(i).Cells(7).Value = False

                    Next
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Ticks every row of DataGridView6 without toggling and ignores any exception.
    ''' </summary>
    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            For i As Integer = 0 To DataGridView6.Rows.Count - 1
                DataGridView6.Rows(i).Cells(7).Value = True

            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets sabt_sanad and flag_sand to True, then lets any qualifying row clear either one.
    ''' Nothing sets them back to True inside the loop, so one matching row is enough to leave a
    ''' flag False.
    ''' </summary>
    Private Sub chek_sand()
        sabt_sanad = True
        flag_sand = True
        For i As Integer = 0 To DataGridView2.RowCount - 1
            ' Considers only ticked DataGridView2 rows whose column 14 is non-blank. That column
            ' is used as code_s in a parameterized lookup scoped to the current salmali.
            If DataGridView2.Rows(i).Cells(7).Value = True And Trim(DataGridView2.Rows(i).Cells(14).Value.ToString) <> "" Then
                Dim SDA As New SqlDataAdapter
                Dim DS As New DataSet
                SDA.SelectCommand = New SqlCommand
                SDA.SelectCommand.Connection = Form_voroda.con
                SDA.SelectCommand.CommandText = "SELECT sabt,falag FROM sanad1 where code_s=@code_s and   salmali=@salmali"
                SDA.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.Rows(i).Cells(14).Value.ToString))
                SDA.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                SDA.SelectCommand.CommandType = CommandType.Text
                SDA.Fill(DS, "sanad1")
                ' The falag column takes priority. When it equals 1, flag_sand is cleared and sabt
                ' for that row is not examined.
                If Val(DS.Tables("sanad1").Rows(0)(1).ToString) = 1 Then
                    flag_sand = False
                Else
                    ' Reached only when falag is not 1. A true sabt value clears sabt_sanad.
                    If DS.Tables("sanad1").Rows(0)(0) = True Then
                        sabt_sanad = False
                    End If
                End If

            End If
        Next
    End Sub

End Class
