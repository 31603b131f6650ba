''' <summary>
''' Lists the leave types valid for one employment code and hands the picked row back to whichever
''' caller form `frm_name` names. On Load, `code_estekhdam` (and, for morakhasi_khososiat, `mabna`)
''' is read from that caller form, and then `dg_show` fills the grid. Each of the two search boxes
''' rebuilds `s1` and calls `dg_show` again. Double-click, Enter, F12 or the select button run
''' `selection`, which copies fields into the caller, or updates a stored row, and closes.
''' `frm_name` has to be set before the form loads, because both the query and the write-back branch
''' on it.
''' </summary>
Public Class F1_Frm_morakhasiha

    ''' <summary>
    ''' Holds the latest query result bound to the grid; Load also uses it briefly for the mabna
    ''' lookup before `dg_show` replaces it.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Either empty or a search clause ending in " and ", placed right after "where" so the fixed
    ''' conditions still follow it.
    ''' </summary>
    Dim s1 As String = ""
    ''' <summary>
    ''' Set only in the morakhasi_khososiat branch of Load, and only when the lookup returns a row.
    ''' </summary>
    Dim mabna As String
    ''' <summary>
    ''' Compared against "mojavez_morakhasi", "mojavez_morakhasi_f1", "morakhasi_khososiat" and
    ''' "morakhasi_avalDore"; any other value gets the plain query and a selection that writes
    ''' nothing.
    ''' </summary>
    Public frm_name As String
    ''' <summary>
    ''' Stays 0 when `frm_name` matches none of the Load branches, so the query then asks for
    ''' code_estekhdam='0'.
    ''' </summary>
    Dim code_estekhdam As Integer
    '***********‌Load dataGrid‌ ‌****************
    Public Sub dg_show()
        ' If the grid cannot be unbound, the whole refresh is abandoned and the old rows stay on
        ' screen.
        Try
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Year and month come from characters 1–4 and 6–7 of the converted date, so a yyyy/mm/dd
        ' string gives its year and month parts. The rows are the council in session's; a query that
        ' throws lists nothing.
        Try
            ' Narrows the list to a single leave code held in the form's Tag; Val turns an empty
            ' or non-numeric Tag into 0.
            If frm_name = "mojavez_morakhasi_f1" Then
                dt = D_Frm_Av_Morakhasi.CouncilRows("select name_karkard,noe_morakhasi,mabna,megyas,code_morakhasi,code_khososiat,sagfe_m_rooz,sagfe_m_saat,sagfe_m_dagige,zakhire_m_rooz,zakhire_m_saat,zakhire_m_dagige from morakhasie_motabar_avaldore('" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4) & "', '" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2) & "' ) morakhasie_motabar_avaldore where " & s1 & " code_estekhdam='" & code_estekhdam & "'  and code_morakhasi='" & Val(Me.Tag) & "' and " & D_Frm_Av_Morakhasi.InCouncil)
            ElseIf frm_name = "morakhasi_khososiat" Then
                ' Keeps only rows whose noe_morakhasi equals the fixed literal and whose mabna
                ' matches the one found on Load; quotes in mabna are doubled so the string literal
                ' stays closed.
                dt = D_Frm_Av_Morakhasi.CouncilRows("select name_karkard,noe_morakhasi,mabna,megyas,code_morakhasi,code_khososiat,sagfe_m_rooz,sagfe_m_saat,sagfe_m_dagige,zakhire_m_rooz,zakhire_m_saat,zakhire_m_dagige from morakhasie_motabar_avaldore('" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4) & "', '" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2) & "' ) morakhasie_motabar_avaldore where " & s1 & " code_estekhdam='" & code_estekhdam & "' and noe_morakhasi='بدون حقوق' and mabna=N'" & Replace(mabna, "'", "''") & "' and " & D_Frm_Av_Morakhasi.InCouncil)
            ElseIf frm_name = "morakhasi_avalDore" Then
                ' Leaves already recorded for the selected person (code_p) in the current salmali
                ' of the council in session are left out, so one leave cannot be added twice.
                dt = D_Frm_Av_Morakhasi.CouncilRows("select name_karkard,noe_morakhasi,mabna,megyas,code_morakhasi,code_khososiat,sagfe_m_rooz,sagfe_m_saat,sagfe_m_dagige,zakhire_m_rooz,zakhire_m_saat,zakhire_m_dagige from morakhasie_motabar_avaldore('" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4) & "', '" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2) & "' ) morakhasie_motabar_avaldore where " & s1 & " code_estekhdam='" & code_estekhdam & "' and code_morakhasi not in (select code_morakhasi from p_av_morakhasie_avale_dore where code_p = '" & Replace(Trim(D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and salmali='" & set_data.id_salmali & "' and " & D_Frm_Av_Morakhasi.InCouncil & ") and " & D_Frm_Av_Morakhasi.InCouncil)
            Else
                ' "mojavez_morakhasi" and any unlisted name land here, filtered only by employment
                ' code, search text and council.
                dt = D_Frm_Av_Morakhasi.CouncilRows("select name_karkard,noe_morakhasi,mabna,megyas,code_morakhasi,code_khososiat,sagfe_m_rooz,sagfe_m_saat,sagfe_m_dagige,zakhire_m_rooz,zakhire_m_saat,zakhire_m_dagige from morakhasie_motabar_avaldore('" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4) & "', '" & Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2) & "' ) morakhasie_motabar_avaldore where " & s1 & " code_estekhdam='" & code_estekhdam & "' and " & D_Frm_Av_Morakhasi.InCouncil)
            End If
        Catch ex As Exception
        End Try
        'ز عدم پیدا کردن اطلاعات جهت نمایش در جدول جلوگیری می کند
        DataGridView1.AutoGenerateColumns = False
        'منبع اطلاعات جدول تعیین شده است
        DataGridView1.DataSource = dt
        'ستون های جدول به فیلد های مشخص شده در منبع اطلاعاتی مرتبط می شوند
        DataGridView1.Columns(0).DataPropertyName = "name_karkard"
        DataGridView1.Columns(1).DataPropertyName = "noe_morakhasi"
        DataGridView1.Columns(2).DataPropertyName = "mabna"
        DataGridView1.Columns(3).DataPropertyName = "megyas"
        DataGridView1.Columns(4).DataPropertyName = "code_morakhasi"
        DataGridView1.Columns(5).DataPropertyName = "code_khososiat"
        ' `selection` reads cells back by index: 0 name, 2 mabna, 4 code_morakhasi, 5
        ' code_khososiat, and 6 to 11 the sagfe and zakhire fields. Reordering these mappings
        ' changes what is written to the caller.
        DataGridView1.Columns(6).DataPropertyName = "sagfe_m_rooz"
        DataGridView1.Columns(7).DataPropertyName = "sagfe_m_saat"
        DataGridView1.Columns(8).DataPropertyName = "sagfe_m_dagige"
        DataGridView1.Columns(9).DataPropertyName = "zakhire_m_rooz"
        DataGridView1.Columns(10).DataPropertyName = "zakhire_m_saat"
        DataGridView1.Columns(11).DataPropertyName = "zakhire_m_dagige"

        Try
            ' Leaves no current cell after each refresh, so typing in a search box never leaves a
            ' stale row looking picked.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closes without writing anything back to the caller.
        Me.Close()
    End Sub

    ''' <summary>
    ''' F10 is swallowed, F12 picks the current row the same way Enter does in the grid, and Escape
    ''' closes without a selection.
    ''' </summary>
    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'جلوگیری از بروز صدای جستجوی داده ی مدار بر روی  ران‌کردن‌ دکمه‌ی اف 10
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        'انتخاب ردیف با دکمه ی اف 12
        If e.KeyCode = Keys.F12 Then
            selection()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    'نمایش
    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller's leave code goes through Val, so a non-numeric text box asks for code 0;
        ' with no row found, mabna keeps its previous value.
        If frm_name = "morakhasi_khososiat" Then
            dt = D_Frm_Av_Morakhasi.CouncilRows("select mabna from p_av_moarefi_morakhasi_show where code_morakhasi='" & Val(D_Frm_Av_Morakhasi.TextboxX_chekadAll1.Text) & "' and " & D_Frm_Av_Morakhasi.InCouncil)
            If dt.Rows.Count > 0 Then mabna = Trim(dt.Rows(0).Item(0).ToString)
            code_estekhdam = D_Frm_Av_Morakhasi.code_estekhdam
        ElseIf frm_name = "mojavez_morakhasi" Or frm_name = "mojavez_morakhasi_f1" Then
            ' Both permit names take the receiving employee's code from the permit form.
            code_estekhdam = D_Frm_Av_Morakhasi_Mojavez.code_estekhdam_girande
        ElseIf frm_name = "morakhasi_avalDore" Then
            ' Val keeps the leading number of the text, for example "12a" gives 12 and "" gives 0.
            code_estekhdam = Val(D_Frm_Av_Morakhasi_AvalDore.code_estekhdam.Text)
        End If


        ' Runs only after code_estekhdam is known; s1 is still empty here, so the first fill is
        ' unfiltered by search text.
        Call dg_show()
        Me.ActiveControl = DataGridView1
        Try
            ' Focuses the first row when there is one; on an empty grid Rows(0) throws and the
            ' error is ignored.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
        s1 = ""

        '***----‌----***
        'ایجاد سبک ستون ها
        Dim altRowStyle As New DataGridViewCellStyle
        'تعیین رنگ پس زمینه برای سطرهای زوج
        altRowStyle.BackColor = Color.WhiteSmoke
        'اعمال تغییرات
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

    End Sub

    'چهت برگزیدن ردیف جدول پس از دوبل کلیک موس روی آن
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Uses the same path as Enter, F12 and the select button, so all four behave alike.
        Call selection()
    End Sub

    Private Sub TextBoxX4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        ' Clearing the other search box fires its TextChanged (when it had text), which resets s1,
        ' so only one search filter is ever active.
        TextBoxX18.Clear()
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' Enter moves from the search box into the grid with row 0 both current and selected,
        ' ready for `selection`.
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows.Item(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        ' Left jumps to the leave-type search box, which clears this one on entry.
        If e.KeyCode = Keys.Left Then
            Me.TextBoxX18.Focus()
        End If
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(Me.TextBoxX4.Text) <> "" Then
            ' Single quotes are doubled before the text is put inside N'%...%'. For example,
            ' typing ab yields the clause from toPersianSQL for name_karkard like N'%ab%',
            ' followed by " and ".
            s1 = ClsFunction.toPersianSQL("  name_karkard like N'%" & Replace(Trim(Me.TextBoxX4.Text), "'", "''") & "%'") & " and "
        Else
            s1 = ""
        End If
        Call dg_show()
    End Sub
    Private Sub selection()
        ' With no selected row nothing happens; a refresh, a sort or the Right key can leave the
        ' grid in that state until a row is clicked.
        If Me.DataGridView1.SelectedRows.Count = 0 Then Exit Sub

        Try
            If frm_name = "mojavez_morakhasi" Or frm_name = "mojavez_morakhasi_f1" Then
                ' Each branch sits in its own Try: a null cell makes the assignments stop
                ' part-way, the error is swallowed and the form stays open.
                D_Frm_Av_Morakhasi_Mojavez.mabna = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.code_morakhasi = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.code_khososiat = Val(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.TextBoxX5.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.sagf_rooz.Text = Trim(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.sagf_saat.Text = Trim(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.sagf_dagige.Text = Trim(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.zakhire_rooz.Text = Trim(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.zakhire_saat.Text = Trim(Me.DataGridView1.CurrentRow.Cells(10).Value.ToString)
                D_Frm_Av_Morakhasi_Mojavez.zakhire_dagige.Text = Trim(Me.DataGridView1.CurrentRow.Cells(11).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception
        End Try

        Try
            If frm_name = "morakhasi_khososiat" Then
                ' Passes back the chosen name and leave code for the unpaid-leave field on the
                ' leave form.
                D_Frm_Av_Morakhasi.f1_beduneHogug.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Morakhasi.code_morakhasi_f1 = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try

        Try
            If frm_name = "morakhasi_avalDore" Then
                ' The code the caller row held before this pick, or 0 when that cell is empty or
                ' unreadable; it locates the stored row to change.
                Dim id_old As Integer = 0
                Try
                    id_old = Val(D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Catch ex As Exception

                End Try

                ' Overwrites the caller's current row with the new leave and blanks columns 3 to 5
                ' so no old figures stay paired with it.
                D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(2).Value = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(3).Value = ""
                D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(4).Value = ""
                D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(5).Value = ""
                D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(6).Value = Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)
                D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(7).Value = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                Try
                    ' Rewrites the stored row for this code_p, salmali and council that still
                    ' carries the old code. A failure is ignored, so the grid can show the new
                    ' leave even when the database kept the old one.
                    D_Frm_Av_Morakhasi_AvalDore.Cmd("update p_av_morakhasie_avale_dore set code_morakhasi = '" & Val(D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' where  code_p = '" & Replace(Trim(D_Frm_Av_Morakhasi_AvalDore.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'  and salmali='" & set_data.id_salmali & "'  and code_morakhasi='" & id_old & "' and " & D_Frm_Av_Morakhasi.InCouncil).ExecuteNonQuery()
                Catch ex As Exception
                End Try

                Me.Close()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter in the grid picks the current row.
        If e.KeyCode = Keys.Enter Then selection()
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub

    'جهت جابجا شدن به فیلد جستجو از دکمه ی راست برای راست‌چینی
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Right returns to the name search box and clears the selection, so Enter there starts
        ' again from row 0.
        If e.KeyCode = Keys.Right Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            TextBoxX4.Focus()
        End If
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try

            ' Sorting deselects the current row, so `selection` does nothing until a row is chosen
            ' again.
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextBoxX18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX18.Enter
        ' Mirrors the name box: entering here clears the name filter.
        TextBoxX4.Clear()
    End Sub

    Private Sub TextBoxX18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX18.KeyDown
        ' Same Enter behaviour as the name box: focus goes to the grid with row 0 selected.
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows.Item(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        ' Right goes back to the name search box.
        If e.KeyCode = Keys.Right Then
            Me.TextBoxX4.Focus()
        End If
    End Sub

    Private Sub TextBoxX18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX18.TextChanged
        If Trim(Me.TextBoxX18.Text) <> "" Then
            ' Same quoting and trailing " and " as the name filter, but matched against
            ' noe_morakhasi.
            s1 = ClsFunction.toPersianSQL(" noe_morakhasi like N'%" & Replace(Trim(Me.TextBoxX18.Text), "'", "''") & "%' ") & " and "
        Else
            s1 = ""
        End If
        Call dg_show()
    End Sub

End Class
