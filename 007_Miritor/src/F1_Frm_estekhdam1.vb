''' <summary>
''' Lookup form that lists code_estekhdam and noe_estekhdam rows from p_estekhdam for the
''' organisation codes held in set_data, lets the user narrow the list by typing, and hands the
''' chosen code back to another form. The caller sets frm_name before the form loads, because the
''' Load handler calls dg_show, which reads frm_name to add a caller-specific subquery filter.
''' dg_show always rebuilds the grid from two clauses: s1 holds the typed text filter and sh holds
''' the caller filter. selection re-reads the chosen code to confirm it still exists, writes it into
''' the text box on the form matched by frm_name, and closes.
''' </summary>
Public Class F1_Frm_estekhdam1
    ''' <summary>
    ''' Holds the last query result and is the grid's data source after dg_show. selection later
    ''' points this variable at a new one-row table, which leaves the grid's bound table unchanged.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Text filter clause, either empty or beginning with " and ", which dg_show appends to its
    ''' WHERE clause.
    ''' </summary>
    Dim s1 As String = ""
    ''' <summary>
    ''' Caller key that chooses both the extra filter in dg_show and the target text box in
    ''' selection. A name matching no branch gives an unfiltered list, and choosing a row then just
    ''' closes the form.
    ''' </summary>
    Public frm_name As String
    Sub dg_show()
        ' If unbinding the grid throws, dg_show gives up and leaves the grid as it was.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Return
        End Try
        Dim sh As String = ""
        ' For these callers, only codes that have a p_Ev_Etelaate_Mahane row for the current
        ' fiscal year are listed.
        If frm_name = "disketbime" Or frm_name = "F_Frm_Ev_Etelaate_Eide" Or frm_name = "G_Frm_M_Mohasebe_Hogog" Or frm_name = "G_Frm_M_ListBankMelli" Or frm_name = "G_Frm_M_Mohasebe_moavage" _
            Or frm_name = "Form_As_Asnad_Riz" Or frm_name = "Form_As_Pardakht_alalhasab" _
             Or frm_name = "G_Frm_list_hogog_bang" _
             Or frm_name = "M_Frm_As_Pardakht_Hogog_Per1" Then
            Dim dt_sal_jari As New DataTable
            ' Reads shoro for the current fiscal year and organisation codes. Rows(0) needs at
            ' least one matching row, and nothing in dg_show catches the exception raised when
            ' there is none.
            dt_sal_jari = objDbfunctions.FunQry(" select shoro from p_sal_mali where code='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' Only the first four characters of shoro are compared with sal_jari, so shoro must be
            ' at least four characters long or Substring throws.
            sh = " and code_estekhdam in( select  code_estakhdam  from  p_Ev_Etelaate_Mahane where code_estakhdam=p_estekhdam.code_estekhdam and sal_jari='" & dt_sal_jari.Rows(0).Item(0).ToString.Substring(0, 4) & "' ) "
        ElseIf frm_name = "F_Frm_Ev_Etelaate_Mahane" Then
            ' Limits the list to codes that have at least one p_Ev_Ahkam_Moshakhasat row. Inside
            ' IN, top(1) only needs one row to exist.
            sh = " and code_estekhdam in( select top(1) code_estakhdam  from  p_Ev_Ahkam_Moshakhasat where code_estakhdam=p_estekhdam.code_estekhdam  ) "
        End If
        ' The WHERE clause is built in this order: organisation codes, then the text filter s1,
        ' then the caller filter sh, with results sorted by code.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam,noe_estekhdam from p_estekhdam  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & sh & " order by code_estekhdam", ClsFunction.DataType.DataTable)
        ' With auto-generation off, only the designer's columns are shown. The next two lines bind
        ' them by index, so the grid needs at least two columns.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns.Item(0).DataPropertyName = "code_estekhdam"
        DataGridView1.Columns.Item(1).DataPropertyName = "noe_estekhdam"
        ' Clears the current cell so that no row looks chosen after a refresh.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F10 is marked handled so the form does not react to it.
        If (e.KeyCode = Keys.F10) Then
            e.Handled = True
        End If
        ' F12 chooses the current row, the same as Enter or a double-click.
        If (e.KeyCode = Keys.F12) Then
            selection()
        End If

    End Sub

    ''' <summary>
    ''' Handles Load despite its name. It clears the filter box, fills the grid, and then puts focus
    ''' on the first cell.
    ''' </summary>
    Private Sub Form_F1_keshvar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBoxX4.Clear()
        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            ' On an empty grid, Rows(0) throws, and the error is ignored.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try

        s1 = ""
        ' Alternating rows get a light background.
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle


    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' Enter in the filter box moves focus to the grid and selects the first row, so a second
        ' Enter in the grid picks it.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                ' Selecting the row is needed as well as setting the current cell, because
                ' selection exits when SelectedRows is empty.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        ' Non-blank text becomes a LIKE clause that matches anywhere in noe_estekhdam, with single
        ' quotes doubled. For example, typing O'K yields like N'%O''K%'. The grid is re-queried on
        ' every text change.
        If Not (Trim(TextBoxX4.Text) = "") Then
            s1 = " and  " & ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    ''' <summary>
    ''' Runs on Enter, double-click, F12 or the toolbar button, and acts on the current row.
    ''' </summary>
    Private Sub selection()
        ' Requires a selected row, not just a current cell. After a sort or a Right-arrow press
        ' nothing is selected, so the call does nothing.
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If



        ' Val turns the cell text into a number before it is quoted. For example, "0012" becomes
        ' 12, so the code is compared without leading zeros. The lookup repeats the organisation
        ' filter.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam,noe_estekhdam from p_estekhdam where code_estekhdam='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' If the code no longer exists, an error message is shown and the list is reloaded. The
        ' form stays open.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد استخدام فوق حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg_show()

            Exit Sub
        End If
        ' Every If whose name matches runs, so one caller name can fill more than one target. Any
        ' exception skips the rest, including Close, and leaves the form open.
        Try
            If frm_name = "G_Frm_M_ListBankMelliPasAndaz" Then
                G_Frm_M_ListBankMelliPasAndaz.te1.Clear()
                G_Frm_M_ListBankMelliPasAndaz.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "Frm_KososoiyatAvamel" Then
                Frm_KososoiyatAvamel.te1.Clear()
                Frm_KososoiyatAvamel.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "disketbime" Then
                G_Frm_M_ListBime2.te1.Clear()
                G_Frm_M_ListBime2.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            ' This name is matched again further down, so both F_Frm_Ev_Etelaate_Mahane2.t1 and
            ' F_Frm_Ev_Etelaate_Mahane_Fardi2.t1 receive the code.
            If frm_name = "F_Frm_Ev_Etelaate_Mahane" Then
                F_Frm_Ev_Etelaate_Mahane2.t1.Clear()
                F_Frm_Ev_Etelaate_Mahane2.t1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "F_Frm_Ev_Etelaate_Eide" Then
                F_Frm_Ev_Etelaate_Eide.t1.Clear()
                F_Frm_Ev_Etelaate_Eide.t1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "form_tagvim" Then
                A_Frm_Tagvim.TextBox4.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "Frm_Ev_Ahkam_Moshakhasat" Then
                F_Frm_Ev_Ahkam_Moshakhasat.tt2.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "F_Frm_Ev_Etelaate_Mahane" Then
                F_Frm_Ev_Etelaate_Mahane_Fardi2.t1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi" Then
                F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi.t1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "form_Sanavat_tarikh" Then
                D_Frm_Av_Sanavat_Tarikh.TextBoxX4.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "form_Sanavat_avaleDore" Then
                D_Frm_Av_Sanavat_Avalye.TextBoxX4.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "G_Frm_M_Mohasebe_Hogog" Then
                G_Frm_M_gozaresh_Hogog01a.te1.Text = ""
                G_Frm_M_gozaresh_Hogog01a.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            If frm_name = "G_Frm_M_ListBankMelli" Then

            End If

            If frm_name = "G_Frm_M_Mohasebe_moavage" Then
                G_Frm_M_Mohasebe_moavage.te1.Text = ""
                G_Frm_M_Mohasebe_moavage.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            If frm_name = "G_Frm_M_Mohasebe_Hogog" Then
                G_Frm_M_gozaresh_Hogog01a.te1.Text = ""
                G_Frm_M_gozaresh_Hogog01a.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            ' This name also has a second branch below, so both G_Frm_M_gozaresh_Hogog3 and
            ' G_Frm_M_gozaresh_Hogog1 get the code.
            If frm_name = "G_Frm_M_gozaresh_Hogog1" Then
                G_Frm_M_gozaresh_Hogog3.te1.Text = ""
                G_Frm_M_gozaresh_Hogog3.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            If frm_name = "G_Frm_M_gozaresh_Hogog1" Then
                G_Frm_M_gozaresh_Hogog1.te1.Text = ""
                G_Frm_M_gozaresh_Hogog1.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            If frm_name = "morakhasie_avale_dore" Then
                D_Frm_Av_Morakhasi_AvalDore.code_estekhdam.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If

            If frm_name = "morakhasie_Entegal" Then
                D_Frm_Av_Morakhasi_Entegal.code_estekhdam.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If

            If frm_name = "Form_As_Asnad_Riz" Then
                M_Frm_As_Asnad_Riz.t1.Text = ""
                M_Frm_As_Asnad_Riz.t1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If

            If frm_name = "Form_As_Pardakht_alalhasab" Then
                M_Frm_As_Pardakht_alalhasab.t4.Text = ""
                M_Frm_As_Pardakht_alalhasab.t4.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            If frm_name = "G_Frm_list_hogog_bang" Then
                G_Frm_list_hogog_bang.te1.Text = ""
                G_Frm_list_hogog_bang.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            ' Both this name and M_Frm_As_Pardakht_Hogog_Per1m write to the same control on
            ' M_Frm_As_Pardakht_Hogog_Per1A.
            If frm_name = "M_Frm_As_Pardakht_Hogog_Per1" Then
                M_Frm_As_Pardakht_Hogog_Per1A.TextboxX_chekadAll2.Text = ""
                M_Frm_As_Pardakht_Hogog_Per1A.TextboxX_chekadAll2.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            If frm_name = "M_Frm_As_Pardakht_Hogog_Per1m" Then
                M_Frm_As_Pardakht_Hogog_Per1A.TextboxX_chekadAll2.Text = ""
                M_Frm_As_Pardakht_Hogog_Per1A.TextboxX_chekadAll2.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If

            ' Frm_ItemMahmol and Frm_KososoiyatAvamel both fill Frm_KososoiyatAvamel.te1. For the
            ' latter, the earlier branch has already done so.
            If frm_name = "Frm_ItemMahmol" Then
                Frm_KososoiyatAvamel.te1.Text = ""
                Frm_KososoiyatAvamel.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            If frm_name = "Frm_KososoiyatAvamel" Then
                Frm_KososoiyatAvamel.te1.Text = ""
                Frm_KososoiyatAvamel.te1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            ' The form closes only when every matching assignment succeeded.
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter in the grid chooses the row selected by the filter box's Enter handler or by the
        ' user.
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Right arrow, handled on key release, clears the grid's selection and current cell and
        ' returns focus to the filter box.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            TextBoxX4.Focus()
        End If
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ' After a sort, the current row is deselected, so a row must be selected again before
        ' selection will act.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
End Class
