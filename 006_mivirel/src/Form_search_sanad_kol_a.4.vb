' Prints accounting documents (sanad) through Crystal Reports from a two-tab search form, with F6
' or the print button as the trigger. On the first tab, printing is handed to
' Form_yafte_sanad_kol_a. On the second tab, preint_k gathers document codes by code range or by
' date range, then sums each document's mablag_bad and turns the amount into words. The words are
' written into the mab table before the report opens modally in Form_gozaresh. ComboBox7 picks one
' of four report layouts, and the fourth prints a single total for the whole date range instead of
' one report per document.
Imports System.Data.SqlClient
Imports Fensaro
Partial Public Class Form_search_sanad_kol_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds either the codes found on the second tab or, for the fourth layout, the one-row sum.
    ''' It is reset to Nothing at the start of each print.
    ''' </summary>
    Dim dtab As DataTable

    ''' <summary>
    ''' Shows reports one after another; each ShowDialog must be closed before the next document's
    ''' amount is written and its report opens.
    ''' </summary>
    Private Sub preint_k()
        Dim i As Integer
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Form_yafte_sanad_kol_a.print()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            dtab = Nothing
            ' Both code boxes must be non-blank; Val turns non-numeric text into 0, so a bad entry
            ' still runs as a numeric range.
            If (Not (Trim(TextBox22.Text) = "")) And (Not (Trim(TextBox21.Text) = "")) Then
                dtab = objDbfunctions.FunQry("SELECT code_s FROM  sanad1  where  code_s between " & Val(TextBox22.Text) & " and " & Val(TextBox21.Text) & " and salmali='" & codesalmali & "' and sabt='true' order by code_s ", DataType.DataTable)

            End If
            ' When both the code and the date ranges are filled, this query runs second and
            ' overwrites dtab, so the date range wins.
            If IsDate(ShamsiToMiladi(TextBox23.Text)) And IsDate(ShamsiToMiladi(TextBox20.Text)) Then
                dtab = objDbfunctions.FunQry("SELECT code_s FROM  sanad1  where  date between '" & Replace(Trim(TextBox23.Text), "'", "''") & "' and '" & Replace(Trim(TextBox20.Text), "'", "''") & "' and salmali='" & codesalmali & "' and sabt='true' order by code_s ", DataType.DataTable)

            End If
            ' Covers three cases: neither range given, neither query matching, or a query matching
            ' nothing. The user gets a "nothing found" message and nothing prints.
            If dtab Is Nothing OrElse dtab.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "موردی یافت نشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' The layout is chosen by comparing the combo text with items 0 to 3; text matching
            ' none of them prints nothing.
            If Trim(ComboBox7.Text) = Trim(ComboBox7.Items(0)) Then

                If dtab.Rows.Count > 0 Then
                    For i = 0 To dtab.Rows.Count - 1
                        ' Sums the debit amounts of one document from sanad2 for the current
                        ' codesalmali. The text result goes into sa and the code into t for the
                        ' report filter below.
                        sa = Trim(objDbfunctions.FunQry("SELECT sum(mablag_bad) FROM  sanad2  where  code_s=" & Trim(dtab.Rows(i)(0).ToString) & " and salmali='" & codesalmali & "'", DataType.Int32).ToString)
                        t = Trim(dtab.Rows(i)(0).ToString)
                        Dim R As New sanad1
                        seting(R, "", "", "", "")


                        ' The sum passes through Form_sanada.TextBox5, and the text read back from
                        ' it is what gets split into digits below.
                        Form_sanada.TextBox5.Text = sa
                        Dim le As String
                        ' Amounts over three digits are split into a thousands part and the last
                        ' three digits. For example, "1250500" gives Adad("1250000") & " و " &
                        ' Three("500") & " ریال".
                        If Len(Trim(Form_sanada.TextBox5.Text)) > 3 Then

                            ' If Three yields blank for the last three digits (for example
                            ' "2000000" gives Three("000")), only the thousands wording plus "
                            ' ریال" is used, with no " و " joiner.
                            If Trim(Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3))) = "" Then
                                le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " ریال"
                            Else
                                le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3)) & " ریال"
                            End If
                        Else
                            ' Amounts of three digits or fewer, such as "750", go to Three whole,
                            ' after Val strips any non-numeric text.
                            le = Three(Trim(Val(Form_sanada.TextBox5.Text))) & " ریال"
                        End If
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        ' Has no WHERE clause, so every row of mab gets this document's worded
                        ' amount. It runs before the viewer opens, so mab holds the current
                        ' document's words while its report is shown.
                        cmd.CommandText = " update mab set mab=@mab "
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@mab", le)
                        cmd.ExecuteNonQuery()
                        ' Limits the report to the one document code t in the current codesalmali.
                        R.RecordSelectionFormula = "{sanad.salmali}=" & codesalmali & " and {sanad.code_s}=" & t
                        Form_gozaresh.CrystalReportViewer1.ReportSource = R
                        Form_gozaresh.ShowDialog()
                        ' The viewer's source is cleared before Close and Dispose, so the viewer
                        ' is not left pointing at a disposed report.
                        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                        R.Close()
                        R.Dispose()
                    Next
                End If

            Else
                If Trim(ComboBox7.Text) = Trim(ComboBox7.Items(1)) Then

                    If dtab.Rows.Count > 0 Then
                        For i = 0 To dtab.Rows.Count - 1
                            ' The second layout sums from sanad_1 rather than sanad2 and uses the
                            ' sanad_kol report class.
                            sa = Trim(objDbfunctions.FunQry("SELECT sum(mablag_bad) FROM  sanad_1  where  code_s=" & Trim(dtab.Rows(i)(0).ToString) & " and salmali='" & codesalmali & "'", DataType.Int32).ToString)
                            t = Trim(dtab.Rows(i)(0).ToString)
                            Dim R As New sanad_kol
                            seting(R, "", "", "", "")


                            Form_sanada.TextBox5.Text = sa
                            Dim le As String
                            If Len(Trim(Form_sanada.TextBox5.Text)) > 3 Then

                                If Trim(Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3))) = "" Then
                                    le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " ریال"
                                Else
                                    le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3)) & " ریال"
                                End If
                            Else
                                le = Three(Trim(Val(Form_sanada.TextBox5.Text))) & " ریال"
                            End If
                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = " update mab set mab=@mab "
                            cmd.CommandType = CommandType.Text
                            cmd.Parameters.AddWithValue("@mab", le)
                            cmd.ExecuteNonQuery()
                            ' The filter names sanad_1 fields, matching the table the amount was
                            ' summed from.
                            R.RecordSelectionFormula = "{sanad_1.salmali}=" & codesalmali & " and {sanad_1.code_s}=" & t
                            Form_gozaresh.CrystalReportViewer1.ReportSource = R
                            Form_gozaresh.ShowDialog()
                            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                            R.Close()
                            R.Dispose()
                        Next
                    End If


                Else
                    If Trim(ComboBox7.Text) = Trim(ComboBox7.Items(2)) Then

                        If dtab.Rows.Count > 0 Then
                            For i = 0 To dtab.Rows.Count - 1
                                ' The third layout shares the second's sum query and filter but
                                ' uses the sanad report class.
                                sa = Trim(objDbfunctions.FunQry("SELECT sum(mablag_bad) FROM  sanad_1  where  code_s=" & Trim(dtab.Rows(i)(0).ToString) & " and salmali='" & codesalmali & "'", DataType.Int32).ToString)
                                t = Trim(dtab.Rows(i)(0).ToString)
                                Dim R As New sanad
                                seting(R, "", "", "", "")


                                Form_sanada.TextBox5.Text = sa
                                Dim le As String
                                If Len(Trim(Form_sanada.TextBox5.Text)) > 3 Then

                                    If Trim(Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3))) = "" Then
                                        le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " ریال"
                                    Else
                                        le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3)) & " ریال"
                                    End If
                                Else
                                    le = Three(Trim(Val(Form_sanada.TextBox5.Text))) & " ریال"
                                End If
                                Dim cmd As New SqlCommand
                                cmd.Connection = Form_voroda.con
                                cmd.CommandText = " update mab set mab=@mab "
                                cmd.CommandType = CommandType.Text
                                cmd.Parameters.AddWithValue("@mab", le)
                                cmd.ExecuteNonQuery()
                                R.RecordSelectionFormula = "{sanad_1.salmali}=" & codesalmali & " and {sanad_1.code_s}=" & t
                                Form_gozaresh.CrystalReportViewer1.ReportSource = R
                                Form_gozaresh.ShowDialog()
                                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                                R.Close()
                                R.Dispose()
                            Next
                        End If


                    Else
                        If Trim(ComboBox7.Text) = Trim(ComboBox7.Items(3)) Then
                            ' Runs one aggregate over the date boxes even if the codes came from
                            ' the code range, since it always reads TextBox23 and TextBox20.
                            ' Without GROUP BY it returns one row, and Val turns a NULL sum into
                            ' 0.
                            dtab = objDbfunctions.FunQry(" SELECT sum(mablag_bad) FROM  sanad_1  where  date between '" & Replace(Trim(TextBox23.Text), "'", "''") & "' and '" & Replace(Trim(TextBox20.Text), "'", "''") & "' and salmali='" & codesalmali & "' and sabt='true'  ", DataType.DataTable)

                            If dtab.Rows.Count > 0 Then
                                sa = Val(dtab.Rows(0)(0).ToString)

                                Dim R As New sanad_kol_mah
                                seting(R, "", "", "", "")


                                Form_sanada.TextBox5.Text = sa
                                Dim le As String
                                If Len(Trim(Form_sanada.TextBox5.Text)) > 3 Then

                                    If Trim(Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3))) = "" Then
                                        le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " ریال"
                                    Else
                                        le = Adad(Mid(Trim(Form_sanada.TextBox5.Text), 1, Len(Trim(Form_sanada.TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(Form_sanada.TextBox5.Text), Len(Trim(Form_sanada.TextBox5.Text)) - 2, 3)) & " ریال"
                                    End If
                                Else
                                    le = Three(Trim(Val(Form_sanada.TextBox5.Text))) & " ریال"
                                End If
                                Dim cmd As New SqlCommand
                                cmd.Connection = Form_voroda.con
                                cmd.CommandText = " update mab set mab=@mab "
                                cmd.CommandType = CommandType.Text
                                cmd.Parameters.AddWithValue("@mab", le)
                                cmd.ExecuteNonQuery()
                                ' The report receives the end date and the ComboBox6 text as its
                                ' date and shomare parameters.
                                R.SetParameterValue("date", Trim(TextBox20.Text))
                                R.SetParameterValue("shomare", Trim(ComboBox6.Text))
                                ' Selects all saved (sabt) sanad_1 rows of the current codesalmali
                                ' whose date text lies between the two date boxes, compared as
                                ' strings.
                                R.RecordSelectionFormula = "{sanad_1.salmali}=" & codesalmali & " and  {sanad_1.date} in '" & Trim(TextBox23.Text) & "' to '" & Trim(TextBox20.Text) & "' and {sanad_1.sabt} =true "
                                Form_gozaresh.CrystalReportViewer1.ReportSource = R
                                Form_gozaresh.ShowDialog()
                                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                                R.Close()
                                R.Dispose()
                            End If

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The toolbar print button runs the same path as F6.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        preint_k()
    End Sub

    ''' <summary>
    ''' One KeyUp handler is shared by the text boxes, radio buttons, tab control and navigator. F9
    ''' opens the search dialog, but only on the first tab. F6 prints on either tab.
    ''' </summary>
    Private Sub TextBox16_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyUp, TextBox9.KeyUp, TextBox8.KeyUp, TextBox7.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, TextBox20.KeyUp, TextBox2.KeyUp, TextBox23.KeyUp, TextBox22.KeyUp, TextBox21.KeyUp, TextBox1.KeyUp, TextBox19.KeyUp, TextBox18.KeyUp, TextBox17.KeyUp, TextBox16.KeyUp, TextBox15.KeyUp, TextBox13.KeyUp, TextBox12.KeyUp, TextBox11.KeyUp, TabControl1.KeyUp, RadioButton4.KeyUp, RadioButton3.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp, BindingNavigator1.KeyUp

        If e.KeyCode = Keys.F9 Then
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                Form_yafte_sanad_kol_a.ShowDialog()
            End If
        End If
        If e.KeyCode = Keys.F6 Then

            preint_k()
        End If

    End Sub

    ''' <summary>
    ''' ne2 runs for the first tab and ne1 for the others. ToolStripButton3 is visible only while
    ''' the first tab is selected.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ne2()
            ToolStripButton3.Visible = True
        Else
            ne1()
            ToolStripButton3.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' F6 prints from this combo as well. Delete resets its text to the first item instead of
    ''' clearing it, which leaves a value for the shomare report parameter.
    ''' </summary>
    Private Sub ComboBox6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyUp
        If e.KeyCode = Keys.F6 Then
            preint_k()
        End If
        If e.KeyCode = Keys.Delete Then

            ComboBox6.Text = Trim(ComboBox6.Items(0))
        End If
    End Sub

End Class
