' Lists accounting documents from sanad_kol, filtered by the type chosen in c1, the month chosen
' in c2 and the session's fiscal-year and organisation codes, and opens the chosen one. On Shown
' the form fills t1 from p_sal_mali, sets both combo indexes, loads the grid once and only then
' sets show_aval, so later edits to c1, c2 or t1 each reload through db_show. db_show rebuilds the
' WHERE text in noe_atf and mah, fills DataGridView1 row by row and leaves no row selected.
' nomayesh, reached through ToolStripButton1 or F9, passes the selected row's code_s to
' calriro.Form_show.
Partial Public Class M_Frm_As_Asnad
    Dim noe_atf As String
    ''' <summary>
    ''' Stays False until the first load in Shown finishes, so the change handlers skip the reloads
    ''' that setting c1, t1 and c2 would fire.
    ''' </summary>
    Dim show_aval As Boolean = False
    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        M_Frm_As_Asnad_Riz.ShowDialog()
        M_Frm_As_Asnad_Riz.Dispose()
    End Sub
    ''' <summary>
    ''' Maps the three-character prefix of a stored noe_atf value to its display label; an unknown
    ''' prefix gives an empty string.
    ''' </summary>
    Private Function set_noe_atf(ByVal noe_atf As String) As String
        set_noe_atf = ""
        Select Case noe_atf
            Case "shr"
                set_noe_atf = "سند حقوق"
            Case "sph"
                set_noe_atf = "سند پرداخت حقوق"
            Case "spv"
                set_noe_atf = "سند پرداحت وام"
            Case "svk"
                set_noe_atf = "سند کسر قسط وام"
            Case "spa"
                set_noe_atf = "سند پرداخت علی الحساب"
            Case "spm"
                set_noe_atf = "سند پرداخت مالیات"
        End Select
    End Function
    Private Sub db_show()
        noe_atf = ""
        Dim mah As String = ""
        ' Index 0 of c2 applies no month filter. Any other index leaves a condition that compares
        ' characters 10 and 11 of noe_atf (SQL SUBSTRING is 1-based) with set_mah's result.
        If c2.SelectedIndex <> 0 Then
            mah = set_mah(c2.SelectedIndex)
            mah = " and date_s like '" & Trim(t1.Text) & "/" & mah & "%' "
            mah = " and  SUBSTRING(noe_atf,10,2) ='" & set_mah(c2.SelectedIndex) & "'"
        End If
        Select Case c1.SelectedIndex
            Case 0
                noe_atf = " where ( (noe_atf like 'shrEidi_%') or  (noe_atf like 'shr_%') or (noe_atf like '%sph_%') or (noe_atf like '%spv_%')  or  (noe_atf like '%svk_%') or  (noe_atf like '%spa_%')or  (noe_atf like '%spm_%')  )   "
            Case 1
                noe_atf = " where (noe_atf like 'shr_%')     "
            Case 2
                noe_atf = " where (noe_atf like '%sph_%')     "
            Case 3
                noe_atf = " where (noe_atf like '%spv_%')     "
            Case 4
                noe_atf = " where (noe_atf like '%svk_%')     "
            Case 5
                noe_atf = " where (noe_atf like '%spa_%')     "
            Case 6
                noe_atf = " where (noe_atf like '%spm_%')     "
            Case 7
                noe_atf = " where (noe_atf like '%shrEidi_%')     "
        End Select

        Dim Dt As New DataTable
        Dim i As Integer

        Try
            ' The grid is filled by hand, so any bound source is removed first; Rows.Clear throws
            ' on a data-bound grid. If unbinding fails, the grid is left as it is.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        ' The GROUP BY over all four selected columns gives one row per distinct document, ordered
        ' by code_s.
        Dt = objDbfunctions.FunQry("select date_s,code_s,noe_atf,sharh from sanad_kol  " & noe_atf & " and salmali='" & id_salmali & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & mah & "  group by date_s,code_s,noe_atf,sharh order by code_s ", ClsFunction.DataType.DataTable)

        If Dt.Rows.Count > 0 Then
            For i = 0 To Dt.Rows.Count - 1
                ' The year column shows Val(t1.Text), not data from the row. The month name comes
                ' from the same characters 10 and 11 of noe_atf that the c2 filter tests. For
                ' example, a row whose noe_atf starts with "spm" shows set_noe_atf("spm").
                DataGridView1.Rows.Add(Trim(Dt.Rows(i).Item(0).ToString), Trim(Dt.Rows(i).Item(1).ToString), set_noe_atf(Mid(Trim(Dt.Rows(i).Item(2).ToString), 1, 3)), Val(t1.Text), set_name_mah(Mid(Dt.Rows(i).Item(2).ToString, 10, 2)), Trim(Dt.Rows(i).Item(3).ToString))
            Next
        End If
        Try
            ' CurrentRow is Nothing when the grid is empty, hence the Try. Deselecting means the
            ' user must pick a row before nomayesh will open one.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub
 
    Private Sub Form_As_Asnad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F9
                ' F9 opens a document only when NoeMali is non-zero, the same condition under
                ' which Shown makes ToolStripButton1 visible.
                If NoeMali <> 0 Then
                    nomayesh()
                End If
        End Select
    End Sub
    Private Sub Form_As_Asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If NoeMali = 0 Then
            ToolStripButton1.Visible = False
        Else
            ToolStripButton1.Visible = True
        End If
        c1.SelectedIndex = 0
        Dim dataGridViewCellStyle1 As New System.Windows.Forms.DataGridViewCellStyle()
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        t1.Focus()
        Dim Dt_salmali As New DataTable
        Dt_salmali = objDbfunctions.FunQry(" select shoro,payan from p_sal_mali where  code='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        Dim sal_jari As Integer = 0
        If Dt_salmali.Rows.Count > 0 Then
            ' The year is the first four characters of shoro. If shoro begins with 1234, t1 shows
            ' 1234; with no matching row it shows 0.
            sal_jari = Val(Mid(Dt_salmali.Rows(0).Item(0).ToString, 1, 4))
        End If
        t1.Text = sal_jari
        c2.SelectedIndex = 0
        db_show()
        show_aval = True

    End Sub

    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        If show_aval = False Then Exit Sub
        db_show()
    End Sub
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If show_aval = False Then Exit Sub
        db_show()
    End Sub
    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        If show_aval = False Then Exit Sub
        db_show()
    End Sub

    Private Sub nomayesh()
        If Fensaro.set_narmafzar.NoeMali = 0 Then
            Exit Sub
        End If
        ' Exactly one selected row is needed.
        If Me.DataGridView1.SelectedRows.Count <> 1 Then
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' set_data_mali_shardari runs before the number is read from the grid. Cell 1 holds
            ' code_s; if that read fails, shomare_sanad keeps its previous value.
            set_data_mali_shardari()
            Try
                calriro.Form_show.shomare_sanad = Val(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) 'shomare_sanad
            Catch ex As Exception
            End Try
            calriro.Form_show.form_sanad_show()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        nomayesh()
    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
End Class
