' Menu and ribbon handlers for the receivables and income sections open their dialog forms only
' after three gates pass in order: a permission check through set_data.TestShow, a non-blank
' fiscal-year name in ToolStripTextBox5, and TestDaryaft. Each dialog is shown modally and then
' disposed. TestVord chooses the startup path from a flag in the shercat table. maliNew loads the
' current fiscal year from sal_mali and fills the toolbar and status fields that the handlers
' later read. It also sets shared values such as id_salmali, set_data.salmali, TagsimArgam, ArgaBe
' and sal99, and redefines two budget views to match that year's account layout.
Option Compare Text
Imports calriro.modPublic
Imports calriro.set_data
Imports calriro.set_narmafzar
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

#Region "phase_dariaft"

   
    ''' <summary>
    ''' Opens the form for returning receivable documents and sending them to legal action, and only
    ''' after every gate below passes.
    ''' </summary>
    Private Sub عودتاسناددریافتیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles عودتاسناددریافتیToolStripMenuItem.Click

        Dim dastresi As Boolean
        ' TestShow receives the section caption and the item caption. A False result ends the
        ' handler before any fiscal-year check or form is reached.
        dastresi = set_data.TestShow("دریافت", "عودت و حقوقی کردن اسناد دریافتنی")
        If dastresi = False Then
            Exit Sub
        End If


        ' Mid from position 11 skips the 10-character prefix "سال مالی :" that maliNew writes. For
        ' example, "سال مالی :1401" yields "1401". The bare prefix or an empty box yields "",
        ' because Mid returns "" when the start is past the end. In that case the handler stops
        ' with the select-fiscal-year message.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' TestDaryaft is the last gate, so it runs only after the permission and fiscal-year
        ' checks have passed.
        If TestDaryaft() = False Then
            Exit Sub
        End If
        ' ShowDialog blocks until the form closes. Dispose then releases the default instance, so
        ' the next use of this form name builds a new form with fresh state instead of reusing the
        ' closed one.
        Form_Kh_Odat.ShowDialog()
        Form_Kh_Odat.Dispose()
    End Sub
    Private Sub دفتراسناددریافتنیToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' This handler checks access with TestShow before the fiscal year check.
    ''' </summary>
    Private Sub ButtonItem24_Click(sender As Object, e As EventArgs) Handles ButtonItem24.Click
        Dim dastresi As Boolean
        ' The item caption "دفتر اسناد دریافتنی" is also used by ButtonItem34_Click, so a single
        ' permission entry controls both the ledger form and the report form.
        dastresi = set_data.TestShow("دریافت", "دفتر اسناد دریافتنی")
        If dastresi = False Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Daftar_As_Daryaftani.ShowDialog()
        Form_Kh_Daftar_As_Daryaftani.Dispose()
        ' The filter form's default instance is disposed as well, even though only the ledger form
        ' was shown here. As a result, both start fresh on the next click.
        Form_Kh_Daftar_As_Daryaftani_Filter.Dispose()

    End Sub
    Private Sub ButtonItem28_Click(sender As Object, e As EventArgs) Handles ButtonItem28.Click
        Dim dastresi As Boolean
        ' Same gate sequence as above, with the permission item for the due-date report of
        ' receivable documents.
        dastresi = set_data.TestShow("دریافت", "گزارش سررسید اسناد دریافتنی")
        If dastresi = False Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Sarresid.ShowDialog()
        Form_Kh_Sarresid.Dispose()
    End Sub
    Private Sub ButtonItem33_Click(sender As Object, e As EventArgs) Handles ButtonItem33.Click
        Dim dastresi As Boolean
        ' Same gate sequence, with the permission item for the council report.
        dastresi = set_data.TestShow("دریافت", "گزارش شورا")
        If dastresi = False Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Rep_Shora.ShowDialog()
        Form_Kh_Rep_Shora.Dispose()
    End Sub
    Private Sub ButtonItem34_Click(sender As Object, e As EventArgs)
        Dim dastresi As Boolean
        ' Uses the same permission item as ButtonItem24_Click but opens the receivables report
        ' form instead of the ledger.
        dastresi = set_data.TestShow("دریافت", "دفتر اسناد دریافتنی")
        If dastresi = False Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        Form_Kh_Rep_As_Daryartani.ShowDialog()
        Form_Kh_Rep_As_Daryartani.Dispose()
    End Sub
#End Region
#Region "menu_daramad_vaam"

    ''' <summary>
    ''' The income handlers pass the section caption "درآمد" to TestShow. Like the receivables
    ''' handlers, they still require TestDaryaft to pass.
    ''' </summary>
    Private Sub ثبتدرآمدToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ثبتدرآمدToolStripMenuItem.Click
        Dim dastresi As Boolean
        dastresi = set_data.TestShow("درآمد", "ثبت درآمد")
        If dastresi = False Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        ' Shown modally, then disposed, so the next click gets a new instance.
        Form_Kh_Daramad1.ShowDialog()
        Form_Kh_Daramad1.Dispose()
    End Sub
    Private Sub مروردرآمدToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مروردرآمدToolStripMenuItem.Click
        Dim dastresi As Boolean
        dastresi = set_data.TestShow("درآمد", "مرور درآمد")
        If dastresi = False Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        ' The review form follows the same show-then-dispose pattern.
        Form_Kh_moro_Daramad1.ShowDialog()
        Form_Kh_moro_Daramad1.Dispose()
    End Sub
    Private Sub مروردرآمدریزToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مروردرآمدریزToolStripMenuItem.Click
        Dim dastresi As Boolean
        dastresi = set_data.TestShow("درآمد", "ریز درآمد")
        If dastresi = False Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TestDaryaft() = False Then
            Exit Sub
        End If
        ' The detailed income review form follows the same show-then-dispose pattern.
        Form_Kh_moro_DaramadRiz.ShowDialog()
        Form_Kh_moro_DaramadRiz.Dispose()
    End Sub
#End Region
#Region "main"

    ''' <summary>
    ''' Chooses how the fiscal-year data is loaded at startup. If any company row enables the
    ''' new-user access flag, maliNew runs. Otherwise the choice between the two older paths depends
    ''' on NoeMali and SystemB.
    ''' </summary>
    Sub TestVord()
        ' Reset before querying, so a True left from an earlier call does not survive when no row
        ' matches.
        DastrasiKarbaranJadid = False
        Dim t1 As New DataTable
        ' Any row in shercat with the flag '1' turns the flag on. Only the row count is checked,
        ' not which company the row belongs to.
        t1 = objDbfunctions.FunQry_sys("select DastrasiKarbaranJadid  from shercat where DastrasiKarbaranJadid='1' ", ClsFunction.DataType.DataTable)
        If t1.Rows.Count > 0 Then
            DastrasiKarbaranJadid = True
        End If
        If DastrasiKarbaranJadid = True Then
            maliNew()
        Else
            ' Because the last term is SystemB = True on its own, the test reduces to NoeMali = 3
            ' Or SystemB = True. For example, NoeMali 1 with SystemB False goes to malisharhdar.
            If NoeMali = 3 Or (SystemB = True And (NoeMali = 1 Or NoeMali = 5)) Or SystemB = True Then
                malidehyari()
                ' NameTableVorod is assigned only after malidehyari returns.
                NameTableVorod = "Vorod_dehyari"
            Else
                malisharhdar()
                NameTableVorod = "Vorod_mali"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds the fiscal year to work in, publishes its name, code, year and amount units to the
    ''' form and the shared state, and rewrites the two budget views for that year's layout.
    ''' </summary>
    Sub maliNew()
        Dim fromm As New Form_Main_mali_a1
        Dim H95 As String
        ' The whole fiscal-year load is skipped when NoeMali is 3. In that case only the user
        ' caption at the end is set.
        If NoeMali <> 3 Then
            ' Converts the remote server date to the Shamsi calendar and keeps its first four
            ' characters. The query below compares these with the first four characters of shoro.
            H95 = Mid(MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)

            Dim trr As New DataTable
            ' Takes the row with the latest payan among the years whose shoro starts with H95,
            ' limited to the five scope codes in set_data. The outer query repeats the scope
            ' filter, so a row from another scope with the same payan is not picked. If several
            ' rows tie, Rows(0) is used.
            trr = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where substring(shoro,1,4)='" & H95 & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            ' Fallback when no year starts in the current Shamsi year: the latest payan across
            ' every year of the same scope.
            If trr.Rows.Count < 1 Then
                trr = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            End If
            If trr.Rows.Count > 0 Then
                ' The column order in the SELECT makes Item(0) the code, Item(1) the name and
                ' Item(2) payan. The prefix added here is the one the handlers skip with Mid(…,
                ' 11, …).
                ToolStripTextBox5.Text = "سال مالی :" & Trim(trr.Rows(0).Item(1).ToString)
                ToolStripStatusLabel5.Text = "سال مالی :" & Trim(trr.Rows(0).Item(1).ToString)
                NameSalmali = "سال مالی :" & Trim(trr.Rows(0).Item(1).ToString)
                TextBox5.Text = Trim(trr.Rows(0).Item(0).ToString)
                ' Val yields 0 for a code that is not numeric.
                id_salmali = Val(trr.Rows(0).Item(0).ToString)

                Dim trr22 As New DataTable
                ' Reads the amount-unit setting of the year just chosen, using the same scope
                ' codes.
                trr22 = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If trr22.Rows.Count > 0 Then
                    ' Setting 0 gives a divisor of 1000 and the "thousand rials" caption, 1 gives
                    ' 1000000 and "million rials", and 2 gives 1 and "rials". Any other value, or
                    ' a missing row, leaves TagsimArgam and ArgaBe as they were.
                    If Val(trr22.Rows(0).Item(0).ToString) = 0 Then
                        TagsimArgam = 1000
                        ArgaBe = "(ارقام به هزار ریال)"
                    End If
                    If Val(trr22.Rows(0).Item(0).ToString) = 1 Then
                        TagsimArgam = 1000000
                        ArgaBe = "(ارقام به میلیون ریال)"
                    End If
                    If Val(trr22.Rows(0).Item(0).ToString) = 2 Then
                        TagsimArgam = 1
                        ArgaBe = "(ارقام به ریال)"
                    End If
                End If

                ' The year number comes from the first four characters of payan, the year's end. A
                ' payan beginning with 1401 gives 1401.
                set_data.salmali = Val(Mid(Trim(trr.Rows(0).Item(2).ToString), 1, 4))
                ' Called only after id_salmali and set_data.salmali hold the newly chosen year.
                set_code_bank()
                If NoeMali <> 3 Then
                    ' Picks the view layout by year. 1398 gets the older layout, and 1399 or later
                    ' gets the newer one.
                    If set_data.salmali < 1399 Then
                        ' ALTER VIEW changes the view definition in the database itself, for every
                        ' user of that database, and is repeated on each call. The view must
                        ' already exist. The right outer join keeps every revenue account row of
                        ' group '7' with code_t2 > 0 even when it has no budget row, and those
                        ' budget columns come back null. sum_mab_p_v_g is null whenever either of
                        ' its terms is null.
                        objDbfunctions.FunQry("ALTER VIEW  budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2, " & _
                              "       serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,  " & _
                              "  budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " & _
                              "        budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari, " & _
                              "        budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m, " & _
                              "        budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,  " & _
                              "      budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht, " & _
                              "      serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5 " & _
                              "    FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN" & _
                              "      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND" & _
                              "      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND" & _
                              "       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND" & _
                              "     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND" & _
                              "     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND" & _
                              "           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy" & _
                              " WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                        ' The older expense view covers group '8' accounts with code_k 1 or 2 at
                        ' the code_t2 level only. It exposes code_h_t2 as code_h and adds a
                        ' constant g_fahal of '0'.
                        objDbfunctions.FunQry("  ALTER VIEW budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   " & _
                      "serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,        " & _
                      " budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         " & _
                      "budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,      " & _
                      " budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,         " & _
                      " budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,    " & _
                      " serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN    " & _
                      " serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND      " & _
                      " budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND       " & _
                      " budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND    " & _
                      " budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND   " & _
                      " budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND      " & _
                      " budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR      " & _
                      " serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)

                    Else
                        ' The newer revenue layout keeps code_k 1 rows at the code_t2 level and
                        ' takes code_k above 1 rows at the code_t level, where code_t2 = 0. For
                        ' those rows, name_t2 and code_h_t2 fall back to name_t and code_ht, so
                        ' readers of the view still see the same column names.
                        objDbfunctions.FunQry("ALTER VIEW  budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2," &
                 " case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  , " &
                 "   case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,  " & _
    "  budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,  " & _
    "        budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari, " & _
    "        budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m, " & _
    "        budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,  " & _
    "      budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht, " & _
    "      serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5 " & _
   "    FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN" & _
    "      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND" & _
    "      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND" & _
    "       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND" & _
    "     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND" & _
    "     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND" & _
    "           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy" & _
   " WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)


                        ' The newer expense layout takes code_k 1 at the code_t2 level, code_k 2
                        ' at the code_t level and code_k 3 at the code_m level. Names and codes
                        ' fall back from t2 to t to m, and the output column names stay name_t2
                        ' and code_h.
                        objDbfunctions.FunQry(" ALTER VIEW budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, " &
                 "case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  , " &
                 "   case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,        " & _
    " budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         " & _
    "budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,      " & _
    " budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,         " & _
    " budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,    " & _
    " serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN    " & _
    " serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND      " & _
    " budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND       " & _
    " budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND    " & _
    " budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND   " & _
    " budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND      " & _
    " budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR" &
                  " (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)


                    End If

                End If
                ' Recomputed on every load, so a flag left from a previous year does not carry
                ' over.
                sal99 = False
                ' For example, salmali 1400 with NoeMali 1 sets sal99 to True, while salmali 1398
                ' leaves it False. With NoeMali 0, SystemB must also be True.
                If set_data.salmali >= 1399 And (NoeMali = 1 Or (NoeMali = 0 And SystemB = True)) Then
                    sal99 = True
                End If
                If set_data.salmali >= 1402 And NoeMali = 3 Then
                    sal99 = True
                End If


            Else
                ' When no fiscal year is found, the fields are cleared. The handlers' Mid check
                ' then yields "", so each of them stops with the select-fiscal-year message until
                ' a year is set. TextBox5 receives "0" through implicit conversion.
                ToolStripTextBox5.Text = ""
                ToolStripStatusLabel5.Text = ""
                NameSalmali = ""
                TextBox5.Text = 0
                id_salmali = 0
            End If
            ' These user and company captions are set only on the NoeMali other than 3 path.
            ToolStripTextBox3.Text = set_data.name_karbar
            ToolStripStatusLabel3.Text = set_data.name_karbar
            ToolStripTextBox4.Text = set_data.name_shercat
            ToolStripStatusLabel4.Text = set_data.name_shercat
        End If
        ' Runs for every NoeMali value. It replaces the plain user name written above with the
        ' "کاربر :" prefix and removes trailing spaces from the name.
        ToolStripTextBox3.Text = "کاربر :" & RTrim(set_data.name_karbar)
    End Sub


#End Region

End Class
