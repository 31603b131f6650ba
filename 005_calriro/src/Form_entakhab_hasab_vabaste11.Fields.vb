Partial Public Class Form_entakhab_hasab_vabaste11
    ''' <summary>
    ''' The related parties (ertabat_zirgroh_vabaste_show) of this year and village that the caller's
    ''' condition (shart: the account's codes, optionally code_v) leaves; callers test dtab.Rows.Count.
    ''' The account ledgers' condition names sanad2's codes: they get the parties the account's voucher
    ''' lines carry, in the columns they read (0 party, 1 its name, 2 group, 4 code, 5 the tick).
    ''' </summary>
    Public Sub db_goroh_show()
        If shart.Contains("sanad2.") Then
            dtab = ParamTable("select distinct sanad2.code_zirgoroh as code_zirgroh, z.name_m, sanad2.code_goroh as code_groh, v.name_m as name_groh, cast(sanad2.code_goroh as nvarchar(10)) + cast(sanad2.code_zirgoroh as nvarchar(10)) as code_v, cast(0 as bit) as En" &
                " from sanad2 left join zirgroh_vabaste as z on z.salmali=sanad2.salmali and z.code_groh=sanad2.code_goroh and z.code_m=sanad2.code_zirgoroh and z.code_a=sanad2.code_a and z.code_dy=sanad2.code_dy" &
                " left join groh_vabaste as v on v.salmali=sanad2.salmali and v.code_m=sanad2.code_goroh and v.code_a=sanad2.code_a and v.code_dy=sanad2.code_dy" &
                " where sanad2.salmali=@salmali and sanad2.code_a=@code_a and sanad2.code_sh=@code_sh and sanad2.code_b=@code_b and sanad2.code_da=@code_da and sanad2.code_dy=@code_dy and sanad2.code_goroh>0 " & shart & " order by code_groh, code_zirgroh")
        Else
            dtab = objDbfunctions.FunQry("select * from ertabat_zirgroh_vabaste_show where salmali=" & Val(set_data.id_salmali) & " and ertabat > 0 and code_a='" & set_data.code_a & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & shart & " order by code_groh,code_zirgroh", ClsFunction.DataType.DataTable)
        End If
        DataGridView1.DataSource = dtab
    End Sub

    ''' <summary>
    ''' Shows the parties of one account (its codes as the callers' condition names them) for the box
    ''' of kind noe, then clears the condition and kind again: the receipt's and payment's F1 in t7/t11.
    ''' </summary>
    Public Sub PickFor(ByVal kind As Integer, ByVal g As Object, ByVal k As Object, ByVal m As Object, ByVal t As Object, ByVal t2 As Object)
        shart = " and (code_g='" & g & "' and code_k='" & k & "' and  code_m='" & m & "' and  code_t='" & t & "' and code_t2='" & t2 & "' ) "
        noe = kind
        ShowDialog()
        noe = 0
        shart = ""
    End Sub

    Private Sub Form_entakhab_hasab_vabaste11_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_goroh_show()
    End Sub

    ''' <summary>
    ''' Hands the chosen party (double click or Enter) to the box or cheque grid that asked for it.
    ''' The payer or income box of the receipt (Form_Kh_Daryaft2, F1 in t7 or t11: noe 1 or 2) or of
    ''' the payment (Form_Kh_Pardakht1, noe 1 or 3) takes its code and name (code_h_zv, name_zv) and
    ''' group and party (code_gv, code_zv), and the header is saved. A cheque grid takes the cells its
    ''' single-match branch (test_h_v_1, test_h_v_2) fills: the receipt's (F1 in column 9) or the
    ''' income slip's (Form_Kh_Daramad1) cells 9, 23 and 24 (11, 30 and 31 for the counter account),
    ''' the opening cheques' (Form_Kh_Aval_Bank_Bargashti_Sandog1) cells 10, 24 and 25 (12, 31, 32).
    ''' The deleted vouchers' grid (Form_sanad_ha1Del, noe 1) takes cells 2, 13, 14 and 19 to 21; the
    ''' received-cheques filter's boxes (its noe 1, 2, 11, 12) and the cheque books' party box
    ''' (TextBoxX6, TextBoxX5) take the same with their group and party fields. The account ledgers
    ''' (Form_Daftare_Hesab, Form_Daftare_Vabaste1, while their noe is 1) take its code and name
    ''' (TextBox5, TextBox6) and group and party (g, z).
    ''' </summary>
    Private Sub entakhab()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = CType(DataGridView1.CurrentRow.DataRow, DataRowView)
        Dim code As String = Trim(r("code_groh") & "") & Trim(r("code_zirgroh") & "")
        Dim g As Integer = Val(r("code_groh") & ""), z As Integer = Val(r("code_zirgroh") & "")
        If Form_Daftare_Hesab.Visible And Form_Daftare_Hesab.noe = 1 Then
            Form_Daftare_Hesab.TextBox5.Text = code : Form_Daftare_Hesab.TextBox6.Text = Trim(r("name_m") & "")
            Form_Daftare_Hesab.g = g : Form_Daftare_Hesab.z = z
            Close()
            Exit Sub
        End If
        If Form_Daftare_Vabaste1.Visible And Form_Daftare_Vabaste1.noe = 1 Then
            Form_Daftare_Vabaste1.TextBox5.Text = code : Form_Daftare_Vabaste1.TextBox6.Text = Trim(r("name_m") & "")
            Form_Daftare_Vabaste1.g = g : Form_Daftare_Vabaste1.z = z
            Close()
            Exit Sub
        End If
        If Form_Kh_Daryaft2.Visible And (noe = 1 Or noe = 2) Then
            If noe = 1 Then
                Form_Kh_Daryaft2.t7.Text = code : Form_Kh_Daryaft2.t8.Text = Trim(r("name_m") & "")
                Form_Kh_Daryaft2.code_gv_daryaftkonande = g : Form_Kh_Daryaft2.code_zv_daryaftkonande = z
            Else
                Form_Kh_Daryaft2.t11.Text = code : Form_Kh_Daryaft2.t12.Text = Trim(r("name_m") & "")
                Form_Kh_Daryaft2.code_gv_daramad = g : Form_Kh_Daryaft2.code_zv_daramad = z
            End If
            Form_Kh_Daryaft2.sabt1()
            Close()
            Exit Sub
        End If
        If Form_Kh_Pardakht1.Visible And (noe = 1 Or noe = 3) Then
            If noe = 1 Then
                Form_Kh_Pardakht1.t7.Text = code : Form_Kh_Pardakht1.t8.Text = Trim(r("name_m") & "")
                Form_Kh_Pardakht1.code_gv_daryaftkonande = g : Form_Kh_Pardakht1.code_zv_daryaftkonande = z
            Else
                Form_Kh_Pardakht1.t11.Text = code : Form_Kh_Pardakht1.t12.Text = Trim(r("name_m") & "")
                Form_Kh_Pardakht1.code_gv_daramad = g : Form_Kh_Pardakht1.code_zv_daramad = z
            End If
            Form_Kh_Pardakht1.sabt1()
            Close()
            Exit Sub
        End If
        If Form_sanad_ha1Del.Visible And noe = 1 AndAlso Form_sanad_ha1Del.DataGridView1.CurrentRow IsNot Nothing Then
            Dim row As DataGridViewRow = Form_sanad_ha1Del.DataGridView1.CurrentRow
            row.Cells(2).Value = Trim(r("code_v") & "") : row.Cells(13).Value = g : row.Cells(14).Value = z
            row.Cells(19).Value = Val(r("code_m1") & "") : row.Cells(20).Value = Val(r("code_m2") & "") : row.Cells(21).Value = Val(r("code_m3") & "")
            Close()
            Exit Sub
        End If
        If Form_Kh_Daftar_As_Daryaftani_Filter.Visible Then
            Dim f As Form_Kh_Daftar_As_Daryaftani_Filter = Form_Kh_Daftar_As_Daryaftani_Filter
            Select Case f.noe
                Case 1 : f.t13.Text = code : f.t14.Text = Trim(r("name_m") & "") : f.gv1 = g : f.zv1 = z
                Case 2 : f.t15.Text = code : f.t16.Text = Trim(r("name_m") & "") : f.gv2 = g : f.zv2 = z
                Case 11 : f.t70.Text = code : f.t71.Text = Trim(r("name_m") & "") : f.gvd1 = g : f.zvd1 = z
                Case 12 : f.t72.Text = code : f.t73.Text = Trim(r("name_m") & "") : f.gvd2 = g : f.zvd2 = z
            End Select
            Close()
            Exit Sub
        End If
        If Form_moshakhasat_chek2.Visible Or Form_moshakhasat_chek1a.Visible Then
            If Form_moshakhasat_chek2.Visible Then
                Form_moshakhasat_chek2.TextBoxX6.Text = Trim(r("code_v") & "") : Form_moshakhasat_chek2.TextBoxX5.Text = Trim(r("name_m") & "")
                Form_moshakhasat_chek2.code_groh = g : Form_moshakhasat_chek2.code_zirgroh = z
            Else
                Form_moshakhasat_chek1a.TextBoxX6.Text = Trim(r("code_v") & "") : Form_moshakhasat_chek1a.TextBoxX5.Text = Trim(r("name_m") & "")
                Form_moshakhasat_chek1a.code_groh = g : Form_moshakhasat_chek1a.code_zirgroh = z
            End If
            Close()
            Exit Sub
        End If
        Dim grid As DataGridView = If(Form_Kh_Daryaft2.Visible, Form_Kh_Daryaft2.DataGridView1, If(Form_Kh_Daramad1.Visible, Form_Kh_Daramad1.DataGridView1, If(Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible, Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1, Nothing)))
        If grid IsNot Nothing AndAlso grid.CurrentCell IsNot Nothing Then
            Dim c As Integer = grid.CurrentCell.ColumnIndex
            If grid Is Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1 Then
                c = If(c = 12, 12, 10)
                grid.CurrentRow.Cells(c).Value = Trim(r("code_v") & "")
                grid.CurrentRow.Cells(If(c = 12, 31, 24)).Value = g
                grid.CurrentRow.Cells(If(c = 12, 32, 25)).Value = z
            Else
                c = If(c = 11, 11, 9)
                grid.CurrentRow.Cells(c).Value = code
                grid.CurrentRow.Cells(If(c = 11, 30, 23)).Value = g
                grid.CurrentRow.Cells(If(c = 11, 31, 24)).Value = z
            End If
            If Form_Kh_Daryaft2.Visible Then Form_Kh_Daryaft2.sabt2()
            Close()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : entakhab()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
