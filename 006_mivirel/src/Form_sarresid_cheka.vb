''' <summary>
''' Lists the cheques that fall due a set number of days from today: customer cheques with status 1
''' or 2 go in DataGridView1, and company cheques with status 1 go in DataGridView2. When the form
''' is shown, setdrid and then setdrid1 each read their day offset from sabt_asnad, turn today plus
''' that offset into a Shamsi date, and fill their grid and totals. Printing reuses the tables and
''' dates those loads leave in dtab1, dat3, dtab3 and dat6, so it relies on the loads having run.
''' The selected tab decides which list prints or which cheque form opens.
''' </summary>
Public Class Form_sarresid_cheka
    Public dtab1 As DataTable
    Public dtab2 As DataTable
    Public dtab3 As DataTable
    Public dtab4 As DataTable
    Public dat1 As String
    Public dat2 As String
    Public dat3 As String
    Public dat4 As String
    Public dat5 As String
    Public dat6 As String

    ''' <summary>
    ''' Both loads write this field, so after the form is shown it holds the company offset, because
    ''' setdrid1 runs last.
    ''' </summary>
    Public d As Integer
    Sub setdrid1()
        Try
            DataGridView2.Rows.Clear()
        Catch ex As Exception
        End Try
        ' Any failure in this block, such as sabt_asnad having no rows, is swallowed and leaves
        ' the grid empty.
        Try
            dtab3 = objDbfunctions.FunQry("SELECT sarrasid_chek_sh FROM   sabt_asnad  ", DataType.DataTable)
            ' Only the first row of sabt_asnad is read, and Val turns non-numeric text into 0. An
            ' offset of 0 or less skips the query, so the totals keep their old text.
            d = Val(dtab3.Rows(0)(0).ToString)

            Dim due As Date = DateAdd(DateInterval.Day, d, Now())
            dat6 = Form_main.MiladiToShamsi(due.Year, due.Month, due.Day)
            If Val(dtab3.Rows(0)(0).ToString) > 0 Then
                ' The date test is exact equality, so with an offset of 3 only cheques dated
                ' exactly three days from today are listed, not the days in between. Single quotes
                ' are doubled before being put into the SQL.
                dtab4 = objDbfunctions.FunQry("SELECT sh_chek, date_chek,mablag  FROM   chek_kol_sh  where date_chek ='" & Replace(dat6, "'", "''") & "'   and (vazeyat=1 ) and salmali='" & Replace(codesalmali, "'", "''") & "' order by date_chek  ", DataType.DataTable)
                Dim sum As Double = 0
                If dtab4.Rows.Count > 0 Then

                    For i As Double = 0 To dtab4.Rows.Count - 1
                        ' i + 1 fills the row-number column. The cheque number and date are
                        ' trimmed, and the amount goes through Val.
                        DataGridView2.Rows.Add(i + 1, Trim(dtab4.Rows(i)(1).ToString), Trim(dtab4.Rows(i)(0).ToString), Val(dtab4.Rows(i)(2).ToString))
                        sum = sum + Val(dtab4.Rows(i)(2).ToString)
                    Next
                End If
                ' Assigning the sum raises TextBox1_TextChanged, which adds thousands separators.
                TextBox1.Text = sum
                TextBox2.Text = DataGridView2.Rows.Count
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub setdrid()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        Try
            dtab1 = objDbfunctions.FunQry("SELECT sarrasid_chek_m FROM   sabt_asnad  ", DataType.DataTable)
            d = Val(dtab1.Rows(0)(0).ToString)

            ' Year, month and day all come from the same date value, whatever the culture.
            Dim due As Date = DateAdd(DateInterval.Day, d, Now())
            dat3 = Form_main.MiladiToShamsi(due.Year, due.Month, due.Day)
            ' The same zero-or-negative offset rule as in setdrid1 applies to the customer list.
            If Val(dtab1.Rows(0)(0).ToString) > 0 Then
                dtab2 = objDbfunctions.FunQry("SELECT sh_chek, date_chek,mablag  FROM   chek_kol_m  where date_chek ='" & Replace(dat3, "'", "''") & "'   and (vazeyat=1 or vazeyat=2) and salmali='" & Replace(codesalmali, "'", "''") & "' order by date_chek  ", DataType.DataTable)
                Dim sum As Double = 0
                If dtab2.Rows.Count > 0 Then

                    For i As Double = 0 To dtab2.Rows.Count - 1
                        DataGridView1.Rows.Add(i + 1, Trim(dtab2.Rows(i)(1).ToString), Trim(dtab2.Rows(i)(0).ToString), Val(dtab2.Rows(i)(2).ToString))
                        sum = sum + Val(dtab2.Rows(i)(2).ToString)
                    Next
                End If
                sum_bas1.Text = sum
                sum_bad1.Text = DataGridView1.Rows.Count
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sum_bas1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sum_bas1.TextChanged
        ' Commas are stripped before Val, so reformatting an already formatted value gives the
        ' same string, for example 1234567 becomes 1,234,567. A sum of 0 formats to an empty box,
        ' because this pattern has only # digits.
        sum_bas1.Text = Format(Val(Replace(sum_bas1.Text, ",", "")), "###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end.
        sum_bas1.SelectionStart = Len(sum_bas1.Text)
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = Format(Val(Replace(TextBox1.Text, ",", "")), "###,###,###,###,###,###")
        TextBox1.SelectionStart = Len(TextBox1.Text)

    End Sub
    Private Sub Form_sarresid_chek_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call setdrid()
        Call setdrid1()
        ' Both grids are filled before the customer tab is selected.
        TabControl1.SelectedTab = TabItem1
    End Sub
    Private Sub print_sh()

        ' Uses the dtab3 that setdrid1 filled, with the same offset test as the grid load.
        If Val(dtab3.Rows(0)(0).ToString) > 0 Then

            Dim rp As New gozareshe_sarreside_cheke_sherkat
            seting(rp, "", "", "", "")
            ' The record filter repeats the SQL filter of setdrid1, so the report shows the same
            ' cheques as the grid.
            rp.RecordSelectionFormula = "{chek_kol_sh.date_chek} ='" & dat6 & "'   and ({chek_kol_sh.vazeyat}=1 ) and {chek_kol_sh.salmali}=" & codesalmali & ""
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()

        End If
    End Sub
    Private Sub print_m()
        If Val(dtab1.Rows(0)(0).ToString) > 0 Then

            Dim rp As New gozareshe_sarresideh_chek_moshtarian
            seting(rp, "", "", "", "")
            rp.RecordSelectionFormula = " {chek_kol_m.date_chek} ='" & dat3 & "'   and ({chek_kol_m.vazeyat}=1 or {chek_kol_m.vazeyat}=2) and {chek_kol_m.salmali}=" & codesalmali & ""
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()


        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Me.Close()

    End Sub
    Private Sub print_kol()
        ' The tab is matched by Name, so any other tab prints nothing.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Call print_m()
        End If

        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Call print_sh()
        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        Call print_kol()


    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click


        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Form_chek_moshtary_a.ShowDialog()

        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Form_chek_sherkat_a.ShowDialog()


        End If
    End Sub

    ''' <summary>
    ''' Pressing F6 while any of these controls has focus prints the current tab, the same as the
    ''' print button.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, sum_bad1.KeyUp, sum_bas1.KeyUp, DataGridView2.KeyUp, TabControl1.KeyUp, BindingNavigator1.KeyUp, Button5.KeyUp
        If e.KeyCode = Keys.F6 Then
            Call print_kol()
        End If
    End Sub
End Class
