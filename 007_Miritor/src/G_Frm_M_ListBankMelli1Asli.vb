' Exports one month's salary payments as a fixed-width bank transfer file and prints a matching
' summary report. On load the form rewrites a database view that sums each person's payment
' components and copies the five organisation codes from set_data. On closing it writes those
' codes back. When shown, it takes the year and month from M_Frm_As_Pardakht_Hogog1A and reads the
' branch row whose organisation name matches a fixed pattern, then proposes the next stage code.
' Both toolbar actions refill a per-organisation scratch table, check the branch row and the
' inputs, and query account numbers with amounts, from the view or, when CheckBox1 is checked,
' from the scratch table. ToolStripButton3 writes header and detail lines into a year-and-month
' folder, renames the file and stores the stage code, while ToolStripButton2 passes the same total
' and count to a report.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports fensaro
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Math
Public Class G_Frm_M_ListBankMelli1Asli
    ''' <summary>
    ''' The five codes that scope this form's data. Load copies them from set_data and FormClosing
    ''' copies them back, but the queries below read set_data directly rather than these fields.
    ''' </summary>
    Public code_a, code_sh, code_b, code_da, code_dy As String
    ''' <summary>
    ''' Branch rows filled in the Shown handler. Column 0 is CodeMarhale, and both buttons read only
    ''' Rows(0) for CodeSazman, shomare_shobe and name_shobe, so when several branches match, every
    ''' row after the first is ignored.
    ''' </summary>
    Dim DtShobe As New DataTable
    ''' <summary>
    ''' Reset to empty or zero at the start of each disk build.
    ''' </summary>
    Dim ShKarkah, NameKarfarma, Adreess As String
    Dim name_shobe As String
    Dim Sbimekarkar, SbimeKarfarma, Sbimebikari, tadatadmard, tadadzan, jammazamazamashmolbadastmozd As Integer
    ''' <summary>
    ''' Runs on every close path, including Escape and ToolStripButton1, so the shared set_data
    ''' codes leave the form as this form last held them.
    ''' </summary>
    Private Sub G_Frm_M_ListBime1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        ' Passes DateSalentekhabi to set_data.setSalmali after the codes have been restored.
        set_data.setSalmali(DateSalentekhabi)

    End Sub
    ''' <summary>
    ''' Redefines the view on every open. Its magdar column is mabalg_joze + azafekari + mamoriat +
    ''' jime + eidi + refahi + PayanKar, with detail rows joined to their header on salmali, code
    ''' and the five codes. For example, 1000 + 200 + 0 + 0 + 0 + 50 + 0 gives magdar 1250. The
    ''' unchecked-box queries in both buttons read this view, so it must be rewritten before either
    ''' button runs.
    ''' </summary>
    Private Sub G_Frm_M_ListBime1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        objDbfunctions.FunQry(" ALTER VIEW [dbo].[p_As_Pardakht_Hogog_Mohasebe] AS SELECT        p_As_Pardakht_Hogog.code_p, p_As_Pardakht_Hogog_sarbarg.sal AS sal_jari, p_As_Pardakht_Hogog_sarbarg.mah AS mah_jari,    p_As_Pardakht_Hogog.mabalg_joze + p_As_Pardakht_Hogog.azafekari + p_As_Pardakht_Hogog.mamoriat + p_As_Pardakht_Hogog.jime + p_As_Pardakht_Hogog.eidi + dbo.p_As_Pardakht_Hogog.refahi+ dbo.p_As_Pardakht_Hogog.PayanKar AS magdar,     p_As_Pardakht_Hogog_sarbarg.code_a, p_As_Pardakht_Hogog_sarbarg.code_sh, p_As_Pardakht_Hogog_sarbarg.code_b, p_As_Pardakht_Hogog_sarbarg.code_da,    p_As_Pardakht_Hogog_sarbarg.code_dy, p_As_Pardakht_Hogog_sarbarg.code, p_As_Pardakht_Hogog_sarbarg.salmali, p_As_Pardakht_Hogog.mabalg_joze,     p_As_Pardakht_Hogog.azafekari, p_As_Pardakht_Hogog.mamoriat, p_As_Pardakht_Hogog.jime, p_As_Pardakht_Hogog.eidi FROM            p_As_Pardakht_Hogog INNER JOIN  p_As_Pardakht_Hogog_sarbarg ON p_As_Pardakht_Hogog.salmali = p_As_Pardakht_Hogog_sarbarg.salmali AND p_As_Pardakht_Hogog.code = p_As_Pardakht_Hogog_sarbarg.code AND    p_As_Pardakht_Hogog.code_a = p_As_Pardakht_Hogog_sarbarg.code_a AND p_As_Pardakht_Hogog.code_sh = p_As_Pardakht_Hogog_sarbarg.code_sh AND      p_As_Pardakht_Hogog.code_b = p_As_Pardakht_Hogog_sarbarg.code_b AND p_As_Pardakht_Hogog.code_da = p_As_Pardakht_Hogog_sarbarg.code_da AND   p_As_Pardakht_Hogog.code_dy = p_As_Pardakht_Hogog_sarbarg.code_dy   ", ClsFunction.DataType.DataTable)

        ' The codes are taken from set_data after the view is rewritten. The Closing handler
        ' returns them unchanged unless something else alters the fields meanwhile.
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy

        ' TDeh is cleared and then filled from ToolStripTextBox4 on the main payroll form.
        TDeh.Clear()
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
    End Sub
    ''' <summary>
    ''' Enter moves on to the year box, and F1 opens Form_Tarif_Deh_a as a modal dialog.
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
    ''' Shown runs after Load, so the values placed here replace any defaults the designer set. The
    ''' year comes from t6 and the month index from c1 of M_Frm_As_Pardakht_Hogog1A.
    ''' </summary>
    Private Sub G_Frm_M_ListBime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        t1.Text = M_Frm_As_Pardakht_Hogog1A.t6.Text
        c1.SelectedIndex = M_Frm_As_Pardakht_Hogog1A.c1.SelectedIndex


        ' The deposit date defaults to the dRemoteDate day, converted by MiladiToShamsi.tabdil.
        TdateVariz.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
        ' Selects branches whose code_shobe appears in a p_sazeman row whose name matches the
        ' pattern passed through toPersianSQL. The query has no ORDER BY, so the database decides
        ' which matching branch becomes Rows(0).
        DtShobe = objDbfunctions.FunQry("select CodeMarhale,CodeSazman,shomare_shobe,name_shobe from p_shobe where code_shobe in (select code_shobe from p_sazeman where  " & ClsFunction.toPersianSQL(" name_sazeman like N'%ملی%' ") & ")", ClsFunction.DataType.DataTable)
        If DtShobe.Rows.Count > 0 Then
            ' Proposes one more than the stored stage code: a stored 7 gives 8. Val of an empty or
            ' non-numeric value is 0, so such a value proposes 1, as does having no matching
            ' branch.
            TCodeMarhale.Text = Val(DtShobe.Rows(0)(0).ToString) + 1
        Else
            TCodeMarhale.Text = 1
        End If

        t1.Focus()
    End Sub
    ''' <summary>
    ''' Enter or Down in the year box moves to the month list.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the month list focuses the navigator and selects the disk button.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub
    ''' <summary>
    ''' Builds the transfer file. The steps run in this order: validate, query lines, pad codes,
    ''' choose folder, clear folder, write WK.TXT, rename, store stage code. Any exception ends the
    ''' click with an error message, and later steps do not run.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' Clears the form-level totals so nothing from a previous click carries over.
            ShKarkah = ""
            NameKarfarma = ""
            Adreess = ""
            Sbimebikari = 0
            SbimeKarfarma = 0
            Sbimekarkar = 0
            tadatadmard = 0
            tadadzan = 0
            jammazamazamashmolbadastmozd = 0


            ' Only the length is checked here. The refill below passes Val(t1.Text), which keeps
            ' only the leading digits, while the file queries pass the trimmed text itself.
            If t1.TextLength < 4 Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            ' The delete takes this organisation's rows only, and they are replaced with this
            ' organisation's year and month. Both buttons depend on this refill happening before
            ' their queries.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' The function receives code_da, code_dy, a fixed 0, the year and the month number
            ' c1.SelectedIndex + 1, so index 0 is month 1. Its rows are then narrowed to the same
            ' five codes as the delete.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' These branch checks come after the refill, so the scratch table is rewritten even
            ' when the click stops here.
            If DtShobe.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Val of a blank or non-numeric CodeSazman is 0, so an empty organisation code is
            ' rejected as well as a zero one.
            If Val(DtShobe.Rows(0)("CodeSazman").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(DtShobe.Rows(0)("shomare_shobe").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد شعبه در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' strok stays empty, so appending it to the query adds no condition.
            Dim strok As String = ""

            Dim Dtvm As New DataTable
            ' Unchecked reads the view, limited to set_data.id_salmali and the header code in
            ' M_Frm_As_Pardakht_Hogog1A.t1. Checked reads the scratch table, limited to rows whose
            ' name_amalkar matches a fixed pattern, with no salmali or header-code filter. Both
            ' branches keep a fixed account type, an organisation name matching the pattern, the
            ' chosen year and month, the five codes, and magdar > '0'.
            If CheckBox1.Checked = False Then
                ' For each person the subquery takes the latest tarikh_ejra not after the text
                ' year/month/31, so only the account record in force at the end of the month joins
                ' to the payment. Comparing as text orders dates correctly only while every value
                ' has the same zero-padded layout.
                Dtvm = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_As_Pardakht_Hogog_Mohasebe.magdar  " &
 "FROM            p_As_Pardakht_Hogog_Mohasebe INNER JOIN  " &
                         "p_ep_Bank ON p_As_Pardakht_Hogog_Mohasebe.code_p = p_ep_Bank.code_p AND p_As_Pardakht_Hogog_Mohasebe.code_a = p_ep_Bank.code_a AND  " &
                         "p_As_Pardakht_Hogog_Mohasebe.code_sh = p_ep_Bank.code_sh AND p_As_Pardakht_Hogog_Mohasebe.code_b = p_ep_Bank.code_b AND p_As_Pardakht_Hogog_Mohasebe.code_da = p_ep_Bank.code_da AND   " &
                         "p_As_Pardakht_Hogog_Mohasebe.code_dy = p_ep_Bank.code_dy INNER JOIN  " &
                         "p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND    " &
                          "p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  " &
 "WHERE   p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & QuoteSql(t1.Text.Trim) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and    p_As_Pardakht_Hogog_Mohasebe.salmali='" & set_data.id_salmali & "' and  p_As_Pardakht_Hogog_Mohasebe.code='" & QuoteSql(M_Frm_As_Pardakht_Hogog1A.t1.Text.Trim) & "'   and   p_ep_Bank.NoeHesab=N'حساب شخص'  and     (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & ")  and  p_As_Pardakht_Hogog_Mohasebe.sal_jari='" & QuoteSql(t1.Text.Trim) & "' and p_As_Pardakht_Hogog_Mohasebe.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_As_Pardakht_Hogog_Mohasebe.code_a='" & set_data.code_a & "'  and p_As_Pardakht_Hogog_Mohasebe.code_sh='" & set_data.code_sh & "' and p_As_Pardakht_Hogog_Mohasebe.code_b='" & set_data.code_b & "' and p_As_Pardakht_Hogog_Mohasebe.code_da='" & set_data.code_da & "' and p_As_Pardakht_Hogog_Mohasebe.code_dy='" & set_data.code_dy & "'   and p_As_Pardakht_Hogog_Mohasebe.magdar>'0'   " & strok & "", ClsFunction.DataType.DataTable)
            Else
                Dtvm = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_M_Mohasebe_HogogShowKoliFuShow.magdar  " &
 "FROM            p_M_Mohasebe_HogogShowKoliFuShow INNER JOIN  " &
                         "p_ep_Bank ON p_M_Mohasebe_HogogShowKoliFuShow.code_p = p_ep_Bank.code_p AND p_M_Mohasebe_HogogShowKoliFuShow.code_a = p_ep_Bank.code_a AND  " &
                         "p_M_Mohasebe_HogogShowKoliFuShow.code_sh = p_ep_Bank.code_sh AND p_M_Mohasebe_HogogShowKoliFuShow.code_b = p_ep_Bank.code_b AND p_M_Mohasebe_HogogShowKoliFuShow.code_da = p_ep_Bank.code_da AND   " &
                         "p_M_Mohasebe_HogogShowKoliFuShow.code_dy = p_ep_Bank.code_dy INNER JOIN  " &
                         "p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND    " &
                          "p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  " &
 "WHERE     p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & QuoteSql(t1.Text.Trim) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and  p_ep_Bank.NoeHesab=N'حساب شخص'   and  p_M_Mohasebe_HogogShowKoliFuShow.name_amalkar like N'%پايان كار%' and    (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & ")  and  p_M_Mohasebe_HogogShowKoliFuShow.sal_jari='" & QuoteSql(t1.Text.Trim) & "' and p_M_Mohasebe_HogogShowKoliFuShow.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_M_Mohasebe_HogogShowKoliFuShow.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_HogogShowKoliFuShow.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_b='" & set_data.code_b & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_da='" & set_data.code_da & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_dy='" & set_data.code_dy & "'   and p_M_Mohasebe_HogogShowKoliFuShow.magdar>'0'   ", ClsFunction.DataType.DataTable)
            End If

            ' An empty result stops the build before any folder is created.
            If Dtvm.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات پرسنل کامل نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The deposit date must convert through shamsi_to_miliadi.tabdil to something IsDate
            ' accepts.
            If Not (IsDate(shamsi_to_miliadi.tabdil(TdateVariz.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ واریز را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TdateVariz.Focus()
                Exit Sub
            End If
            ' Only blankness is checked here. A non-numeric stage code passes this check, and the
            ' update at the end then stores Val of it.
            If (TCodeMarhale.Text.Trim = "") Then
                Pmsgbox.ShowMessage(1, "لطفا کد مرحله را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TCodeMarhale.Focus()
                Exit Sub
            End If
            ' The unpadded codes from branch row 0 and the stage box. They are padded in place
            ' below before use in the file.
            Dim CodeSazman As String = Trim(DtShobe.Rows(0)("CodeSazman").ToString)
            Dim CodeMarhale As String = Trim(TCodeMarhale.Text)
            Dim CodeShobe As String = Trim(DtShobe.Rows(0)("shomare_shobe").ToString)
            Dim darsad As Integer = 0
            Dim nameFileMeli As String = ""
            Dim shomareHesab As String = ""
            Dim DirDisk As String = ""

            ' When NoeMali is 3, the default folder gets a further subfolder named after code_dy.
            ' A failure to create it is ignored, and the folder dialog still opens there or at its
            ' own default.
            If set_narmafzar.NoeMali = 3 Then
                DirDisk = "\" & set_data.code_dy
                Try
                    Directory.CreateDirectory(set_data.buffer & "\BankMelli" & DirDisk)
                Catch ex As Exception

                End Try

            End If
            Dim codesherkat As String = CodeSazman
            ' Organisation code: 5 characters are padded to 6 (12345 becomes 012345), fewer than 4
            ' are padded to 4 (12 becomes 0012), and exactly 4 or 6 or more are left as they are.
            If Len(CodeSazman.Trim) < 6 And Len(CodeSazman.Trim) > 4 Then
                For i = 1 To 6 - Len(CodeSazman.Trim)
                    CodeSazman = "0" + CodeSazman
                Next
            End If
            If Len(CodeSazman.Trim) < 4 Then
                For i = 1 To 4 - Len(CodeSazman.Trim)
                    CodeSazman = "0" + CodeSazman
                Next
            End If
            ' Branch number to 4 digits: 7 becomes 0007.
            If Len(CodeShobe.Trim) < 4 Then
                For i = 1 To 4 - Len(CodeShobe.Trim)
                    CodeShobe = "0" + CodeShobe
                Next
            End If
            ' The stage code is first padded to 4. If the organisation code is longer than 4, it
            ' is padded again to 6. With organisation 012345, stage 8 becomes 0008 and then
            ' 000008.
            If Len(CodeMarhale.Trim) < 4 Then
                For i = 1 To 4 - Len(CodeMarhale.Trim)
                    CodeMarhale = "0" + CodeMarhale
                Next
            End If
            If Len(CodeMarhale.Trim) < 6 And Len(CodeSazman.Trim) > 4 Then
                For i = 1 To 6 - Len(CodeMarhale.Trim)
                    CodeMarhale = "0" + CodeMarhale
                Next
            End If
            ' Cancelling the dialog skips everything after it, including the file and the stage
            ' update, and shows no message.
            Dim fbd As New FolderBrowserDialog()
            fbd.SelectedPath = set_data.buffer & "\BankMelli" & DirDisk
            If (fbd.ShowDialog() = DialogResult.OK) Then

                Try
                    ' The month folder is named by the year text followed by set_mah of the month
                    ' number. It sits under the chosen folder, so each month's file lives apart
                    ' from the others.
                    Directory.CreateDirectory(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
                Catch ex As Exception

                End Try
                Try
                    File.Delete(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Try
                    ' Kill accepts the *.* wildcard and removes every file left in the month
                    ' folder, so the File.Exists check below normally finds no WK.TXT and the
                    ' rename has no name clash. On an empty folder Kill raises an error, which is
                    ' swallowed here.
                    Kill(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Dim baghimandehazdastbord1000 As String = ""
                ' The header total is the sum of the detail line amounts, each rounded to whole
                ' units. Math.Round rounds a .5 to the even
                ' neighbour, so 1234.5 gives 1234 and 1235.5 gives 1236. It is padded to 15
                ' digits: 1500000 becomes 000000001500000.
                Dim jamKol As Decimal = 0
                For Each r As DataRow In Dtvm.Rows
                    jamKol += Math.Round(Convert.ToDecimal(r("magdar")))
                Next
                Dim StrMablagandehaz As String = Trim(jamKol.ToString)
                If Len(StrMablagandehaz.Trim) < 15 Then
                    For i = 1 To 15 - Len(StrMablagandehaz.Trim)
                        StrMablagandehaz = "0" + StrMablagandehaz
                    Next
                End If
                Dim StrMashmoloPayan_kar As String = ""
                ' Record count padded to 5 digits: 42 rows gives 00042.
                StrMashmoloPayan_kar = Dtvm.Rows.Count
                If Len(StrMashmoloPayan_kar.Trim) < 5 Then
                    For i = 1 To 5 - Len(StrMashmoloPayan_kar.Trim)
                        StrMashmoloPayan_kar = "0" + StrMashmoloPayan_kar
                    Next
                End If
                ' Header = branch (4) + organisation + stage + deposit date + total (15) + count
                ' (5) + zero filler. The date loses its slashes and Mid from position 3 drops its
                ' first two characters, so an 8-digit date keeps its last 6. A long organisation
                ' code gives 4+6+6+6+15+5+6 = 48 characters, and a short one 4+4+4+6+15+5+10 = 48,
                ' the same width as each detail line.
                If Len(CodeSazman.Trim) > 4 Then
                    baghimandehazdastbord1000 = CodeShobe & CodeSazman & CodeMarhale & Mid(Trim(TdateVariz.Text.Replace("/", "")), 3) & StrMablagandehaz & StrMashmoloPayan_kar & "000000"
                Else
                    baghimandehazdastbord1000 = CodeShobe & CodeSazman & CodeMarhale & Mid(Trim(TdateVariz.Text.Replace("/", "")), 3) & StrMablagandehaz & StrMashmoloPayan_kar & "0000000000"
                End If
                ' A WK.TXT still present in the folder is not rewritten; the existing file goes
                ' straight to the rename. The writer appends and uses UTF-16 (Encoding.Unicode),
                ' which writes a byte order mark before the first line.
                If Not System.IO.File.Exists(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT") Then

                    Dim outputFileWK1000 As New StreamWriter(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT", True, System.Text.Encoding.Unicode)
                    outputFileWK1000.WriteLine(baghimandehazdastbord1000)

                    baghimandehazdastbord1000 = ""

                    Dim ii As Integer = 0
                    Dim sherkatmali As String = ""
                    For j = 0 To Dtvm.Rows.Count - 1 Step 1
                        ii += 1
                        ' Row number counted from 1 and padded to 5: the first row is 00001.
                        Dim radif As String = j + 1

                        If Len(radif) < 5 Then

                            For i = 1 To 5 - Len(radif)
                                radif = "0" + radif
                            Next
                        End If

                        ' Account number padded to 13 with leading zeros. Longer numbers are
                        ' written in full, which widens that line.
                        Dim shobe_hesab As String = Trim(Dtvm.Rows(j)("shomare_hesab").ToString)
                        If Len(shobe_hesab) < 13 Then

                            For i = 1 To 13 - Len(shobe_hesab)
                                shobe_hesab = "0" + shobe_hesab
                            Next
                        End If

                        ' Each amount is rounded like the header total, so the detail amounts add
                        ' up to that total. It is padded to 15 digits.
                        Dim Mablagdaryaft As String = Trim(Math.Round(
                             Dtvm.Rows(j)("magdar")).ToString)
                        If Len(Mablagdaryaft) < 15 Then

                            For i = 1 To 15 - Len(Mablagdaryaft)
                                Mablagdaryaft = "0" + Mablagdaryaft
                            Next
                        End If

                        ' Detail = row (5) + account (13) + amount (15) + 15 zeros = 48
                        ' characters, the width of the header.
                        baghimandehazdastbord1000 = radif + shobe_hesab + Mablagdaryaft + "000000000000000"
                        sherkatmali = shobe_hesab
                        outputFileWK1000.WriteLine(baghimandehazdastbord1000)
                    Next
                    ' The writer is flushed and closed before the rename. The rename cannot move
                    ' WK.TXT while the writer still holds it open.
                    outputFileWK1000.Flush()
                    outputFileWK1000.Close()

                End If

                ' The final name is organisation + branch + "." + stage. For example, 012345 +
                ' 0007 + "." + 000008 gives 0123450007.000008.
                My.Computer.FileSystem.RenameFile(fbd.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\WK.TXT", CodeSazman + CodeShobe + "." + CodeMarhale)
                Pmsgbox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Stores Val of the stage box, unpadded, on every branch row the Shown query
                ' matches. A typed 0008 is saved as 8, so the next opening proposes 9.
                objDbfunctions.FunQry(" update p_shobe set CodeMarhale='" & Val(TCodeMarhale.Text).ToString & "' where code_shobe in (select code_shobe from p_sazeman where " & ClsFunction.toPersianSQL("name_sazeman like N'%ملی%'") & " )", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception
            ' Any error reaching here skips the later steps, so the stage code is stored only
            ' after a completed rename.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub


    ''' <summary>
    ''' Escape closes the form, which runs the FormClosing handler.
    ''' </summary>
    Private Sub G_Frm_M_ListBime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Prints the transfer summary. It runs the same refill, checks and queries as the disk build
    ''' but writes no files and does not change the stored stage code.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If t1.TextLength < 4 Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            ' The checked-box query below reads the scratch table, so it is refilled here as well.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


            If DtShobe.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(DtShobe.Rows(0)("CodeSazman").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد سازمان در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Val(DtShobe.Rows(0)("shomare_shobe").ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "کد شعبه در تعریف شعبه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim strok As String = ""

            Dim Dtvm As New DataTable
            If CheckBox1.Checked = False Then
                Dtvm = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_As_Pardakht_Hogog_Mohasebe.magdar  " &
 "FROM            p_As_Pardakht_Hogog_Mohasebe INNER JOIN  " &
                         "p_ep_Bank ON p_As_Pardakht_Hogog_Mohasebe.code_p = p_ep_Bank.code_p AND p_As_Pardakht_Hogog_Mohasebe.code_a = p_ep_Bank.code_a AND  " &
                         "p_As_Pardakht_Hogog_Mohasebe.code_sh = p_ep_Bank.code_sh AND p_As_Pardakht_Hogog_Mohasebe.code_b = p_ep_Bank.code_b AND p_As_Pardakht_Hogog_Mohasebe.code_da = p_ep_Bank.code_da AND   " &
                         "p_As_Pardakht_Hogog_Mohasebe.code_dy = p_ep_Bank.code_dy INNER JOIN  " &
                         "p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND    " &
                          "p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  " &
 "WHERE     p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & QuoteSql(t1.Text.Trim) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and     p_As_Pardakht_Hogog_Mohasebe.salmali='" & set_data.id_salmali & "' and  p_As_Pardakht_Hogog_Mohasebe.code='" & QuoteSql(M_Frm_As_Pardakht_Hogog1A.t1.Text.Trim) & "' and   p_ep_Bank.NoeHesab=N'حساب شخص'  and   (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & " )  and  p_As_Pardakht_Hogog_Mohasebe.sal_jari='" & QuoteSql(t1.Text.Trim) & "' and p_As_Pardakht_Hogog_Mohasebe.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_As_Pardakht_Hogog_Mohasebe.code_a='" & set_data.code_a & "'  and p_As_Pardakht_Hogog_Mohasebe.code_sh='" & set_data.code_sh & "' and p_As_Pardakht_Hogog_Mohasebe.code_b='" & set_data.code_b & "' and p_As_Pardakht_Hogog_Mohasebe.code_da='" & set_data.code_da & "' and p_As_Pardakht_Hogog_Mohasebe.code_dy='" & set_data.code_dy & "'   and p_As_Pardakht_Hogog_Mohasebe.magdar>'0'   " & strok & "", ClsFunction.DataType.DataTable)
            Else
                Dtvm = objDbfunctions.FunQry("SELECT        p_ep_Bank.shomare_hesab, p_M_Mohasebe_HogogShowKoliFuShow.magdar  " &
 "FROM            p_M_Mohasebe_HogogShowKoliFuShow INNER JOIN  " &
                         "p_ep_Bank ON p_M_Mohasebe_HogogShowKoliFuShow.code_p = p_ep_Bank.code_p AND p_M_Mohasebe_HogogShowKoliFuShow.code_a = p_ep_Bank.code_a AND  " &
                         "p_M_Mohasebe_HogogShowKoliFuShow.code_sh = p_ep_Bank.code_sh AND p_M_Mohasebe_HogogShowKoliFuShow.code_b = p_ep_Bank.code_b AND p_M_Mohasebe_HogogShowKoliFuShow.code_da = p_ep_Bank.code_da AND   " &
                         "p_M_Mohasebe_HogogShowKoliFuShow.code_dy = p_ep_Bank.code_dy INNER JOIN  " &
                         "p_sazeman ON p_ep_Bank.code_sazeman = p_sazeman.code_sazeman AND p_ep_Bank.code_a = p_sazeman.code_a AND p_ep_Bank.code_sh = p_sazeman.code_sh AND    " &
                          "p_ep_Bank.code_b = p_sazeman.code_b And p_ep_Bank.code_da = p_sazeman.code_da And p_ep_Bank.code_dy = p_sazeman.code_dy  " &
 "WHERE   p_ep_Bank.tarikh_ejra in ( select top(1)  tarikh_ejra  from p_ep_Bank as a  where tarikh_ejra<='" & QuoteSql(t1.Text.Trim) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31' and p_ep_Bank.code_p=code_p and p_ep_Bank.code_da=code_da and p_ep_Bank.code_dy=code_dy and p_ep_Bank.code_sh=code_sh and p_ep_Bank.code_b=code_b and p_ep_Bank.code_a=code_a   and   NoeHesab=N'حساب شخص'   ORDER BY tarikh_ejra DESC   ) and    p_ep_Bank.NoeHesab=N'حساب شخص'  and  p_M_Mohasebe_HogogShowKoliFuShow.name_amalkar like N'%پايان كار%' and    (" & ClsFunction.toPersianSQL("p_sazeman.name_sazeman LIKE N'%ملی%'") & ")  and  p_M_Mohasebe_HogogShowKoliFuShow.sal_jari='" & QuoteSql(t1.Text.Trim) & "' and p_M_Mohasebe_HogogShowKoliFuShow.mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and p_M_Mohasebe_HogogShowKoliFuShow.code_a='" & set_data.code_a & "'  and p_M_Mohasebe_HogogShowKoliFuShow.code_sh='" & set_data.code_sh & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_b='" & set_data.code_b & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_da='" & set_data.code_da & "' and p_M_Mohasebe_HogogShowKoliFuShow.code_dy='" & set_data.code_dy & "'   and p_M_Mohasebe_HogogShowKoliFuShow.magdar>'0'   " & strok & "", ClsFunction.DataType.DataTable)
            End If

            If Dtvm.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات پرسنل کامل نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Not (IsDate(shamsi_to_miliadi.tabdil(TdateVariz.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ واریز را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TdateVariz.Focus()
                Exit Sub
            End If
            If (TCodeMarhale.Text.Trim = "") Then
                Pmsgbox.ShowMessage(1, "لطفا کد مرحله را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TCodeMarhale.Focus()
                Exit Sub
            End If
            ' These parameters receive the codes unpadded. Only the namefile parameter below
            ' repeats the file's padding.
            Dim CodeSazman As String = Trim(DtShobe.Rows(0)("CodeSazman").ToString)
            Dim CodeMarhale As String = Trim(TCodeMarhale.Text)
            Dim CodeShobe As String = Trim(DtShobe.Rows(0)("shomare_shobe").ToString)

            '<<<<<<<<<<<<<<<<<<<<<<<<<< پرینت بانک ملی >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>

            ' The amount is the sum of the lines the disk holds, each rounded as its line is.
            Dim jamKol As Decimal = 0
            For Each r As DataRow In Dtvm.Rows
                jamKol += Math.Round(Convert.ToDecimal(r("magdar")))
            Next

            ' This padding and count are computed but not passed to the report. The report
            ' receives the sum and the row count.
            Dim StrMablagandehaz As String = Trim(jamKol.ToString)
            If Len(StrMablagandehaz.Trim) < 15 Then
                For i = 1 To 15 - Len(StrMablagandehaz.Trim)
                    StrMablagandehaz = "0" + StrMablagandehaz
                Next
            End If
            Dim StrMashmoloPayan_kar As String
            StrMashmoloPayan_kar = Dtvm.Rows.Count
            If Len(StrMashmoloPayan_kar.Trim) < 5 Then
                For i = 1 To 5 - Len(StrMashmoloPayan_kar.Trim)
                    StrMashmoloPayan_kar = "0" + StrMashmoloPayan_kar
                Next
            End If
            ' A Crystal Reports document. Each SetParameterValue call fills one named report
            ' parameter before the viewer shows it.
            Dim dtm As New ListBankMelat
            ' The print date is the dRemoteDate day, while dateVariz is whatever the deposit date
            ' box holds.
            dtm.SetParameterValue("dater", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
            dtm.SetParameterValue("namesazman", Trim(set_data.name_shercat))
            dtm.SetParameterValue("codesazman", CodeSazman)
            dtm.SetParameterValue("codemarhale", CodeMarhale)
            dtm.SetParameterValue("dateVariz", TdateVariz.Text.Trim)
            dtm.SetParameterValue("mabadadi", jamKol)
            dtm.SetParameterValue("tadad", Dtvm.Rows.Count.ToString)
            ' The total is placed in TextBox5 of G_Frm_M_ListMaliyat before tabdel_harf is called
            ' for the mabhorofi parameter.
            G_Frm_M_ListMaliyat.TextBox5.Text = jamKol
            dtm.SetParameterValue("mabhorofi", G_Frm_M_ListMaliyat.tabdel_harf())
            dtm.SetParameterValue("codeshobe", CodeShobe)
            dtm.SetParameterValue("nameshobe", Trim(DtShobe.Rows(0)("name_shobe").ToString))
            ' The written file's name, its codes padded as the disk button pads them.
            Dim CodeSazmanFile As String = If(CodeSazman.Length > 4, CodeSazman.PadLeft(6, "0"c), CodeSazman.PadLeft(4, "0"c))
            ' Matches the disk build's rules. Organisation 12345, branch 7 and stage 8 give
            ' 0123450007.000008, and organisation 123 with the same branch and stage gives
            ' 01230007.0008.
            dtm.SetParameterValue("namefile", CodeSazmanFile & CodeShobe.PadLeft(4, "0"c) & "." & CodeMarhale.PadLeft(If(CodeSazmanFile.Length > 4, 6, 4), "0"c))
            ' The viewer is shown modally. Afterwards its source is cleared before the report is
            ' closed and disposed, so the viewer does not keep a disposed document.
            Form_gozaresh.CrystalReportViewer1.ReportSource = dtm
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            dtm.Close()
            dtm.Dispose()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

    End Sub

    ''' <summary>
    ''' F1 sets frm_name on F1_Frm_estekhdam1, opens it modally and disposes it when it closes.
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
    ''' Doubles each single quote so the value stays one SQL string literal, so ab'c becomes ab''c.
    ''' Nothing becomes an empty string. Only the year and header-code values pass through it.
    ''' </summary>
    Private Shared Function QuoteSql(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
End Class
