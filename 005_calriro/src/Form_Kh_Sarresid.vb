' Lists received cheques that are due within a configured number of days for the current account
' codes and fiscal year, and shows how many there are and their total amount. When the form is
' shown, setdrid clears the grid and its filters and reads the day count from samat. It turns that
' count into a Shamsi cutoff date and loads matching cheques from daryaft_show_kol into the grid.
' The fields d, dat1 to dat3, dtab1 and dtab2 carry these values between setdrid and the Shown
' handler, which uses d in the window title, so setdrid must run first.
Option Compare Text

Public Class Form_Kh_Sarresid

    Public dtab1 As DataTable
    Public dtab2 As DataTable
    Public dat1 As String
    Public dat2 As String
    Public dat3 As String
    Public d As Integer

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a single-quoted SQL literal, e.g. ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Function sqlStr(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    Sub setdrid()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try
        Try
            ' On the first call dtab2 is still Nothing, so this throws and the empty Catch ignores
            ' it.
            dtab2.Rows.Clear()
        Catch ex As Exception

        End Try
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.sum_bas1.Text = ""
        Me.sum_bad1.Text = ""
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            ' If the grid has fewer than twelve columns, the first missing index throws and the
            ' remaining cells are skipped.
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
            DataGridView1.FilterRow.Cells(10).Value = ""
            DataGridView1.FilterRow.Cells(11).Value = ""
        Catch ex As Exception

        End Try


        Try
            dtab1 = objDbfunctions.FunQry("SELECT sarrasid_chek_daryafti FROM   samat   where sarrasid_chek_daryafti>0 and  code_a='" + sqlStr(set_data.code_a) + "'  and code_sh='" + sqlStr(set_data.code_sh) + "' and code_b='" + sqlStr(set_data.code_b) + "' and code_da='" + sqlStr(set_data.code_da) + "' and code_dy='" + sqlStr(set_data.code_dy) + "'  ", ClsFunction.DataType.DataTable)
            ' With no positive day count the method returns here, leaving the grid empty, the
            ' totals blank and d at its earlier value, which is 0 on first show.
            If dtab1.Rows.Count < 1 Then Exit Sub

            ' Only the first row's value is used, and Val reads its leading number, e.g. "15"
            ' gives 15.
            d = Val(dtab1.Rows(0)(0).ToString)

            ' The date text is built in yyyy/MM/dd form regardless of the machine culture.
            Dim due As Date = DateAdd(DateInterval.Day, d, Now)
            dat1 = due.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture)
            dat2 = due.ToString("dd", Globalization.CultureInfo.InvariantCulture)

            ' Year, month and day are the date's own (Gregorian) parts, not read back from text.
            dat3 = MiladiToShamsi.tabdil(due.Year, due.Month, due.Day)


            If Val(dtab1.Rows(0)(0).ToString) > 0 Then

                ' The cutoff has no lower bound, so overdue cheques are listed too. datetavafogi
                ' is compared as text, so it and dat3 must share a fixed-width, year-first form
                ' for text order to match date order.
                dtab2 = objDbfunctions.FunQry("SELECT  DISTINCT 1 as r,  sh_chek, datetavafogi , mablag_chek,id,noe_chekA   FROM         daryaft_show_kol where mablag_chek>'0' and (vaziat = 'nazdesandog' or  vaziat = 'nazdesandogbargashti' or vaziat = 'nazdebank' )  and   salmali='" & Val(set_data.id_salmali) & "' and datetavafogi <='" + sqlStr(dat3) + "' and code_a='" + sqlStr(set_data.code_a) + "'  and code_sh='" + sqlStr(set_data.code_sh) + "' and code_b='" + sqlStr(set_data.code_b) + "' and code_da='" + sqlStr(set_data.code_da) + "' and code_dy='" + sqlStr(set_data.code_dy) + "'   order by datetavafogi  ", ClsFunction.DataType.DataTable)

                Dim i As Double
                Dim sum As Double
                sum = 0
                If dtab2.Rows.Count > 0 Then
                    For i = 0 To dtab2.Rows.Count - 1
                        ' Overwrites the constant r with 1-based row numbers, so three rows get 1,
                        ' 2 and 3.
                        dtab2.Rows(i)(0) = i + 1
                        ' Column 3 is mablag_chek; e.g. amounts 1000 and 2500 give a sum of 3500.
                        sum = sum + Val(dtab2.Rows(i)(3).ToString)

                    Next
                End If

                Me.DataGridView1.DataSource = dtab2

                ' Grid columns are bound by position, so the grid layout must have at least five
                ' columns in this order.
                DataGridView1.RootTable.Columns.Item(0).DataMember = "r"
                DataGridView1.RootTable.Columns.Item(1).DataMember = "noe_chekA"
                DataGridView1.RootTable.Columns.Item(2).DataMember = "datetavafogi"
                DataGridView1.RootTable.Columns.Item(3).DataMember = "sh_chek"
                DataGridView1.RootTable.Columns.Item(4).DataMember = "mablag_chek"
                ' Setting Text fires sum_bas1_TextChanged, which adds the thousands separators.
                Me.sum_bas1.Text = sum
                Me.sum_bad1.Text = DataGridView1.RowCount

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub


    Private Sub Form_Kh_Sarresid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If
    End Sub

    Private Sub Form_Kh_Sarresid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_sarreside_ch_m_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The title reads d, so setdrid has to have run before this line.
        Call setdrid()
        Me.Text = "                                                          چکهای دریافتی با سررسید" & d & "روز مانده"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    End Sub

    Private Sub sum_bas1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sum_bas1.TextChanged
        ' Strips the existing commas before reformatting, so 1234567 becomes 1,234,567. With only
        ' # placeholders, a total of 0 formats as an empty box.
        sum_bas1.Text = Format(Val(Replace(sum_bas1.Text, ",", "")), "###,###,###,###,###,###")
        ' Moves the caret to the end after the text has been replaced.
        sum_bas1.SelectionStart = Len(sum_bas1.Text)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path is built from set_data.buffer, and if it fails to open the error
            ' is ignored.
            System.Diagnostics.Process.Start(set_data.buffer & "\helpSh\" & "Help_Shahrdari_files\Page625.htm")

        Catch ex As Exception
        End Try
    End Sub
End Class
