' Builds a payment transfer file for bank accounts and prints a matching summary report, both from
' one month's payroll amounts. Load redefines a database view of payment totals and copies the
' five context codes out of set_data; FormClosing writes them back. Shown reads the branch record
' (organisation code, branch number, name, last stage code) into DtShobe and proposes the next
' stage code. Both toolbar buttons refresh a per-context work table, pick one positive amount per
' account from either the view or that table depending on CheckBox1, and check the branch data.
' The disk button then writes fixed-width 48-character lines to a file and saves the stage code;
' the print button passes the same totals and file name to a report.
Imports System.Data.OleDb
Imports System.IO
Public Class G_Frm_M_ListBankMelli2Asli
    ''' <summary>
    ''' Filled in Shown and read by both toolbar buttons; those buttons stop with a message when it
    ''' has no rows, so its first row is the only branch record ever used.
    ''' </summary>
    Dim DtShobe As DataTable = New DataTable
    ''' <summary>
    ''' Local copies of the shared context codes: taken from set_data in Load and written back in
    ''' FormClosing, while the queries themselves read set_data directly.
    ''' </summary>
    Public code_a, code_sh, code_b, code_da, code_dy As String
    Dim ShKarkah, NameKarfarma, Adreess, name_shobe As String
    Dim Sbimekarkar, SbimeKarfarma, Sbimebikari As Integer
    Dim tadatadmard, tadadzan, jammazamazamashmolbadastmozd As Integer

    ''' <summary>
    ''' Hands the context codes back to set_data on close and re-applies the financial year with
    ''' setSalmali, so other forms see the same context this one ended with.
    ''' </summary>
    Private Sub G_Frm_M_ListBime1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = Me.code_a
        set_data.code_sh = Me.code_sh
        set_data.code_b = Me.code_b
        set_data.code_da = Me.code_da
        set_data.code_dy = Me.code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub

    ''' <summary>
    ''' Runs before Shown and before any button can be clicked, so the view is always redefined
    ''' before the export queries read from it.
    ''' </summary>
    Private Sub G_Frm_M_ListBime1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Redefines p_As_Pardakht_HogogMazya_Mohasebe so magdar is the sum of seven amount columns
        ' (mabalg_joze, azafekari, mamoriat, jime, eidi, refahi, PayanKar) from the detail table.
        ' The join to the _sarbarg header table on salmali, code and all five code_ columns
        ' supplies sal_jari and mah_jari, the year and month the export filters on.
        objDbfunctions.FunQry(" ALTER VIEW [dbo].[p_As_Pardakht_HogogMazya_Mohasebe] AS SELECT        p_As_Pardakht_HogogMazya.code_p, p_As_Pardakht_HogogMazya_sarbarg.sal AS sal_jari, p_As_Pardakht_HogogMazya_sarbarg.mah AS mah_jari, " & _
        "   p_As_Pardakht_HogogMazya.mabalg_joze + p_As_Pardakht_HogogMazya.azafekari + p_As_Pardakht_HogogMazya.mamoriat + p_As_Pardakht_HogogMazya.jime + p_As_Pardakht_HogogMazya.eidi + dbo.p_As_Pardakht_HogogMazya.refahi+ dbo.p_As_Pardakht_HogogMazya.PayanKar AS magdar, " & _
        "    p_As_Pardakht_HogogMazya_sarbarg.code_a, p_As_Pardakht_HogogMazya_sarbarg.code_sh, p_As_Pardakht_HogogMazya_sarbarg.code_b, p_As_Pardakht_HogogMazya_sarbarg.code_da,    p_As_Pardakht_HogogMazya_sarbarg.code_dy, p_As_Pardakht_HogogMazya_sarbarg.code, p_As_Pardakht_HogogMazya_sarbarg.salmali, p_As_Pardakht_HogogMazya.mabalg_joze, " & _
        "    p_As_Pardakht_HogogMazya.azafekari, p_As_Pardakht_HogogMazya.mamoriat, p_As_Pardakht_HogogMazya.jime, p_As_Pardakht_HogogMazya.eidi " & _
        "FROM            p_As_Pardakht_HogogMazya INNER JOIN " & _
        " p_As_Pardakht_HogogMazya_sarbarg ON p_As_Pardakht_HogogMazya.salmali = p_As_Pardakht_HogogMazya_sarbarg.salmali AND p_As_Pardakht_HogogMazya.code = p_As_Pardakht_HogogMazya_sarbarg.code AND " & _
        "   p_As_Pardakht_HogogMazya.code_a = p_As_Pardakht_HogogMazya_sarbarg.code_a AND p_As_Pardakht_HogogMazya.code_sh = p_As_Pardakht_HogogMazya_sarbarg.code_sh AND     " & _
        " p_As_Pardakht_HogogMazya.code_b = p_As_Pardakht_HogogMazya_sarbarg.code_b AND p_As_Pardakht_HogogMazya.code_da = p_As_Pardakht_HogogMazya_sarbarg.code_da AND  " & _
        " p_As_Pardakht_HogogMazya.code_dy = p_As_Pardakht_HogogMazya_sarbarg.code_dy  " & _
        " ", ClsFunction.DataType.DataTable)

        Me.code_a = set_data.code_a
        Me.code_sh = set_data.code_sh
        Me.code_b = set_data.code_b
        Me.code_da = set_data.code_da
        Me.code_dy = set_data.code_dy

        ' The text box is cleared first, then filled from the main form's toolbar text box.
        TDeh.Clear()
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
    End Sub

    ''' <summary>
    ''' Enter moves on to the year box; F1 opens a lookup dialog for TDeh as a modal window.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Fills the year and month from the payment form, defaults the deposit date to today's remote
    ''' date, and loads the branch record before the user can start an export.
    ''' </summary>
    Private Sub G_Frm_M_ListBime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        t1.Text = M_Frm_As_Pardakht_Hogog1.t6.Text
        ' c1 holds the month as a zero-based index; every query and folder name below adds 1 to
        ' get the month number.
        c1.SelectedIndex = M_Frm_As_Pardakht_Hogog1.c1.SelectedIndex
        TdateVariz.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)

        ' Selects branches whose code belongs to an organisation matching the fixed Persian name
        ' pattern; toPersianSQL is applied to the LIKE clause before it is embedded. Only the
        ' first row is used later.
        DtShobe = objDbfunctions.FunQry("select CodeMarhale,CodeSazman,shomare_shobe,name_shobe from p_shobe where code_shobe in (select code_shobe from p_sazeman where  " & ClsFunction.toPersianSQL(" name_sazeman like N'%ملی%' ") & ")", ClsFunction.DataType.DataTable)
        If DtShobe.Rows.Count > 0 Then

            ' Proposes the next stage code from the stored one: a stored 6 shows 7 here. The disk
            ' button stores the typed value back after a successful export, so each run moves the
            ' sequence on by one.
            TCodeMarhale.Text = Val(DtShobe.Rows(0).Item(0).ToString) + 1
        Else
            ' With no matching branch the field still starts at 1, but both buttons refuse to
            ' continue without a branch row.
            TCodeMarhale.Text = 1
        End If
        t1.Focus()
    End Sub
    
    ''' <summary>
    ''' Enter or Down moves from the year to the month list, and Enter on the month list selects the
    ''' disk button.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c1.Focus()
        End If
    End Sub
    Private Sub c1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub
    ''' <summary>
    ''' Disk button: refreshes the work table, validates input and branch data, selects one amount
    ''' per account, asks for a folder, writes a header line plus one line per account, renames the
    ''' file and saves the stage code.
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

            ' The year must be at least four characters and numeric; it is used as text in dates
            ' and folder names and through Val as a number for the table function.
            If t1.TextLength < 4 Or Not IsNumeric(t1.Text.Trim()) Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Clears and refills p_M_Mohasebe_HogogShowKoliFuShow for the five current codes from
            ' the table function, called with code_da, code_dy, 0, the year and the month number.
            ' This runs on every click, before any other check, and must come before the CheckBox1
            ' query that reads the table.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                                  " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy" & _
                                  " from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where " & _
                                  " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)



            ' The branch checks come after the refresh, so a missing organisation code or branch
            ' number still leaves the work table rebuilt.
            If DtShobe.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Val turns an empty or non-numeric code into 0, so a blank CodeSazman is rejected
            ' here as well as a literal zero.
            If Val(DtShobe.Rows(0).Item("CodeSazman").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Val(DtShobe.Rows(0).Item("shomare_shobe").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد شعبه در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim ghamsalmali As String = ""
            Dim dt As New DataTable

            ' Unchecked reads the view for the payment header whose code is in the payment form's
            ' t1 and whose salmali matches set_data.id_salmali; checked reads the refreshed work
            ' table, only rows whose name_amalkar matches a fixed Persian pattern. Both return
            ' account number and amount.
            If CheckBox1.Checked = False Then


                ' The tarikh_ejra subquery takes, for each person and context, the latest bank
                ' record with the fixed account type dated on or before year/month/31. The IN test
                ' then keeps only that record, so someone whose account changed is paid into the
                ' account in force at month end. Dates are compared as text, so stored values need
                ' the same slash-separated form. Only amounts above zero are selected.
                dt = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_As_Pardakht_HogogMazya_Mohasebe.magdar " & _
                                            " FROM            p_As_Pardakht_HogogMazya_Mohasebe INNER JOIN " & _
                                            " p_ep_Bank ON p_As_Pardakht_HogogMazya_Mohasebe.code_p = p_ep_Bank.code_p AND p_As_Pardakht_HogogMazya_Mohasebe.code_a = p_ep_Bank.code_a AND " & _
                                            " p_As_Pardakht_HogogMazya_Mohasebe.code_sh = p_ep_Bank.code_sh AND p_As_Pardakht_HogogMazya_Mohasebe.code_b = p_ep_Bank.code_b AND " & _
                                            "  p_As_Pardakht_HogogMazya_Mohasebe.code_da = p_ep_Bank.code_da AND   p_As_Pardakht_HogogMazya_Mohasebe.code_dy = p_ep_Bank.code_dy INNER JOIN " & _
                                            " p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND  " & _
                                            "  p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  WHERE " & _
                                            "  p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & t1.Text.Trim() & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and  " & _
                                               "  p_As_Pardakht_HogogMazya_Mohasebe.salmali='" & set_data.id_salmali & "' and  p_As_Pardakht_HogogMazya_Mohasebe.code='" & M_Frm_As_Pardakht_Hogog1.t1.Text.Trim & "'   and   p_ep_Bank.NoeHesab=N'حساب شخص'  and     (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & ")  " & _
                                               " and  p_As_Pardakht_HogogMazya_Mohasebe.sal_jari='" & t1.Text.Trim() & "' and p_As_Pardakht_HogogMazya_Mohasebe.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_As_Pardakht_HogogMazya_Mohasebe.code_a='" & set_data.code_a & "'  and p_As_Pardakht_HogogMazya_Mohasebe.code_sh='" & set_data.code_sh & "' and p_As_Pardakht_HogogMazya_Mohasebe.code_b='" & set_data.code_b & "' and p_As_Pardakht_HogogMazya_Mohasebe.code_da='" & set_data.code_da & "' and p_As_Pardakht_HogogMazya_Mohasebe.code_dy='" & set_data.code_dy & "'   and p_As_Pardakht_HogogMazya_Mohasebe.magdar>'0'   " & ghamsalmali, ClsFunction.DataType.DataTable)

            Else

                ' Same account selection and filters as the other branch, but without the salmali
                ' and header code conditions, because the work table was filled for the chosen
                ' year and month.
                dt = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_M_Mohasebe_HogogShowKoliFuShow.magdar " & _
                                            " FROM            p_M_Mohasebe_HogogShowKoliFuShow INNER JOIN " & _
                                            " p_ep_Bank ON p_M_Mohasebe_HogogShowKoliFuShow.code_p = p_ep_Bank.code_p AND p_M_Mohasebe_HogogShowKoliFuShow.code_a = p_ep_Bank.code_a AND " & _
                                            " p_M_Mohasebe_HogogShowKoliFuShow.code_sh = p_ep_Bank.code_sh AND p_M_Mohasebe_HogogShowKoliFuShow.code_b = p_ep_Bank.code_b AND " & _
                                            "  p_M_Mohasebe_HogogShowKoliFuShow.code_da = p_ep_Bank.code_da AND   p_M_Mohasebe_HogogShowKoliFuShow.code_dy = p_ep_Bank.code_dy INNER JOIN " & _
                                            " p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND  " & _
                                            "  p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  WHERE    " & _
                                            " p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & t1.Text.Trim() & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and " & _
                                            " p_ep_Bank.NoeHesab=N'حساب شخص'   and  p_M_Mohasebe_HogogShowKoliFuShow.name_amalkar like N'%پايان كار%' and    (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & ")  " & _
                                            " and  p_M_Mohasebe_HogogShowKoliFuShow.sal_jari='" & t1.Text.Trim() & "' and p_M_Mohasebe_HogogShowKoliFuShow.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_M_Mohasebe_HogogShowKoliFuShow.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_HogogShowKoliFuShow.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_b='" & set_data.code_b & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_da='" & set_data.code_da & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_dy='" & set_data.code_dy & "'   and p_M_Mohasebe_HogogShowKoliFuShow.magdar>'0'   ", ClsFunction.DataType.DataTable)

            End If

            ' An empty result means no person has both a positive amount and a matching bank
            ' record; nothing is written.
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات پرسنل کامل نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' The deposit date text is converted with shamsi_to_miliadi.tabdil and accepted only
            ' if IsDate recognises the result.
            If Not IsDate(shamsi_to_miliadi.tabdil(TdateVariz.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ واریز را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TdateVariz.Focus()
                Exit Sub
            End If

            If TCodeMarhale.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد مرحله را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TCodeMarhale.Focus()
                Exit Sub
            End If

            ' The organisation code, stage code and branch number are the three codes that go into
            ' the header line and the file name.
            Dim SarparastiCode As String = Trim(DtShobe.Rows(0).Item("CodeSazman").ToString)
            Dim CodeMarhale As String = Trim(TCodeMarhale.Text)
            Dim shomare_shobe As String = Trim(DtShobe.Rows(0).Item("shomare_shobe").ToString)
            Dim na As Integer = 0
            Dim f As String = ""
            Dim tarikh As String = ""
            Dim FileName As String = ""
            ' For NoeMali 3 the default folder gets a subfolder per code_dy, created up front; a
            ' failure to create it is ignored and the dialog simply starts elsewhere.
            If set_narmafzar.NoeMali = 3 Then
                FileName = "\" & set_data.code_dy
                Try
                    Directory.CreateDirectory(set_data.buffer & "\BankMelli" & FileName)
                Catch ex As Exception
                End Try
            End If
            Dim ShKarfarma As String = SarparastiCode

            ' The two organisation-code widths: a 5-character code is padded to 6 (12345 becomes
            ' 012345), anything shorter than 4 is padded to 4 (12 becomes 0012), and 4 or 6+
            ' characters stay as they are.
            If Len(SarparastiCode.Trim) < 6 And Len(SarparastiCode.Trim) > 4 Then
                For i2 As Integer = 1 To 6 - Len(SarparastiCode.Trim)
                    SarparastiCode = "0" + SarparastiCode
                Next
            End If

            If Len(SarparastiCode.Trim) < 4 Then
                For i As Integer = 1 To 4 - Len(SarparastiCode.Trim)
                    SarparastiCode = "0" + SarparastiCode
                Next
            End If


            ' Branch number is always at least 4 wide: 12 becomes 0012.
            If Len(shomare_shobe.Trim) < 4 Then
                For i As Integer = 1 To 4 - Len(shomare_shobe.Trim)
                    shomare_shobe = "0" + shomare_shobe
                Next
            End If

            ' The stage code is padded to 4, then widened to 6 when the padded organisation code
            ' is longer than 4, so with code 012345 a stage of 7 becomes 0007 and then 000007.
            If Len(CodeMarhale.Trim) < 4 Then
                For i As Integer = 1 To 4 - Len(CodeMarhale.Trim)
                    CodeMarhale = "0" + CodeMarhale
                Next
            End If

            If Len(CodeMarhale.Trim) < 6 And Len(SarparastiCode.Trim) > 4 Then
                For i As Integer = 1 To 6 - Len(CodeMarhale.Trim)
                    CodeMarhale = "0" + CodeMarhale
                Next
            End If


            ' Cancelling the dialog skips everything below, so no file is written and the stored
            ' stage code is not advanced.
            Dim folderBrowserDialog As New FolderBrowserDialog()
            ' Set the Initial Directory for Folder Location 
            folderBrowserDialog.SelectedPath = set_data.buffer & "\BankMelli" & FileName

            ' Verify That the Result from the Dialog box is Ok 
            If folderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    ' Output goes into a subfolder named by the year followed by set_mah of the
                    ' month number, under the chosen folder; an existing folder is kept.
                    Directory.CreateDirectory(folderBrowserDialog.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
                Catch ex As Exception
                End Try

                Try
                    ' Both removal attempts target every file in the month folder and any error is
                    ' swallowed, so leftovers from an earlier run are cleared without stopping the
                    ' export.
                    File.Delete(folderBrowserDialog.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Try
                    Kill(folderBrowserDialog.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")

                Catch ex As Exception

                End Try
                Dim tarikh_vorod As String = ""

                ' Total of all selected amounts, rounded to a whole number by Math.Round (a half
                ' goes to the even neighbour), then padded to 15 digits: 1234567.6 becomes
                ' 000000001234568.
                Dim jam As String = Trim(Math.Round(dt.Compute("Sum(magdar)", "")).ToString)

                If Len(jam.Trim) < 15 Then
                    For i As Integer = 1 To 15 - Len(jam.Trim)
                        jam = "0" + jam
                    Next
                End If

                Dim tedade_fish As String = ""
                ' The row count becomes the 5-digit record count: 37 rows give 00037.
                tedade_fish = dt.Rows.Count
                If Len(tedade_fish.Trim) < 5 Then
                    For i As Integer = 1 To 5 - Len(tedade_fish.Trim)
                        tedade_fish = "0" + tedade_fish
                    Next
                End If


                ' Header is branch(4) + organisation code + stage code + date + total(15) +
                ' count(5) + zero filler. The date loses its slashes and its first two characters,
                ' so a ten-character date leaves six digits. With 6-wide codes the 6 zeros give
                ' 4+6+6+6+15+5+6 = 48 characters; with 4-wide codes the 10 zeros give
                ' 4+4+4+6+15+5+10 = 48, so the line length is the same either way.
                If Len(SarparastiCode.Trim) > 4 Then
                    tarikh_vorod = shomare_shobe & SarparastiCode & CodeMarhale & Mid(Trim(TdateVariz.Text.Replace("/", "")), 3) & jam & tedade_fish & "000000"
                Else
                    tarikh_vorod = shomare_shobe & SarparastiCode & CodeMarhale & Mid(Trim(TdateVariz.Text.Replace("/", "")), 3) & jam & tedade_fish & "0000000000"
                End If

                ' The file is only written when WK.TXT is not already there; the rename below
                ' always runs.
                If Not File.Exists(folderBrowserDialog.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT") Then
                    ' Encoding.Unicode writes UTF-16 with a byte-order mark; append mode just
                    ' creates the file because it was checked to be absent.
                    Dim theWriter As New StreamWriter(folderBrowserDialog.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT", True, System.Text.Encoding.Unicode)


                    ' Header first, then one line per account in the order the query returned
                    ' them.
                    theWriter.WriteLine(tarikh_vorod)
                    tarikh_vorod = ""
                    Dim jam_ As Integer = 0
                    Dim shomare_hesabeghabli As String = ""
                    For il As Integer = 0 To dt.Rows.Count - 1
                        jam_ += 1
                        ' The row number is 1-based and padded to 5 digits, so the third account
                        ' is 00003.
                        Dim radif As String = il + 1

                        If Len(radif) < 5 Then
                            For i As Integer = 1 To 5 - Len(radif)
                                radif = "0" + radif
                            Next
                        End If

                        Dim shomare_hesab As String = Trim(dt.Rows(il).Item("shomare_hesab").ToString)

                        ' Account numbers are left-padded with zeros to 13 characters; longer ones
                        ' are written as they are.
                        If Len(shomare_hesab) < 13 Then
                            For i As Integer = 1 To 13 - Len(shomare_hesab)
                                shomare_hesab = "0" + shomare_hesab
                            Next
                        End If

                        ' Rows are already limited to magdar above zero, so each value is a
                        ' positive number; it is rounded like the total and padded to 15 digits.
                        Dim mablag As String = Trim(Math.Round(dt.Rows(il).Item("magdar")).ToString)

                        If Len(mablag) < 15 Then
                            For i As Integer = 1 To 15 - Len(mablag)
                                mablag = "0" + mablag
                            Next
                        End If

                        ' Detail line is row(5) + account(13) + amount(15) + 15 zeros = 48
                        ' characters, the same width as the header.
                        tarikh_vorod = radif & shomare_hesab & mablag & "000000000000000"
                        shomare_hesabeghabli = shomare_hesab
                        theWriter.WriteLine(tarikh_vorod)
                    Next

                    theWriter.Flush()
                    theWriter.Close()

                End If

                ' The file is renamed in place to organisation code, branch number, a dot and the
                ' stage code, so code 012345, branch 0012 and stage 000007 give 0123450012.000007.
                My.Computer.FileSystem.RenameFile(folderBrowserDialog.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT", SarparastiCode & shomare_shobe & "." & CodeMarhale)
                Pmsgbox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
                                    MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Saves the typed stage code as a plain number (Val drops the padding) on every
                ' branch of the matching organisations; Shown adds 1 to it next time.
                objDbfunctions.FunQry(" update p_shobe set CodeMarhale='" & Val(TCodeMarhale.Text).ToString & "' where code_shobe in (select code_shobe from p_sazeman where " & ClsFunction.toPersianSQL("name_sazeman like N'%ملی%'") & " )", ClsFunction.DataType.DataTable)

            End If

        Catch ex As Exception
            ' Any exception in the steps above, including database or file errors, ends the run
            ' with its message in a dialog.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form, which runs FormClosing and returns the codes to set_data.
    ''' </summary>
    Private Sub G_Frm_M_ListBime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    
    ''' <summary>
    ''' Print button: same refresh, checks and account selection as the disk button, but instead of
    ''' writing a file it fills report parameters with the totals and the file name the disk button
    ''' would produce.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Try
            ' The same year check as the disk button, since the year feeds both the table function
            ' and the text filters.
            If t1.TextLength < 4 Or Not IsNumeric(t1.Text.Trim()) Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' The same work-table refresh as the disk button, needed before the checked branch
            ' reads it.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                                  " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy" & _
                                  " from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where " & _
                                  " code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If DtShobe.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Val(DtShobe.Rows(0).Item("CodeSazman").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Val(DtShobe.Rows(0).Item("shomare_shobe").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد شعبه در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim ghamsalmali As String = ""
            Dim dt As New DataTable
            ' Identical account selection to the disk button, so the report's total and count
            ' match the file's header.
            If CheckBox1.Checked = False Then
                dt = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_As_Pardakht_HogogMazya_Mohasebe.magdar " & _
                                            " FROM            p_As_Pardakht_HogogMazya_Mohasebe INNER JOIN " & _
                                            " p_ep_Bank ON p_As_Pardakht_HogogMazya_Mohasebe.code_p = p_ep_Bank.code_p AND p_As_Pardakht_HogogMazya_Mohasebe.code_a = p_ep_Bank.code_a AND " & _
                                            " p_As_Pardakht_HogogMazya_Mohasebe.code_sh = p_ep_Bank.code_sh AND p_As_Pardakht_HogogMazya_Mohasebe.code_b = p_ep_Bank.code_b AND " & _
                                            "  p_As_Pardakht_HogogMazya_Mohasebe.code_da = p_ep_Bank.code_da AND   p_As_Pardakht_HogogMazya_Mohasebe.code_dy = p_ep_Bank.code_dy INNER JOIN " & _
                                            " p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND  " & _
                                            "  p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  WHERE   " & _
                                            " p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & t1.Text.Trim() & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and     " & _
                                                "  p_As_Pardakht_HogogMazya_Mohasebe.salmali='" & set_data.id_salmali & "' and  p_As_Pardakht_HogogMazya_Mohasebe.code='" & M_Frm_As_Pardakht_Hogog1.t1.Text.Trim & "' and " & _
                                                "  p_ep_Bank.NoeHesab=N'حساب شخص'  and   (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & " )  and  p_As_Pardakht_HogogMazya_Mohasebe.sal_jari='" & t1.Text.Trim() & "' and p_As_Pardakht_HogogMazya_Mohasebe.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_As_Pardakht_HogogMazya_Mohasebe.code_a='" & set_data.code_a & "'  and p_As_Pardakht_HogogMazya_Mohasebe.code_sh='" & set_data.code_sh & "' and p_As_Pardakht_HogogMazya_Mohasebe.code_b='" & set_data.code_b & "' and p_As_Pardakht_HogogMazya_Mohasebe.code_da='" & set_data.code_da & "' and p_As_Pardakht_HogogMazya_Mohasebe.code_dy='" & set_data.code_dy & "'   and p_As_Pardakht_HogogMazya_Mohasebe.magdar>'0'   " & ghamsalmali, ClsFunction.DataType.DataTable)

            Else

                dt = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_M_Mohasebe_HogogShowKoliFuShow.magdar " & _
                                            " FROM            p_M_Mohasebe_HogogShowKoliFuShow INNER JOIN " & _
                                            " p_ep_Bank ON p_M_Mohasebe_HogogShowKoliFuShow.code_p = p_ep_Bank.code_p AND p_M_Mohasebe_HogogShowKoliFuShow.code_a = p_ep_Bank.code_a AND " & _
                                            " p_M_Mohasebe_HogogShowKoliFuShow.code_sh = p_ep_Bank.code_sh AND p_M_Mohasebe_HogogShowKoliFuShow.code_b = p_ep_Bank.code_b AND " & _
                                            "  p_M_Mohasebe_HogogShowKoliFuShow.code_da = p_ep_Bank.code_da AND   p_M_Mohasebe_HogogShowKoliFuShow.code_dy = p_ep_Bank.code_dy INNER JOIN " & _
                                            " p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND  " & _
                                            "  p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  WHERE " & _
                                            " p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & t1.Text.Trim() & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and  " & _
                                              "  p_ep_Bank.NoeHesab=N'حساب شخص'  and  p_M_Mohasebe_HogogShowKoliFuShow.name_amalkar like N'%پايان كار%' and    (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & ")  " & _
                                              " and  p_M_Mohasebe_HogogShowKoliFuShow.sal_jari='" & t1.Text.Trim() & "' and p_M_Mohasebe_HogogShowKoliFuShow.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_M_Mohasebe_HogogShowKoliFuShow.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_HogogShowKoliFuShow.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_b='" & set_data.code_b & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_da='" & set_data.code_da & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_dy='" & set_data.code_dy & "'   and p_M_Mohasebe_HogogShowKoliFuShow.magdar>'0'   " & ghamsalmali, ClsFunction.DataType.DataTable)

            End If


            ' The same empty-result, date and stage-code checks as the disk button, so a report is
            ' only produced when a file could be.
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات پرسنل کامل نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Not IsDate(shamsi_to_miliadi.tabdil(TdateVariz.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ واریز را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TdateVariz.Focus()
                Exit Sub
            End If

            If TCodeMarhale.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد مرحله را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TCodeMarhale.Focus()
                Exit Sub
            End If
            ' The raw codes are read here; the padding for the file name is applied further down
            ' with PadLeft.
            Dim SarparastiCode As String = Trim(DtShobe.Rows(0).Item("CodeSazman").ToString)
            Dim CodeMarhale As String = Trim(TCodeMarhale.Text)
            Dim shomare_shobe As String = Trim(DtShobe.Rows(0).Item("shomare_shobe").ToString)


            ' The amount is the sum of the lines the disk holds.
            Dim jamMablag As Decimal = Math.Round(dt.Compute("Sum(magdar)", ""))
            Dim jam As String = Trim(jamMablag.ToString)

            If Len(jam.Trim) < 15 Then
                For i As Integer = 1 To 15 - Len(jam.Trim)
                    jam = "0" + jam
                Next
            End If

            Dim tedade_fish As String = dt.Rows.Count
            If Len(tedade_fish.Trim) < 5 Then
                For i As Integer = 1 To 5 - Len(tedade_fish.Trim)
                    tedade_fish = "0" + tedade_fish
                Next
            End If

            ' ListBankMelat is the report document shown through the shared Form_gozaresh viewer.
            Dim frm As New ListBankMelat
            
            ' dater is today's remote date converted by MiladiToShamsi.tabdil, while dateVariz is
            ' the deposit date exactly as typed.
            frm.SetParameterValue("dater", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
            frm.SetParameterValue("namesazman", Trim(set_data.name_shercat))
            frm.SetParameterValue("codesazman", SarparastiCode)
            frm.SetParameterValue("codemarhale", CodeMarhale)
            frm.SetParameterValue("dateVariz", TdateVariz.Text.Trim())
            frm.SetParameterValue("mabadadi", jamMablag)
            frm.SetParameterValue("tadad", dt.Rows.Count.ToString)
            ' The total is written into G_Frm_M_ListMaliyat.TextBox5 before tabdel_harf is called,
            ' and that call's result is passed as mabhorofi; the assignment has to stay first.
            G_Frm_M_ListMaliyat.TextBox5.Text = jamMablag
            frm.SetParameterValue("mabhorofi", G_Frm_M_ListMaliyat.tabdel_harf())
            frm.SetParameterValue("codeshobe", shomare_shobe)
            frm.SetParameterValue("nameshobe", Trim(DtShobe.Rows(0).Item("name_shobe").ToString))
            ' The written file's name, its codes padded as the disk button pads them.
            Dim SarparastiCodeFile As String = If(SarparastiCode.Length > 4, SarparastiCode.PadLeft(6, "0"c), SarparastiCode.PadLeft(4, "0"c))
            ' With CodeSazman 12345, branch 12 and stage 7 this gives 0123450012.000007, matching
            ' the name the disk button renames its file to.
            frm.SetParameterValue("namefile", SarparastiCodeFile & shomare_shobe.PadLeft(4, "0"c) & "." & CodeMarhale.PadLeft(If(SarparastiCodeFile.Length > 4, 6, 4), "0"c))


            ' The viewer is shown modally, so the report stays alive until the user closes it.
            Form_gozaresh.CrystalReportViewer1.ReportSource = frm
            Form_gozaresh.ShowDialog()
            ' The viewer's source is cleared before the report is closed and disposed, so the
            ' shared viewer form is not left holding a disposed document.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            frm.Close()
            frm.Dispose()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, _
            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

    End Sub
    
    ''' <summary>
    ''' On F1, tells the F1_Frm_estekhdam1 lookup which form called it, shows it modally and
    ''' disposes it after it closes.
    ''' </summary>
    Private Sub te1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "G_Frm_M_ListBankMelli"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
    End Sub
    Private Sub te1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
  
End Class
