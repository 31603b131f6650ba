' Shows a running-balance grid of daftar_atabarat rows against the summed boje_kol amount, using
' filter values read from the open Form_Daftare_Etebarat, and prints the same selection through a
' Crystal report. Nothing loads on Shown: reset only clears the grid and the totals, and
' db_show_tafsili fills them when ButtonX1 is clicked while that form's ComboBox2 shows its first
' item. db_show_tafsili and print both turn the criteria into text fragments kept in the shared
' fields s1, s2, s3 and s6, in SQL for the query and in Crystal formula syntax for the report, so
' each method rebuilds them before use. Option Compare Text makes string comparisons with = in
' this file, including the ComboBox checks, ignore case.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine

Public Class Form_Show_Daftare_Etebarat
    Public dt1 As New DataTable
    Public dt2 As New DataTable
    ''' <summary>
    ''' Filter fragments appended to query text. print leaves Crystal syntax in s1, s2 and s3, so
    ''' any method that builds a SQL query must reassign them first, as db_show_tafsili does.
    ''' </summary>
    Public s1, s2, s3, s4, s5, s6 As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The four total boxes are display-only: whenever one gets focus, focus is moved to the grid
    ''' so the user cannot type into it.
    ''' </summary>
    Private Sub TextBoxX2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter, TextBoxX2.Enter, TextBoxX4.Enter, TextBoxX7.Enter
        Me.ActiveControl = DataGridView1
    End Sub

    ''' <summary>
    ''' Strips existing separators and reformats with thousands grouping, so "1234567" becomes
    ''' "1,234,567". The custom format has no decimal part, so a fraction is rounded to a whole
    ''' number, e.g. 1234.6 shows as "1,235".
    ''' </summary>
    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text resets the caret, so it is put back at the end to let typing continue
        ' after the last digit.
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)


    End Sub
    ''' <summary>
    ''' Returns the grid and the four total boxes to empty, and writes the account heading from
    ''' Form_Daftare_Etebarat.
    ''' </summary>
    Private Sub reset()
        ' The data source is detached first because Rows.Clear fails on a bound grid. Each step
        ' has its own Try, so a failure in one does not skip the other.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        ' Uses the same TextBox5 and TextBox6 values that print passes as the code_hesab and
        ' name_hesab parameters.
        TextBox1.Text = Trim(Form_Daftare_Etebarat.TextBox5.Text) & " - " & Trim(Form_Daftare_Etebarat.TextBox6.Text)
        TextBoxX2.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX7.Clear()
    End Sub
    Private Sub Form_Show_Daftare_Etebarat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        If Form_Daftare_Etebarat.ComboBox2.Text = Trim(Form_Daftare_Etebarat.ComboBox2.Items(0)) Then
        End If
        Dim style As New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style

    End Sub

    ''' <summary>
    ''' Fills the grid with a running balance. The summed budget is the opening balance, and each
    ''' ledger row then lowers it. For example, with a budget of 1000, a row whose column 0 is 8
    ''' with column 4 = 300 and column 5 = 0 shows 300, remaining 700, 30 percent. A following row
    ''' whose column 0 is 7 with column 5 = 100 shows 100, remaining 600, 10 percent.
    ''' </summary>
    Private Sub db_show_tafsili()
        Dim sum_natije As Double = 0
        ' The five code columns filter together only when an account was chosen (code_g > 0).
        ' Otherwise every account is included.
        If Form_Daftare_Etebarat.code_g > 0 Then
            s1 = " and code_g=" & Form_Daftare_Etebarat.code_g & " and code_k=" & Form_Daftare_Etebarat.code_k & " and code_m=" & Form_Daftare_Etebarat.code_m & " and code_t=" & Form_Daftare_Etebarat.code_t & " and code_t2=" & Form_Daftare_Etebarat.code_t2 & ""
        Else
            s1 = ""
        End If
        ' Val keeps only the leading number of each box, so "12abc" gives 12. Rows whose code_s is
        ' null pass the range test anyway.
        If Trim(Form_Daftare_Etebarat.TextBox1.Text) <> "" And Trim(Form_Daftare_Etebarat.TextBox2.Text) <> "" Then
            s2 = " and ((code_s between " & Val(Form_Daftare_Etebarat.TextBox1.Text) & " and " & Val(Form_Daftare_Etebarat.TextBox2.Text) & ") or code_s is null)"
        Else
            s2 = ""
        End If
        ' The dates are checked by converting them with ShamsiToMiladi, but the untouched text
        ' from TextBox3 and TextBox4 goes into the query, so date_s is compared against it as
        ' written.
        If IsDate(SFrm_salmali.ShamsiToMiladi(Form_Daftare_Etebarat.TextBox3.Text)) And IsDate(SFrm_salmali.ShamsiToMiladi(Form_Daftare_Etebarat.TextBox4.Text)) Then
            s3 = " and(( date_s between '" & QuoteText(Form_Daftare_Etebarat.TextBox3.Text) & "' and '" & QuoteText(Form_Daftare_Etebarat.TextBox4.Text) & "') or code_s is null)"
        Else
            s3 = ""
        End If
        ' When ComboBox1 shows its fifth item (index 4), both the ledger query and the budget sum
        ' are limited to code_g 8.
        If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(4)) Then
            s6 = " and (code_g =8  )"
        Else
            s6 = ""
        End If

        Dim style As New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        ' Columns of this select * result are read by position below (0, 4, 5, 7, 8 and 21), so
        ' the grid depends on the column order of daftar_atabarat. Rows are ordered by code_s and
        ' then r, which fixes the order the running balance accumulates in.
        dt1 = objDbfunctions.FunQry(" select * from daftar_atabarat where sabt_m =1 and salmali=" & Trim(set_data.id_salmali.ToString) & s1 & s2 & s3 & s6 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_s ,r", ClsFunction.DataType.DataTable)
        Try
            DataGridView1.Rows.Clear()

        Catch ex As Exception

        End Try
        Dim sum_bbm, sum_kol_b, sum_mande, sum_kol_m As Decimal
        sum_bbm = 0
        sum_kol_b = 0
        sum_mande = 0
        sum_kol_m = 0
        Dim dt_boje As New DataTable
        Dim sum_kol_badebax As Decimal
        ' The budget total uses only the account and s6 filters, not the number or date range, so
        ' it is the whole budget whatever range is shown. SUM with no matching rows still returns
        ' one row holding NULL, which is why Rows(0) is read directly and DBNull maps to 0.
        dt_boje = objDbfunctions.FunQry(" select sum(sum_mande)  from boje_kol where    salmali=" & Trim(set_data.id_salmali.ToString) & s6 & s1 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If IsDBNull(dt_boje.Rows(0).Item(0)) Then
            sum_kol_badebax = 0
        Else
            sum_kol_badebax = dt_boje.Rows(0).Item(0).ToString
            If Form_Daftare_Etebarat.code_g = 7 Then
                sum_kol_badebax = dt_boje.Rows(0).Item(0).ToString
            Else
                sum_kol_badebax = dt_boje.Rows(0).Item(0).ToString
            End If
        End If
        ' The budget row appears only when the sum is non-zero. It shows the amount in both the
        ' amount column and the remaining column, with 0 percent, and it seeds sum_mande.
        If sum_kol_badebax <> 0 Then
            DataGridView1.Rows.Add(1, "", "", "مبلغ بودجه مصوب", sum_kol_badebax, "", sum_kol_badebax, 0)
            sum_mande = sum_kol_badebax
        End If
        If dt1.Rows.Count > 0 Then
            Dim sum_darsad As Decimal = 0
            ' Null amounts in columns 4 and 5 count as 0.
            For i As Integer = 0 To dt1.Rows.Count - 1
                Dim bbm, bbs As Decimal
                If IsDBNull(dt1.Rows(i).Item(4)) Then
                    bbm = 0
                Else
                    bbm = dt1.Rows(i).Item(4).ToString
                End If
                If IsDBNull(dt1.Rows(i).Item(5)) Then
                    bbs = 0
                Else
                    bbs = dt1.Rows(i).Item(5).ToString
                End If

                ' Rows whose column 7 is zero or empty are skipped. Column 7 is also what the
                ' grid's column 1 shows and what ToolStripMenuItem1 checks before opening a detail
                ' form.
                If Val(dt1.Rows(i).Item(7).ToString) <> 0 Then

                    ' The sign depends on column 0. For 7 the amount is column 5 minus column 4,
                    ' it is subtracted from sum_kol_m and added to sum_natije. For any other value
                    ' it is column 4 minus column 5 and is added to sum_kol_m. Both cases subtract
                    ' the amount from the remaining balance sum_mande.
                    If Val(dt1.Rows(i).Item(0).ToString) = 7 Then
                        sum_kol_m = sum_kol_m - (bbs - bbm)


                        sum_mande = sum_mande - (bbs - bbm)
                        sum_natije += (bbs - bbm)
                        ' The percentage is the running total for this branch divided by the
                        ' budget. If the budget is null or zero, the conversion or division throws
                        ' and the percentage falls back to 0.
                        Try
                            sum_darsad = Math.Round((sum_natije / (CDec(dt_boje.Rows(0).Item(0).ToString))) * 100, 2)
                        Catch ex As Exception
                            sum_darsad = 0
                        End Try

                        ' Row number, column 7, column 8, column 21, empty budget cell, amount,
                        ' remaining balance, percentage.
                        DataGridView1.Rows.Add(DataGridView1.Rows.Count + 1, Val(dt1.Rows(i).Item(7).ToString), Trim(dt1.Rows(i).Item(8).ToString), Trim(dt1.Rows(i).Item(21).ToString), "", (bbs - bbm), sum_mande, sum_darsad)
                    Else
                        sum_kol_m = sum_kol_m + (bbm - bbs)
                        sum_mande = sum_mande - (bbm - bbs)
                        Try
                            sum_darsad = Math.Round(((sum_kol_m / CDec(dt_boje.Rows(0).Item(0).ToString))) * 100, 2)
                        Catch ex As Exception
                            sum_darsad = 0
                        End Try
                        DataGridView1.Rows.Add(DataGridView1.Rows.Count + 1, Val(dt1.Rows(i).Item(7).ToString), Trim(dt1.Rows(i).Item(8).ToString), Trim(dt1.Rows(i).Item(21).ToString), "", (bbm - bbs), sum_mande, sum_darsad)
                    End If

                End If

            Next

        End If
        ' These assignments fire the TextChanged handlers, so the totals appear with thousands
        ' grouping. The used total is shown without its sign.
        TextBoxX4.Text = sum_kol_badebax
        TextBoxX7.Text = Math.Abs(sum_kol_m)
        TextBoxX2.Text = sum_mande
        Try
            ' The count shown is the number of distinct code_s values under the same filters as
            ' the grid, with a null code_s counted as one value.
            dt_boje = objDbfunctions.FunQry(" select  DISTINCT code_s from  daftar_atabarat where sabt_m =1 and salmali=" & Trim(set_data.id_salmali.ToString) & s1 & s2 & s3 & s6 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            TextBoxX3.Text = dt_boje.Rows.Count
        Catch ex As Exception

        End Try
    End Sub

    Private Sub db_show_kol()
        s1 = " and sanad2.code_g=" & Form_Daftare_Etebarat.code_g & " and sanad2.code_k=" & Form_Daftare_Etebarat.code_k & " and sanad2.code_m=" & Form_Daftare_Etebarat.code_m & " and sanad2.code_t=" & Form_Daftare_Etebarat.code_t & ""
        If Trim(Form_Daftare_Etebarat.TextBox1.Text) <> "" And Trim(Form_Daftare_Etebarat.TextBox2.Text) <> "" Then
            s2 = " and sanad1.code_s between " & Val(Form_Daftare_Etebarat.TextBox1.Text) & " and " & Val(Form_Daftare_Etebarat.TextBox2.Text) & ""
        Else
            s2 = ""
        End If
        If IsDate(SFrm_salmali.ShamsiToMiladi(Form_Daftare_Etebarat.TextBox3.Text)) And IsDate(SFrm_salmali.ShamsiToMiladi(Form_Daftare_Etebarat.TextBox4.Text)) Then
            s3 = " and sanad1.date_s between '" & QuoteText(Form_Daftare_Etebarat.TextBox3.Text) & "' and '" & QuoteText(Form_Daftare_Etebarat.TextBox4.Text) & "'"
        Else
            s3 = ""
        End If
        dt1 = objDbfunctions.FunQry(" SELECT     sanad1.salmali, sanad1.code_s, sanad1.sharh, sanad1.taraz, sanad1.sabt_m, sanad1.sabt_g, sanad1.sum_bad, " & _
                          "  sanad1.sum_bas, sanad1.ekhtalaf, sanad1.id, sanad1.noe, sanad1.code_sal, sanad1.date_s, sanad2.code_g,  " & _
                          "sanad2.code_k, SUM(sanad2.mab_bad) AS mab_bad, SUM(sanad2.mab_bas) AS mab_bas   " & _
                          "FROM         sanad1 INNER JOIN  " & _
                          " sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s INNER JOIN  " & _
                         " boje_kol ON sanad2.salmali = boje_kol.salmali AND sanad2.code_g = boje_kol.code_g AND  " & _
                           "   sanad2.code_k = boje_kol.code_k And sanad2.code_m = boje_kol.code_m And sanad2.code_t = boje_kol.code_t " & _
                          " GROUP BY sanad1.salmali, sanad1.code_s, sanad1.sharh, sanad1.sum_bad, sanad1.sum_bas, sanad1.ekhtalaf, sanad1.id ,  " & _
                            " sanad1.noe, sanad1.code_sal, sanad1.date_s, sanad2.code_g, sanad2.code_k, sanad1.sabt_g, sanad1.sabt_m ,  sanad1.taraz " & _
                          " HAVING      sanad1.salmali " & Trim(set_data.id_salmali.ToString) & s1 & s2 & s3 & "  ", ClsFunction.DataType.DataTable)

        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        If dt1.Rows.Count > 0 Then
            Dim sum_bbm, sum_kol_b, sum_mande, sum_kol_m As Decimal
            sum_bbm = 0
            sum_kol_b = 0
            sum_mande = 0
            sum_kol_m = 0
            If CDec(dt1.Rows(0).Item(22).ToString) <> 0 Then
                DataGridView1.Rows.Add(1, "", "", "مبلغ بوجه مصوب", CDec(dt1.Rows(0).Item(22).ToString), "", CDec(dt1.Rows(1).Item(22).ToString))
                sum_mande = CDec(dt1.Rows(0).Item(22).ToString)
            End If
            For i As Integer = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(1).Item(0).ToString) = 10 Then
                    sum_mande = sum_mande - (CDec(dt1.Rows(i).Item(5).ToString) - CDec(dt1.Rows(i).Item(4).ToString))
                    DataGridView1.Rows.Add(DataGridView1.Rows.Count + 1, Val(dt1.Rows(i).Item(7).ToString), Trim(dt1.Rows(i).Item(8).ToString), Trim(dt1.Rows(i).Item(21).ToString), "", CDec(dt1.Rows(i).Item(5).ToString) - CDec(dt1.Rows(i).Item(4).ToString), sum_mande)
                    sum_bbm = sum_bbm + (CDec(dt1.Rows(i).Item(5).ToString) - CDec(dt1.Rows(i).Item(4).ToString))
                Else
                    sum_mande = sum_mande - (CDec(dt1.Rows(i).Item(4).ToString) - CDec(dt1.Rows(i).Item(5).ToString))
                    DataGridView1.Rows.Add(DataGridView1.Rows.Count + 1, Val(dt1.Rows(i).Item(7).ToString), Trim(dt1.Rows(i).Item(8).ToString), Trim(dt1.Rows(i).Item(21).ToString), "", CDec(dt1.Rows(i).Item(4).ToString) - CDec(dt1.Rows(i).Item(5).ToString), sum_mande)
                    sum_bbm = sum_bbm + (CDec(dt1.Rows(i).Item(4).ToString) - CDec(dt1.Rows(i).Item(5).ToString))
                End If
            Next
            TextBoxX4.Text = CDec(dt1.Rows(0).Item(22).ToString)
            TextBoxX7.Text = sum_bbm
            TextBoxX2.Text = sum_mande

        End If
        Try
            dt2 = objDbfunctions.FunQry("select  DISTINCT code_s from daftar_atabarat where salmali=" & Trim(set_data.id_salmali.ToString) & s1 & s2 & s3 & " ", ClsFunction.DataType.DataTable)
            TextBoxX3.Text = dt2.Rows.Count
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loading happens only while Form_Daftare_Etebarat's ComboBox2 shows its first item. Otherwise
    ''' the click does nothing.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Form_Daftare_Etebarat.ComboBox2.Text = Trim(Form_Daftare_Etebarat.ComboBox2.Items(0)) Then
            db_show_tafsili()
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' The budget row has an empty column 1, which Val reads as 0, so only ledger rows open
            ' the dialog. With no current row the exception is swallowed.
            If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) > 0 Then
                Form_sanad_ha1a.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the same selection for the Crystal report daftare_etebarat_t and shows it in
    ''' Form_gozaresh, under the same ComboBox2 condition as ButtonX1.
    ''' </summary>
    Sub print()

        If Trim(Form_Daftare_Etebarat.ComboBox2.Text) = Trim(Form_Daftare_Etebarat.ComboBox2.Items(0)) Then
            If Form_Daftare_Etebarat.code_g > 0 Then
                s1 = " and code_g=" & Form_Daftare_Etebarat.code_g & " and code_k=" & Form_Daftare_Etebarat.code_k & " and code_m=" & Form_Daftare_Etebarat.code_m & " and code_t=" & Form_Daftare_Etebarat.code_t & " and code_t2=" & Form_Daftare_Etebarat.code_t2 & ""
            Else
                s1 = ""
            End If
            If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(4)) Then
                s6 = " and (code_g = 8)"
            Else
                s6 = ""
            End If
            Dim dt_boj As New DataTable
            Dim sum_kol_badebax As Decimal = 0

            ' The budget is summed exactly as in db_show_tafsili and passed to the report as
            ' boje_ersaliy.
            dt_boj = objDbfunctions.FunQry("select sum(sum_mande)  from boje_kol where salmali=" & Trim(set_data.id_salmali.ToString) & s6 & s1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If IsDBNull(dt_boj.Rows(0).Item(0)) Then
                sum_kol_badebax = 0
            Else
                sum_kol_badebax = dt_boj.Rows(0).Item(0).ToString
            End If
            ' s1 is now rewritten in Crystal field syntax, replacing the SQL fragment used just
            ' above.
            s1 = " and {daftar_atabarat.code_g}=" & Form_Daftare_Etebarat.code_g & " and {daftar_atabarat.code_k}=" & Form_Daftare_Etebarat.code_k & " and {daftar_atabarat.code_m}=" & Form_Daftare_Etebarat.code_m & " and {daftar_atabarat.code_t}=" & Form_Daftare_Etebarat.code_t & " and {daftar_atabarat.code_t2}=" & Form_Daftare_Etebarat.code_t2 & ""

            ' With no account chosen, the report is limited to code_g 8 instead of including every
            ' account.
            If Form_Daftare_Etebarat.code_g = 0 Then
                s1 = " and ({daftar_atabarat.code_g}=8 ) "
            End If
            If Trim(Form_Daftare_Etebarat.TextBox1.Text) <> "" And Trim(Form_Daftare_Etebarat.TextBox2.Text) <> "" Then
                ' Crystal's "in x to y" gives an inclusive range for the number filter. Unlike the
                ' grid query, it does not let null code_s rows through.
                s2 = " and {daftar_atabarat.code_s} in " & Val(Form_Daftare_Etebarat.TextBox1.Text) & " to " & Val(Form_Daftare_Etebarat.TextBox2.Text)
            Else
                s2 = ""
            End If
            If IsDate(SFrm_salmali.ShamsiToMiladi(Form_Daftare_Etebarat.TextBox3.Text)) And IsDate(SFrm_salmali.ShamsiToMiladi(Form_Daftare_Etebarat.TextBox4.Text)) Then
                s3 = " and {daftar_atabarat.date_s} in '" & QuoteText(Form_Daftare_Etebarat.TextBox3.Text) & "' to '" & QuoteText(Form_Daftare_Etebarat.TextBox4.Text) & "'"
            Else
                s3 = ""
            End If
            ' Reads the start value of the current fiscal year. The first four characters of it
            ' become the report's "sal" parameter.
            Dim dt_sal As DataTable = objDbfunctions.FunQry("SELECT shoro FROM sal_mali where code='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim sal_sh As String = Trim(dt_sal.Rows(0).Item(0).ToString)
            Dim rep As New daftare_etebarat_t
            ' chap_samat is true only while seting prepares the report, and is reset right after.
            chap_samat = True
            seting(rep)
            chap_samat = False
            rep.SetParameterValue("sal", RTrim(Mid(sal_sh, 1, 4)))
            rep.SetParameterValue("tarikh_az", Trim(Form_Daftare_Etebarat.TextBox3.Text))
            rep.SetParameterValue("name_sh", Trim(name_shercat))
            rep.SetParameterValue("tarikh_ta", Trim(Form_Daftare_Etebarat.TextBox4.Text))
            rep.SetParameterValue("sanad_az", Val(Form_Daftare_Etebarat.TextBox1.Text))
            rep.SetParameterValue("sanad_ta", Val(Form_Daftare_Etebarat.TextBox2.Text))
            rep.SetParameterValue("code_hesab", Trim(Form_Daftare_Etebarat.TextBox5.Text))
            rep.SetParameterValue("name_hesab", Trim(Form_Daftare_Etebarat.TextBox6.Text))
            rep.SetParameterValue("boje_ersaliy", sum_kol_badebax)
            rep.SetParameterValue("noe_daftar", "")

            ' The "code" parameter is 10 when ComboBox1 shows its first item and 0 otherwise.
            If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(0)) Then
                rep.SetParameterValue("code", 10)
            Else
                rep.SetParameterValue("code", 0)
            End If
            ' sabt_m = true here matches sabt_m = 1 in the grid query, so the report and the grid
            ' select the same posted rows.
            rep.RecordSelectionFormula = "{daftar_atabarat.code_a}='" & set_data.code_a & "' and {daftar_atabarat.code_sh}='" & set_data.code_sh & "' and {daftar_atabarat.code_b}='" & set_data.code_b & "' and {daftar_atabarat.code_da}='" & set_data.code_da & "' and {daftar_atabarat.code_dy}='" & set_data.code_dy & "'and {daftar_atabarat.sabt_m}=true and  {daftar_atabarat.salmali}=" & set_data.id_salmali.ToString & s1 & s2 & s3
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()


        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' F6 prints from the navigator, the grid or the show button.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, DataGridView1.KeyUp, ButtonX1.KeyUp
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Opens the help page, a local HTML file under the buffer folder, with its default
            ' program. Any failure is ignored.
            System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page2718.htm")
        Catch EX As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The heading box is display-only, so focus is moved to the navigator when it is entered.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>
    ''' Trims the value and doubles each single quote so it can sit inside a '...' literal in both
    ''' the SQL and the Crystal formula, e.g. a'b becomes a''b.
    ''' </summary>
    Private Function QuoteText(ByVal value As String) As String
        Return Trim(value).Replace("'", "''")
    End Function
End Class
