' Backs the receipt entry form: when the code typed in t1 changes, the previously loaded record
' (its code kept in TextBox22) is released and the new one is loaded if no other user holds it.
' Releasing clears falag, purges empty rows left in daryaft1, daryaft2, daryaft_daramad and
' daryaft2tarikhtagir, reseeds daryaft2 and drops this user's FrmFlag row. Loading fills the text
' boxes and the module-level code_*_daryaftkonande and code_*_daramad fields, writes a FrmFlag row
' and sets falag to '1'. Every query is narrowed by id_salmali and the five set_data codes code_a,
' code_sh, code_b, code_da and code_dy. F4 on the form calls sabt.
Option Compare Text
Imports Fensaro

Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles every edit of t1, so it runs once per keystroke as well as when t1 is set from code.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim shtagirt As New DataTable
        ' Option Compare Text makes this comparison case-insensitive, and both sides are trimmed,
        ' so "12 " against "12" counts as the same record and nothing is released.
        If Trim(t1.Text) = Trim(TextBox22.Text) Then
        Else
            ' Resets the loaded flag on the record being left; this mirrors the update that sets
            ' falag to '1' after a load.
            objDbfunctions.FunQry(" update daryaft1 set falag='0' where code_d='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ")


            ' Removes only noe='1' rows of the old code whose mablag_chek is '0' or null. It must
            ' run before the next delete, otherwise these empty rows would keep the header alive.
            objDbfunctions.FunQry(" delete from  daryaft2  where code_d=" & Val(TextBox22.Text) & " and ( mablag_chek='0' or mablag_chek is null)and salmali='" & id_salmali & "' and noe='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")
            ' Deletes the daryaft1 header only when it has no cash amount and no daryaft2
            ' (noe='1') or daryaft3 rows remain for the code, so a record with any real content is
            ' kept.
            objDbfunctions.FunQry(" delete from  daryaft1 where mablag_nagd='0' and code_d=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "'  and code_d not in (select code_d from  daryaft2 where code_d=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "' and noe='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )   and code_d not in (select code_d from  daryaft3 where code_d=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ")
            ' The id>0 condition spares the negative-id rows, which are read back below under id
            ' '-code'. Only positive-id rows whose id no longer appears in daryaft2 are removed.
            objDbfunctions.funNonQry("delete from  daryaft_daramad  where id>0 and  id not in ( select id from daryaft2  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ")
            ' Drops rows of the old code whose id no longer exists in daryaft2, which keeps this
            ' table in step with the deletes above.
            objDbfunctions.FunQry(" delete from daryaft2tarikhtagir where " & _
                                      "   salmali =" & Val(id_salmali) & " and code_d ='" & Replace(Trim(TextBox22.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
                                      " and id not in ( select id from daryaft2  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )  ")
            ' Runs after the deletes and resets the daryaft2 identity to the value returned by
            ' max_id_daryaft, so SQL Server hands out the next id after that value.
            objDbfunctions.FunQry("DBCC CHECKIDENT (daryaft2, RESEED, " & max_id_daryaft() & ")")
            ' Removes the row that marked the old code as held by this user (CodeKarbar =
            ' set_data.code) on this form.
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code =" & Val(TextBox22.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")

            ' Emptied so that, until a new record loads, no code counts as loaded.
            TextBox22.Clear()
        End If

        ' Looks for a hold on the new code by a different user. Any row found skips the load, and
        ' peyda staying False clears the form below.
        shtagirt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & set_data.code & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")

        ' Becomes True only when the record is found and loaded, which decides between filling and
        ' clearing the fields.
        Dim peyda As Boolean = False
        If shtagirt.Rows.Count > 0 Then
        Else

            Dim shekayat As New DataTable
            shekayat = objDbfunctions.FunQry(" SELECT     date, sharh, sanad, falag, nagde, code_g_daryaftkonande, code_k_daryaftkonande, code_m_daryaftkonande, code_t_daryaftkonande, " & _
                                             "  code_t2_daryaftkonande, code_gv_daryaftkonande, code_zv_daryaftkonande, code_h_daryaftkonande, name_daryaftkonande, " & _
                                             " code_h_zv_daryaftkonande, name_zv_daryaftkonande, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, " & _
                                             " code_gv_daramad, code_zv_daramad, code_h_daramad, name_daramad, code_h_zv_daramad, name_zv_daramad, mablag_nagd, sh_phish, shomare_parvand1 , shomarePlak, date_fish, kolbadahi, tasgit, sh_phish1, date_fish1, sh_phish2, date_fish2, sh_phish3, date_fish3, babat " & _
                                             " FROM        daryaft1_show where code_d='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")
            ' No matching daryaft1_show row also leaves peyda False, so an unknown code clears the
            ' form.
            If shekayat.Rows.Count > 0 Then
                t2.Text = Trim(shekayat.Rows(0)("date").ToString)
                t3.Text = Trim(shekayat.Rows(0)("shomare_parvand1").ToString)
                t4.Text = Trim(shekayat.Rows(0)("sanad").ToString)
                ch1.Checked = (shekayat.Rows(0)("nagde"))
                ' Val of ToString turns a null or empty column into 0, so missing codes become 0
                ' rather than raising an error.
                code_g_daryaftkonande = Val(shekayat.Rows(0)("code_g_daryaftkonande").ToString)
                code_k_daryaftkonande = Val(shekayat.Rows(0)("code_k_daryaftkonande").ToString)
                code_m_daryaftkonande = Val(shekayat.Rows(0)("code_m_daryaftkonande").ToString)
                code_t_daryaftkonande = Val(shekayat.Rows(0)("code_t_daryaftkonande").ToString)
                code_t2_daryaftkonande = Val(shekayat.Rows(0)("code_t2_daryaftkonande").ToString)
                code_gv_daryaftkonande = Val(shekayat.Rows(0)("code_gv_daryaftkonande").ToString)
                code_zv_daryaftkonande = Val(shekayat.Rows(0)("code_zv_daryaftkonande").ToString)


                code_g_daramad = Val(shekayat.Rows(0)("code_g_daramad").ToString)
                code_k_daramad = Val(shekayat.Rows(0)("code_k_daramad").ToString)
                code_m_daramad = Val(shekayat.Rows(0)("code_m_daramad").ToString)
                code_t_daramad = Val(shekayat.Rows(0)("code_t_daramad").ToString)
                code_t2_daramad = Val(shekayat.Rows(0)("code_t2_daramad").ToString)
                code_gv_daramad = Val(shekayat.Rows(0)("code_gv_daramad").ToString)
                code_zv_daramad = Val(shekayat.Rows(0)("code_zv_daramad").ToString)


                ' The text boxes receive trimmed strings. The numeric parts of each account code
                ' are held in the fields above, not in controls.
                t5.Text = Trim(shekayat.Rows(0)("code_h_daryaftkonande").ToString)
                t6.Text = Trim(shekayat.Rows(0)("name_daryaftkonande").ToString)
                t7.Text = Trim(shekayat.Rows(0)("code_h_zv_daryaftkonande").ToString)
                t8.Text = Trim(shekayat.Rows(0)("name_zv_daryaftkonande").ToString)
                t9.Text = Trim(shekayat.Rows(0)("code_h_daramad").ToString)
                t10.Text = Trim(shekayat.Rows(0)("name_daramad").ToString)
                t11.Text = Trim(shekayat.Rows(0)("code_h_zv_daramad").ToString)
                t12.Text = Trim(shekayat.Rows(0)("name_zv_daramad").ToString)
                t13.Text = Trim(shekayat.Rows(0)("mablag_nagd").ToString)
                t14.Text = Trim(shekayat.Rows(0)("sh_phish").ToString)
                t15.Text = Trim(shekayat.Rows(0)("sharh").ToString)
                t21.Text = Trim(shekayat.Rows(0)("shomarePlak").ToString)
                ' Unlike its neighbours this goes through Val, so an empty kolbadahi shows as "0".
                t22.Text = Val(shekayat.Rows(0)("kolbadahi").ToString)
                t23.Text = Trim(shekayat.Rows(0)("tasgit").ToString)
                t24.Text = Trim(shekayat.Rows(0)("date_fish").ToString)

                t51.Text = Trim(shekayat.Rows(0)("sh_phish1").ToString)
                t52.Text = Trim(shekayat.Rows(0)("date_fish1").ToString)
                t53.Text = Trim(shekayat.Rows(0)("sh_phish2").ToString)
                t54.Text = Trim(shekayat.Rows(0)("date_fish2").ToString)
                t55.Text = Trim(shekayat.Rows(0)("sh_phish3").ToString)
                t56.Text = Trim(shekayat.Rows(0)("date_fish3").ToString)
                t57.Text = Trim(shekayat.Rows(0)("babat").ToString)

                db_show()
                db_show3()
                TextBox22.Text = t1.Text
                ' The hold is recorded only for a positive code, so for example "0" or a
                ' non-numeric code is never marked as held.
                If Val(t1.Text) > 0 Then
                    objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" & _
                                                  "values('" & set_data.code & "','" & Me.Name.Trim & "','" & Replace(t1.Text.Trim, "'", "''") & "','" & id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")

                End If
                objDbfunctions.FunQry(" update daryaft1 set falag='1' where code_d='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")

                Dim dt_daramad As New DataTable
                ' Reads the income row stored under the negated code, e.g. code 25 looks up id
                ' '-25'. The subqueries fetch code_h and name_m from code_hasab for the matching
                ' five-part code.
                dt_daramad = objDbfunctions.FunQry("SELECT        code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g_daramad=code_g  and a.code_k_daramad=code_k  and a.code_m_daramad=code_m   and a.code_t_daramad=code_t   and a.code_t2_daramad=code_t2 ) as code_h_daramad_r,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g_daramad=code_g  and a.code_k_daramad=code_k  and a.code_m_daramad=code_m   and a.code_t_daramad=code_t   and a.code_t2_daramad=code_t2 ) as name_h_daramad_r  FROM  daryaft_daramad as a  where id='-" & Val(t1.Text) & "'  and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ")

                ' When such a row exists, its values override the income codes just loaded from
                ' daryaft1_show.
                If dt_daramad.Rows.Count > 0 Then
                    code_g_daramad = Val(dt_daramad.Rows(0)(0).ToString)
                    code_k_daramad = Val(dt_daramad.Rows(0)(1).ToString)
                    code_m_daramad = Val(dt_daramad.Rows(0)(2).ToString)
                    code_t_daramad = Val(dt_daramad.Rows(0)(3).ToString)
                    code_t2_daramad = Val(dt_daramad.Rows(0)(4).ToString)
                    ' All spaces are removed from the looked-up code_h, not only the outer ones.
                    t9.Text = Trim(dt_daramad.Rows(0)(5).ToString).Replace(" ", "")
                    t10.Text = Trim(dt_daramad.Rows(0)(6).ToString)
                End If
                peyda = True
            End If
        End If

        ' Resets the form for a new or unavailable code: t2 takes set_data.date_roze and every
        ' code field goes back to 0.
        If Not peyda Then
            t2.Text = set_data.date_roze
            TextBox22.Clear()
            t3.Clear()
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
            t21.Text = "" : t22.Text = "" : t23.Text = "" : t24.Text = ""
            t51.Text = "" : t52.Text = "" : t53.Text = "" : t54.Text = "" : t55.Text = "" : t56.Text = "" : t57.Text = ""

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
            ' When NoeMali is 4, the cash check box starts ticked for a new entry.
            If NoeMali = 4 Then
                ch1.Checked = True
            End If
        End If
        set_ch()


        Dim chekhdaryaft As New DataTable
        ' SUM without GROUP BY returns one row even with no matches, with NULL, which Val turns
        ' into 0.
        chekhdaryaft = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        daryaft2 where code_d='" & Val(t1.Text) & "' and salmali='" & id_salmali & "' and noe='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")

        ' Because of that single row, what really decides whether t16 is shown is whether the
        ' record loaded, i.e. TextBox22 equals t1.
        If chekhdaryaft.Rows.Count > 0 And TextBox22.Text = t1.Text Then
            t16.Clear()
            t16.Text = Val(chekhdaryaft.Rows(0)(0).ToString)
        Else
            t16.Clear()
        End If
        ' Clearing t1 changes its text and so raises TextChanged again. That second pass runs with
        ' an empty code.
        If Trim(t1.Text) = "0" Then
            t1.Clear()
        End If
        set_sabt()
        ' Returns focus to t1 so the next code can be typed straight away.
        Me.ActiveControl = t1
    End Sub

    ''' <summary>
    ''' Form-level key handler that saves with F4.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()

        End If
    End Sub
End Class
