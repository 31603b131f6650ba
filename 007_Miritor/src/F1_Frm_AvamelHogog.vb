''' <summary>
''' Lets the user tick payroll items in a grid and pushes the choice back to whichever caller form
''' is visible. dg_show fills the grid from one of two sources: for G_Frm_M_gozaresh_Hogog1 it
''' queries the database by the category chosen in that form's c2, and for F_Frm_Ev_Etelaate_Mahane2
''' it binds the caller-supplied DtA. Two filters are shared state: s1 is an SQL fragment from
''' TextBox1 that narrows the query, and s2 is a DataView RowFilter from TextboxX_chekadAll1 that
''' narrows the rows shown. FormClosing reads the ticks back. For the report form it validates the
''' count and can cancel the close; for the monthly form it shows or hides that form's columns and
''' resizes its group header columns.
''' </summary>
Public Class F1_Frm_AvamelHogog
    ''' <summary>
    ''' Rows queried for the report-form path; replaced on every dg_show call.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Either empty or a fragment starting with " and " that is pasted straight into the WHERE
    ''' clause, so it must stay valid SQL.
    ''' </summary>
    Dim s1 As String = ""
    Public frm_name As String
    ''' <summary>
    ''' Public so the monthly form can fill it before showing this one; dg_show binds entekhab, Noe,
    ''' name_amalkar and Id, and closing treats Id as a column index in the caller's DataGridView1.
    ''' </summary>
    Public DtA As New DataTable
    ''' <summary>
    ''' Client-side filter expression applied to DefaultView.RowFilter, not sent to the database.
    ''' </summary>
    Dim s2 As String

    ''' <summary>
    ''' Rebinds the grid from scratch, so it runs after every change to s1 or s2 and once on Shown.
    ''' Columns are bound by position, so the designer column order must match the indexes used
    ''' below.
    ''' </summary>
    Sub dg_show()
        Try
            ' If unbinding fails, the method exits and keeps the old binding rather than binding
            ' over it.
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub

        End Try
        Me.DataGridView1.AutoGenerateColumns = False
        Dim shart_code_p As String = ""
        ' The code_p restriction is added only when t3 on the report form is non-empty, and it
        ' takes its value from t2.
        If G_Frm_M_gozaresh_Hogog2.t3.Text <> "" Then
            shart_code_p = " and code_p='" & Trim(G_Frm_M_gozaresh_Hogog2.t2.Text).Replace("'", "''") & "'"
        End If
        If G_Frm_M_gozaresh_Hogog1.Visible = True Then
            ' Each c2 index selects one category query; any other index leaves dt as it was.
            Select Case G_Frm_M_gozaresh_Hogog1.c2.SelectedIndex
                Case 4
                    Me.Text = "                        انتخاب کارکرد"
                    ' This table names the column "name", so s1 is rewritten to match; for example
                    ' " and name_amalkar like ..." becomes " and name like ...".
                    Me.dt = objDbfunctions.FunQry(" SELECT distinct  substring(noe, 1, 1) AS noe_amalkar,'False' as entekhab, 'کارکرد' as Noe, name as name_amalkar from    p_Ev_Etelaate_Mahane  where  (noe like 'k%' ) and magdar<>'0' " & shart_code_p & s1.Replace("name_amalkar", "name") & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)

                    Me.DataGridView1.AutoGenerateColumns = False

                Case 0


                    Dim qry As String = ""

                    ' The CASE sorts rows into three labels. M-prefixed codes and sum_moavage get
                    ' the first label, except mablag_maliat and mogarrymahaval. o-prefixed codes
                    ' and the listed tax codes get the second. Everything else, such as
                    ' sum_daryafti and t-prefixed codes, falls through to the third.
                    qry = " SELECT  distinct         substring(noe_amalkar, 1, 1) AS noe_amalkar, 'False' as entekhab, case when (noe_amalkar  like 'M%' or noe_amalkar='sum_moavage') and  noe_amalkar<>'mablag_maliat' and noe_amalkar<>'mogarrymahaval' then 'مزایا' else  case when  noe_amalkar like 'o%' or  noe_amalkar='mablag_maliat' or noe_amalkar='sum_moavage_k' or noe_amalkar='mogarrymahaval' or noe_amalkar='sum_mablag_maliat_gamli'  then   'کسورات' else 'تعهدات' end end      as Noe,  name_amalkar from p_M_Mohasebe_Hogog  where name_amalkar<>N'کارکرد موثر' and (noe_amalkar like 'M%'  or noe_amalkar='sum_daryafti'  or noe_amalkar='sum_moavage' or noe_amalkar like 'o%' or  noe_amalkar='mablag_maliat' or noe_amalkar='sum_moavage_k' or noe_amalkar='mogarrymahaval' or noe_amalkar='sum_mablag_maliat_gamli' or noe_amalkar like 't%' ) and noe_amalkar<>''  and noe_amalkar<>'maliat_mashmol' and noe_amalkar<>'maliat_mashmol_asli' and noe_amalkar<>'maliayat_azafekari' and noe_amalkar<>'mogarrymahaval_gabl' and magdar<> '0' " & shart_code_p & s1 & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "


                    Dim qry_union As String = ""

                    ' Adds rows from the monthly table under a fixed label. UNION also removes
                    ' duplicate rows across the parts.
                    qry_union = qry_union & " union SELECT distinct  substring(noe, 1, 1) AS noe_amalkar,'False' as entekhab, 'کارکرد' as Noe, name as name_amalkar from    p_Ev_Etelaate_Mahane  where  (noe like 'k%' ) and magdar<>'0' " & shart_code_p & s1.Replace("name_amalkar", "name") & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                    ' This constant row has no WHERE, so it appears whatever s1 or the code_p
                    ' filter hold. The trailing ORDER BY sorts the whole union by Noe, then
                    ' name_amalkar.
                    qry_union = qry_union & "  union  SELECT  'm' AS noe_amalkar,'False' as entekhab, 'مزایا' as Noe, N'عیدی و پاداش'     order by Noe ,name_amalkar    "
                    qry = qry & qry_union

                    Me.dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)

                    Me.DataGridView1.AutoGenerateColumns = False

                Case 1 ' mazaya
                    ' Same M-prefix rule as the first branch of case 0, plus the same constant
                    ' row.
                    Me.dt = objDbfunctions.FunQry(" SELECT distinct        substring(noe_amalkar, 1, 1) AS noe_amalkar,'False' as entekhab, 'مزایا' as Noe, name_amalkar from p_M_Mohasebe_Hogog  where name_amalkar<>N'کارکرد موثر' and (noe_amalkar like 'M%' or noe_amalkar='sum_moavage' ) and noe_amalkar<>'' and noe_amalkar<>'mablag_maliat' and noe_amalkar<>'maliat_mashmol' and noe_amalkar<>'maliat_mashmol_asli' and noe_amalkar<>'maliayat_azafekari' and noe_amalkar<>'mogarrymahaval_gabl' and noe_amalkar<>'mogarrymahaval' and magdar<>'0' " & shart_code_p & s1 & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' union SELECT  'm' AS noe_amalkar,'False' as entekhab, 'مزایا' as Noe, N'عیدی و پاداش'    ", ClsFunction.DataType.DataTable)

                    Me.DataGridView1.AutoGenerateColumns = False

                Case 2 'kosurat
                    Me.dt = objDbfunctions.FunQry(" SELECT distinct  substring(noe_amalkar, 1, 1) AS noe_amalkar,'False' as entekhab, 'کسورات' as Noe, name_amalkar from p_M_Mohasebe_Hogog  where  (noe_amalkar like 'o%' or  noe_amalkar='mablag_maliat' or noe_amalkar='sum_moavage_k' or noe_amalkar='mogarrymahaval' or noe_amalkar='sum_mablag_maliat_gamli') and magdar<>'0' " & shart_code_p & s1 & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)

                    Me.DataGridView1.AutoGenerateColumns = False

                Case 3
                    Me.dt = objDbfunctions.FunQry("SELECT distinct  substring(noe_amalkar, 1, 1) AS noe_amalkar,'False' as entekhab, 'تعهدات' as Noe, name_amalkar from p_M_Mohasebe_Hogog  where  noe_amalkar like 't%'  and magdar<> '0' " & shart_code_p & s1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)

                    Me.DataGridView1.AutoGenerateColumns = False

            End Select

            ' The category filter is applied locally after the query, so typing in
            ' TextboxX_chekadAll1 re-queries but only s2 trims the rows.
            Me.dt.DefaultView.RowFilter = s2
            Me.DataGridView1.DataSource = Me.dt.DefaultView

            ' Column 3 is left unbound on this path, and column 4 carries the one-letter prefix.
            Me.DataGridView1.Columns(0).DataPropertyName = "entekhab"
            Me.DataGridView1.Columns(1).DataPropertyName = "Noe"
            Me.DataGridView1.Columns(2).DataPropertyName = "name_amalkar"
            Me.DataGridView1.Columns(4).DataPropertyName = "noe_amalkar"


        End If
        ' If both caller forms are visible, this binding replaces the one above because it runs
        ' second.
        If F_Frm_Ev_Etelaate_Mahane2.Visible = True Then
            Me.DtA.DefaultView.RowFilter = s2
            Me.DataGridView1.DataSource = Me.DtA.DefaultView
            Me.DataGridView1.Columns(0).DataPropertyName = "entekhab"
            Me.DataGridView1.Columns(1).DataPropertyName = "Noe"
            Me.DataGridView1.Columns(2).DataPropertyName = "name_amalkar"
            Me.DataGridView1.Columns(3).DataPropertyName = "Id"

        End If

        Try
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing runs FormClosing, where the selection is validated and applied.
        Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub F1_Frm_AvamelHogog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Commits a checkbox still in edit mode, so the last click is counted.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        Dim i As Integer = 0
        Dim h As Integer = 0
        If G_Frm_M_gozaresh_Hogog1.Visible = True Then
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                Try
                    ' The per-row Try swallows rows whose cell cannot be compared to True.
                    If Me.DataGridView1.Rows(i).Cells(0).Value = True Then
                        ' Only the last ticked name survives in t4, while h counts every tick.
                        G_Frm_M_gozaresh_Hogog1.t4.Text = Me.DataGridView1.Rows(i).Cells(2).Value.ToString
                        h = h + 1
                    End If
                Catch ex As Exception

                End Try
            Next
            ' With c3 index 1, more than four ticks cancels the close so the user can untick some.
            If h > 4 And G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 1 Then

                Pmsgbox.ShowMessage(1, "آیتم انتخابی بیشتر از چهار تا می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
            ' With c3 index 0, only one tick is allowed; e.g. h = 2 shows the error and keeps the
            ' form open.
            If h > 1 And G_Frm_M_gozaresh_Hogog1.c3.SelectedIndex = 0 Then
                Pmsgbox.ShowMessage(1, "در نوع گزارش بر اساس ماه فقط یک آیتم باید انتخاب شود", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
            ' Reached only after both count checks pass.
            G_Frm_M_gozaresh_Hogog1.Tagyer = False
        End If
        If F_Frm_Ev_Etelaate_Mahane2.Visible = True Then
            ' Clears the category filter and rebinds so the loop below visits every row of DtA,
            ' not just the rows the filter left visible. Ticks persist because they are stored in
            ' DtA itself.
            Me.s2 = ""
            dg_show()

            Try
                Me.DataGridView1.EndEdit()
            Catch ex As Exception
            End Try

            Dim wk As Integer = 0
            Dim wm As Integer = 0
            Dim wc As Integer = 0
            Dim wt As Integer = 0

            If Me.DataGridView1.Rows.Count > 0 Then
                For i = 0 To Me.DataGridView1.Rows.Count - 1
                    If Me.DataGridView1.Rows(i).Cells(0).Value = False Then
                        ' Cell 3 holds Id, used directly as the column index in the caller's grid;
                        ' an unticked row hides that column.
                        F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Visible = False
                    Else
                        F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Visible = True
                        ' Ticked columns are grouped by the first letter of their name (k, M, C,
                        ' t), and each group's widths are summed.
                        If Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Name, 1, 1) = "k" Then
                            wk = wk + F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Width
                        End If
                        If Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Name, 1, 1) = "M" Then
                            wm = wm + F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Width
                        End If
                        If Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Name, 1, 1) = "C" Then
                            wc = wc + F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Width
                        End If
                        If Mid(F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Name, 1, 1) = "t" Then
                            wt = wt + F_Frm_Ev_Etelaate_Mahane2.DataGridView1.Columns(CInt(Me.DataGridView1.Rows(i).Cells(3).Value.ToString)).Width
                        End If

                    End If
                Next
            End If
            Try

                ' The group header widths equal the summed widths of their ticked columns, with 40
                ' added to k1. For example, ticked k columns of 80 and 60 give k1 a width of 180.
                ' If a header column name is missing, the Try skips the remaining steps.
                F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("k" & 1).Width = wk + 40
                F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("M" & 2).Width = wm
                F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("C" & 3).Width = wc
                F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("t" & 4).Width = wt


                ' A group with no ticked columns is hidden; k1 has no such check.
                If wm = 0 Then
                    F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("M" & 2).Visible = False
                Else
                    F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("M" & 2).Visible = True
                End If


                If wc = 0 Then
                    F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("C" & 3).Visible = False
                Else
                    F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("C" & 3).Visible = True
                End If

                If wt = 0 Then
                    F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("t" & 4).Visible = False
                Else
                    F_Frm_Ev_Etelaate_Mahane2.DataGridView2.Columns("t" & 4).Visible = True
                End If

            Catch ex As Exception

            End Try

        End If


    End Sub

    Private Sub Form_liste_shahrha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F10 is marked handled, so it does nothing further here.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F12 Then
            selection()

        End If

    End Sub

    Private Sub Form_liste_shahrha_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clearing a box that holds text raises its TextChanged, which may call dg_show before s1
        ' and s2 are reset below.
        Me.TextBox1.Clear()
        Me.TextboxX_chekadAll1.Clear()
        s1 = ""
        s2 = ""
        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            ' Wrapped in Try because the grid may have no rows.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
        s1 = ""


        Dim altRowStyle As DataGridViewCellStyle
        altRowStyle = New DataGridViewCellStyle
        ' Alternate rows are shaded to make long lists easier to read.
        altRowStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle


    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter in the search box moves focus to the first grid row.
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        If Trim(TextBox1.Text) <> "" Then
            ' Single quotes are doubled so the typed text stays inside the SQL literal.
            s1 = " and  " + ClsFunction.toPersianSQL(" name_amalkar like N'%" + Trim(TextBox1.Text).Replace("'", "''") + "%' ")
        Else
            s1 = ""
        End If

        dg_show()

    End Sub
    Private Sub selection()

    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try

            ' A blank checkbox cell is turned into False, so the closing loops comparing Cells(0)
            ' to True or False get a Boolean.
            If IsDBNull(Me.DataGridView1.CurrentCell.Value) Then
                Me.DataGridView1.CurrentCell.Value = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selectToolStripButton.Click
        selection()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Right arrow clears the grid selection and returns focus to the search box.
        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.TextBox1.Focus()
        End If
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' Clears the row highlight after re-sorting; the Try covers the case where there is no
            ' current row.
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextboxX_chekadAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        If Trim(TextboxX_chekadAll1.Text) <> "" Then
            ' Quotes are doubled because RowFilter expressions also delimit strings with single
            ' quotes.
            Me.s2 = "   " + ClsFunction.toPersianSQL(" Noe like '%" + Trim(TextboxX_chekadAll1.Text).Replace("'", "''") + "%' ")
        Else
            s2 = ""
        End If

        dg_show()
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        Try
            Dim i As Integer = 0
            If Me.DataGridView1.Rows.Count > 0 Then
                ' Ticks or unticks only the rows in the current filtered view, so rows hidden by
                ' s2 keep their state.
                If CheckBox8.Checked = True Then
                    For i = 0 To Me.DataGridView1.Rows.Count - 1
                        Me.DataGridView1.Rows(i).Cells(0).Value = True
                    Next

                Else
                    For i = 0 To Me.DataGridView1.Rows.Count - 1
                        Me.DataGridView1.Rows(i).Cells(0).Value = False
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
