' Handlers for a monthly-data form that rewrites several payroll setup tables on Load, copies the
' current set_data codes into its own code_a…code_dy fields, and later writes them back. Those
' codes are restored when the form closes and when Back is pressed in TDeh. Shown fills the year
' and month controls from dRemoteDate, sets nomayeshmab and calls reset(). Each edit of t1 reloads
' t2 and SabtHogogBadonSanadMAhGAblEstekhdam from p_estekhdam for the current set_data codes. The
' form's KeyDown routes F5, F2, Esc, F4 and F8 to delete, reset, Close, sabt and edite.
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged

        ' Runs on every keystroke in t1: it resets both grids and dt_p, then looks up the entered
        ' code for the currently selected set_data codes.
        Dim dt As DataTable
        Try


            ' Grid reset errors are swallowed by the empty Catch blocks, so the p_estekhdam lookup
            ' below still runs even if clearing fails.
            CheckBox1.Checked = True

            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Try

            DataGridView1.Columns.Clear()
            DataGridView2.Columns.Clear()
        Catch ex As Exception

        End Try
        dt = New DataTable

        ' dt_p is a form-level table, emptied here so rows loaded for a previous t1 value do not
        ' survive into the new one.
        dt_p.Rows.Clear()
        ' Val keeps only the leading numeric part of t1 before it is quoted, so "12a" queries code
        ' 12, " 007" queries 7, and an empty box queries 0.
        dt = objDbfunctions.FunQry(" SELECT noe_estekhdam,SabtSanad from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' Only the first matching row is read: column 0 fills t2 and column 1 (SabtSanad) becomes
        ' the flag; no match clears t2 and sets the flag False.
        If dt.Rows.Count > 0 Then
            t2.Text = Trim(dt.Rows(0)(0).ToString)
            SabtHogogBadonSanadMAhGAblEstekhdam = dt.Rows(0)(1)

        Else
            SabtHogogBadonSanadMAhGAblEstekhdam = False
            t2.Text = ""

        End If

    End Sub

    Private Sub F_Frm_Ev_Etelaate_Mahane_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' A disabled t1 blocks closing: an error message is shown and e.Cancel stops the close.
        If t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If


        ' These restores run even when the close was cancelled above, putting back the codes and
        ' fiscal year captured in Load.
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)


    End Sub

    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown

        ' Enter only moves focus; F1 and Back below are checked independently, so one KeyDown can
        ' trigger more than one branch.
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        ' F1 opens Form_Tarif_Deh_a modally only while t1 is enabled, then reset() refreshes the
        ' form after the dialog closes.
        If e.KeyCode = Keys.F1 And t1.Enabled = True Then
            Form_Tarif_Deh_a.ShowDialog()
            reset()
        End If

        ' Back works whatever the state of t1: it empties TDeh, restores the codes saved in Load
        ' and reruns reset().
        If e.KeyCode = Keys.Back Then
            TDeh.Clear()

            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)

            reset()
        End If
    End Sub



    ''' <summary>
    ''' Each shortcut sets e.Handled before acting, so the key is not processed further once its
    ''' action is chosen.
    ''' </summary>
    Private Sub F_Frm_Ev_Etelaate_Mahane_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then

            e.Handled = True
            delete()
        End If

        If e.KeyCode = Keys.F2 Then

            e.Handled = True
            reset()
        End If

        If e.KeyCode = Keys.Escape Then

            e.Handled = True
            Me.Close()
        End If

        If e.KeyCode = Keys.F4 Then

            e.Handled = True
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then

            e.Handled = True
            edite()
        End If


    End Sub

    Private Sub F_Frm_Ev_Etelaate_Mahane1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rewrites 'taahodat' to 'kosorat' inside the stored expressions of two named entries; a
        ' second run finds nothing left to replace, so repeating it on every load changes nothing
        ' more.
        objDbfunctions.FunQry("update p_avtaahodat_mohasebat set ebarat_mohasabati=replace(ebarat_mohasabati,'taahodat','kosorat') where name_taahodat=N'بیمه تامین اجتماعی سهم کارفرما'  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update p_avtaahodat_mohasebat set ebarat_mohasabati=replace(ebarat_mohasabati,'taahodat','kosorat') where name_taahodat=N'بیمه بیکاری'  ", ClsFunction.DataType.DataTable)
        If set_narmafzar.NoeMali = 3 Then
            ' Fallback token used in the expressions below when p_av_moarefi_mazaya has no
            ' parameter for the named entry and current code_dy.
            Dim ts As String = "Mazaya46"
            Dim dts As New DataTable
            dts = objDbfunctions.FunQry("select top(1) parameter from p_av_moarefi_mazaya where  name_mazaya=N'فوق العاده مدرک تحصیلی'   and  code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then
                ts = dts.Rows(0)(0).ToString.Trim
            End If
            ' The overtime-style expression is rewritten for every code_a except "19".
            If set_data.code_a.Trim <> "19" Then
                ' Expressions are stored as tokens separated by ~ with a parallel Persian
                ' rendering; this one is
                ' ((Mazaya1+Mazaya2+Mazaya5+Mazaya4+Mazaya3+ts)/(30*7.33))*1.4*karkard3. Example:
                ' a sum of 2199 divided by 219.9 gives 10, times 1.4 gives 14 per unit of
                ' karkard3.
                objDbfunctions.FunQry("update  p_avmazaya_mohasebat set  ebarat_mohasabati=N'~(~(~Mazaya1~+~ Mazaya2~+~ Mazaya5~+~ Mazaya4~+~Mazaya3~+~" & ts & "~)~/~(~3~0~*~7~.~3~3~)~)~*~1~.~4~*~ karkard3',tarjome_ebarat_mohasabati=N'~(~(~حقوق مبنا~بعلاوه~حقوق پایه~بعلاوه~فوق العاده شغل~بعلاوه~مزایای سرپرستی~بعلاوه~افزایش سنواتی~بعلاوه~فوق العاده مدرک تحصیلی~)~تقسیم بر~(~3~0~ضربدر~7~.~3~3~)~)~ضربدر~1~.~4~ضربدر~کارکرد اضافه کاری'  where name_mazaya=N'اضافه کاری'  and  code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            End If
            ' Defaults to karkard12, the same parameter the seeding loop at the end of Load
            ' inserts into p_av_karkard.
            Dim ekDte As String = "karkard12"
            dts = objDbfunctions.FunQry("select top(1) parameter from p_av_karkard where  name_karkard=N'کارکرد عیدی و پاداش'    and  code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then
                ekDte = dts.Rows(0)(0).ToString.Trim
            End If

            ' Left empty when no matching p_av_karkard row exists, which suppresses the update at
            ' the end of this block.
            Dim ekDtemovgt As String = ""
            dts = objDbfunctions.FunQry("select top(1) parameter from p_av_karkard where  name_karkard=N'کارکرد پایان کار'     and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dts.Rows.Count > 0 Then
                ekDtemovgt = dts.Rows(0)(0).ToString.Trim
            End If
            ' Always rewritten in this branch: ((Mazaya1+Mazaya2+Mazaya4+Mazaya5+ts)*2*ekDte)/365.
            ' Example: a sum of 365 with ekDte worth 30 gives 365*2*30/365 = 60.
            objDbfunctions.FunQry(" update  p_avmazaya_mohasebat set ebarat_mohasabati=N'~(~(~Mazaya1~+~ Mazaya2~+~ Mazaya4~+~ Mazaya5~+~ " & ts & "~)~*~2~*~ " & ekDte & "~)~/~3~6~5',tarjome_ebarat_mohasabati=N'~(~(~حقوق مبنا~بعلاوه~حقوق پایه~بعلاوه~مزایای سرپرستی~بعلاوه~فوق العاده شغل~بعلاوه~فوق العاده مدرک تحصیلی~)~ضربدر~2~ضربدر~کارکرد عیدی و پاداش~)~تقسیم بر~3~6~5' where  name_mazaya=N'عیدی و پاداش'   and  code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            ' Skipped for code_a "26" or when no parameter was found, since an empty token would
            ' leave the expression incomplete.
            If set_data.code_a <> "26" AndAlso ekDtemovgt <> "" Then
                objDbfunctions.FunQry(" update  p_avmazaya_mohasebat set ebarat_mohasabati=N'~(~(~Mazaya8~+~Mazaya6~+~Mazaya7~+~Mazaya1~+~ Mazaya2~+~ Mazaya4~+~ Mazaya5~+~ " & ts & "~)~*~ " & ekDtemovgt & "~)~/~3~6~5',tarjome_ebarat_mohasabati=N'~(~(~حقوق مبنا~بعلاوه~حقوق پایه~بعلاوه~کمک هزینه مسکن~بعلاوه~کمک هزینه عائله مندی~بعلاوه~کمک هزینه خوار وبار~بعلاوه~مزایای سرپرستی~بعلاوه~فوق العاده شغل~بعلاوه~فوق العاده مدرک تحصیلی~)~ضربدر~کارکرد پایان کار~)~تقسیم بر~3~6~5' where  name_mazaya=N'پایان کار'   and  code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

            End If

        End If
        A_Frm_Tagvim.settagvim99()
        ' Redefines the view on every load and needs it to already exist for ALTER to succeed. The
        ' first SELECT tags current rows with '1' and zeroes, the second tags deferred rows with
        ' '2' plus their sal_jari and mah_jari. The UNION takes its column names from the first
        ' SELECT, so those values appear as Expr1, s1 and s2.
        objDbfunctions.FunQry(" alter VIEW p_M_Mohasebe_HoGOgShowKoli AS SELECT        code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, '1' AS Expr1, '0' AS s1, '0' AS s2, code_a, code_sh, code_b, code_da, code_dy FROM            dbo.p_M_Mohasebe_HoGOg WHERE        (name_amalkar <> N'معوقه') UNION SELECT        code_estakhdam, sal_moaser, mah_moaser, code_p, name_amalkar, magdar, noe_amalkar, '2' AS Noe, sal_jari, mah_jari, code_a, code_sh, code_b, code_da, code_dy FROM            dbo.p_M_Mohasebe_Moavage_sanad_hoGOg WHERE        (name_amalkar <> N'خالص پرداختی') AND (name_amalkar <> N'معوقه') AND (name_amalkar <> N'مشمول بیمه') AND (name_amalkar <> N'مشمول مالیات') AND     (name_amalkar <> N'بیمه تامین اجتماعی سهم کارفرما') AND (name_amalkar <> N'بیمه خدمات درمانی سهم کار فرما')  AND (name_amalkar <> N'کارکرد موثر') AND (name_amalkar <> N'بیمه بیکاری') AND (name_amalkar <> N'بیمه بازنشستگی سهم کار فرما') AND (name_amalkar <> N'مشمول بازنشستگی') and   (name_amalkar <> N'معوقه مالیات') ", ClsFunction.DataType.DataTable)
        If set_narmafzar.NoeMali = 3 Then
            ' Order matters: both named entries are first set to bime='0', then for code_a other
            ' than "26" the first entry is switched back to bime='1', maliat='1'.
            objDbfunctions.FunQry(" update  p_av_mazaya_khososiat set bime='0' where  name_mazaya=N'فوق العاده کارایی' or  name_mazaya=N'پایان کار'  ", ClsFunction.DataType.DataTable)
            If set_data.code_a <> "26" Then
                objDbfunctions.FunQry(" update  p_av_mazaya_khososiat set bime='1',maliat='1' where  name_mazaya=N'فوق العاده کارایی'   ", ClsFunction.DataType.DataTable)

            End If
        End If

        ' CheckBox2 stays unchecked in every mode; it is disabled and toolbar buttons 8 and 9 are
        ' shown only when NoeMali is not 3.
        CheckBox2.Checked = False
        ToolStripButton8.Visible = False
        ToolStripButton9.Visible = False
        If set_narmafzar.NoeMali <> 3 Then
            CheckBox2.Enabled = False
            ToolStripButton8.Visible = True
            ToolStripButton9.Visible = True
        End If
        ' The same named entry is removed from all three tables on every load, so it never
        ' persists between sessions.
        objDbfunctions.FunQry(" delete from   p_av_moarefi_mazaya    where   name_mazaya=N'فوق العاده کار'  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete  from  p_av_mazaya_khososiat    where   name_mazaya=N'فوق العاده کار'  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete   from  p_ep_hasab_mazaya     where   name_mazaya=N'فوق العاده کار'  ", ClsFunction.DataType.DataTable)
        ' Snapshot of the caller's selection; FormClosing and the Back key in TDeh copy these
        ' fields back into set_data.
        code_a = set_data.code_a

        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        ' TDeh starts from the main form's ToolStripTextBox4.
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        Dim DT1 As DataTable
        DT1 = New DataTable
        ' DateH keeps its previous value when Soft_Version has no rows.
        DT1 = objDbfunctions.FunQry("select DateH from  Soft_Version ", ClsFunction.DataType.DataTable)
        If DT1.Rows.Count > 0 Then
            DateH = DT1.Rows(0)(0).ToString.Trim
        End If


        If set_narmafzar.NoeMali = 3 Then

            Dim dts_hdyr As New DataTable
            dts_hdyr = objDbfunctions.FunQry("  select  code_a   from  p_av_karkard_khososiat where name_karkard=N'کارکرد عیدی و پاداش'  and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' Seeding is skipped entirely when the current code_dy already has the row. Because
            ' this check is last in Load, leaving here skips nothing else.
            If dts_hdyr.Rows.Count > 0 Then Exit Sub
            ' Columns are read by position below: 0 to 4 are code_a, code_sh, code_b, code_da and
            ' code_dy of each dehyari row with sabt='1'.
            dts_hdyr = objDbfunctions.FunQry(" select code_a, code_sh, code_b, code_da, code_dy from dehyari where sabt='1'  ", ClsFunction.DataType.DataTable)

            If dts_hdyr.Rows.Count > 0 Then

                For h As Integer = 0 To dts_hdyr.Rows.Count - 1
                    ' Each dehyari row is checked by its own code_dy, so rows already seeded are
                    ' passed over and a rerun does not insert duplicates.
                    Dim dtChk As DataTable = objDbfunctions.FunQry("  select  code_a   from  p_av_karkard_khososiat where name_karkard=N'کارکرد عیدی و پاداش'  and  code_dy='" & dts_hdyr.Rows(h)(4).ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
                    If dtChk.Rows.Count > 0 Then Continue For
                    ' All eight inserts for a row share one Try: an error stops the rest of that
                    ' row's inserts, leaves the earlier ones in place, and the loop moves on to
                    ' the next row.
                    Try

                        ' Creates the karkard entry with parameter karkard12, the token the
                        ' expressions below multiply by.
                        objDbfunctions.FunQry("   INSERT [dbo].[p_av_karkard] ([name_karkard], [olaviat], [sabt], [flag], [parameter], [SysChekad], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'کارکرد عیدی و پاداش', 12, 1, 0, N'karkard12', 1, N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        ' The khososiat, hesab and mohasebat inserts come in pairs, one for
                        ' code_estekhdam 1 and one for 3.
                        objDbfunctions.FunQry("   INSERT [dbo].[p_av_karkard_khososiat] ([name_karkard], [code_makhfi], [code_estekhdam], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [noe_karkard], [estegrar], [entegal], [anbashtgar], [moavage], [sabt], [geyre_faal], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'کارکرد عیدی و پاداش', 1, 1, 1397, 1, 1397, 1, N'روز', 0, 0, 0, 0, 1, 0, N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("   INSERT [dbo].[p_av_karkard_khososiat] ([name_karkard], [code_makhfi], [code_estekhdam], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [noe_karkard], [estegrar], [entegal], [anbashtgar], [moavage], [sabt], [geyre_faal], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'کارکرد عیدی و پاداش', 1, 3, 1397, 1, 1397, 1, N'روز', 0, 0, 0, 0, 1, 0, N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("   INSERT  [dbo].[p_av_mazaya_khososiat] ([name_mazaya], [code_estekhdam], [code_makhfi], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [mabnaye_mohasebe], [bime], [maliat], [bazneshastegi], [anbashtgar], [moavage_sale_jari], [moavage_na_pazir], [entegal], [estegrar], [sabt], [geyre_faal], [sal_etabar], [mah_etabar], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'عیدی و پاداش' , 1, 1, 1397, 1, 1397, 1, N'برمبنای روز' , 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0,N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("   INSERT  [dbo].[p_av_mazaya_khososiat] ([name_mazaya], [code_estekhdam], [code_makhfi], [sale_sodor], [mahe_sodor], [sale_ejra], [mahe_ejra], [mabnaye_mohasebe], [bime], [maliat], [bazneshastegi], [anbashtgar], [moavage_sale_jari], [moavage_na_pazir], [entegal], [estegrar], [sabt], [geyre_faal], [sal_etabar], [mah_etabar], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'عیدی و پاداش' , 3, 1, 1397, 1, 1397, 1, N'برمبنای روز' , 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0,N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("   INSERT  [dbo].[p_mazaya_estekhdam_hesab] ([name_mazaya], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'عیدی و پاداش' , 1, 2, 1, 1, 7, 8, 0, 0,N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("   INSERT  [dbo].[p_mazaya_estekhdam_hesab] ([name_mazaya], [code_estekhdam], [code_t], [code_m], [code_k], [code_g], [code_t2], [code_v1], [code_v2], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'عیدی و پاداش' , 3, 2, 1, 1, 7, 8, 0, 0,N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        ' The seeded expression uses Mazaya1, 3, 4 and 5 without ts. On a later
                        ' load, the update above replaces it only for the code_dy active at that
                        ' time.
                        objDbfunctions.FunQry("   INSERT  [dbo].[p_avmazaya_mohasebat] ([name_mazaya], [code_estekhdam], [code_khososiat], [ebarat_mohasabati], [tarjome_ebarat_mohasabati], [ebarat_sharti], [tarjome_ebarat_sharti], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'عیدی و پاداش', 1, 1, N'~(~(~Mazaya1~+~Mazaya3~+~Mazaya4~+~Mazaya5~)~*~2~*~ karkard12~)~/~3~6~5', N'~(~(~حقوق مبنا~بعلاوه~افزایش سنواتی~بعلاوه~مزایای سرپرستی~بعلاوه~فوق العاده شغل~)~ضربدر~2~ضربدر~کارکرد عیدی و پاداش~)~تقسیم بر~3~6~5', N'', N'', 1,N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry("   INSERT  [dbo].[p_avmazaya_mohasebat] ([name_mazaya], [code_estekhdam], [code_khososiat], [ebarat_mohasabati], [tarjome_ebarat_mohasabati], [ebarat_sharti], [tarjome_ebarat_sharti], [sabt], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (N'عیدی و پاداش', 3, 1, N'~(~(~Mazaya1~+~Mazaya3~+~Mazaya4~+~Mazaya5~)~*~2~*~ karkard12~)~/~3~6~5', N'~(~(~حقوق مبنا~بعلاوه~افزایش سنواتی~بعلاوه~مزایای سرپرستی~بعلاوه~فوق العاده شغل~)~ضربدر~2~ضربدر~کارکرد عیدی و پاداش~)~تقسیم بر~3~6~5', N'', N'', 1,N'" & dts_hdyr.Rows(h)(0).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(1).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(2).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(3).ToString.Trim & "', N'" & dts_hdyr.Rows(h)(4).ToString.Trim & "')", ClsFunction.DataType.DataTable)
                    Catch ex As Exception

                    End Try
                Next
            End If



        End If


    End Sub

    Private Sub F_Frm_Ev_Etelaate_Mahane_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown


        Dim dataGridViewCellStyle4 As New DataGridViewCellStyle
        ' WhiteSmoke alternate rows are applied in Shown, after Load has finished its database
        ' work.
        dataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle4

        t1.Focus()
        Try
            ' The first four characters of the converted remote date go to t3; any conversion
            ' error leaves t3 unchanged.
            t3.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)

        Catch ex As Exception

        End Try
        Try
            ' Characters 6 and 7 are read as the month and shifted to a zero-based index, so "07"
            ' selects c1 index 6; a failed parse leaves c1 as it was.
            c1.SelectedIndex = CInt(Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1)

        Catch ex As Exception

        End Try
        c2.SelectedIndex = 4


        RadioButton1.Checked = True
        ' nomayeshmab becomes True only when samat contains at least one row with tayid_karbar=1.
        nomayeshmab = False

        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select tayid_karbar from samat where tayid_karbar=1 ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            nomayeshmab = True
        End If
        ' reset() runs last, after the year, month, radio button and nomayeshmab are in place.
        reset()
    End Sub


    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Zeroed first so that a null current cell or a failed read leaves valGabli at 0; Val also
        ' yields 0 for non-numeric text.
        valGabli = 0
        Try

            valGabli = Val(DataGridView1.CurrentCell.Value)

        Catch ex As Exception

        End Try
    End Sub

End Class
