' Prepares the main form once a user is signed in: it first narrows which menu items and toolbar
' buttons are enabled, then picks the working fiscal year and applies settings that depend on that
' year. malidehyari reads the sign-in values held in set_data (code, ramz, demo) and the mode
' flags in set_narmafzar (NoeMali, SystemB), and applies the boolean columns of the user's
' Vorod_dehyari row to the controls. It then looks up the year in sal_mali, stores its code and
' name back into set_data, and sets TagsimArgam, ArgaBe and sal99. It also redefines two budget
' views to match that year. Option Compare Text makes = and <> on strings in this file
' case-insensitive, which includes the password comparison.
Option Compare Text

Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.GridEX
Imports System.Drawing.Printing
Imports Miritor.ClsFunController
Imports Microsoft.Office.Interop
Imports Newtonsoft.Json
Imports Miritor.ClsFunction
Imports Miritor.ClsConnection

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The permission pass must come before the year setup: if the user has no permission row, the
    ''' method returns early and the year, labels and views are left untouched.
    ''' </summary>
    Private Sub malidehyari()
        ' And binds tighter than Or, so this reads as (code 110 with a matching encrypted
        ' password) or (code 0 in demo mode); either case skips every restriction and keeps the
        ' designer's enabled states. VB's And/Or do not short-circuit, so EncryptText runs on
        ' every call, and under Option Compare Text the password match ignores letter case.
        If set_data.code = 110 And set_data.ramz = Encryptor.EncryptText("MASTER_PASSWORD_PLACEHOLDER", "ENCRYPTION_KEY_PLACEHOLDER") Or (set_data.code = 0 And set_data.demo = True) Then
        Else
            ' The user code is trimmed and both values have single quotes doubled before they are
            ' placed inside the quoted SQL literals, so a quote in a password cannot end the
            ' string early.
            dtab = objDbfunctions.FunQry_sys(" SELECT *  FROM Vorod_dehyari where code='" & Replace(Trim(set_data.code), "'", "''") & "' and ramze='" & Replace(set_data.ramz, "'", "''") & "'", ClsFunction.DataType.DataTable)
            ' No matching row means no permissions to apply and no year to load: the method
            ' returns here, leaving every control, label and set_data year field as it was.
            If dtab.Rows.Count < 1 Then
                Exit Sub
            End If
            ' The outer Try covers all of the ordinal checks and the final mode block. If any one
            ' of them throws, every check after it is skipped, those controls keep their current
            ' state, and control still falls through to the fiscal-year setup.
            Try
                Try
                    ' Column 3 is wrapped in its own Try, so a failure reading it leaves the two
                    ' controls enabled and does not cut short the checks that follow.
                    If dtab.Rows(0)(3) = False Then
                        مشخصاتشرکتToolStripMenuItem.Enabled = False
                        BubbleButton4.Enabled = False
                    End If
                Catch ex As Exception

                End Try
                ' Columns 4 to 44 are read by position, not by name, so the column order of
                ' Vorod_dehyari must match these indexes exactly; inserting a column shifts every
                ' later permission onto the wrong control.
                If dtab.Rows(0)(4) = False Then ایجادسالمالیToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(5) = False Then
                End If
                If dtab.Rows(0)(6) = False Then تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(7) = False Then تعریفمراکزهزینهToolStripMenuItem.Enabled = False
                ' This pattern disables a control when its permission column is False, and also,
                ' whatever the column says, whenever NoeMali is 0 and SystemB is set. Example:
                ' with NoeMali 0 and SystemB True, a user whose column 8 is True still has the
                ' bank item disabled.
                If dtab.Rows(0)(8) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then تعریفبانکهاToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(11) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then
                    سندحسابداریToolStripMenuItem.Enabled = False
                    BubbleButton7.Enabled = False
                End If
                If dtab.Rows(0)(12) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then بستنحسابهایموقتToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(13) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then سندافتتاحیهToolStripMenuItem.Enabled = False
                ' This item is governed by its column alone here, but the mode block at the end
                ' disables it again when NoeMali is 0 and SystemB is set.
                If dtab.Rows(0)(14) = False Then tagiir_ramze_karbar.Enabled = False
                If dtab.Rows(0)(15) = False Then
                End If
                If dtab.Rows(0)(16) = False Then تهیهنسخهپشتیبانToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(17) = False Then بازیابینسخهپشتیبانToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(18) = False Then FToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(19) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem3.Enabled = False
                If dtab.Rows(0)(20) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem20.Enabled = False
                If dtab.Rows(0)(21) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem21.Enabled = False
                If dtab.Rows(0)(22) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem8.Enabled = False
                If dtab.Rows(0)(23) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem9.Enabled = False
                If dtab.Rows(0)(24) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem10.Enabled = False
                ' Columns 25 to 27 ignore the mode condition here; the mode block below disables
                ' the same three buttons, together with the one for column 44, when NoeMali is 0
                ' and SystemB is set.
                If dtab.Rows(0)(25) = False Then ButtonItem6.Enabled = False
                If dtab.Rows(0)(26) = False Then ButtonItem7.Enabled = False
                If dtab.Rows(0)(27) = False Then ButtonItem13.Enabled = False
                If dtab.Rows(0)(28) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem11.Enabled = False
                If dtab.Rows(0)(29) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem12.Enabled = False
                If dtab.Rows(0)(30) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem22.Enabled = False
                If dtab.Rows(0)(31) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem41.Enabled = False
                If dtab.Rows(0)(32) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem42.Enabled = False
                If dtab.Rows(0)(33) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem25.Enabled = False
                If dtab.Rows(0)(34) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem26.Enabled = False
                If dtab.Rows(0)(35) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem27.Enabled = False
                If dtab.Rows(0)(36) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem44.Enabled = False
                If dtab.Rows(0)(37) = False Then تعToolStripMenuItem.Enabled = False
                If dtab.Rows(0)(38) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then سنداختتامیهToolStripMenuItem.Enabled = False
                ' dastachek lives in set_data rather than only in a control's state, so it is set
                ' to True first and cleared below under the same condition that disables its menu
                ' item; any code that reads the flag sees the same decision as the menu.
                set_data.dastachek = True
                If dtab.Rows(0)(39) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then
                    تعریفدستهچکToolStripMenuItem.Enabled = False
                    set_data.dastachek = False
                End If
                If dtab.Rows(0)(40) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem14.Enabled = False
                If dtab.Rows(0)(41) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem15.Enabled = False
                If dtab.Rows(0)(42) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem16.Enabled = False
                If dtab.Rows(0)(43) = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem39.Enabled = False
                If dtab.Rows(0)(44) = False Then ButtonItem17.Enabled = False
                ' From here on the columns are read by name, so their position in the table no
                ' longer matters, but a missing name throws and ends the outer Try early.
                If dtab.Rows(0)("taraz_hasab_v") = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem18.Enabled = False
                If dtab.Rows(0)("taraz_j") = False Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) Then ButtonItem19.Enabled = False
                If dtab.Rows(0)("budje_p_d") = False Then DaramadPishnahadi.Enabled = False
                If dtab.Rows(0)("budje_p_h_j") = False Then JariPishnahadi.Enabled = False
                If dtab.Rows(0)("budje_p_h_o") = False Then OmraniPishnahadi.Enabled = False
                If dtab.Rows(0)("budje_p_s") = False Then ثبتبوجهپیشنهادیToolStripMenuItem.Enabled = False
                If dtab.Rows(0)("budje_ms_d") = False Then DaramadMosavab.Enabled = False
                If dtab.Rows(0)("budje_ms_h_j") = False Then jariMosavab.Enabled = False
                If dtab.Rows(0)("budje_ms_h_o") = False Then OmraniMosavab.Enabled = False
                If dtab.Rows(0)("budje_ms_s") = False Then Mosavabekolli.Enabled = False
                If dtab.Rows(0)("budje_mt_p_d") = False Then اصلاحومتممدرآمدهاToolStripMenuItem.Enabled = False
                If dtab.Rows(0)("budje_mt_p_h_j") = False Then اصلاحومتمممصوبهزینههایجاریToolStripMenuItem.Enabled = False
                If dtab.Rows(0)("budje_mt_p_h_o") = False Then اصلاحومتمممصوبهزینههایعمرانیToolStripMenuItem.Enabled = False
                If dtab.Rows(0)("budje_mt_p_s") = False Then ثبتاصلاحومتمممصوببودجهToolStripMenuItem.Enabled = False
                If dtab.Rows(0)("budje_mt_d") = False Then MotamemDaramad.Enabled = False
                If dtab.Rows(0)("budje_mt_h_d") = False Then MotamemHazineJari.Enabled = False
                If dtab.Rows(0)("budje_mt_h_o") = False Then MotamemHazineOmrani.Enabled = False
                If dtab.Rows(0)("budje_mt_s") = False Then ثبتاصلاحومتممبودجهToolStripMenuItem.Enabled = False
                If dtab.Rows(0)("budje_g") = False Then ButtonItem37.Enabled = False
                Try
                    ' Each of these named columns has its own Try, and the Catch disables the
                    ' control. If the column is absent or its value cannot be compared with False,
                    ' the feature is turned off rather than left enabled, and the following checks
                    ' still run.
                    If dtab.Rows(0)("daryaft") = False Then دریافتToolStripMenuItem1.Enabled = False
                Catch ex As Exception
                    دریافتToolStripMenuItem1.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("nage") = False Then نقدToolStripMenuItem.Enabled = False
                Catch ex As Exception
                    نقدToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("vosol") = False Then وصولوبرگشتیاسناددریافتیToolStripMenuItem.Enabled = False
                Catch ex As Exception
                    وصولوبرگشتیاسناددریافتیToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("odat") = False Then عودتاسناددریافتیToolStripMenuItem.Enabled = False
                Catch ex As Exception
                    عودتاسناددریافتیToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("aval_sandog") = False Then اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Enabled = False
                Catch ex As Exception
                    اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("aval_bank") = False Then اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Enabled = False
                Catch ex As Exception
                    اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("aval_bargashti") = False Then اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Enabled = False
                Catch ex As Exception
                    اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Enabled = False
                End Try
                Try
                    ' Same guarded pattern as the block above, applied to toolbar buttons: a read
                    ' failure disables the button.
                    If dtab.Rows(0)("sarrasid") = False Then ButtonItem28.Enabled = False
                Catch ex As Exception
                    ButtonItem28.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("asnad_daryafti") = False Then ButtonItem24.Enabled = False
                Catch ex As Exception
                    ButtonItem24.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("gozaresh_shora") = False Then ButtonItem33.Enabled = False
                Catch ex As Exception
                    ButtonItem33.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("asnad_batafkik") = False Then
                    End If
                Catch ex As Exception

                End Try

                ' In this mode the controls listed below are disabled no matter what the
                ' permission row holds. Because the block sits at the very end of the outer Try,
                ' an exception in any earlier unguarded check skips it entirely.
                If set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB Then

                    ButtonItem46.Enabled = False
                    ButtonItem45.Enabled = False
                    ButtonItem43.Enabled = False
                    ButtonItem38.Enabled = False
                    ButtonItem40.Enabled = False
                    tagiir_ramze_karbar.Enabled = False
                    ButtonItem36.Enabled = False
                    آدرسToolStripMenuItem.Enabled = False
                    ButtonItem47.Enabled = False
                    تعریفشرحهایثابتToolStripMenuItem.Enabled = False
                    تعویضToolStripMenuItem.Enabled = False

                    ' These four buttons were governed only by their own columns above; in this
                    ' mode they are disabled as well.
                    ButtonItem6.Enabled = False
                    ButtonItem7.Enabled = False
                    ButtonItem13.Enabled = False
                    ButtonItem17.Enabled = False

                End If
            Catch ex As Exception

            End Try

        End If
        Dim f As New Form_Main_mali_a1

        ' When NoeMali is 3 the year chosen earlier is kept as-is and only its name is shown;
        ' every other mode looks the year up from sal_mali.
        If set_narmafzar.NoeMali <> 3 Then
            ' Only the first four characters of MiladiToShamsi's result for dRemoteDate are kept,
            ' and these are matched against the leading four characters of sal_mali.shoro.
            Dim talee As String = Mid(MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            Dim dt2 As New DataTable
            ' The query picks the sal_mali row whose payan equals the largest payan among rows
            ' whose shoro begins with talee. Both the inner and outer queries filter by all five
            ' scope codes (code_a, code_sh, code_b, code_da, code_dy), so a row from another scope
            ' that shares the same payan is not picked. If several rows tie, the code simply takes
            ' the first one returned.
            dt2 = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where substring(shoro,1,4)='" & talee & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count < 1 Then
                ' Fallback when no year starts with talee: the same query without the shoro
                ' filter, which picks the row with the latest payan in the scope. Example: if
                ' talee is 1403 and no shoro starts with 1403, the scope's latest year is used.
                dt2 = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

            End If
            If dt2.Rows.Count > 0 Then

                ' Column 1 is the name and column 0 is the code. The name is shown in both bars
                ' and stored in set_data.NameSalmali with the same prefix, so code that reads
                ' NameSalmali later shows identical text.
                ToolStripTextBox5.Text = "سال مالی :" & Trim(dt2.Rows(0)(1).ToString())
                ToolStripStatusLabel5.Text = "سال مالی :" & Trim(dt2.Rows(0)(1).ToString())
                set_data.NameSalmali = "سال مالی :" & Trim(dt2.Rows(0)(1).ToString())
                TextBox5.Text = Trim(dt2.Rows(0)(0).ToString)
                ' Val gives 0 for a code that is not numeric, which is the same value the
                ' not-found branch uses.
                set_data.id_salmali = Val(dt2.Rows(0)(0).ToString)
                Dim dt21 As New DataTable
                ' TabileArgamBeMelion is read for the chosen year and scope and mapped as follows:
                ' 0 sets TagsimArgam to 1000, 1 to 1000000, and 2 to 1, each with a matching
                ' caption in ArgaBe. Any other value, or no row, leaves both unchanged from
                ' whatever year was loaded before.
                dt21 = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dt21.Rows.Count > 0 Then
                    If Val(dt21.Rows(0)(0).ToString) = 0 Then
                        TagsimArgam = 1000
                        ArgaBe = "(ارقام به هزار ریال)"
                    End If
                    If Val(dt21.Rows(0)(0).ToString) = 1 Then
                        TagsimArgam = 1000000
                        ArgaBe = "(ارقام به میلیون ریال)"
                    End If
                    If Val(dt21.Rows(0)(0).ToString) = 2 Then
                        TagsimArgam = 1
                        ArgaBe = "(ارقام به ریال)"
                    End If

                End If
                ' salmali is the numeric value of the first four characters of payan. Example: a
                ' payan of '1401/12/29' gives 1401. A non-numeric start gives 0, which falls into
                ' the below-1399 view branch.
                set_data.salmali = Val(Mid(Trim(dt2.Rows(0)(2).ToString()), 1, 4))

                ' set_code_bank is called only after id_salmali and salmali hold the new year, so
                ' anything it reads from them belongs to this year.
                set_data.set_code_bank()
                If set_narmafzar.NoeMali <> 3 Then
                    ' ALTER VIEW redefines the two views in the database itself, not just for this
                    ' session, so the most recently loaded year decides the definition that every
                    ' later query of those views sees. Both definitions RIGHT OUTER JOIN
                    ' serch_hasab on year, the five scope codes and all five account levels, so
                    ' every qualifying account row appears even when it has no budget row, with
                    ' null amounts.
                    If set_data.salmali < 1399 Then

                        ' For years before 1399, the revenue view keeps only code_g '7' rows that
                        ' have a code_t2, and it shows name_t2 and code_h_t2 directly.
                        objDbfunctions.FunQry("ALTER VIEW  budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                        ' Older expense view: only code_g '8' rows with code_k 1 or 2 and a
                        ' code_t2 above 0.
                        objDbfunctions.FunQry("  ALTER VIEW budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
                    Else

                        ' From 1399 onward, code_k 1 rows still need a code_t2, while code_k above
                        ' 1 rows are taken at the code_t level (code_t2 = 0, code_t > 0). The name
                        ' and code fall back to name_t and code_ht whenever code_t2 is 0.
                        objDbfunctions.FunQry("ALTER VIEW  budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)

                        ' Newer expense view: code_k 1 rows are taken at the code_t2 level, code_k
                        ' 2 at code_t, and code_k 3 at code_m. The nested CASE picks the name and
                        ' code from the deepest level that is above 0, falling back from t2 to t
                        ' to m.
                        objDbfunctions.FunQry(" ALTER VIEW budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)

                    End If
                End If

                ' sal99 is cleared on each successful year load and is set again only by the cases
                ' below. The not-found branch does not touch it, so it keeps its previous value
                ' there.
                sal99 = False
                If set_data.salmali = 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB)) Then
                    ' For year 1399 in these modes, the delete and the fixed-value update on
                    ' zirgroh_vabaste run every time the year is loaded. Repeating them gives the
                    ' same result, since the rows are removed and the field is set to the same
                    ' constant, and both statements are limited to this year and scope.
                    objDbfunctions.FunQry("delete  from  zirgroh_vabaste where  code_m=14  and   code_groh=8   and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'  and  code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update    zirgroh_vabaste set code_boje='40807'   where     code_groh=8 and code_m=4 and code_m1=8  and code_m2=7    and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'  and  code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    sal99 = True
                End If
                If set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3 Then
                    sal99 = True
                End If


            Else
                ' With no fiscal year in scope, the year name is cleared and the year code becomes
                ' 0. set_data.salmali, TagsimArgam, ArgaBe and sal99 keep whatever values they
                ' held before.
                ToolStripTextBox5.Text = ""
                ToolStripStatusLabel5.Text = ""
                set_data.NameSalmali = ""
                TextBox5.Text = 0
                set_data.id_salmali = 0
            End If
            ' The two user-name labels set here are overwritten at the end of the method with a
            ' prefixed, right-trimmed form; only the company-name labels keep these values.
            ToolStripTextBox3.Text = set_data.name_karbar
            ToolStripStatusLabel3.Text = set_data.name_karbar
            ToolStripTextBox4.Text = set_data.name_shercat
            ToolStripStatusLabel4.Text = set_data.name_shercat
        Else
            ' A village's year is the one the village entry chose (set_data.NameSalmali, id_salmali).
            ToolStripTextBox5.Text = set_data.NameSalmali
            ToolStripStatusLabel5.Text = set_data.NameSalmali
        End If
        ' This runs in both branches, including NoeMali 3, so the user label always ends up with
        ' the prefix and without trailing spaces, replacing anything set earlier in the method.
        ToolStripTextBox3.Text = "کاربر :" & RTrim(set_data.name_karbar)
        ToolStripStatusLabel3.Text = "کاربر :" & RTrim(set_data.name_karbar)
    End Sub


End Class
