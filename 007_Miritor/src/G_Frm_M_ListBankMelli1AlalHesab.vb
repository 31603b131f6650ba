' Builds a fixed-width payment disk file for a bank, plus a matching printed cover report, from
' one month's advance-payment lines. On Shown the form takes the year and month from the open
' M_Frm_As_Pardakht_alalhasab form, defaults the deposit date to today's Shamsi date, and loads
' the branch rows (DtShobe) whose organization name matches a fixed pattern. Both button handlers
' read DtShobe, so Shown must have run first. ToolStripButton3 queries the lines, writes a header
' line and one line per person into a year-month folder, renames the file and stores the stage
' code back. ToolStripButton2 runs the same query and fills report parameters instead.
Imports System.IO
Imports System.Data.OleDb
Imports Janus.Windows.GridEX

Public Class G_Frm_M_ListBankMelli1AlalHesab
    ''' <summary>
    ''' Company key codes, copied from set_data on Load and written back to it on closing, so edits
    ''' made elsewhere while this form is open are overwritten by these values.
    ''' </summary>
    Public code_a, code_sh, code_b, code_da, code_dy As String
    Dim DtShobe As New DataTable
    Dim ShKarkah, NameKarfarma, Adreess, name_shobe As String
    Dim Sbimekarkar, SbimeKarfarma, Sbimebikari, tadatadmard, tadadzan, jammazamazamashmolbadastmozd As Integer
    ''' <summary>
    ''' Restores the shared key codes before calling set_data.setSalmali with DateSalentekhabi, so
    ''' that call sees the codes this form loaded.
    ''' </summary>
    Private Sub G_Frm_M_ListBime1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub
    Private Sub G_Frm_M_ListBime1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        TDeh.Clear()
        ' Clears TDeh, then fills it from the main payroll form's ToolStripTextBox4.
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text

    End Sub
    ''' <summary>
    ''' Enter moves on to the year box; F1 opens Form_Tarif_Deh_a modally.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
        End If
    End Sub

    Private Sub G_Frm_M_ListBime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        t1.Text = M_Frm_As_Pardakht_alalhasab.t6.Text
        c1.SelectedIndex = M_Frm_As_Pardakht_alalhasab.c1.SelectedIndex
        ' The deposit date defaults to dRemoteDate converted to a Shamsi date string, which the
        ' export later checks with shamsi_to_miliadi and slices into the header.
        TdateVariz.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
        ' Only row 0 of this table is used later, for the organization code, branch number, branch
        ' name and last stage code.
        DtShobe = objDbfunctions.FunQry("select CodeMarhale,CodeSazman,shomare_shobe,name_shobe from p_shobe where code_shobe in (select code_shobe from p_sazeman where  " & ClsFunction.toPersianSQL(" name_sazeman like N'%ملی%' ") & ")", ClsFunction.DataType.DataTable)
        If DtShobe.Rows.Count > 0 Then
            ' Proposes the next stage code, one past the stored one: a stored 41 gives 42. An
            ' empty or non-numeric value reads as 0 through Val, giving 1, as does an empty table.
            TCodeMarhale.Text = Val(DtShobe.Rows(0).Item(0).ToString()) + 1
        Else
            TCodeMarhale.Text = 1
        End If
        t1.Focus()
    End Sub
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter ends the field chain TDeh, t1, c1 by moving focus to the toolbar with the export
    ''' button selected.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()

        End If
    End Sub

    ''' <summary>
    ''' Writes the disk file. It validates input, queries the lines, pads each code to a fixed
    ''' width, writes into a chosen folder, renames the result and saves the stage code; any
    ''' exception ends up in the message box at the bottom.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ShKarkah = ""
            NameKarfarma = ""
            Adreess = ""
            Sbimebikari = 0
            SbimeKarfarma = 0
            Sbimekarkar = 0
            tadatadmard = 0
            tadadzan = 0
            jammazamazamashmolbadastmozd = 0
            ' The year must be at least four characters, since it is compared as text against
            ' stored dates and folder names.
            If Me.t1.TextLength() < 4 Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub

            End If

            If DtShobe.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            ElseIf Val(DtShobe.Rows(0).Item("CodeSazman").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            ElseIf Val(DtShobe.Rows(0).Item("shomare_shobe").ToString) = "0" Then
                Pmsgbox.ShowMessage(1, "کد شعبه در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            Dim addpersonel As String = ""
            Dim dt As New DataTable
            ' For each payment line of the selected year, month, fiscal year, payment code and
            ' company keys with an amount above zero, this picks the person-type account whose
            ' execution date is the latest on or before year/month/31. That date test is a text
            ' comparison, so it only works while stored dates share that layout. The organization
            ' name filter keeps the same organizations as DtShobe.
            dt = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_As_Pardakht_alalhasab_show.mabalg_joze " & _
" FROM            p_As_Pardakht_alalhasab_show INNER JOIN " & _
"  p_ep_Bank ON p_As_Pardakht_alalhasab_show.code_p = p_ep_Bank.code_p AND " & _
"  p_As_Pardakht_alalhasab_show.code_a = p_ep_Bank.code_a AND " & _
"  p_As_Pardakht_alalhasab_show.code_sh = p_ep_Bank.code_sh AND " & _
"  p_As_Pardakht_alalhasab_show.code_b = p_ep_Bank.code_b AND " & _
"  p_As_Pardakht_alalhasab_show.code_da = p_ep_Bank.code_da AND " & _
"  p_As_Pardakht_alalhasab_show.code_dy = p_ep_Bank.code_dy INNER JOIN " & _
"  p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND " & _
"  p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND " & _
"  p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy " & _
" WHERE   p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a " & _
" where tarikh_ejra<='" & SqlText(Me.t1.Text.Trim) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a " & _
"  and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and " & _
" p_As_Pardakht_alalhasab_show.salmali='" & SqlText(set_data.id_salmali) & "' and  p_As_Pardakht_alalhasab_show.code='" & SqlText(M_Frm_As_Pardakht_alalhasab.t1.Text.Trim) & "'  " & _
"  and   p_ep_Bank.NoeHesab=N'حساب شخص'  and     (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & ") " & _
" and  p_As_Pardakht_alalhasab_show.sal='" & SqlText(t1.Text.Trim) & "'" & _
" and p_As_Pardakht_alalhasab_show.mah='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "' " & _
"     and p_As_Pardakht_alalhasab_show.code_a='" & SqlText(set_data.code_a) & "' " & _
" and p_As_Pardakht_alalhasab_show.code_sh='" & SqlText(set_data.code_sh) & "'" & _
" and p_As_Pardakht_alalhasab_show.code_b='" & SqlText(set_data.code_b) & "'" & _
" and p_As_Pardakht_alalhasab_show.code_da='" & SqlText(set_data.code_da) & "'" & _
" and p_As_Pardakht_alalhasab_show.code_dy='" & SqlText(set_data.code_dy) & "'" & _
" and p_As_Pardakht_alalhasab_show.mabalg_joze>'0' " & _
 "    " & addpersonel, ClsFunction.DataType.DataTable)
            ' With no rows there is nothing to write, so the export stops before any folder or
            ' file is touched.
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات پرسنل کامل نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            ' The deposit date is valid only if its Gregorian conversion parses as a date; its
            ' digits go into the header.
            If Not IsDate(shamsi_to_miliadi.tabdil(TdateVariz.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ واریز را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TdateVariz.Focus()
                Exit Sub
            End If
            If TCodeMarhale.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد مرحله را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TCodeMarhale.Focus()
                Exit Sub
            End If
            Dim codesazman As String = Trim(DtShobe.Rows(0).Item("CodeSazman").ToString)
            Dim codemarhale As String = Trim(TCodeMarhale.Text)
            Dim codeshobe As String = Trim(DtShobe.Rows(0).Item("shomare_shobe").ToString)
            Dim tadadrecord As Integer = 0
            Dim mabhorofi As String = ""
            Dim mababdadi As String = ""
            Dim topDir As String = ""
            ' When NoeMali is 3, files go in a subfolder named after code_dy under
            ' buffer\BankMelli; a failure to create it is ignored and the dialog below just starts
            ' elsewhere.
            If set_narmafzar.NoeMali = 3 Then
                topDir = "\" & set_data.code_dy
                Try
                    System.IO.Directory.CreateDirectory(set_data.buffer & "\BankMelli" & topDir)
                Catch ex As Exception

                End Try
            End If

            ' Kept before padding: the renamed file uses the organization code as entered, while
            ' the header uses the padded form.
            Dim namefilekeep As String = codesazman


            ' Left-pads with zeros to fixed widths: organization 6, branch 4, stage 6. For example
            ' "123" becomes "000123". Longer values are not cut, which would shift every later
            ' field in the header.
            If Len(codesazman.Trim) < 6 Then
                For t As Integer = 1 To 6 - Len(codesazman.Trim)
                    codesazman = "0" & codesazman
                Next
            End If
            If Len(codeshobe.Trim) < 4 Then
                For t As Integer = 1 To 4 - Len(codeshobe.Trim)
                    codeshobe = "0" & codeshobe
                Next
            End If
            If Len(codemarhale.Trim) < 6 Then
                For t As Integer = 1 To 6 - Len(codemarhale.Trim)
                    codemarhale = "0" & codemarhale
                Next
            End If
            Dim fbd As New FolderBrowserDialog

            fbd.SelectedPath = set_data.buffer & "\BankMelli" & topDir
            If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Try
                    ' The output goes into a subfolder named year plus month, e.g. t1 "1402" with
                    ' month text "05" gives "140205".
                    System.IO.Directory.CreateDirectory(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
                Catch ex As Exception
                End Try
                Try

                    File.Delete(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Try

                    ' Kill accepts the wildcard and removes every file already in that folder, so
                    ' the WK.TXT check below finds none. Errors, such as an empty folder, are
                    ' ignored.
                    Kill(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Dim rowparvaneh As String = ""
                Dim mabadadi As String
                ' The header total is the sum of the detail line amounts, each rounded as its line is.
                ' Math.Round uses banker's rounding by default, so 2.5 becomes 2 and 3.5 becomes
                ' 4.
                Dim jamMablag As Decimal = 0
                For Each r As DataRow In dt.Rows
                    jamMablag = jamMablag + Math.Round(CDec(r.Item("mabalg_joze")))
                Next
                ' Zero-padded to 15 characters for the header, matching the per-line amount width.
                mabadadi = Trim(jamMablag.ToString)

                If Len(mabadadi.Trim) < 15 Then
                    For t As Integer = 1 To 15 - Len(mabadadi.Trim)
                        mabadadi = "0" & mabadadi
                    Next
                End If
                Dim tadad As String = ""
                ' When the line count is a multiple of ten, one filler line is written after the
                ' detail lines, so the header count includes it. 20 rows give "00021"; 7 rows give
                ' "00007".
                If dt.Rows.Count Mod 10 = 0 Then
                    tadad = dt.Rows.Count + 1
                Else
                    tadad = dt.Rows.Count
                End If
                If Len(tadad.Trim) < 5 Then
                    For t As Integer = 1 To 5 - Len(tadad.Trim)
                        tadad = "0" & tadad
                    Next
                End If
                ' Header layout: branch 4, organization 6, stage 6, deposit date without slashes
                ' from its third character (e.g. "1402/05/10" gives "020510"), total 15, count 5,
                ' then six zeros; 48 characters when every part fits its width.
                rowparvaneh = codeshobe + codesazman + codemarhale + Microsoft.VisualBasic.Mid(Trim(Me.TdateVariz.Text.Replace("/", "")), 3) + mabadadi + tadad + "000000"

                ' Only written when no WK.TXT exists. Otherwise the old file is kept and still
                ' renamed below.
                If Not File.Exists(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT") Then
                    ' Opened for append with Unicode (UTF-16) encoding, so the file starts with a
                    ' byte order mark and two bytes per character.
                    Dim fl As New StreamWriter(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT", True, System.Text.Encoding.Unicode)
                    fl.WriteLine(rowparvaneh)
                    rowparvaneh = ""
                    ' Ends equal to the row count and numbers the filler line; offcode keeps the
                    ' last written account number for that line.
                    Dim sumjozeAlHesab As Integer = 0
                    Dim offcode As String = ""

                    For p As Integer = 0 To dt.Rows.Count - 1
                        sumjozeAlHesab = sumjozeAlHesab + 1


                        ' Sequence number starting at 1, padded to five digits like the header
                        ' count.
                        Dim codeAbstr As String = p + 1
                        If Len(codeAbstr) < 5 Then
                            For t As Integer = 1 To 5 - Len(codeAbstr)
                                codeAbstr = "0" & codeAbstr
                            Next
                        End If
                        Dim shomareHesab As String = Trim(dt.Rows(p).Item("shomare_hesab").ToString)
                        If Len(shomareHesab) < 13 Then
                            For t As Integer = 1 To 13 - Len(shomareHesab)
                                shomareHesab = "0" & shomareHesab
                            Next
                        End If

                        ' Rounded the same way as the header sum, so the detail amounts add up to
                        ' the header total.
                        Dim mablagstr As String = Trim(Math.Round(dt.Rows(p).Item("mabalg_joze")).ToString)
                        If Len(mablagstr) < 15 Then
                            For t As Integer = 1 To 15 - Len(mablagstr)
                                mablagstr = "0" & mablagstr
                            Next
                        End If

                        ' Detail layout: sequence 5, account 13, amount 15, fifteen zeros; 48
                        ' characters, the same length as the header.
                        rowparvaneh = codeAbstr + shomareHesab + mablagstr + "000000000000000"
                        offcode = shomareHesab
                        fl.WriteLine(rowparvaneh)

                    Next
                    ' Filler line for counts that are multiples of ten: the next sequence number,
                    ' the last person's account and a zero amount. With 10 rows it is numbered
                    ' 00011, matching the header count.
                    If dt.Rows.Count Mod 10 = 0 Then
                        Dim codeAbstr As String = sumjozeAlHesab + 1
                        If Len(codeAbstr) < 5 Then
                            For t As Integer = 1 To 5 - Len(codeAbstr)
                                codeAbstr = "0" & codeAbstr
                            Next
                        End If
                        Dim shomareHesab As String = "0"

                        ' Pads "0" to fifteen zeros, so the filler line's amount field reads as
                        ' zero.
                        If Len(shomareHesab) < 15 Then
                            For t As Integer = 1 To 15 - Len(shomareHesab)
                                shomareHesab = "0" & shomareHesab
                            Next
                        End If

                        rowparvaneh = codeAbstr + offcode + shomareHesab + "000000000000000"
                        fl.WriteLine(rowparvaneh)
                    End If
                    fl.Flush()
                    fl.Close()
                End If
                ' Renames WK.TXT to the unpadded organization code plus the four-digit branch
                ' code, with the month text as extension. If that name already exists the rename
                ' throws, the outer handler shows the message and the stage code is not saved.
                My.Computer.FileSystem.RenameFile(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT", namefilekeep & codeshobe & "." & ClsFunction.set_mah(c1.SelectedIndex + 1).ToString)
                Pmsgbox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                ' Stores the stage code just used on every matching branch, so the next Shown
                ' proposes one more. This only runs after the file was renamed.
                objDbfunctions.FunQry(" update p_shobe set CodeMarhale='" & Val(TCodeMarhale.Text).ToString & "' where code_shobe in (select code_shobe from p_sazeman where " & ClsFunction.toPersianSQL("name_sazeman like N'%ملی%'") & " )", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception
            ' Any failure, including folder, file and query errors not caught above, is shown as
            ' its message; nothing is rolled back.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub

    Private Sub G_Frm_M_ListBime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes the form; FormClosing then writes the key codes back to set_data.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the cover report. It repeats the export's checks and query, and shows the total, line
    ''' count and the file name the export would produce.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try

            ' Unlike the export, this checks the year on M_Frm_As_Pardakht_alalhasab, while the
            ' query below still uses this form's t1.
            If M_Frm_As_Pardakht_alalhasab.t6.TextLength() < 4 Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub

            End If
            If DtShobe.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            ElseIf Val(DtShobe.Rows(0).Item("CodeSazman").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            ElseIf Val(DtShobe.Rows(0).Item("shomare_shobe").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد شعبه در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            
            Dim addpersonel As String = ""


            Dim dt As New DataTable
            dt = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_As_Pardakht_alalhasab_show.mabalg_joze " & _
" FROM            p_As_Pardakht_alalhasab_show INNER JOIN " & _
"  p_ep_Bank ON p_As_Pardakht_alalhasab_show.code_p = p_ep_Bank.code_p AND " & _
"  p_As_Pardakht_alalhasab_show.code_a = p_ep_Bank.code_a AND " & _
"  p_As_Pardakht_alalhasab_show.code_sh = p_ep_Bank.code_sh AND " & _
"  p_As_Pardakht_alalhasab_show.code_b = p_ep_Bank.code_b AND " & _
"  p_As_Pardakht_alalhasab_show.code_da = p_ep_Bank.code_da AND " & _
"  p_As_Pardakht_alalhasab_show.code_dy = p_ep_Bank.code_dy INNER JOIN " & _
"  p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND " & _
"  p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND " & _
"  p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy " & _
" WHERE    p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a " & _
" where tarikh_ejra<='" & SqlText(Me.t1.Text.Trim) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a " & _
"  and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and  " & _
"  p_As_Pardakht_alalhasab_show.salmali='" & SqlText(set_data.id_salmali) & "' and  p_As_Pardakht_alalhasab_show.code='" & SqlText(M_Frm_As_Pardakht_alalhasab.t1.Text.Trim) & "'" & _
"  and   p_ep_Bank.NoeHesab=N'حساب شخص'  and   (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & " ) " & _
" and  p_As_Pardakht_alalhasab_show.sal='" & SqlText(t1.Text.Trim) & "'" & _
" and p_As_Pardakht_alalhasab_show.mah='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "' " & _
"     and p_As_Pardakht_alalhasab_show.code_a='" & SqlText(set_data.code_a) & "' " & _
" and p_As_Pardakht_alalhasab_show.code_sh='" & SqlText(set_data.code_sh) & "'" & _
" and p_As_Pardakht_alalhasab_show.code_b='" & SqlText(set_data.code_b) & "'" & _
" and p_As_Pardakht_alalhasab_show.code_da='" & SqlText(set_data.code_da) & "'" & _
" and p_As_Pardakht_alalhasab_show.code_dy='" & SqlText(set_data.code_dy) & "'" & _
" and p_As_Pardakht_alalhasab_show.mabalg_joze>'0' " & _
 "    " & addpersonel, ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات پرسنل کامل نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub

            End If
            If Not IsDate(shamsi_to_miliadi.tabdil(TdateVariz.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ واریز را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TdateVariz.Focus()
                Exit Sub
            End If
            If TCodeMarhale.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد مرحله را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TCodeMarhale.Focus()
                Exit Sub
            End If
            Dim codesazman As String = Trim(DtShobe.Rows(0).Item("CodeSazman").ToString)
            Dim codemarhale As String = Trim(TCodeMarhale.Text)
            Dim codeshobe As String = Trim(DtShobe.Rows(0).Item("shomare_shobe").ToString)
            ' The amount is the sum of the lines the disk holds, each rounded as its line is.
            Dim jamMablag As Decimal = 0
            ' Same rounding as the export, so the printed total matches the written header total.
            For Each r As DataRow In dt.Rows
                jamMablag = jamMablag + Math.Round(CDec(r.Item("mabalg_joze")))
            Next
            Dim mabadadi As String = Trim(jamMablag.ToString)
            If Len(mabadadi.Trim) < 15 Then
                For t As Integer = 1 To 15 - Len(mabadadi.Trim)
                    mabadadi = "0" & mabadadi
                Next
            End If
            Dim tadad As String = CType(dt.Rows.Count, String)
            If Len(tadad.Trim) < 5 Then
                For t As Integer = 1 To 5 - Len(tadad.Trim)
                    tadad = "0" & tadad
                Next
            End If

            Dim myReport As New ListBankMelat()
            myReport.SetParameterValue("dater", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
            myReport.SetParameterValue("namesazman", Trim(set_data.name_shercat))
            myReport.SetParameterValue("codesazman", codesazman)
            myReport.SetParameterValue("codemarhale", codemarhale)
            myReport.SetParameterValue("dateVariz", TdateVariz.Text.Trim)
            myReport.SetParameterValue("mabadadi", jamMablag)
            ' The count passed is the plain row count, without the filler line that the written
            ' header adds for multiples of ten.
            myReport.SetParameterValue("tadad", dt.Rows.Count.ToString)
            ' The amount in words comes from G_Frm_M_ListMaliyat.tabdel_harf, which reads its
            ' TextBox5, so that box is set first.
            G_Frm_M_ListMaliyat.TextBox5.Text = jamMablag
            myReport.SetParameterValue("mabhorofi", G_Frm_M_ListMaliyat.tabdel_harf())
            myReport.SetParameterValue("codeshobe", codeshobe)

            myReport.SetParameterValue("nameshobe", Trim(DtShobe.Rows(0).Item("name_shobe").ToString))
            ' The branch code is padded to four digits here, as in the written file name.
            myReport.SetParameterValue("namefile", codesazman & codeshobe.PadLeft(4, "0"c) & "." & ClsFunction.set_mah(c1.SelectedIndex + 1).ToString)


            ' The viewer form is shown modally. Once it closes, its report source is cleared
            ' before the report is closed and disposed.
            Form_gozaresh.CrystalReportViewer1.ReportSource = myReport

            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            myReport.Close()
            myReport.Dispose()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

    End Sub

    ''' <summary>
    ''' F1 sets frm_name on the lookup dialog before showing it, then disposes it, so the next use
    ''' of that default form instance gets a fresh one.
    ''' </summary>
    Private Sub te1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "G_Frm_M_ListBankMelli"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
    End Sub

    Private Sub te1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside the quoted SQL literals above; for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function
End Class
