' Shows a grid of rows from the "amar" stored procedure and prints the same selection as a Crystal
' report. The filter comes from two shared sources: set_data, and the default instance of
' Form_Amare_MahaneDeh (its dates, code_g1/k1/g2/k2 and ComboBox3). That form must hold its
' selection before db_show or print runs. db_show scales each row's column 7 amount to the period
' picked in ComboBox3 and compares it with column 6. It then totals three grid columns into
' TextBoxX1, TextBoxX7 and TextBoxX2. print passes the same parameters to the report and opens it
' in Form_gozaresh.
Option Compare Text
Public Class Form_Show_Amare_mahane

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter, TextBoxX2.Enter, TextBoxX7.Enter
        ' Focus that enters any of the three total boxes is passed on to Button1, so the boxes act
        ' as displays that only db_show writes.
        Me.ActiveControl = Button1
    End Sub
    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Commas are stripped before CDec so that text already grouped by an earlier pass parses
        ' again, e.g. 1234567 shows as "1,234,567". Setting Text raises TextChanged again, and
        ' that pass reformats the already grouped value.
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end of the number.
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        ' Same digit grouping as TextBoxX1_TextChanged, applied to the second total.
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        ' Same digit grouping as TextBoxX1_TextChanged, applied to the difference total.
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub
    ''' <summary>
    ''' Rebuilds the grid and the three totals from scratch on each call, using one row per amar
    ''' result whose scaled amount or actual value is non-zero.
    ''' </summary>
    Private Sub db_show()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
       
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle47.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        ' Totals are cleared before the query because they are only written again when amar
        ' returns at least one row, so stale sums would otherwise remain.
        TextBoxX1.Clear()
        TextBoxX2.Clear()
        TextBoxX7.Clear()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try


        Dim min_date As String, max_date As String

        ' These fields of Form_Amare_MahaneDeh are read as they stand, so they must already be set
        ' before db_show runs.
        min_date = Trim(Form_Amare_MahaneDeh.min_date)
        max_date = Trim(Form_Amare_MahaneDeh.max_date)
        Dim sql_com As SqlClient.SqlCommand
        sql_com = New SqlClient.SqlCommand("amar", con)

        ' Keys from set_data go to the procedure trimmed; Val turns a non-numeric year id into 0.
        sql_com.Parameters.AddWithValue("@sal", Val(set_data.id_salmali))
        sql_com.Parameters.AddWithValue("@code_a", Trim(set_data.code_a))
        sql_com.Parameters.AddWithValue("@code_sh", Trim(set_data.code_sh))
        sql_com.Parameters.AddWithValue("@code_b", Trim(set_data.code_b))
        sql_com.Parameters.AddWithValue("@code_da", Trim(set_data.code_da))
        sql_com.Parameters.AddWithValue("@code_dy", Trim(set_data.code_dy))
        sql_com.Parameters.AddWithValue("@date_s_min", Trim(min_date))
        sql_com.Parameters.AddWithValue("@date_s_max", Trim(max_date))

        ' @noe is 1 only when code_g1 is a positive number, and 0 otherwise, including when it is
        ' empty.
        If Val(Form_Amare_MahaneDeh.code_g1) > 0 Then
            sql_com.Parameters.AddWithValue("@noe", 1)
        Else
            sql_com.Parameters.AddWithValue("@noe", 0)
        End If
        Dim mkf As Integer = Val(Form_Amare_MahaneDeh.code_g1)

        ' Val turns empty or non-numeric range codes into 0.
        sql_com.Parameters.AddWithValue("@code_g1", Val(Form_Amare_MahaneDeh.code_g1))
        sql_com.Parameters.AddWithValue("@code_k1", Val(Form_Amare_MahaneDeh.code_k1))
        sql_com.Parameters.AddWithValue("@code_g2", Val(Form_Amare_MahaneDeh.code_g2))
        sql_com.Parameters.AddWithValue("@code_k2", Val(Form_Amare_MahaneDeh.code_k2))

        ' StoredProcedure is required because "amar" is a procedure name, not SQL text.
        sql_com.CommandType = CommandType.StoredProcedure
        Dim sql_da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql_com)
        Dim dta As New DataTable
        sql_da.Fill(dta)

        ' cm counts only the rows actually added to the grid, so it always indexes the row just
        ' appended; cou cannot be used for that because rows that are all zero are skipped.
        Dim cm As Integer = 0
        Dim bj_mas_kol As Decimal = 0
        Dim sum_oprt As Decimal = 0
        Dim sum_enf As Decimal = 0
        Dim sum_dc As Decimal = 0

        If dta.Rows.Count > 0 Then
            For cou As Integer = 0 To dta.Rows.Count - 1
                Dim dat As New DataTable
                Dim bj_mas As Decimal
                Dim ekhtelaf As Decimal
                Dim cm_tn As Decimal
                ' A null in column 3 counts as 0; bj_mas is only used as a fallback value for
                ' ekhtelaf.
                If IsDBNull(dta.Rows(cou).Item(3)) = True Then
                    bj_mas = 0
                Else
                    bj_mas = dta.Rows(cou).Item(3)

                End If

                ' The annual budget of the row's group (column 0) and code (column 1) with its
                ' amendments, as amar gives it (column 7, mab_eslah).
                dat.Columns.Add("sum")
                dat.Rows.Add(If(IsDBNull(dta.Rows(cou).Item(7)), 0, dta.Rows(cou).Item(7)))
                If IsDBNull(dta.Rows(cou).Item(7)) = True Then
                    ekhtelaf = bj_mas
                Else
                    ekhtelaf = dta.Rows(cou).Item(7).ToString
                End If


                ' Column 6 is the value compared with the scaled amount; a null becomes 0.
                If IsDBNull(dta.Rows(cou).Item(6)) = True Then
                    cm_tn = 0
                Else
                    cm_tn = dta.Rows(cou).Item(6).ToString
                End If

                If dat.Rows.Count > 0 Then

                    ' Scaling by ComboBox3 item: any item other than 12 to 15 takes one twelfth,
                    ' items 12 or 13 take half, item 14 takes nine twelfths and item 15 takes the
                    ' whole. For column 7 = -1,200,000, Abs gives 1,200,000, so the result is
                    ' 100,000, 600,000, 900,000 or 1,200,000. Option Compare Text makes these
                    ' comparisons case-insensitive.
                    If Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(12)) And Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(13)) And Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(14)) And Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(15)) Then

                        ' Int drops the fraction, e.g. 1,000,001 / 12 = 83,333.41… becomes 83,333.
                        bj_mas_kol = Int(Math.Abs(CDec(dat.Rows(0).Item(0).ToString)) / 12)
                    Else
                        If Trim(Form_Amare_MahaneDeh.ComboBox3.Text) = Trim(Form_Amare_MahaneDeh.ComboBox3.Items(12)) Or Trim(Form_Amare_MahaneDeh.ComboBox3.Text) = Trim(Form_Amare_MahaneDeh.ComboBox3.Items(13)) Then

                            bj_mas_kol = Int(Math.Abs(CDec(dat.Rows(0).Item(0).ToString)) / 2)
                        Else
                            If Trim(Form_Amare_MahaneDeh.ComboBox3.Text) = Trim(Form_Amare_MahaneDeh.ComboBox3.Items(14)) Then
                                ' Divides before multiplying: 1,000,000 / 12 * 9 = 749,999.99…
                                ' which Int truncates to 749,999.
                                bj_mas_kol = Int((Math.Abs(CDec(dat.Rows(0).Item(0).ToString)) / 12) * 9)

                            Else
                                bj_mas_kol = Math.Abs(CDec(dat.Rows(0).Item(0).ToString))
                            End If
                        End If

                    End If

                Else
                    bj_mas_kol = 0

                End If
                ' For group code 10 the difference is actual minus budget. For every other group
                ' it is budget minus actual. The value of ekhtelaf set above is always replaced here.
                If Val(dta.Rows(cou).Item(0).ToString) = 10 Then
                    ekhtelaf = (cm_tn) - (bj_mas_kol)
                Else
                    ekhtelaf = (bj_mas_kol) - (cm_tn)
                End If

                Dim ghyr As Decimal = 0
                Try
                    ' Percentage of the actual value against the scaled amount, with each rounded
                    ' to a whole number first: 45,000 against 100,000 gives 45.00. When bj_mas_kol
                    ' is 0, the Decimal division throws DivideByZeroException and the catch stores
                    ' 0.
                    ghyr = Math.Abs(Math.Round((Math.Round(cm_tn) / Math.Round(bj_mas_kol)) * 100, 2))
                Catch ex As Exception
                    ghyr = 0
                End Try

                ' Rows where both values are zero are left out of the grid and the totals.
                If cm_tn <> 0 Or bj_mas_kol <> 0 Then
                    DataGridView1.Rows.Add(Trim(dta.Rows(cou).Item(4).ToString), Trim(dta.Rows(cou).Item(5).ToString), bj_mas_kol, cm_tn, ekhtelaf, ghyr)
                    ' Sums are read back from cells 2 to 4 of the row just added, so they match
                    ' what the grid shows.
                    sum_oprt = sum_oprt + CDec(DataGridView1.Rows(cm).Cells(2).Value.ToString)
                    sum_enf = sum_enf + CDec(DataGridView1.Rows(cm).Cells(3).Value.ToString)
                    sum_dc = sum_dc + CDec(DataGridView1.Rows(cm).Cells(4).Value.ToString)

                    cm = cm + 1
                End If


            Next
            ' Only the first total is truncated with Int. Assigning Text triggers the TextChanged
            ' handlers, which add the digit grouping.
            TextBoxX1.Text = Int(sum_oprt)
            TextBoxX7.Text = sum_enf
            TextBoxX2.Text = sum_dc
        End If

    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' ButtonX1 is the only shown trigger that runs db_show.
        db_show()
    End Sub
   
    ''' <summary>
    ''' Resets the grid style and the totals when the form first appears; no query runs until
    ''' ButtonX1 is clicked.
    ''' </summary>
    Private Sub Form_Show_Amare_mahane_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
     
       
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle47.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        TextBoxX1.Clear()
        TextBoxX2.Clear()
        TextBoxX7.Clear()

    End Sub
    ''' <summary>
    ''' Builds and shows the report for the same filter that db_show uses; it does not read the
    ''' grid.
    ''' </summary>
    Public Sub print()

        Dim datk As DataTable
        Dim min_date As String, max_date As String

        min_date = Trim(Form_Amare_MahaneDeh.min_date)
        max_date = Trim(Form_Amare_MahaneDeh.max_date)
        ' Looks up shoro in sal_mali for the current set_data keys. Rows(0) requires a matching
        ' row, and the first four characters of shoro become the "sal" parameter.
        Dim sal_com As New SqlClient.SqlCommand("SELECT shoro FROM sal_mali where code=@code and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", con)
        sal_com.Parameters.AddWithValue("@code", set_data.id_salmali & "")
        sal_com.Parameters.AddWithValue("@code_a", set_data.code_a & "")
        sal_com.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
        sal_com.Parameters.AddWithValue("@code_b", set_data.code_b & "")
        sal_com.Parameters.AddWithValue("@code_da", set_data.code_da & "")
        sal_com.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
        datk = New DataTable
        Dim sal_da As New SqlClient.SqlDataAdapter(sal_com)
        sal_da.Fill(datk)
        Dim dat As String = Trim(datk.Rows(0).Item(0).ToString)


        Dim ress As New amare_daramad_va_hazineye_mahanehDeh
        Call rep_set.seting(ress)
        ress.SetParameterValue("sal", RTrim(Mid(dat, 1, 4)))
        ress.SetParameterValue("tarikh", set_data.date_roze)
        ress.SetParameterValue("sal", RTrim(Mid(dat, 1, 4)))
        ' Parameter names that start with @ mirror the ones sent to amar, so the report gets the
        ' same filter as the grid.
        ress.SetParameterValue("@date_s_min", Trim(min_date))
        ress.SetParameterValue("@date_s_max", Trim(max_date))

        If Val(Form_Amare_MahaneDeh.code_g1) > 0 Then
            ress.SetParameterValue("@noe", 1)
        Else
            ress.SetParameterValue("@noe", 0)
        End If
        ress.SetParameterValue("@sal", Val(set_data.id_salmali))
        ress.SetParameterValue("@code_g1", Val(Form_Amare_MahaneDeh.code_g1))
        ress.SetParameterValue("@code_k1", Val(Form_Amare_MahaneDeh.code_k1))
        ress.SetParameterValue("@code_g2", Val(Form_Amare_MahaneDeh.code_g2))
        ress.SetParameterValue("@code_k2", Val(Form_Amare_MahaneDeh.code_k2))
        ress.SetParameterValue("@code_a", Trim(set_data.code_a))
        ress.SetParameterValue("@code_sh", Trim(set_data.code_sh))
        ress.SetParameterValue("@code_b", Trim(set_data.code_b))
        ress.SetParameterValue("@code_da", Trim(set_data.code_da))
        ress.SetParameterValue("@code_dy", Trim(set_data.code_dy))
        ress.SetParameterValue("tarikh", set_data.date_roze)
        ress.SetParameterValue("name_sh", set_data.name_shercat)
        ress.SetParameterValue("name_hesab_az", Trim(Form_Amare_MahaneDeh.TextBoxX5.Text))
        ress.SetParameterValue("name_hesab_ta", Trim(Form_Amare_MahaneDeh.TextBoxX2.Text))
        ress.SetParameterValue("az_hesabe", Trim(Form_Amare_MahaneDeh.TextBoxX7.Text))
        ress.SetParameterValue("ta_hesabe", Trim(Form_Amare_MahaneDeh.TextBoxX3.Text))
        ress.SetParameterValue("noe_gozaresh", Trim(Form_Amare_MahaneDeh.ComboBox3.Text))
        ' mah follows the same ComboBox3 branches as the scaling in db_show: 1 for the one-twelfth
        ' case, 2 for items 12 or 13, 4 for item 14 and 3 for item 15.
        If Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(12)) And Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(13)) And Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(14)) And Trim(Form_Amare_MahaneDeh.ComboBox3.Text) <> Trim(Form_Amare_MahaneDeh.ComboBox3.Items(15)) Then

            ress.SetParameterValue("mah", 1)
        Else
            If Trim(Form_Amare_MahaneDeh.ComboBox3.Text) = Trim(Form_Amare_MahaneDeh.ComboBox3.Items(12)) Or Trim(Form_Amare_MahaneDeh.ComboBox3.Text) = Trim(Form_Amare_MahaneDeh.ComboBox3.Items(13)) Then
                ress.SetParameterValue("mah", 2)
            Else
                If Trim(Form_Amare_MahaneDeh.ComboBox3.Text) = Trim(Form_Amare_MahaneDeh.ComboBox3.Items(14)) Then

                    ress.SetParameterValue("mah", 4)
                Else
                    ress.SetParameterValue("mah", 3)
                End If

            End If
        End If


        ' Restricts boge_amar_hazine records to the current set_data keys; salmali is compared as
        ' a number and the other codes as quoted strings.
        ress.RecordSelectionFormula = ("{boge_amar_hazine.salmali}=" & set_data.id_salmali & "  and {boge_amar_hazine.code_a}='" & set_data.code_a & "' and {boge_amar_hazine.code_sh}='" & set_data.code_sh & "' and {boge_amar_hazine.code_b}='" & set_data.code_b & "' and {boge_amar_hazine.code_da}='" & set_data.code_da & "' and {boge_amar_hazine.code_dy}='" & set_data.code_dy & "'")

        Form_gozaresh.CrystalReportViewer1.ReportSource = ress
        ' ShowDialog blocks until the report window is closed.
        Form_gozaresh.ShowDialog()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyUp, TextBoxX1.KeyUp, DataGridView1.KeyUp, ButtonX1.KeyUp, BindingNavigator1.KeyUp, TextBoxX7.KeyUp
        ' Pressing F6 in any of the controls listed in Handles prints the report.
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' When NoeMali is 3, the help path is built from Helpe_Name; otherwise a fixed path
            ' under buffer is used. Any exception from Process.Start is ignored.
            If NoeMali = 3 Then
                Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page2704.htm")
            Else
                Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page2704.htm")

            End If
           
        Catch ex As Exception

        End Try
    End Sub
End Class
