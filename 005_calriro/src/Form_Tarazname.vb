' Builds a debit/credit balance report for the current fiscal year up to a Shamsi date typed into
' TextBoxX1. sod sums each account's ledger balance, puts it in a debit or credit column, and adds
' a balancing row and a totals row. CellBeginEdit and CellEndEdit let flagged rows be edited and
' then recompute the rows below them; mojode carries the pre-edit value between the two handlers.
' print copies the grid into the sod table and shows it through a Crystal report. All queries are
' scoped by id_salmali and the shared code_a, code_sh, code_b, code_da and code_dy values, and
' Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Color
Public Class Form_Tarazname
    ''' <summary>
    ''' s1 holds the date filter that sod appends to the ledger query.
    ''' </summary>
    Dim s1, s2, m1, m2 As String
    ''' <summary>
    ''' sum1 and sum2 are the debit and credit totals, sum3 and sum4 their signed differences, and
    ''' sum5 and sum6 the final column totals; mojode keeps a cell's value from the start of an edit
    ''' so it can be restored.
    ''' </summary>
    Dim sum1, sum2, sum3, sum4, sum5, sum6, mojode As Decimal

    ''' <summary>
    ''' Fills DataGridView2 from scratch on each call. Columns 0 and 1 hold code and name, 2 and 3
    ''' debit and credit, and 6 an edit flag that CellEnter reads.
    ''' </summary>
    Private Sub sod()
        Dim dt As New DataTable
        Dim dt4 As New DataTable
        ' A match means sanad1 has rows with sabt_m other than 1; the user is warned and the
        ' posting dialog opens modally, after which the report still runs.
        dt4 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & " and sabt_m <> 1  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt4.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده و ممکن است نتیجه گزارش اشتباه باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Form_sabt_asnad_koli.ShowDialog()
        End If
        dt = objDbfunctions.FunQry(" select * from pish_farz where salmali=" & Trim(id_salmali) & " and  ( code_h <> ''  )  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)
        ' Fewer than four pish_farz rows with a non-empty code_h stops the report before the grid
        ' is touched.
        If dt.Rows.Count < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا مقادیر پیش فرض را انتخاب  نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' The running totals restart on every run. sum5 and sum6 are not reset here but are
            ' reassigned whenever the ledger query returns rows.
            sum1 = 0 : sum2 = 0 : sum3 = 0 : sum4 = 0 : s1 = ""
            Dim c1, c2, c3, c4, c5, c6, c7, c8 As Integer
            c1 = 0 : c2 = 0 : c3 = 0 : c4 = 0 : c5 = 0 : c6 = 0 : c7 = 0 : c8 = 0
            Dim dt5, dt6 As DataTable
            dt5 = New DataTable : dt6 = New DataTable
            If dt5.Rows.Count > 0 Then c1 = Val(dt5.Rows(0).Item(4).ToString()) : c2 = Val(dt5.Rows(0).Item(5).ToString()) : c3 = Val(dt5.Rows(0).Item(6).ToString()) : c4 = Val(dt5.Rows(0).Item(7).ToString())
            dt6 = objDbfunctions.FunQry(" select * from pish_farz where (r=3 )and  salmali=" & Val(id_salmali) & "and code_g>0   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)
            If dt6.Rows.Count > 0 Then c5 = Val(dt6.Rows(0).Item(4).ToString()) : c6 = Val(dt6.Rows(0).Item(5).ToString()) : c7 = Val(dt6.Rows(0).Item(6).ToString()) : c8 = Val(dt6.Rows(0).Item(7).ToString())
            ' The Shamsi text is accepted only if its converted form parses as a date. The filter
            ' compares date_s as a string, which orders correctly for fixed-width yyyy/mm/dd text:
            ' '1402/01/05' <= '1402/11/20'.
            If IsDate(shamsi_to_miliadi.tabdil(TextBoxX1.Text)) Then
                s1 = " and date_s <= '" & Trim(TextBoxX1.Text) & "'"
                Try
                    Dim rozp As String : Dim dtzp1 As String
                    ' Joins the year of the previous fiscal year's payan to the month and day of
                    ' the entered date. Any failure in this block is swallowed, leaving c3 and s2
                    ' unchanged.
                    rozp = Trim(objDbfunctions.FunQry(" select payan from sal_mali where code =" & id_salmali - 1 & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.[string]).ToString)
                    dtzp1 = Mid(rozp, 1, 4) & Mid(TextBoxX1.Text, 5, 6)
                    c3 = CInt(dtzp1)
                    s2 = " where date_s <= '" & c3 & "' "
                Catch ex As Exception
                End Try
            Else
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dtsh_gk As New DataTable
            Dim par As Integer = id_salmali - 1
            ' NoeMali 3 adds group 8 to groups 1 to 5; any other value adds group 9 instead. Rows
            ' with noe = 2 are excluded, and each account's mande is the sum of mab_bad minus the
            ' sum of mab_bas.
            If NoeMali = 3 Then
                dtsh_gk = objDbfunctions.FunQry(" select salmali,code_g,code_k, code_hk,name_k ,sum(mab_bad)-sum(mab_bas) as mande from sanad_kol  where   ((noe <> 2) or noe is null) and (code_g=1 or code_g=2 or code_g=3 or  code_g=4 or code_g=5  or code_g=8) and salmali=" & Val(id_salmali) & " " & s1 & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by salmali,code_g,code_k,code_hk,name_k   order by code_g,code_k ", ClsFunction.DataType.DataTable)
            Else
                dtsh_gk = objDbfunctions.FunQry(" select salmali,code_g,code_k, code_hk,name_k ,sum(mab_bad)-sum(mab_bas) as mande from sanad_kol  where   ((noe <> 2) or noe is null) and (code_g=1 or code_g=2 or code_g=3 or  code_g=4 or code_g=5  or code_g=9) and salmali=" & Val(id_salmali) & " " & s1 & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by salmali,code_g,code_k,code_hk,name_k   order by code_g,code_k ", ClsFunction.DataType.DataTable)
            End If
            Try
                ' Clearing is wrapped so a failure here does not abort the report.
                DataGridView2.Rows.Clear()
            Catch ex As Exception
            End Try
            If dtsh_gk.Rows.Count > 0 Then
                For k As Integer = 0 To dtsh_gk.Rows.Count - 1
                    ' A positive mande goes to the debit column and a negative one to credit as
                    ' its absolute value; accounts whose balance is exactly zero get no row. The
                    ' trailing 0 leaves the row locked in CellEnter.
                    If Val(dtsh_gk.Rows(k).Item(5).ToString()) > 0 Then
                        DataGridView2.Rows.Add(Trim(dtsh_gk.Rows(k).Item(3).ToString), Trim(dtsh_gk.Rows(k).Item(4).ToString), Abs(Val(dtsh_gk.Rows(k).Item(5).ToString)), 0, 0, 0, 0)
                        sum1 = sum1 + Abs(Val(dtsh_gk.Rows(k).Item(5).ToString))
                    ElseIf Val(dtsh_gk.Rows(k).Item(5).ToString) < 0 Then
                        DataGridView2.Rows.Add(Trim(dtsh_gk.Rows(k).Item(3).ToString), Trim(dtsh_gk.Rows(k).Item(4).ToString), 0, Abs(Val(dtsh_gk.Rows(k).Item(5).ToString)), 0, 0, 0)
                        sum2 = sum2 + Abs(Val(dtsh_gk.Rows(k).Item(5).ToString))
                    End If
                Next
                ' This branch adds the only kind of row whose column 6 is 1, which CellEnter opens
                ' for editing. The sign of the first field of the first unposted sanad1 row picks
                ' debit or credit.
                If dt5.Rows.Count > 0 Then
                    Dim name_h As String
                    name_h = Trim(objDbfunctions.FunQry("select name_h from hasab_kol where(code_g=" & c1 & " and  code_k=" & c2 & "and  code_m=" & c3 & " and  code_t=" & c4 & " )  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.[string]).ToString)
                    If dt4.Rows.Count > 0 Then
                        If Val(dt4.Rows(0).Item(0).ToString()) > 0 Then
                            DataGridView2.Rows.Add(Trim(dt5.Rows(0).Item(3).ToString), name_h, Abs(Val(dt4.Rows(0).Item(0).ToString())), 0, 0, 0, 1)
                            sum1 = sum1 + Abs(Val(dt4.Rows(0).Item(0).ToString()))
                        Else
                            DataGridView2.Rows.Add(Trim(dt5.Rows(0).Item(3).ToString), name_h, 0, Abs(Val(dt4.Rows(0).Item(0).ToString())), 0, 0, 1)
                            sum2 = sum2 + Abs(Val(dt4.Rows(0).Item(0).ToString()))
                        End If
                    Else
                        DataGridView2.Rows.Add(Trim(dt5.Rows(0).Item(3).ToString), name_h, 0, 0, 0, 0)
                    End If
                End If
                ' Adds a balancing row coded 510 on the smaller side. With debit 1000 and credit
                ' 700, sum3 = 300 goes to credit; with debit 500 and credit 800, sum4 = 300 goes
                ' to debit. When the sides are equal, no row is added and sum3 and sum4 stay 0.
                If sum1 <> sum2 Then
                    sum3 = sum1 - sum2
                    sum4 = sum2 - sum1
                    If sum3 > 0 Then
                        DataGridView2.Rows.Add("510", "مازاد و کسری", 0, sum3, 0, 0, 0, 0)
                    Else
                        DataGridView2.Rows.Add("510", "مازاد و کسری", sum4, 0, 0, 0, 0)
                    End If
                End If
                ' Each column total includes the balancing amount, so both totals match: 1000 and
                ' 1000 in the first example above, 800 and 800 in the second.
                If sum3 > 0 Then
                    sum6 = sum2 + sum3
                Else
                    sum6 = sum2
                End If
                If sum3 > 0 Then
                    sum5 = sum1
                Else
                    sum5 = sum1 + sum4
                End If
            End If
            If DataGridView2.Rows.Count > 0 Then
                ' The totals row carries sum3 and sum4 in columns 4 and 5. Clearing CurrentCell
                ' leaves no cell selected before the row is tinted.
                DataGridView2.Rows.Add("", "جمع", sum5, sum6, sum3, sum4, 0)
                DataGridView2.CurrentCell = Nothing
                DataGridView2.Rows(DataGridView2.Rows.Count - 1).DefaultCellStyle.BackColor = LightCyan
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar button rebuilds the report for the date currently entered.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        sod()
    End Sub

    Private Sub Form_Sod_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim st As New DataGridViewCellStyle
        st.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = st
        ' Starts from date_roze so the report can run without typing a date.
        TextBoxX1.Text = date_roze : TextBoxX1.Focus()
        Try
            DataGridView2.Rows.Clear()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on a valid date moves focus to the toolbar and selects the report button. An
            ' invalid date shows a message and selects the text for retyping.
            If IsDate(shamsi_to_miliadi.tabdil(TextBoxX1.Text)) Then : Me.ActiveControl = Me.BindingNavigator1 : ToolStripButton3.Select() : Else : Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBoxX1.Focus() : TextBoxX1.SelectAll()
            End If
        End If
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Strips slashes and regroups the digits as yyyy/mm/dd, so typing 14020105 shows
        ' 1402/01/05. The caret is moved to the end so typing continues after the last digit.
        TextBoxX1.Text = Format(Val(Replace(TextBoxX1.Text, "/", "")), "####/##/##") : TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub
    ''' <summary>
    ''' Copies the grid into the sod table, which the Tarazname report reads, then shows the report
    ''' modally.
    ''' </summary>
    Sub print()
        If DataGridView2.Rows.Count > 0 Then
            ' Every existing sod row is deleted first, so the table holds only this print's rows.
            objDbfunctions.FunQry("delete from sod ", ClsFunction.DataType.DataTable)
            ' Stops before the last grid row. r numbers the inserted rows from 1 in grid order.
            For i As Integer = 0 To DataGridView2.Rows.Count - 2
                Dim com_sod As New SqlCommand
                ' Each insert gets its own command on the connection returned by
                ' ClsFunction.setcon.
                com_sod.Connection = ClsFunction.setcon()
                com_sod.CommandText = "insert into sod(r,code_h,name,bad1,bas1,bad2,bas2)values(@r,@code_h,@name,@bad1,@bas1,@bad2,@bas2)"
                com_sod.Parameters.AddWithValue("@r", i + 1)
                com_sod.Parameters.AddWithValue("@code_h", Trim(DataGridView2.Rows(i).Cells(0).Value.ToString))
                com_sod.Parameters.AddWithValue("@name", Trim(DataGridView2.Rows(i).Cells(1).Value.ToString))
                ' CDec throws on a non-numeric cell, and print has no handler around the loop.
                com_sod.Parameters.AddWithValue("@bad1", CDec(DataGridView2.Rows(i).Cells(2).Value.ToString))
                com_sod.Parameters.AddWithValue("@bas1", CDec(DataGridView2.Rows(i).Cells(3).Value.ToString))
                com_sod.Parameters.AddWithValue("@bad2", CDec(DataGridView2.Rows(i).Cells(4).Value.ToString))
                com_sod.Parameters.AddWithValue("@bas2", CDec(DataGridView2.Rows(i).Cells(5).Value.ToString))
                com_sod.ExecuteNonQuery()
            Next
            Dim dr As New Tarazname
            ' chap_samat is true only while rep_set.seting configures the report.
            chap_samat = True : rep_set.seting(dr) : chap_samat = False
            dr.SetParameterValue("date", Trim(TextBoxX1.Text))
            dr.SetParameterValue("name_sh", name_shercat)
            Form_gozaresh.CrystalReportViewer1.ReportSource = dr : Form_gozaresh.ShowDialog()
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' Records the cell's value before editing so CellEndEdit can put it back. If the conversion
    ''' fails, mojode keeps its earlier value.
    ''' </summary>
    Private Sub DataGridView2_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView2.CellBeginEdit
        Try
            mojode = CDec(DataGridView2.CurrentCell.Value.ToString)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        If DataGridView2.Rows.Count > 0 Then
            Dim i As Integer
            ' A non-numeric entry is replaced by the captured value and no totals are recomputed.
            If Not IsNumeric(DataGridView2.CurrentCell.Value) Then

                Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView2.CurrentCell.Value = mojode
                Exit Sub
            End If
            ' Keeps a row one-sided: entering a non-zero debit clears a non-zero credit, and the
            ' next line does the reverse.
            If DataGridView2.CurrentCell.ColumnIndex = 2 And Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString) <> "0" And Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString) <> "0" Then DataGridView2.CurrentRow.Cells(3).Value = 0
            If DataGridView2.CurrentCell.ColumnIndex = 3 And Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString) <> "0" And Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString) <> "0" Then DataGridView2.CurrentRow.Cells(2).Value = 0
            i = 0 : sum1 = 0 : sum2 = 0
            ' When the edited row has exactly two rows after it, those are the balancing row and
            ' the totals row. Both are recomputed from the debit and credit sums of rows 0 through
            ' the edited row.
            If DataGridView2.Rows.Count = DataGridView2.CurrentCell.RowIndex + 3 Then
                For i = 0 To DataGridView2.CurrentCell.RowIndex
                    sum1 = sum1 + Val(DataGridView2.Rows(i).Cells(2).Value.ToString)
                    sum2 = sum2 + Val(DataGridView2.Rows(i).Cells(3).Value.ToString)
                Next
                ' With debit 1000 and credit 700, the balancing row gets credit 300 and the totals
                ' row 1000/1000. Equal sums take the else branch and write a debit of 0.
                If sum1 > sum2 Then
                    DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(3).Value = Abs(sum1 - sum2)
                    DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(2).Value = 0
                    sum2 = sum2 + Abs(sum1 - sum2)
                Else
                    DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(2).Value = Abs(sum1 - sum2)
                    DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(3).Value = 0
                    sum1 = sum1 + Abs(sum1 - sum2)
                End If
                DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 2).Cells(2).Value = sum1
                DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 2).Cells(3).Value = sum2
            Else
                ' In any other position, the row right after the edited one receives the
                ' unbalanced sums.
                DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(2).Value = sum1
                DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(3).Value = sum2
            End If
        End If

    End Sub


    ''' <summary>
    ''' F6 prints from the form itself, the grid, the navigator or any of the three text boxes.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, DataGridView2.KeyUp, TextBoxX1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, Me.KeyUp
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            ' Only rows flagged 1 in column 6 open their debit and credit cells, with the other
            ' cells locked. In any other row the entered cell becomes read-only, and errors such
            ' as a missing flag value are ignored.
            If Val(DataGridView2.CurrentRow.Cells(6).Value.ToString) = 1 Then
                DataGridView2.CurrentRow.Cells(2).ReadOnly = False : DataGridView2.CurrentRow.Cells(3).ReadOnly = False : DataGridView2.CurrentRow.Cells(0).ReadOnly = True
                DataGridView2.CurrentRow.Cells(1).ReadOnly = True : DataGridView2.CurrentRow.Cells(4).ReadOnly = True
                DataGridView2.CurrentRow.Cells(5).ReadOnly = True
            Else
                DataGridView2.CurrentCell.ReadOnly = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Form_Tarazname_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' A value the grid cannot convert shows the numeric-input message and cancels the edit,
    ''' restoring the cell's previous value.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
        End Try
        Try
            DataGridView2.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter, TextBox1.Enter
        ' TextBox1 and TextBox2 cannot keep focus; entering either moves it to the navigator.
        Me.ActiveControl = Me.BindingNavigator1
    End Sub

End Class
