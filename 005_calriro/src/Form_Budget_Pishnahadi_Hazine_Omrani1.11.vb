' Handles events for a budget-entry form. It reformats numeric text boxes with thousands
' separators, totals proposed amounts from the database for the current budget code set, and looks
' up an operation/unit row to fill the detail boxes. It also opens related dialog forms. The
' prefix in noe_filde (pi_, ms_, p_mt_ or mt_) chooses which column set every query reads and
' which dialog or help page opens. The codes code_a through code_t2 and id_salmali are shared
' filters for all queries, and code_amaliat/code_vahed record the matched row. t12 must hold the
' operation code before t14 changes, because the t14 lookup reads both.
Option Compare Text
Imports Fensaro
Imports System.Data.SqlClient
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Formats t10 and recomputes t11 as the saved total for the other funding sources plus the
    ''' amount now typed.
    ''' </summary>
    Private Sub t10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t10.TextChanged
        Dim tabl As DataTable

        ' Commas are stripped before Val, so "1,250,000" reads as 1250000; the caret is moved to
        ' the end so typing continues after reformatting.
        If Val(Replace(t10.Text, ",", "")) > 0 Then
            t10.Text = Format(Val(Replace(t10.Text, ",", "")), "###,###,###,###,###,###,###,###")
            t10.SelectionStart = Len(t10.Text)
        End If
        tabl = New DataTable
        ' Val reads only up to the first comma, so "12,500" counts as 12 here; any text whose
        ' leading number is above zero takes this branch.
        If Val(t10.Text) > 0 Then

            ' Sums the prefixed amount over rows with a non-empty source other than the one named
            ' in cm1 (trimmed, quotes doubled). This keeps the current source's saved amount from
            ' being counted twice.
            tabl = objDbfunctions.FunQry("SELECT     sum(" & noe_filde & "etabar_pishnahadi) FROM     budje_pishnahadi_hazineomrani_manabetamin where " & noe_filde & "manbae_tamin <>'' and  " & noe_filde & "manbae_tamin<>N'" & Replace(Trim(cm1.Text), "'", "''") & "' and  salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)

        Else
            ' With no positive amount, every row with a non-empty source is summed.
            tabl = objDbfunctions.FunQry("SELECT     sum(" & noe_filde & "etabar_pishnahadi) FROM     budje_pishnahadi_hazineomrani_manabetamin where " & noe_filde & "manbae_tamin <>''  and  salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)
        End If
        ' SUM without GROUP BY returns one row even when nothing matches, and a NULL sum gives ""
        ' from ToString, which Val turns into 0. Example: others sum to 300000 and t10 shows
        ' "200,000", so t11 becomes 500000, written unformatted.
        If tabl.Rows.Count > 0 Then
            t11.Text = Val(tabl.Rows(0).Item(0).ToString) + Val(Replace(t10.Text, ",", ""))
        Else
            t11.Text = Val(Replace(t10.Text, ",", ""))
        End If
    End Sub

    ''' <summary>
    ''' Starts a new entry: zeroes the matched operation/unit codes, clears the detail boxes t12 to
    ''' t19 and returns focus to the first one.
    ''' </summary>
    Private Sub NewToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        code_amaliat = 0
        code_vahed = 0

        t12.Clear()
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()
        t17.Clear()
        t18.Clear()
        t19.Clear()
        t12.Focus()
        Try
            ' Deselects the grid row; any error from this is ignored.
            DataGridView2.CurrentCell = Nothing

        Catch ex As Exception

        End Try
    End Sub


    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' The dialog opens only when the matching menu item on the main form is enabled; any
            ' error is swallowed.
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then

                Form_tarif_hasab.ShowDialog()
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens the dialog that matches the current prefix. Each branch first checks the user's access
    ''' flag in the first row of dtab.
    ''' </summary>
    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click

        Try

            If noe_filde = "pi_" Then
                ' And evaluates both sides, so dtab.Rows(0) is read even when
                ' DastrasiKarbaranJadid is True. If that read fails, the Catch below ends the
                ' handler without opening anything.
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_p_d") = False Then Exit Sub
                ' For the pi_ prefix, NoeMali = 1 with salmali of 1399 or more selects the 99
                ' form; every other case uses the 11a form.
                If NoeMali = 1 And salmali >= 1399 Then
                    Form_Budget_Pishnahadi_Daramad99.ShowDialog()
                    ' Disposing the default instance after the modal dialog closes makes the next
                    ' access create a fresh form.
                    Form_Budget_Pishnahadi_Daramad99.Dispose()
                Else
                    Form_Budget_Pishnahadi_Daramad11a.ShowDialog()
                    Form_Budget_Pishnahadi_Daramad11a.Dispose()
                End If

            End If
            If noe_filde = "ms_" Then
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_ms_d") = False Then Exit Sub

                Form_Budget_Mosavab_Daramad1.ShowDialog()
                Form_Budget_Mosavab_Daramad1.Dispose()

            End If
            If noe_filde = "p_mt_" Then
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_mt_p_d") = False Then Exit Sub

                Form_Budget_Motamem_Daramad_p.ShowDialog()
                Form_Budget_Motamem_Daramad_p.Dispose()

            End If
            If noe_filde = "mt_" Then
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_mt_d") = False Then Exit Sub

                Form_Budget_Motamem_Daramad.ShowDialog()
                Form_Budget_Motamem_Daramad.Dispose()

            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same dispatch as the handler above, with its own access flag column for each prefix; for mt_
    ''' the column checked is budje_mt_h_d.
    ''' </summary>
    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        Try
            If noe_filde = "pi_" Then
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_p_h_j") = False Then Exit Sub
                If NoeMali = 1 And salmali >= 1399 Then
                    Form_Budget_Pishnahadi_Hazine_Jari99.ShowDialog()
                    Form_Budget_Pishnahadi_Hazine_Jari99.Dispose()
                Else
                    Form_Budget_Pishnahadi_Hazine_Jari11.ShowDialog()
                    Form_Budget_Pishnahadi_Hazine_Jari11.Dispose()
                End If

            End If
            If noe_filde = "ms_" Then
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_ms_h_j") = False Then Exit Sub

                Form_Budget_Mosavab_Hazine_Jari.ShowDialog()
                Form_Budget_Mosavab_Hazine_Jari.Dispose()

            End If
            If noe_filde = "p_mt_" Then
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_mt_p_h_j") = False Then Exit Sub

                Form_Budget_Motamem_Hazine_Jari_p.ShowDialog()
                Form_Budget_Motamem_Hazine_Jari_p.Dispose()

            End If
            If noe_filde = "mt_" Then
                If DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_mt_h_d") = False Then Exit Sub

                Form_Budget_Motamem_Hazine_Jari.ShowDialog()
                Form_Budget_Motamem_Hazine_Jari.Dispose()

            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Tells Form_Budget_Mosavab1 which budget stage to work on through noe_form before showing it.
    ''' No access flag is checked here and nothing is wrapped in Try.
    ''' </summary>
    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        If noe_filde = "pi_" Then
            Form_Budget_Mosavab1.noe_form = "Budget_Pishnahadi"
            Form_Budget_Mosavab1.ShowDialog()
            Form_Budget_Mosavab1.Dispose()
        End If
        If noe_filde = "ms_" Then
            Form_Budget_Mosavab1.noe_form = "Budget_Mosavab"
            Form_Budget_Mosavab1.ShowDialog()
            Form_Budget_Mosavab1.Dispose()

        End If
        If noe_filde = "p_mt_" Then
            Form_Budget_Mosavab1.noe_form = "Budget_Motamem_P"
            Form_Budget_Mosavab1.ShowDialog()
            Form_Budget_Mosavab1.Dispose()

        End If
        If noe_filde = "mt_" Then
            Form_Budget_Mosavab1.noe_form = "Budget_Motamem"
            Form_Budget_Mosavab1.ShowDialog()
            Form_Budget_Mosavab1.Dispose()


        End If


    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        delete()
    End Sub


    ''' <summary>
    ''' Fetches the row for operation t12 and unit t14 under the current prefix and code set, then
    ''' fills the name, quantity, unit cost and reason boxes from the prefixed columns.
    ''' </summary>
    Private Sub t14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t14.TextChanged
        Dim tabl As DataTable
        Try

            tabl = New DataTable
            ' Val gives 0 for non-numeric text, so a partly typed code searches for operation or
            ' unit 0.
            tabl = objDbfunctions.FunQry("SELECT    pi_name_amaliat,pi_name_vahed,ms_name_amaliat,ms_name_vahed,mt_name_amaliat,mt_name_vahed, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_magdar * pi_hazinevahed AS pi_jammagdar, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_magdar * ms_hazinevahed AS ms_jammagdar, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed,  mt_magdar * mt_hazinevahed AS mt_jammagdar, mt_dalayel , p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed,  p_mt_magdar * p_mt_hazinevahed AS p_mt_jammagdar, p_mt_dalayel  FROM         budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat=" & Val(t12.Text) & " and " & noe_filde & "vahed=" & Val(t14.Text) & " and  salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
            If tabl.Rows.Count > 0 Then
                t13.Text = Trim(tabl.Rows(0).Item(noe_filde & "name_amaliat").ToString)
                t15.Text = Trim(tabl.Rows(0).Item(noe_filde & "name_vahed").ToString)
                t16.Text = Trim(tabl.Rows(0).Item(noe_filde & "magdar").ToString)
                t17.Text = Trim(tabl.Rows(0).Item(noe_filde & "hazinevahed").ToString)
                t19.Text = Trim(tabl.Rows(0).Item(noe_filde & "dalayel").ToString)

                ' Non-zero codes mark that the entry matched an existing row.
                code_amaliat = Val(t12.Text)
                code_vahed = Val(t14.Text)

            Else
                ' On no match, t13 and t15 keep their text while t16 to t19 are cleared.
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
                code_amaliat = 0
                code_vahed = 0

            End If
        Catch ex As Exception
            ' Any query or column error leaves the codes at 0, as in the no-match case.
            code_amaliat = 0
            code_vahed = 0
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help page for the current prefix, with the path built from buffer and Helpe_Name;
    ''' launch failures are ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

        If noe_filde = "pi_" Then
            Try
                Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3306.htm")

            Catch ex As Exception
            End Try
        End If


        If noe_filde = "ms_" Then
            Try

                Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3309.htm")

            Catch ex As Exception
            End Try
        End If
        If noe_filde = "p_mt_" Then
            Try
                Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page291.htm")

            Catch ex As Exception
            End Try
        End If
        If noe_filde = "mt_" Then
            Try
                Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page2907.htm")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' CDec needs the text, once commas are removed, to parse as a number, because no Try
        ' surrounds this. Example: "1234567" becomes "1,234,567" and the caret moves to the end.
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub
    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Same formatting as TextBoxX3, with the same numeric-text precondition.
        TextBoxX1.Text = Format(CDec(Replace(TextBoxX1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)

    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        ' Same formatting as TextBoxX3, with the same numeric-text precondition.
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub


    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        ' Same formatting as TextBoxX3, with the same numeric-text precondition.
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub
    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        ' Same formatting as TextBoxX3, with the same numeric-text precondition.
        TextBoxX6.Text = Format(CDec(Replace(TextBoxX6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub
    Private Sub TextBoxX7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX7.TextChanged
        ' Same formatting as TextBoxX3, with the same numeric-text precondition.
        TextBoxX7.Text = Format(CDec(Replace(TextBoxX7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)

    End Sub


    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace(TextBoxX5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)
        ' LabelX7 shows one caption when this amount is positive and the other when it is zero or
        ' negative, so the label follows the sign of the value.
        If CDec(Replace(TextBoxX5.Text, ",", "")) > 0 Then
            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If
    End Sub
    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        ' Same formatting as TextBoxX3, with the same numeric-text precondition.
        TextBoxX9.Text = Format(CDec(Replace(TextBoxX9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

End Class
