' Loads rows of yaft_sanad_kol for the current codesalmali into two grids, with noe '1' going to
' DataGridView1 and noe '2' going to DataGridView2, and totals the two amount columns of each
' grid. setgrid1 and setgrid2 fill the grids and compute their totals. setgrid1 also writes the
' difference between the two totals into a set of balancing text boxes. For DataGridView1,
' CellEnter decides whether the row may be edited, CellBeginEdit saves the old cell value in
' mojode, and CellEndEdit checks the entry and recomputes the same totals and balance that
' setgrid1 produced, through the shared sumbad and sumbas fields.
Imports System.Data.SqlClient
Partial Public Class Form_bastan_hasab_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents sum_bas1 As System.Windows.Forms.TextBox
    Friend WithEvents sum_bad1 As System.Windows.Forms.TextBox
    Friend WithEvents sum_bas2 As System.Windows.Forms.TextBox
    Friend WithEvents sum_bad2 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' sumbad is the total of column 2 and sumbas the total of column 3 of DataGridView1; both are
    ''' reset to zero and rebuilt over every row each time they are computed.
    ''' </summary>
    Dim sumbas As Decimal
    Dim sumbad As Decimal
    Dim dtab As DataTable
    Dim dtab3 As DataTable
    ''' <summary>
    ''' mojode holds the value the cell had when editing began, so CellEndEdit can put it back if
    ''' the new entry is not numeric.
    ''' </summary>
    Dim mojode As Decimal

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' An empty cell has a Value of Nothing, so ToString throws here; mojode then keeps
            ' whatever was saved by the previous edit.
            mojode = Val(DataGridView1.CurrentCell.Value.ToString)
        Catch ee As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If Not IsNumeric(DataGridView1.CurrentCell.Value) Then
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = mojode

        Else
            ' A row holds an amount in only one of columns 2 and 3: entering a nonzero value in
            ' one sets the other to 0. For example, typing 500 into column 2 of a row showing 0
            ' and 300 leaves 500 and 0.
            If DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "0" Then
                DataGridView1.CurrentRow.Cells(3).Value = 0

            End If
            If DataGridView1.CurrentCell.ColumnIndex = 3 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "0" Then
                DataGridView1.CurrentRow.Cells(2).Value = 0

            End If
            Dim x As Integer
            Dim y As Integer

            ' The totals are summed over every row again, not adjusted by the edited amount, so
            ' the opposite cell zeroed just above is already reflected.
            sumbad = 0
            For y = 0 To DataGridView1.Rows.Count - 1
                ' Val returns Double and the running total is kept as a Decimal, so each row's
                ' fraction is carried into the total.
                sumbad = sumbad + Val(DataGridView1.Rows(y).Cells(2).Value)

            Next y

            sumbas = 0
            For x = 0 To DataGridView1.Rows.Count - 1
                sumbas = sumbas + Val(DataGridView1.Rows(x).Cells(3).Value)

            Next x
            ' All six balance boxes are cleared first so that, when the totals are equal, none of
            ' them keeps a difference from an earlier edit.
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()


            TextBox7.Text = sumbad
            TextBox8.Text = sumbas

            TextBox9.Text = sumbad - sumbas

            ' The difference goes to one group of three boxes depending on which side is larger.
            ' For example, totals of 1500 and 1200 put 300 into TextBox4, TextBox5 and TextBox2
            ' and leave TextBox3, TextBox6 and TextBox1 empty, while TextBox9 shows 300; reversed
            ' totals would show -300 in TextBox9.
            If (sumbad > sumbas) Then
                TextBox4.Text = sumbad - sumbas
                TextBox5.Text = sumbad - sumbas
                TextBox2.Text = sumbad - sumbas

            End If
            If (sumbad < sumbas) Then
                TextBox3.Text = sumbas - sumbad

                TextBox6.Text = sumbas - sumbad
                TextBox1.Text = sumbas - sumbad
            End If


            Try
                Dim sum_bad As Decimal
                Dim sum_bas As Decimal
                Dim a As Long
                sum_bad = 0
                sum_bas = 0
                If DataGridView1.Rows.Count > 0 Then
                    For a = 0 To DataGridView1.Rows.Count - 1
                        sum_bad = sum_bad + Val(DataGridView1.Rows.Item(a).Cells(2).Value.ToString)
                        sum_bas = sum_bas + Val(DataGridView1.Rows.Item(a).Cells(3).Value.ToString)
                    Next
                Else
                    sum_bad = 0
                    sum_bas = 0
                End If
                ' Commas are stripped so the text can be converted to a number before it is added
                ' to sum_bad. If the conversion throws, sum_bad1 and sum_bas1 keep their previous text.
                sum_bad1.Text = sum_bad + Replace(Trim(TextBox1.Text), ",", "") + Replace(Trim(TextBox3.Text), ",", "") + Replace(Trim(TextBox5.Text), ",", "")
                sum_bas1.Text = sum_bas + Replace(Trim(TextBox2.Text), ",", "") + Replace(Trim(TextBox4.Text), ",", "") + Replace(Trim(TextBox6.Text), ",", "")
            Catch ex As Exception
            End Try


        End If


    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' Amount cells are unlocked only when TextBox10 is zero; any nonzero value there,
            ' which setgrid1 fills from the first row of the query, locks the amounts in every
            ' row.
            If Val(TextBox10.Text) = 0 Then
                ' The one editable row is the one whose code in column 0 equals "110" followed by
                ' the first value of dtab3; if that value is 7, the row with code 1107 becomes
                ' editable. If dtab3 has no rows, the exception is swallowed and the ReadOnly
                ' flags keep their previous settings.
                If Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) = Val("110" & Trim(Val(dtab3.Rows.Item(0).Item(0).ToString))) Then

                    DataGridView1.CurrentRow.Cells(2).ReadOnly = False
                    DataGridView1.CurrentRow.Cells(3).ReadOnly = False
                Else
                    DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(3).ReadOnly = True
                End If
            Else
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Both single and double clicks on any header sort ascending by DataGridViewTextBoxColumn2,
    ''' whichever column was clicked.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick, DataGridView1.ColumnHeaderMouseDoubleClick
        DataGridView1.Sort(DataGridViewTextBoxColumn2, System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    Sub setgrid1()
        ' Single quotes in codesalmali are doubled so the value stays inside its SQL string
        ' literal; rows come back ordered by r, which sets the grid order.
        dtab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  noe='1'  AND salmali='" & Replace(codesalmali, "'", "''") & "' order by r", ClsFunction.DataType.DataTable)

        ' When the query returns no rows, the grid keeps its existing rows and the balance boxes
        ' keep their text.
        If dtab.Rows.Count > 0 Then
            Dim x As Integer
            Try
                DataGridView1.Rows.Clear()
            Catch ee As Exception

            End Try
            For x = 0 To dtab.Rows.Count - 1
                ' Rows with codes 5021 and 5031 are left out of the grid, so they count toward
                ' neither total.
                If Trim(dtab.Rows(x).Item(3).ToString) <> "5021" And Trim(dtab.Rows(x).Item(3).ToString) <> "5031" Then
                    DataGridView1.Rows.Add(Trim(dtab.Rows(x).Item(3).ToString), Trim(dtab.Rows(x).Item(4).ToString), Val(dtab.Rows(x).Item(7).ToString), Val(dtab.Rows(x).Item(8).ToString))

                End If

            Next x
            Dim y As Integer

            sumbad = 0
            For y = 0 To DataGridView1.Rows.Count - 1
                sumbad = sumbad + Val(DataGridView1.Rows(y).Cells(2).Value)

            Next y

            sumbas = 0
            For x = 0 To DataGridView1.Rows.Count - 1
                sumbas = sumbas + Val(DataGridView1.Rows(x).Cells(3).Value)

            Next x

            TextBox7.Text = sumbad
            TextBox8.Text = sumbas

            TextBox9.Text = sumbad - sumbas

            If (sumbad > sumbas) Then
                TextBox4.Text = sumbad - sumbas
                TextBox5.Text = sumbad - sumbas
                TextBox2.Text = sumbad - sumbas

            End If
            If (sumbad < sumbas) Then
                TextBox3.Text = sumbas - sumbad
                TextBox6.Text = sumbas - sumbad
                TextBox1.Text = sumbas - sumbad
            End If
            ' TextBox10 stores the first column of the first row, and CellEnter reads it to decide
            ' whether any amount may be edited.
            TextBox10.Text = Val(dtab.Rows(0).Item(0).ToString)
        End If
        ' Clearing the current cell leaves no cell selected after a reload, so CellEnter runs only
        ' when the user picks a cell.
        DataGridView1.CurrentCell = Nothing

        Try
            ' These totals are Long, so the running sum is rounded to a whole number after each
            ' row is added.
            Dim sum_bad As Long
            Dim sum_bas As Long
            Dim a As Long
            sum_bad = 0
            sum_bas = 0
            If DataGridView1.Rows.Count > 0 Then
                For a = 0 To DataGridView1.Rows.Count - 1
                    sum_bad = sum_bad + Val(DataGridView1.Rows.Item(a).Cells(2).Value.ToString)
                    sum_bas = sum_bas + Val(DataGridView1.Rows.Item(a).Cells(3).Value.ToString)
                Next

            Else
                sum_bad = 0
                sum_bas = 0
            End If
            sum_bad1.Text = sum_bad + Replace(Trim(TextBox1.Text), ",", "") + Replace(Trim(TextBox3.Text), ",", "") + Replace(Trim(TextBox5.Text), ",", "")
            sum_bas1.Text = sum_bas + Replace(Trim(TextBox2.Text), ",", "") + Replace(Trim(TextBox4.Text), ",", "") + Replace(Trim(TextBox6.Text), ",", "")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub setgrid2()
        Try
            ' DataGridView2 is cleared before the query, so it ends up empty when the query
            ' returns no rows, whereas setgrid1 keeps its old rows in that case.
            DataGridView2.Rows.Clear()
        Catch ex As Exception

        End Try

        dtab = objDbfunctions.FunQry("select  * from  yaft_sanad_kol where  noe='2'  AND salmali='" & Replace(codesalmali, "'", "''") & "' order by r", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Dim x As Integer

            Try
                DataGridView2.Rows.Clear()
            Catch ee As Exception

            End Try


            For x = 0 To dtab.Rows.Count - 1

                ' Every noe '2' row is added with no codes excluded; amounts are converted with
                ' Val, so a non-numeric value becomes 0.
                DataGridView2.Rows.Add(Trim(dtab.Rows(x).Item(3).ToString), Trim(dtab.Rows(x).Item(4).ToString), Val(dtab.Rows(x).Item(7).ToString), Val(dtab.Rows(x).Item(8).ToString))
            Next x

            ' TextBox11 records the first column of the first noe '2' row, in the same way that
            ' setgrid1 fills TextBox10.
            TextBox11.Text = Val(dtab.Rows(0).Item(0).ToString)

        End If
        DataGridView2.CurrentCell = Nothing

        Try
            Dim sum_bad As Long
            Dim sum_bas As Long
            Dim a As Long
            sum_bad = 0
            sum_bas = 0
            If DataGridView2.Rows.Count > 0 Then
                For a = 0 To DataGridView2.Rows.Count - 1
                    sum_bad = sum_bad + Val(DataGridView2.Rows.Item(a).Cells(2).Value.ToString)
                    sum_bas = sum_bas + Val(DataGridView2.Rows.Item(a).Cells(3).Value.ToString)
                Next

            Else
                sum_bad = 0
                sum_bas = 0
            End If
            ' Grid 2 gets only its two column totals; no difference or balancing boxes are
            ' computed for it.
            sum_bad2.Text = sum_bad
            sum_bas2.Text = sum_bas

        Catch ex As Exception
        End Try

    End Sub

End Class
