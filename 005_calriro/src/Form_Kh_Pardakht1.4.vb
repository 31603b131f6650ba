' Loads a payment record into the form when its number is typed in t1, and releases the record
' that was open before. On a number change, the previous record held in TextBox22 has its falag
' reset, its empty or orphaned rows deleted, the pardakht2 identity reseeded and its FrmFlag lock
' removed. The new number is loaded only when FrmFlagShow shows no other user holding it; a loaded
' record is locked through FrmFlag and marked with falag='1'. Every path ends by refreshing the
' check total and calling set_ch and set_sabt. Option Compare Text makes the string comparisons
' below case-insensitive.
Option Compare Text
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim dtrow1 As New DataTable
        ' TextBox22 holds the number of the record currently loaded, so this block runs only when
        ' the user moves away from it; retyping the same number skips the cleanup.
        If (Trim(t1.Text) <> Trim(TextBox22.Text)) Then
            objDbfunctions.FunQry(" update pardakht1 set falag='0' where code_d='" & TextBox22.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)

            ' The zero-check pardakht2 rows go first, so the pardakht1 delete below sees only the
            ' children that remain.
            objDbfunctions.FunQry(" delete from  pardakht2  where code_d=" & Val(TextBox22.Text) & " and ( mablag_chek='0' or mablag_chek is null)and salmali='" & id_salmali & "' and noe='" & noepay & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            ' A pardakht1 row goes only when its mablag_nagd is '0' and no pardakht2 row is left
            ' for it.
            objDbfunctions.FunQry(" delete from  pardakht1 where mablag_nagd='0' and code_d=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "'  and code_d not in (select code_d from  pardakht2 where   code_d=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
            ' Runs after the pardakht2 deletes, so it removes pardakht_daramad rows left without a
            ' matching pardakht2 id.
            objDbfunctions.funNonQry("delete from  pardakht_daramad  where  id not in ( select id from pardakht2  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ")
            ' Also keyed on the remaining pardakht2 ids, so it depends on the deletes above
            ' running first.
            objDbfunctions.FunQry(" delete from pardakht2tarikhtagir where    salmali =" & Val(id_salmali) & " and code_d ='" & Trim(TextBox22.Text).Replace("'", "''") & "' and  noe='" & noepay & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id not in ( select id from pardakht2  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )  ", DataType.DataTable)
            ' Resets the pardakht2 identity to the value max_id_daryaft returns, so the next
            ' inserted row follows on from it rather than from the highest id ever issued.
            objDbfunctions.FunQry("DBCC CHECKIDENT (pardakht2, RESEED, " & max_id_daryaft() & ")", DataType.DataTable)

            ' Drops this user's lock on the old record; TextBox22 is then cleared so the form no
            ' longer treats it as loaded.
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & code & "  and code =" & Val(TextBox22.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            TextBox22.Clear()
        End If
        ' Looks for a lock on the new number held by a different user (CodeKarbar <> code). If one
        ' exists, the empty Then branch skips loading and the form falls through to the reset
        ' block.
        dtrow1 = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & code & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If (dtrow1.Rows.Count > 0) Then
        Else
            dtrow1 = objDbfunctions.FunQry(" SELECT     date, sharh, sanad, falag, nagde, code_g_daryaftkonande, code_k_daryaftkonande, code_m_daryaftkonande, code_t_daryaftkonande,   code_t2_daryaftkonande, code_gv_daryaftkonande, code_zv_daryaftkonande, code_h_daryaftkonande, name_daryaftkonande,  code_h_zv_daryaftkonande, name_zv_daryaftkonande, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad,  code_gv_daramad, code_zv_daramad, code_h_daramad, name_daramad, code_h_zv_daramad, name_zv_daramad, mablag_nagd, sh_phish, shomare_parvand1 , shomarePlak, date_fish, kolbadahi, tasgit, sh_phish1, date_fish1, sh_phish2, date_fish2, sh_phish3, date_fish3, babat  FROM        pardakht1_show where code_d='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            ' With no matching row the number is treated as new, and control reaches the reset
            ' block.
            If (dtrow1.Rows.Count > 0) Then
                t2.Text = Trim(dtrow1.Rows(0).Item("date").ToString)
                t4.Text = Trim(dtrow1.Rows(0).Item("sanad").ToString)
                ch1.Checked = CBool(dtrow1.Rows(0).Item("nagde"))
                ' The hidden account codes go into form-level variables rather than controls; Val
                ' turns an empty or non-numeric value into 0.
                code_g_daryaftkonande = Val(dtrow1.Rows(0).Item("code_g_daryaftkonande").ToString)
                code_k_daryaftkonande = Val(dtrow1.Rows(0).Item("code_k_daryaftkonande").ToString)
                code_m_daryaftkonande = Val(dtrow1.Rows(0).Item("code_m_daryaftkonande").ToString)
                code_t_daryaftkonande = Val(dtrow1.Rows(0).Item("code_t_daryaftkonande").ToString)
                code_t2_daryaftkonande = Val(dtrow1.Rows(0).Item("code_t2_daryaftkonande").ToString)
                code_gv_daryaftkonande = Val(dtrow1.Rows(0).Item("code_gv_daryaftkonande").ToString)
                code_zv_daryaftkonande = Val(dtrow1.Rows(0).Item("code_zv_daryaftkonande").ToString)

                code_g_daramad = Val(dtrow1.Rows(0).Item("code_g_daramad").ToString)
                code_k_daramad = Val(dtrow1.Rows(0).Item("code_k_daramad").ToString)
                code_m_daramad = Val(dtrow1.Rows(0).Item("code_m_daramad").ToString)
                code_t_daramad = Val(dtrow1.Rows(0).Item("code_t_daramad").ToString)
                code_t2_daramad = Val(dtrow1.Rows(0).Item("code_t2_daramad").ToString)
                code_gv_daramad = Val(dtrow1.Rows(0).Item("code_gv_daramad").ToString)
                code_zv_daramad = Val(dtrow1.Rows(0).Item("code_zv_daramad").ToString)

                t5.Text = Trim(dtrow1.Rows(0).Item("code_h_daryaftkonande").ToString)
                t6.Text = Trim(dtrow1.Rows(0).Item("name_daryaftkonande").ToString)
                t7.Text = Trim(dtrow1.Rows(0).Item("code_h_zv_daryaftkonande").ToString)
                t8.Text = Trim(dtrow1.Rows(0).Item("name_zv_daryaftkonande").ToString)

                t9.Text = Trim(dtrow1.Rows(0).Item("code_h_daramad").ToString)
                t10.Text = Trim(dtrow1.Rows(0).Item("name_daramad").ToString)
                t11.Text = Trim(dtrow1.Rows(0).Item("code_h_zv_daramad").ToString)
                t12.Text = Trim(dtrow1.Rows(0).Item("name_zv_daramad").ToString)

                t13.Text = Trim(dtrow1.Rows(0).Item("mablag_nagd").ToString)
                t14.Text = Trim(dtrow1.Rows(0).Item("sh_phish").ToString)
                t15.Text = Trim(dtrow1.Rows(0).Item("sharh").ToString)
                t24.Text = Trim(dtrow1.Rows(0).Item("date_fish").ToString)

                ' The grids and list boxes are refreshed only after the header fields are filled.
                db_show()
                db_show3()
                ListBox1.Clear()
                ListBox2.Clear()
                ListBox3.Clear()
                ListBox4.Clear()
                ListBox5.Clear()
                ' Recording the loaded number here lets a later change run the release block for
                ' it, and makes the t16 total below appear.
                TextBox22.Text = t1.Text
                ' A lock is written only for numbers whose Val is above 0. For "0" or empty text
                ' no FrmFlag row is inserted, although falag is still set below.
                If (Val(t1.Text) > 0) Then objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code & "','" & Me.Name.Trim & "','" & t1.Text.Trim.Replace("'", "''") & "','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", DataType.DataTable)
                objDbfunctions.FunQry(" update pardakht1 set falag='1' where code_d='" & TextBox22.Text.Replace("'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                ' Skips the reset block so the loaded values stay in place.
                GoTo lbl_ch
            End If
        End If

        ' Reset path, used for an unknown number or one locked by another user: the date gets
        ' date_roze and all fields and codes are emptied.
        t2.Text = date_roze
        TextBox22.Clear()
        t4.Clear()
        t15.Clear()
        t16.Clear()
        t17.Clear()

        DataGridView1.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        ListBox4.Text = ""
        ListBox2.Text = ""
        ListBox4.Text = ""
        ListBox4.Text = ""
        ListBox3.Text = ""
        ListBox1.Clear()
        ListBox2.Clear()
        ListBox3.Clear()
        ListBox4.Clear()
        ListBox5.Clear()

        t24.Text = ""

        t5.Clear()
        t6.Clear()
        code_g_daryaftkonande = 0
        code_k_daryaftkonande = 0
        code_m_daryaftkonande = 0
        code_t_daryaftkonande = 0
        code_t2_daryaftkonande = 0
        code_gv_daryaftkonande = 0
        code_zv_daryaftkonande = 0

        t7.Clear()
        t8.Clear()
        t9.Clear()
        t7.Clear()
        t8.Clear()
        t9.Clear()
        t10.Clear()
        t11.Clear()
        t12.Clear()
        t13.Clear()
        t14.Clear()

        code_g_daramad = 0
        code_k_daramad = 0
        code_m_daramad = 0
        code_t_daramad = 0
        code_t2_daramad = 0
        code_gv_daramad = 0
        code_zv_daramad = 0

        t24.Clear()
        tf.Clear()
        ch1.Checked = False
        ' When NoeMali is 4, a fresh record starts with ch1 checked.
        If (NoeMali = 4) Then ch1.Checked = True
lbl_ch:
        set_ch()

        ' The sum of mablag_chek is read for whatever number is now in t1, even if nothing was
        ' loaded.
        dtrow1 = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        pardakht2 where code_d='" & Val(t1.Text) & "' and salmali='" & id_salmali & "' and noe='" & noepay & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        ' TextBox22 equals t1 only after a successful load, so only a loaded record shows its
        ' total; the sum over no rows yields 0 through Val.
        If (dtrow1.Rows.Count > 0 And TextBox22.Text = t1.Text) Then
            t16.Clear()
            t16.Text = Val(dtrow1.Rows(0).Item(0).ToString)
        Else
            t16.Clear()
        End If
        ' Clearing t1 raises TextChanged again, so with noepay 1 this handler re-runs once with an
        ' empty number.
        If Trim(t1.Text) = "0" And noepay = 1 Then t1.Clear()
        set_sabt()
        ActiveControl = t1
    End Sub
    Private Sub Form_Kh_Daryaft_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F4 anywhere on the form calls sabt.
        If e.KeyCode = Keys.F4 Then sabt()
    End Sub

End Class
