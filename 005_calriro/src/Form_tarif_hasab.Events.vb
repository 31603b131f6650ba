Option Compare Text

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double-clicking an account opens the next level under it: its codes become code_g..code_t,
    ''' its code and name go to the next tab's heading (as Form_Entekhabe_Hesab fills them), and
    ''' the tab change lists that level.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        code_g = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        code_k = 0 : code_m = 0 : code_t = 0
        TextBoxX4.Text = code_g.ToString
        TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
        TabControl1.SelectedTab = TabItem2
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        code_k = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
        code_m = 0 : code_t = 0
        TextBoxX10.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        TextBoxX9.Text = code_hasab(code_g, code_k, 0, 0, 0)
        TabControl1.SelectedTab = TabItem3
    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        If DataGridView3.CurrentRow Is Nothing Then Exit Sub
        code_m = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
        code_t = 0
        TextBoxX7.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
        TextBoxX8.Text = code_hasab(code_g, code_k, code_m, 0, 0)
        TabControl1.SelectedTab = TabItem5
    End Sub

    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick
        If DataGridView4.CurrentRow Is Nothing Then Exit Sub
        code_t = Val(DataGridView4.CurrentRow.Cells(0).Value.ToString)
        TextBoxX11.Text = Trim(DataGridView4.CurrentRow.Cells(1).Value.ToString)
        TextBoxX12.Text = code_hasab(code_g, code_k, code_m, code_t, 0)
        TabControl1.SelectedTab = TabItem22
    End Sub

    ''' <summary>The detail-2 tab lists its accounts when its heading account changes, as TextBoxX8 does for detail 1.</summary>
    Private Sub TextBoxX12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX12.TextChanged
        db_tafsli2_show()
    End Sub

    ''' <summary>
    ''' The ledger tab's picker: as ButtonX3 (ledger tab) and ButtonX6 (detail tab) do, the chosen
    ''' ledger (Form_Entekhabe_Hesab fills code_g, code_k, TextBoxX9, TextBoxX10) is listed and the
    ''' next free subsidiary code is offered.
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
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        If code_g < 1 Or code_k < 1 Then
            TextBoxX1.Clear()
        Else
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
        DataGridView4.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()
    End Sub

    ''' <summary>"حذف - F5": deletes the account of the open level.</summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem2" : del_k()
            Case "TabItem3" : del_m()
            Case "TabItem5" : del_t()
            Case "TabItem22" : del_t2()
        End Select
    End Sub

    ''' <summary>Esc closes, F2 new, F4 save, F5 delete, as the toolbar's captions say.</summary>
    Private Sub Form_tarif_hasab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F2 Then reset_k()
        If e.KeyCode = Keys.F4 Then sabt_kol()
        If e.KeyCode = Keys.F5 Then ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>The heading boxes are filled by the pickers and by double-clicks, not typed into.</summary>
    Private Sub TextBoxX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter, TextBoxX4.Enter, TextBoxX7.Enter, TextBoxX8.Enter, TextBoxX9.Enter, TextBoxX10.Enter, TextBoxX11.Enter, TextBoxX12.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>Search boxes: Left moves from code to name and from name to the list, Right back, as in Form_tarif_hasab_Vabaste.</summary>
    Private Sub TextBoxX6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX6.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBoxX6.Clear()
            TextBoxX5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then FocusList()
    End Sub
    Private Sub TextBoxX5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX5.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX5.Clear()
            TextBoxX6.Focus()
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then FocusList()
    End Sub

    ''' <summary>Code or name search: entering one box empties the other, as in Form_tarif_hasab_Vabaste.</summary>
    Private Sub TextBoxX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX5.Enter
        TextBoxX6.Clear()
    End Sub
    Private Sub TextBoxX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.Enter
        TextBoxX5.Clear()
    End Sub

    Private Sub FocusList()
        Dim grid As DataGridView = Nothing
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1" : grid = DataGridView1
            Case "TabItem2" : grid = DataGridView2
            Case "TabItem3" : grid = DataGridView3
            Case "TabItem5" : grid = DataGridView4
            Case "TabItem22" : grid = DataGridView5
        End Select
        If grid Is Nothing Then Exit Sub
        Me.ActiveControl = grid
        Try
            grid.CurrentCell = grid.Rows(0).Cells(0)
            grid.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ' ---- after the same form of Miritor (its twin Form_tarif_hasab) ----

    ''' <summary>"فیلتر - F3": the account search.</summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_Search_Hesab.ShowDialog()
    End Sub

    ''' <summary>"چاپ - F6": the accounts of the open level (groups, kol of the chosen group, moein of
    ''' the chosen kol, tafsili of the chosen moein); the second tafsili level prints nothing.</summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub print()
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim table As String, parents As String = ""
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1" : report = New Miritor.groh_hesabha : table = "goroh_hasab"
            Case "TabItem2" : report = New Miritor.hesab_kol : table = "kol_hasab" : parents = " and {kol_hasab.code_g}=" & code_g
            Case "TabItem3" : report = New Miritor.hesab_moein : table = "moein_hasab" : parents = " and {moein_hasab.code_g}=" & code_g & " and {moein_hasab.code_k}=" & code_k
            Case "TabItem5" : report = New Miritor.hesab_tafsily : table = "tafsili_hasab" : parents = " and {tafsili_hasab.code_g}=" & code_g & " and {tafsili_hasab.code_k}=" & code_k & " and {tafsili_hasab.code_m}=" & code_m
            Case Else : Exit Sub
        End Select
        rep_set.seting(report)
        report.SetParameterValue("tarikh", date_roze)
        report.SetParameterValue("name_sh", name_shercat)
        report.RecordSelectionFormula = "{" & table & ".salmali}=" & id_salmali & parents & " and {" & table & ".code_a}='" & code_a & "' and {" & table & ".code_sh}='" & code_sh & "' and {" & table & ".code_b}='" & code_b & "' and {" & table & ".code_da}='" & code_da & "' and {" & table & ".code_dy}='" & code_dy & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        report.Close()
        report.Dispose()
    End Sub

    ''' <summary>
    ''' The code box: the account with the typed code at the open level shows its name, description,
    ''' nature, ceiling, budget code, credit and expense kinds (as the lists' CellEnter show them), or
    ''' those boxes empty when there is none.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextboxX_chekad1.Text = ""
        If TabControl1.SelectedTab Is Nothing Then Exit Sub
        If TextBoxX1.Text = "" Then
            TextBoxX2.Text = "" : TextBoxX13.Text = "" : ComboBoxEx1.Text = "" : ComboBoxEx3.Text = "" : CheckBoxX7.Checked = False
        End If
        Dim tab As String = TabControl1.SelectedTab.Name
        Dim sql As String
        Select Case tab
            Case "TabItem1" : sql = "select name_g,sharh,noe_h from goroh_hasab where code_g=@code"
            Case "TabItem2" : sql = "select name_k,sharh,mahiat_h as maheat_h,0 as g_fahal,code_boje,Sagf,NoeEtebar,NoeMasraf from kol_hasab where code_k=@code and code_g=@g and salmali=@salmali"
            Case "TabItem3" : sql = "select name_m,sharh,maheat_h,g_fahal,code_boje,Sagf,NoeEtebar,NoeMasraf from moein_hasab where code_m=@code and code_k=@k and code_g=@g and salmali=@salmali"
            Case "TabItem5" : sql = "select name_t,sharh,maheat_h,g_fahal,code_boje,Sagf,NoeEtebar,NoeMasraf from tafsili_hasab where code_t=@code and code_m=@m and code_k=@k and code_g=@g and salmali=@salmali"
            Case "TabItem22" : sql = "select name_t2,sharh,maheat_h,g_fahal,code_boje,Sagf,NoeEtebar,NoeMasraf from tafsili_hasab2 where code_t2=@code and code_t=@t and code_m=@m and code_k=@k and code_g=@g and salmali=@salmali"
            Case Else : Exit Sub
        End Select
        Dim dt As New DataTable
        Try
            Using cmd As New System.Data.SqlClient.SqlCommand(sql & " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@code", Val(TextBoxX1.Text))
                cmd.Parameters.AddWithValue("@g", Val(code_g))
                cmd.Parameters.AddWithValue("@k", Val(code_k))
                cmd.Parameters.AddWithValue("@m", Val(code_m))
                cmd.Parameters.AddWithValue("@t", Val(code_t))
                cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                AddKeyParameters(cmd)
                Using da As New System.Data.SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As Exception
        End Try
        Dim found As Boolean = dt.Rows.Count > 0
        Dim r As DataRow = If(found, dt.Rows(0), Nothing)
        TextBoxX2.Text = If(found, Trim(r(0).ToString), "")
        TextBoxX13.Text = If(found, Trim(r(1).ToString), "")
        If tab = "TabItem1" Then
            ComboBoxEx1.Text = If(found, Trim(r(2).ToString), "")
            TextBoxX14.Text = ""
            Exit Sub
        End If
        If found Then
            ComboBoxEx3.Text = Trim(r("maheat_h").ToString)
            CheckBoxX7.Checked = Val(r("g_fahal").ToString) <> 0
            TextBoxX14.Text = Trim(r("code_boje").ToString)
            TextboxX_chekad1.Text = Trim(r("Sagf").ToString)
        Else
            ' A new tafsili account starts with the first nature, as its reset gives it.
            ComboBoxEx3.Text = If(tab = "TabItem5" Or tab = "TabItem22", Trim(ComboItem9.Text), "")
            CheckBoxX7.Checked = False
            TextBoxX14.Text = ""
        End If
        Try
            ComboBoxEx4.SelectedIndex = If(found, CInt(Val(r("NoeEtebar").ToString)), 0)
            ComboBoxEx5.SelectedIndex = If(found, CInt(Val(r("NoeMasraf").ToString)), 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>F6 prints and F3 searches from the code and search boxes (the form's KeyDown has
    ''' Esc, F2, F4 and F5); a code of 0 is emptied.</summary>
    Private Sub TextBoxX1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyUp, TextBoxX6.KeyUp, TextBoxX5.KeyUp, ComboBoxEx3.KeyUp
        If e.KeyCode = Keys.F6 Then print()
        If e.KeyCode = Keys.F3 Then Form_Search_Hesab.ShowDialog()
        If sender Is TextBoxX1 AndAlso Val(TextBoxX1.Text) = 0 Then TextBoxX1.Clear()
        If sender Is ComboBoxEx3 AndAlso Trim(ComboBoxEx3.Text) = "" Then ComboBoxEx3.Text = Trim(ComboItem9.Text)
    End Sub

    ''' <summary>On the kol and moein tabs the nature never stays blank: it goes back to the first one.</summary>
    Private Sub ComboBoxEx3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx3.TextChanged
        If TabControl1.SelectedTab Is Nothing Then Exit Sub
        If (TabControl1.SelectedTab.Name = "TabItem2" Or TabControl1.SelectedTab.Name = "TabItem3") AndAlso Trim(ComboBoxEx3.Text) = "" Then
            ComboBoxEx3.Text = Trim(ComboItem9.Text)
        End If
    End Sub

End Class
