' Provides keyboard navigation, shortcut keys, report printing and the account-picker buttons for
' a form that shows one account level per tab. The name of the selected tab decides which grid
' receives focus, which Crystal report is printed, and which max-code query fills TextBoxX1.
' Filters and queries read shared values: id_salmali, code_a, code_sh, code_b, code_da and
' code_dy, plus the account codes code_g, code_k, code_m and code_t. The buttons show
' Form_Entekhabe_Hesab with noe set to 1 and reset noe to 0 afterward, and only then read these
' codes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves focus from TextBoxX5 into the grid of the visible tab and marks that grid's
    ''' current row as selected. The row-count test uses DataGridView1 whichever tab is showing.
    ''' </summary>
    Private Sub TextBoxX5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX5.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                If TabControl1.SelectedTab.Name = "TabItem1" Then

                    ' Each Try swallows the exception thrown when the grid has no CurrentRow, so
                    ' Enter on an empty grid just leaves focus in place.
                    Try
                        Me.ActiveControl = DataGridView1
                        DataGridView1.CurrentRow.Selected = True
                    Catch ex As Exception

                    End Try

                End If
                If TabControl1.SelectedTab.Name = "TabItem2" Then

                    Try
                        Me.ActiveControl = DataGridView2
                        DataGridView2.CurrentRow.Selected = True
                    Catch ex As Exception

                    End Try

                End If
                If TabControl1.SelectedTab.Name = "TabItem3" Then

                    Try
                        Me.ActiveControl = DataGridView3
                        DataGridView3.CurrentRow.Selected = True
                    Catch ex As Exception

                    End Try

                End If
                ' Tabs and grids are not numbered alike: TabItem5 maps to DataGridView4 and
                ' TabItem22 to DataGridView5.
                If TabControl1.SelectedTab.Name = "TabItem5" Then

                    Try
                        Me.ActiveControl = DataGridView4
                        DataGridView4.CurrentRow.Selected = True
                    Catch ex As Exception

                    End Try

                End If
                If TabControl1.SelectedTab.Name = "TabItem22" Then

                    Try
                        Me.ActiveControl = DataGridView5
                        DataGridView5.CurrentRow.Selected = True
                    Catch ex As Exception

                    End Try

                End If
            End If
        End If
        ' Right arrow moves to TextBoxX6, and Left in TextBoxX6 comes back here. Together with the
        ' Enter handlers, this lets the two boxes act as a pair.
        If e.KeyCode = Keys.Right Then
            TextBoxX6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same tab-to-grid mapping as TextBoxX5 but has no row-count check. One Try wraps
    ''' every branch, so a missing CurrentRow ends the whole handler silently.
    ''' </summary>
    Private Sub TextBoxX6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX6.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBoxX5.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Try

                If TabControl1.SelectedTab.Name = "TabItem1" Then
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentRow.Selected = True
                End If
                If TabControl1.SelectedTab.Name = "TabItem2" Then
                    Me.ActiveControl = DataGridView2
                    DataGridView2.CurrentRow.Selected = True
                End If
                If TabControl1.SelectedTab.Name = "TabItem3" Then
                    Me.ActiveControl = DataGridView3
                    DataGridView3.CurrentRow.Selected = True
                End If
                If TabControl1.SelectedTab.Name = "TabItem5" Then
                    Me.ActiveControl = DataGridView4
                    DataGridView4.CurrentRow.Selected = True
                End If
                If TabControl1.SelectedTab.Name = "TabItem22" Then
                    Me.ActiveControl = DataGridView5
                    DataGridView5.CurrentRow.Selected = True
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' These are the same keys as the form-level handler: F2, F4, F6 and F3. F5 is left to the
    ''' form-level handler, which calls del_kol.
    ''' </summary>
    Private Sub ComboBoxEx3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEx3.KeyUp
        If e.KeyCode = Keys.F2 Then
            reset_k()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.F3 Then
            Form_Search_Hesab.ShowDialog()
        End If
        ' Runs after every key release: if the combo was left blank, it is refilled with
        ' ComboItem9's text.
        If Trim(ComboBoxEx3.Text) = "" Then
            ComboBoxEx3.Text = Trim(ComboItem9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Chooses a report class by tab and applies seting to it. It passes tarikh and name_sh, then
    ''' limits records to the current salmali, the five code_a..code_dy values and the account codes
    ''' of the parent levels. Each lower tab adds one more code: group adds none, TabItem2 adds
    ''' code_g, TabItem3 adds code_k, and TabItem5 adds code_m.
    ''' </summary>
    Private Sub print()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Dim myReport As New groh_hesabha
            seting(myReport)
            myReport.SetParameterValue("tarikh", date_roze)
            myReport.SetParameterValue("name_sh", name_shercat)
            ' Numeric fields are written unquoted and text fields are quoted. For example,
            ' id_salmali 3 and code_a "01" produce "{goroh_hasab.salmali}=3 and
            ' {goroh_hasab.code_a}='01' …".
            myReport.RecordSelectionFormula = "{goroh_hasab.salmali}=" & id_salmali & " and {goroh_hasab.code_a}='" & code_a & "' and {goroh_hasab.code_sh}='" & code_sh & "' and {goroh_hasab.code_b}='" & code_b & "' and {goroh_hasab.code_da}='" & code_da & "' and {goroh_hasab.code_dy}='" & code_dy & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = myReport
            ' ShowDialog blocks until the viewer closes. The source is then detached before Close
            ' and Dispose, so the viewer does not keep a disposed report.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            myReport.Close()
            myReport.Dispose()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            Dim myReport As New hesab_kol
            seting(myReport)
            myReport.SetParameterValue("tarikh", date_roze)
            myReport.SetParameterValue("name_sh", name_shercat)
            myReport.RecordSelectionFormula = "{kol_hasab.salmali}=" & id_salmali & " and  {kol_hasab.code_g}=" & code_g & " and {kol_hasab.code_a}='" & code_a & "' and {kol_hasab.code_sh}='" & code_sh & "' and {kol_hasab.code_b}='" & code_b & "' and {kol_hasab.code_da}='" & code_da & "' and {kol_hasab.code_dy}='" & code_dy & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = myReport
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            myReport.Close()
            myReport.Dispose()
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            Dim myReport As New hesab_moein
            seting(myReport)
            myReport.SetParameterValue("name_sh", name_shercat)
            myReport.SetParameterValue("tarikh", date_roze)
            myReport.RecordSelectionFormula = "{moein_hasab.salmali}=" & id_salmali & " and  {moein_hasab.code_g}=" & code_g & "and  {moein_hasab.code_k}=" & code_k & " and {moein_hasab.code_a}='" & code_a & "' and {moein_hasab.code_sh}='" & code_sh & "' and {moein_hasab.code_b}='" & code_b & "' and {moein_hasab.code_da}='" & code_da & "' and {moein_hasab.code_dy}='" & code_dy & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = myReport
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            myReport.Close()
            myReport.Dispose()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            Dim myReport As New hesab_tafsily
            seting(myReport)
            myReport.SetParameterValue("name_sh", name_shercat)
            myReport.SetParameterValue("tarikh", date_roze)
            myReport.RecordSelectionFormula = "{tafsili_hasab.salmali}=" & id_salmali & " and  {tafsili_hasab.code_g}=" & code_g & "  and  {tafsili_hasab.code_k}=" & code_k & "  and  {tafsili_hasab.code_m}=" & code_m & " and {tafsili_hasab.code_a}='" & code_a & "' and {tafsili_hasab.code_sh}='" & code_sh & "' and {tafsili_hasab.code_b}='" & code_b & "' and {tafsili_hasab.code_da}='" & code_da & "' and {tafsili_hasab.code_dy}='" & code_dy & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = myReport
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            myReport.Close()
            myReport.Dispose()
        End If
        ' TabItem22 has no report, so F6 or the print button on that tab does nothing.
        If TabControl1.SelectedTab.Name = "TabItem22" Then
        End If

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' Refills a blank combo on TabItem2 and TabItem3 only. On other tabs the combo may stay empty
    ''' until a key is released in it.
    ''' </summary>
    Private Sub ComboBoxEx3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx3.TextChanged
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If Trim(ComboBoxEx3.Text) = "" Then
                ComboBoxEx3.Text = ComboItem9.Text
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            If Trim(ComboBoxEx3.Text) = "" Then
                ComboBoxEx3.Text = ComboItem9.Text
            End If
        End If
    End Sub


    ''' <summary>
    ''' Entering either search box clears the other, so at most one of TextBoxX5 and TextBoxX6 holds
    ''' typed text at a time.
    ''' </summary>
    Private Sub TextBoxX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX5.Enter
        TextBoxX6.Clear()
    End Sub

    Private Sub TextBoxX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.Enter
        TextBoxX5.Clear()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_Search_Hesab.ShowDialog()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

    End Sub


    Private Sub TextBoxX12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX12.TextChanged

    End Sub

    ''' <summary>
    ''' Form-wide shortcuts: F2 calls reset_k, F4 calls sabt_kol, F5 calls del_kol, F6 prints and F3
    ''' opens the account search dialog.
    ''' </summary>
    Private Sub Form_tarif_hasab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F2 Then
            reset_k()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_kol()
        End If
        If e.KeyCode = Keys.F5 Then
            del_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.F3 Then
            Form_Search_Hesab.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the TabItem22 level (tafsili_hasab2). It picks the parent accounts through the
    ''' dialog, reloads the grid, clears the entry fields and proposes the next code_t2.
    ''' </summary>
    Private Sub ButtonX8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        ' noe is 1 only while the picker dialog is open, which tells the dialog which caller it
        ' serves.
        noe = 1
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0
        db_tafsli2_show()
        Me.ActiveControl = TextBoxX2
        TextBoxX2.Focus()
        TextBoxX9.Clear()
        TextBoxX10.Clear()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        ' A new code is proposed only when all four parent codes are at least 1. Otherwise
        ' TextBoxX1 is left empty.
        If code_g < 1 Or code_k < 1 Or code_m < 1 Or code_t < 1 Then
            TextBoxX1.Clear()
        Else
            ' Takes the largest code_t2 under the same year, branch codes and parents, and adds
            ' one. For example, a max of 4 yields 5. Trim(id_salmali) turns the year id into text
            ' for concatenation.
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t2) as max from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & " and  code_t=" & code_t & " ", ClsFunction.DataType.Int16).ToString) + 1
        End If
        ' Unbinds the grids of the other levels so they do not show rows from the previously
        ' chosen parent.
        DataGridView4.DataSource = Nothing
        DataGridView3.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        ' LabelX11 and TextBoxX14 appear only for code_g 6 or 7, and only when NoeMali is not 4.
        ' When shown, TextBoxX14 takes focus instead of TextBoxX2.
        If code_g = 6 Or code_g = 7 Then
            If NoeMali <> 4 Then
                LabelX11.Visible = True
                TextBoxX14.Visible = True
            Else
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If
        Else
            LabelX11.Visible = False
            TextBoxX14.Visible = False
        End If
        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then
            TextBoxX14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Does the same for the moein level (TabItem3). It needs only code_g and code_k to be at least
    ''' 1, and proposes max(code_m) + 1 within that parent.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        noe = 1
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0
        db_moein_show()
        Me.ActiveControl = TextBoxX2
        TextBoxX2.Focus()
        TextBoxX4.Clear()
        TextBoxX3.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        If code_g < 1 Or code_k < 1 Then
            TextBoxX1.Clear()
        Else
            ' For example, with code_g 1 and code_k 2 and an existing max code_m of 7, TextBoxX1
            ' becomes 8.
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
        DataGridView2.DataSource = Nothing
        DataGridView4.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()
        If code_g = 6 Or code_g = 7 Then
            If NoeMali <> 4 Then
                LabelX11.Visible = True
                TextBoxX14.Visible = True
            Else
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If
        Else
            LabelX11.Visible = False
            TextBoxX14.Visible = False
        End If
        TextBoxX14.Clear()
        If TextBoxX14.Visible = True Then
            TextBoxX14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds s_gfal as an SQL fragment from the combo index. Index 0 excludes rows whose g_fahal
    ''' is '1', index 1 keeps only those rows, and any other index leaves the fragment empty. The
    ''' tab's grid is then reloaded and the next code recomputed.
    ''' </summary>
    Private Sub ComboBoxEx2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx2.SelectedIndexChanged
        s_gfal = ""
        If ComboBoxEx2.SelectedIndex = 0 Then
            s_gfal = " and g_fahal <> '1' "
        End If
        If ComboBoxEx2.SelectedIndex = 1 Then
            s_gfal = " and g_fahal = '1' "
        End If
        ' On TabItem2 and TabItem1 only s_gfal changes; no grid is reloaded here.
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            db_moein_show()
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            db_tafsli_show()
            ' The tafsili level counts code_t within the chosen code_g, code_k and code_m. With a
            ' current max code_t of 12, TextBoxX1 becomes 13.
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t) as max from tafsili_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            db_tafsli2_show()
            ' Unlike ButtonX8, this path computes the next code_t2 without checking that the
            ' parent codes are at least 1.
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_t2) as max from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_t=" & code_t & " and  code_g=" & code_g & " and  code_k=" & code_k & "and  code_m=" & code_m & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
    End Sub
End Class
