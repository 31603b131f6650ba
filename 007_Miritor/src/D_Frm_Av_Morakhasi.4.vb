' Checks a leave rule entered on the form and then inserts or updates one row of
' p_av_morakhasi_khososiat. The values come from the form's controls, the lookups go through
' objDbfunctions.FunQry and CouncilRows, and the write goes through a parameterized SqlCommand.
' The checks run in a fixed order: year and month, date ordering, caps, reserve, balance, transfer
' type, then a Yes/No confirmation. Day, hour and minute triples are reduced with
' DateFunction.convert_to_Min so they can be compared as single numbers. After a successful write
' the form is reset with reset_khososiat and the selection on DataGridView2 is cleared.
Imports calriro
Imports Miritor.Pmsgbox
Imports System.Data.SqlClient
Partial Public Class D_Frm_Av_Morakhasi
    Inherits Form


    ''' <summary>
    ''' Validates and saves one leave rule (year, month, cap, reserve, fixed balance and options)
    ''' for the leave type in TextboxX_chekadAll1. The first failed check shows its message, moves
    ''' focus to the field and returns without writing.
    ''' </summary>
    Private Sub sabt_khososiat()
        ' If saveToolStripButton is disabled, the whole routine does nothing, so the button's
        ' enabled state also governs any other caller of this method.
        If saveToolStripButton.Enabled = False Then
        
        Else
            Dim dt As DataTable
            Dim dt1 As DataTable


           
            ' When an existing row is being edited (code_khososiat is filled) and sale_ejra is
            ' blank, sale_ejra is reloaded from the stored row before the length check below would
            ' reject it.
            If code_khososiat.Text <> "" And Trim(sale_ejra.Text) = "" Then
                sale_ejra.Text = Trim(objDbfunctions.FunQry("select sale_ejra FROM p_av_morakhasi_khososiat where code_khososiat='" & Val(code_khososiat.Text) & "' and code_morakhasi = '" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.String).ToString)
            End If

            dt = New DataTable

            ' Or does not short-circuit in VB, so both tests run. "999" fails both, "0999" passes
            ' the length test but fails Val < 1000, and " 1402 " passes because Trim leaves four
            ' characters.
            If Len(Trim(sale_ejra.Text)) < 4 Or Val(sale_ejra.Text) < 1000 Then
                ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sale_ejra.Focus()
                Exit Sub
            End If

            ' This has to come before any use of mahe_ejra.SelectedIndex + 1. With no selection,
            ' SelectedIndex is -1 and every later query would use month 0.
            If mahe_ejra.SelectedItem Is Nothing Then
                ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                mahe_ejra.Focus()
                Exit Sub
            End If


            ' And binds tighter than Or, so this reads: year earlier than set_data.sal_system, or
            ' same year with an earlier month. SelectedIndex + 1 turns the zero-based index into a
            ' 1-based month. Example: sal_system 1400 and mah_system 7 rejects 1400/5 but accepts
            ' 1400/7 and 1401/1.
            If set_data.sal_system > Val(sale_ejra.Text) Or set_data.sal_system = Val(sale_ejra.Text) And set_data.mah_system > Val(mahe_ejra.SelectedIndex + 1) Then
                ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sale_ejra.Focus()
                Exit Sub
            End If


            'بدست آوردن تاریخ اجرای کارکرد مرخصی
            dt1 = CouncilRows("select sale_ejra_karkard,mahe_ejra_karkard from p_av_moarefi_morakhasi_show where code_morakhasi='" & Val(TextboxX_chekadAll1.Text) & "' and " & InCouncil)
            ' Same year-then-month test, made against the first row's two columns (year, month)
            ' for this leave type. If no row is found, the check is skipped.
            If dt1.Rows.Count > 0 Then
                If Val(dt1.Rows(0).Item(0).ToString) > Val(sale_ejra.Text) Or Val(dt1.Rows(0).Item(0).ToString) = Val(sale_ejra.Text) And Val(dt1.Rows(0).Item(1).ToString) > Val(mahe_ejra.SelectedIndex + 1) Then
                    ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ اجرای کارکرد مرخصی انتخابی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    sale_ejra.Focus()
                    Exit Sub
                End If
            End If

            'چک کردن اینکه نباید تاریخ اجرای دو خصوصیت با هم یکی باشد
            If Trim(code_khososiat.Text) = "" Then
                ' Finds another rule for the same leave type with exactly this year and month. A
                ' new rule (blank code_khososiat) is compared with all rows; an edited rule leaves
                ' out its own row through code_khososiat <>.
                dt = objDbfunctions.FunQry("SELECT sale_ejra FROM p_av_morakhasi_khososiat where mahe_ejra ='" & Val(mahe_ejra.SelectedIndex + 1) & "' and sale_ejra = '" & Val(sale_ejra.Text) & "' and code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("SELECT sale_ejra FROM p_av_morakhasi_khososiat where mahe_ejra ='" & Val(mahe_ejra.SelectedIndex + 1) & "' and sale_ejra = '" & Val(sale_ejra.Text) & "' and code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' and  code_khososiat <> '" & Val(code_khososiat.Text) & "' ", ClsFunction.DataType.DataTable)
            End If
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sale_ejra.Focus()
                Exit Sub
            End If

            'بدست آوردن تاریخ اجرای آخرین داده مرخصی
            If Val(code_khososiat.Text) < 1 Then
                ' Sorting by year and then month, both descending, with top 1 yields the latest
                ' stored date. A new rule is compared with every row of the leave type, while an
                ' edited rule is compared only with rows whose code_khososiat is below its own.
                dt = objDbfunctions.FunQry("SELECT  top 1 sale_ejra, mahe_ejra  FROM  p_av_morakhasi_khososiat where code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' order by sale_ejra desc, mahe_ejra desc", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("SELECT  top 1 sale_ejra, mahe_ejra  FROM  p_av_morakhasi_khososiat where  code_khososiat<'" & Val(code_khososiat.Text) & "' and code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' order  by sale_ejra desc, mahe_ejra desc", ClsFunction.DataType.DataTable)
            End If
            ' An equal year and month passes this test. Exact duplicates were already rejected
            ' above, so in effect the new date must be strictly later than that row's date.
            If dt.Rows.Count > 0 Then
                If Val(dt.Rows(0).Item(0).ToString) > Val(sale_ejra.Text) Or Val(dt.Rows(0).Item(0).ToString) = Val(sale_ejra.Text) And Val(dt.Rows(0).Item(1).ToString) > Val(mahe_ejra.SelectedIndex + 1) Then
                    ShowMessage(1, "تاریخ اجرا نمی تواند کمتر از تاریخ اجرای آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    sale_ejra.Focus()
                    Exit Sub
                End If
            End If


            ' Only enabled unit fields are required. A disabled field may stay blank, and Val then
            ' counts it as 0 in the totals below.
            If sagfe_m_rooz.Enabled = True And Trim(sagfe_m_rooz.Text) = "" Then
                ShowMessage(1, "لطفا سقف مرخصی (روز) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sagfe_m_rooz.Focus()
                Exit Sub
            End If

            If sagfe_m_saat.Enabled = True And Trim(sagfe_m_saat.Text) = "" Then
                ShowMessage(1, "لطفا سقف مرخصی (ساعت) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sagfe_m_saat.Focus()
                Exit Sub
            End If

            If sagfe_m_dagige.Enabled = True And Trim(sagfe_m_dagige.Text) = "" Then
                ShowMessage(1, "لطفا سقف مرخصی (دقیقه) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sagfe_m_dagige.Focus()
                Exit Sub
            End If

            ' Val("") is 0, so all-blank and all-zero fields are both rejected here.
            If Val(sagfe_m_rooz.Text) = 0 And Val(sagfe_m_saat.Text) = 0 And Val(sagfe_m_dagige.Text) = 0 Then
                ShowMessage(1, "لطفا سقف مرخصی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' The three Focus calls run in reverse order. The last control that can take focus
                ' keeps it, so sagfe_m_rooz wins when it is enabled; otherwise focus falls back to
                ' sagfe_m_saat, then to sagfe_m_dagige.
                sagfe_m_dagige.Focus()
                sagfe_m_saat.Focus()
                sagfe_m_rooz.Focus()
                Exit Sub
            End If

            'چک کردن اینکه سقف مرخصی نباید از استحقاق تقویم کاری بیشتر باشد.

            If megyas.SelectedIndex = 1 Then
                ' With megyas index 1, the cap is compared with the sum over every row of the
                ' current fiscal year for code_estekhdam. Otherwise it is compared only with the
                ' row for the chosen month. A SUM with no matching rows still returns one row of
                ' NULLs, which Val turns into 0.
                dt = objDbfunctions.FunQry("select sum(rooz) as rooz,sum(saat) as saat,sum(dagige) as dagige from p_tagvim_datagrid where salmali in (select code from p_sal_mali where code='" & set_data.id_salmali & "' ) and code_estekhdam='" & code_estekhdam & "'  ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("select rooz,saat,dagige from p_tagvim_datagrid where salmali in (select code from p_sal_mali where code='" & set_data.id_salmali & "'  ) and code_estekhdam='" & code_estekhdam & "' and mah ='" & Val(mahe_ejra.SelectedIndex + 1) & "' ", ClsFunction.DataType.DataTable)
            End If
            ' The month query can return no row, and the check is then skipped. For the sum query
            ' a row always comes back, so an empty calendar gives a total of 0 and any positive
            ' cap is rejected.
            If dt.Rows.Count > 0 Then
                ' Val returns a Double, and assigning it to Integer rounds to the nearest even
                ' number on a tie. For example "2.5" becomes 2 and "3.5" becomes 4.
                Dim sagfe_m_rooz_min As Integer = Val(sagfe_m_rooz.Text)
                Dim sagfe_m_saat_min As Integer = Val(sagfe_m_saat.Text)
                Dim sagfe_m_dagige_min As Integer = Val(sagfe_m_dagige.Text)

                Dim sagfe_m_total_min As Integer = DateFunction.convert_to_Min(sagfe_m_rooz_min, sagfe_m_saat_min, sagfe_m_dagige_min)

                ' ToString on a DBNull gives "", which Val reads as 0. NULL columns therefore add
                ' nothing to the calendar total.
                Dim dt_rooz_k_min As Integer = Val(dt.Rows(0).Item(0).ToString)
                Dim dt_saat_k_min As Integer = Val(dt.Rows(0).Item(1).ToString)
                Dim dt_dagige_k_min As Integer = Val(dt.Rows(0).Item(2).ToString)
                Dim dt_total_rozekari_min As Integer = DateFunction.convert_to_Min(dt_rooz_k_min, dt_saat_k_min, dt_dagige_k_min)

                ' Both sides come from DateFunction.convert_to_Min, so fields given in different
                ' units can be compared as one number.
                If sagfe_m_total_min > dt_total_rozekari_min Then
                    ShowMessage(1, "سقف مرخصی نمی تواند بیشتر از تقویم کاری باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    sagfe_m_dagige.Focus()
                    sagfe_m_saat.Focus()
                    sagfe_m_rooz.Focus()
                    Exit Sub
                End If
            End If

            'چک کردن اینکه ذخیره مرخصی نباید از سقف مرخصی بیشتر باشد
            Dim sagfe_m_rooz_min1 As Integer = Val(sagfe_m_rooz.Text)
            Dim sagfe_m_saat_min1 As Integer = Val(sagfe_m_saat.Text)
            Dim sagfe_m_dagige_min1 As Integer = Val(sagfe_m_dagige.Text)
            Dim sagfe_m_total_min1 As Integer = DateFunction.convert_to_Min(sagfe_m_rooz_min1, sagfe_m_saat_min1, sagfe_m_dagige_min1)


            Dim zakhire_m_rooz_min As Integer = Val(zakhire_m_rooz.Text)
            Dim zakhire_m_saat_min As Integer = Val(zakhire_m_saat.Text)
            Dim zakhire_m_dagige_min As Integer = Val(zakhire_m_dagige.Text)
            Dim zakhire_m_total_min As Integer = DateFunction.convert_to_Min(zakhire_m_rooz_min, zakhire_m_saat_min, zakhire_m_dagige_min)

            ' The reserve total must not exceed the cap total. An equal value passes.
            If sagfe_m_total_min1 < zakhire_m_total_min Then
                ShowMessage(1, "ذخیره مرخصی نمی تواند بیشتر از سقف مرخصی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Focus goes to the first enabled reserve field, trying days, then hours, then
                ' minutes. The minutes field takes focus without being tested.
                If zakhire_m_rooz.Enabled Then
                    zakhire_m_rooz.Focus()
                    Exit Sub
                End If
                If zakhire_m_saat.Enabled Then
                    zakhire_m_saat.Focus()
                    Exit Sub
                End If
                zakhire_m_dagige.Focus()
                Exit Sub
            End If

            'چک کردن اینکه در صورت بدون حقوق بودن مرخصی حتما باید مرخصی مربوطه انتخاب شود
            If morakhasi_beduneHogug.Checked = True And f1_beduneHogug.Text = "" Then
                ' Only the text of f1_beduneHogug is tested here. The value actually saved is the
                ' code_morakhasi_f1 field, bound further down.
                ShowMessage(1, "لطفا مرخصی بدون حقوق را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                f1_beduneHogug.Focus()
                Exit Sub
            End If

            'چک کردن اینکه مانده ثابت نباید بیشتر از ذخیره مرخصی باشد
            Dim zakhire_m_rooz_min1 As Integer = Val(zakhire_m_rooz.Text)
            Dim zakhire_m_saat_min1 As Integer = Val(zakhire_m_saat.Text)
            Dim zakhire_m_dagige_min1 As Integer = Val(zakhire_m_dagige.Text)
            Dim zakhire_m_total_min1 As Integer = DateFunction.convert_to_Min(zakhire_m_rooz_min1, zakhire_m_saat_min1, zakhire_m_dagige_min1)

            Dim mande_rooz_min As Integer = Val(mande_rooz.Text)
            Dim mande_saat_min As Integer = Val(mande_saat.Text)
            Dim mande_dagige_min As Integer = Val(mande_dagige.Text)
            Dim mande_total_min As Integer = DateFunction.convert_to_Min(mande_rooz_min, mande_saat_min, mande_dagige_min)


            ' CInt(True) is -1 and CInt(False) is 0, so the product is 1 only when both conditions
            ' hold and 0 otherwise. Example: megyas index 1, mande_sabet checked and reserve 100 <
            ' balance 200 gives (-1)*(-1) = 1, vezn12 = 12, and the If treats that non-zero value
            ' as True.
            Dim vezn As Integer = CInt(megyas.SelectedIndex = 1 And mande_sabet.Checked) * CInt(zakhire_m_total_min < mande_total_min)
            Dim vezn12 As Integer = 12 * vezn

            If vezn12 Then
                ShowMessage(1, "مانده ثابت نمی تواند بیشتر از ذخیره مرخصی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                mande_rooz.Focus()
                Exit Sub
            End If


            ' This applies the same balance-versus-reserve test when megyas is at index 0.
            ' Together with the test above, a checked mande_sabet never lets the balance exceed
            ' the reserve for index 0 or 1. Any other megyas index skips the test.
            Dim vez12 As Boolean = (megyas.SelectedIndex = 0 And mande_sabet.Checked = True)

            If vez12 Then
                zakhire_m_rooz_min1 = Val(zakhire_m_rooz.Text)
                zakhire_m_saat_min1 = Val(zakhire_m_saat.Text)
                zakhire_m_dagige_min1 = Val(zakhire_m_dagige.Text)
                zakhire_m_total_min1 = DateFunction.convert_to_Min(zakhire_m_rooz_min1, zakhire_m_saat_min1, zakhire_m_dagige_min1)


                mande_rooz_min = Val(mande_rooz.Text)
                mande_saat_min = Val(mande_saat.Text)
                mande_dagige_min = Val(mande_dagige.Text)
                mande_total_min = DateFunction.convert_to_Min(mande_rooz_min, mande_saat_min, mande_dagige_min)

                If vez12 And zakhire_m_total_min < mande_total_min Then
                    ShowMessage(1, "مانده ثابت نمی تواند بیشتر از ذخیره مرخصی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    mande_rooz.Focus()
                    Exit Sub
                End If
            End If


            'چک کردن عدم صحت انتقال
            If estegrar.Checked = True And mande_sabet.Checked = False And entegale_kol.Checked = False Then
                ' When estegrar is checked, at least one of mande_sabet or entegale_kol must also
                ' be checked.
                ShowMessage(1, "لطفا نوع انتقال مانده را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                mande_sabet.Focus()
                Exit Sub
            End If
            ' Only an explicit No cancels. Any other dialog result goes on to the write.
            If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                Exit Sub
            End If

            If Trim(code_khososiat.Text) = "" Then
                ' The duplicate year-month check runs again after the confirmation dialog, so a
                ' matching row stored while the dialog was open is still caught before writing.
                dt = objDbfunctions.FunQry("SELECT sale_ejra FROM p_av_morakhasi_khososiat where mahe_ejra ='" & Val(mahe_ejra.SelectedIndex + 1) & "' and sale_ejra = '" & Val(sale_ejra.Text) & "' and code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("SELECT sale_ejra FROM p_av_morakhasi_khososiat where mahe_ejra ='" & Val(mahe_ejra.SelectedIndex + 1) & "' and sale_ejra = '" & Val(sale_ejra.Text) & "' and code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' and  code_khososiat <> '" & Val(code_khososiat.Text) & "' ", ClsFunction.DataType.DataTable)
            End If
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sale_ejra.Focus()
                Exit Sub
            End If


            ' This lookup chooses between insert and update. If no row of this leave type has the
            ' form's code_khososiat, a new row is inserted; otherwise that row is updated.
            dt = objDbfunctions.FunQry("SELECT mahe_ejra FROM p_av_morakhasi_khososiat where code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' and  code_khososiat = '" & Val(code_khososiat.Text) & "'", ClsFunction.DataType.DataTable)

            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()

            If dt.Rows.Count < 1 Then
                ' Only the insert binds @code_khososiat (taken from max_code_khososiat()) and
                ' @code_morakhasi. The update leaves out both parameters because those two values
                ' appear as literals in its WHERE clause.
                cmd.CommandText = "insert into p_av_morakhasi_khososiat(" & "  code_morakhasi, code_khososiat, sale_ejra, mahe_ejra, sagfe_m_rooz, sagfe_m_saat, sagfe_m_dagige, moaser_bazkharid, estegrar, geyre_faal, adame_sodore_mojavez, ejaze_pish_estefade, morakhasi_bedune_hogug,  code_morakhasie_bedune_hogug,  zakhire_m_rooz, zakhire_m_saat, zakhire_m_dagige, mande_rooz, mande_saat, mande_dagige, entegale_kol, sharh, sabt,zakhire,mande_sabet)values( @code_morakhasi, @code_khososiat, @sale_ejra, @mahe_ejra, @sagfe_m_rooz, @sagfe_m_saat, @sagfe_m_dagige, @moaser_bazkharid, @estegrar, @geyre_faal, @adame_sodore_mojavez, @ejaze_pish_estefade, @morakhasi_bedune_hogug, @code_morakhasie_bedune_hogug,@zakhire_m_rooz, @zakhire_m_saat, @zakhire_m_dagige, @mande_rooz, @mande_saat, @mande_dagige, @entegale_kol, @sharh, @sabt,@zakhire,@mande_sabet)"
                cmd.Parameters.AddWithValue("@code_khososiat", max_code_khososiat())
                cmd.Parameters.AddWithValue("@code_morakhasi", Val(TextboxX_chekadAll1.Text))

            Else
                ' The update rewrites every column except the two key columns, so fields left
                ' blank on the form overwrite stored values with NULL.
                cmd.CommandText = " update p_av_morakhasi_khososiat set " & "sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, sagfe_m_rooz=@sagfe_m_rooz, sagfe_m_saat=@sagfe_m_saat, sagfe_m_dagige=@sagfe_m_dagige, moaser_bazkharid=@moaser_bazkharid, estegrar=@estegrar, geyre_faal=@geyre_faal, adame_sodore_mojavez=@adame_sodore_mojavez, ejaze_pish_estefade=@ejaze_pish_estefade, morakhasi_bedune_hogug=@morakhasi_bedune_hogug,code_morakhasie_bedune_hogug=@code_morakhasie_bedune_hogug,  zakhire_m_rooz=@zakhire_m_rooz, zakhire_m_saat=@zakhire_m_saat, zakhire_m_dagige=@zakhire_m_dagige, mande_rooz=@mande_rooz, mande_saat=@mande_saat, mande_dagige=@mande_dagige, entegale_kol=@entegale_kol, sharh=@sharh, sabt=@sabt,zakhire=@zakhire,mande_sabet=@mande_sabet " & "where code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' and  code_khososiat = '" & Val(code_khososiat.Text) & "' "
            End If


            ' sale_ejra is stored as the trimmed text, while mahe_ejra is stored as the 1-based
            ' month number derived from the selected index.
            cmd.Parameters.AddWithValue("@sale_ejra", Trim(sale_ejra.Text))
            cmd.Parameters.AddWithValue("@mahe_ejra", Val(mahe_ejra.SelectedIndex + 1))
            ' A blank unit field is stored as NULL, not as an empty string. The validation above
            ' treated it as 0 through Val.
            If Trim(sagfe_m_rooz.Text) = "" Then
                cmd.Parameters.AddWithValue("@sagfe_m_rooz", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@sagfe_m_rooz", Trim(sagfe_m_rooz.Text))
            End If
            If Trim(sagfe_m_saat.Text) = "" Then
                cmd.Parameters.AddWithValue("@sagfe_m_saat", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@sagfe_m_saat", Trim(sagfe_m_saat.Text))
            End If
            If Trim(sagfe_m_dagige.Text) = "" Then
                cmd.Parameters.AddWithValue("@sagfe_m_dagige", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@sagfe_m_dagige", Trim(sagfe_m_dagige.Text))
            End If
            cmd.Parameters.AddWithValue("@moaser_bazkharid", moaser_bazkharid.Checked)
            cmd.Parameters.AddWithValue("@estegrar", estegrar.Checked)
            cmd.Parameters.AddWithValue("@geyre_faal", geyre_faal.Checked)
            cmd.Parameters.AddWithValue("@adame_sodore_mojavez", adame_mojavez.Checked)
            cmd.Parameters.AddWithValue("@ejaze_pish_estefade", ejaze_pishEstefade.Checked)
            cmd.Parameters.AddWithValue("@morakhasi_bedune_hogug", morakhasi_beduneHogug.Checked)
            ' The code of the linked leave is bound only when morakhasi_beduneHogug is checked;
            ' otherwise NULL is stored, even if f1_beduneHogug still has text.
            If morakhasi_beduneHogug.Checked = True Then
                cmd.Parameters.AddWithValue("@code_morakhasie_bedune_hogug", code_morakhasi_f1)
            Else
                cmd.Parameters.AddWithValue("@code_morakhasie_bedune_hogug", DBNull.Value)
            End If
            cmd.Parameters.AddWithValue("@zakhire", zakhire.Checked)
            If Trim(zakhire_m_rooz.Text) = "" Then
                cmd.Parameters.AddWithValue("@zakhire_m_rooz", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@zakhire_m_rooz", Trim(zakhire_m_rooz.Text))
            End If
            If Trim(zakhire_m_saat.Text) = "" Then
                cmd.Parameters.AddWithValue("@zakhire_m_saat", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@zakhire_m_saat", Trim(zakhire_m_saat.Text))
            End If
            If Trim(zakhire_m_dagige.Text) = "" Then
                cmd.Parameters.AddWithValue("@zakhire_m_dagige", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@zakhire_m_dagige", Trim(zakhire_m_dagige.Text))
            End If
            cmd.Parameters.AddWithValue("@entegale_kol", entegale_kol.Checked)
            cmd.Parameters.AddWithValue("@sharh", Trim(sharh.Text))
            ' sabt is written as 1 on every insert and every update.
            cmd.Parameters.AddWithValue("@sabt", 1)
            cmd.Parameters.AddWithValue("@mande_sabet", mande_sabet.Checked)


            If Trim(mande_rooz.Text) = "" Then
                cmd.Parameters.AddWithValue("@mande_rooz", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@mande_rooz", Trim(mande_rooz.Text))
            End If
            If Trim(mande_saat.Text) = "" Then
                cmd.Parameters.AddWithValue("@mande_saat", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@mande_saat", Trim(mande_saat.Text))
            End If
            If Trim(mande_dagige.Text) = "" Then
                cmd.Parameters.AddWithValue("@mande_dagige", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@mande_dagige", Trim(mande_dagige.Text))
            End If

            ' Only a SqlException is caught. A message containing "FOREIGN KEY" gets its own text,
            ' and any other SQL error shows the server's message. Both paths exit before
            ' reset_khososiat, so the user's input stays on the form.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As SqlException
                If InStr(ex.Message, "FOREIGN KEY") <> 0 Then
                    ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try


            ' Form reset happens only after a successful write.
            reset_khososiat()
            ' Selecting the last grid row and then deselecting it clears the visible selection.
            ' With an empty grid, Rows(-1) throws, and the empty Catch ignores that along with any
            ' other failure here.
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)
                DataGridView2.CurrentCell.Selected = False
            Catch ex As Exception

            End Try

        End If

    End Sub

    
   
End Class
