' Sets up the main accounting form for the signed-in user, the current fiscal year and the rules
' that depend on that year. malisharhdar first zeroes the organisation codes code_a, code_b,
' code_da and code_sh, and sets code_dy from NoeVorod. It then reads the user's permission row
' from Vorod_mali and disables each menu item or ribbon button whose flag is False. Next it looks
' up the fiscal year in sal_mali for the current Shamsi year and rebuilds two budget views to suit
' that year. Last, it sets the year flags and amount units and shows the user and company names.
' The code fields must be assigned before the queries run, because their values are concatenated
' into every sal_mali WHERE clause. Option Compare Text makes every string comparison in this file
' case-insensitive, including the password comparison below.
Option Compare Text

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports Newtonsoft.Json.Linq

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies permissions and loads fiscal-year state into shared fields, in that order. Controls
    ''' are only ever switched to disabled here, never re-enabled, so a control disabled earlier
    ''' stays disabled after another call.
    ''' </summary>
    Public Sub malisharhdar()
        ' Zeroing these codes, with code_dy as the only variable part, fixes which organisation
        ' slice of sal_mali the later queries search.
        code_a = 0
        code_b = 0
        code_da = 0
        ' NoeVorod equal to 1 selects the code_dy = 1 slice. Any other value, including 0, selects
        ' slice 0.
        If NoeVorod = 1 Then
            code_dy = 1
        Else
            code_dy = 0

        End If
        code_sh = 0
        ' And binds tighter than Or, so this reads (code = 110 And ramz matches the encrypted
        ' text) Or (code = 0 And demo). When it holds, the empty Then branch leaves every control
        ' as it was, which gives that login unrestricted menus.
        If code = 110 And ramz = Encryptor.EncryptText("ADMIN_PASSWORD_PLACEHOLDER", "ENCRYPTION_KEY_PLACEHOLDER") Or code = 0 And demo = True Then
        Else
            ' code_dy is compared with the string "1" by implicit conversion. When it is 1 and
            ' NoeMali is 1, the jump to aa skips the permission lookup entirely, so no control is
            ' disabled for that combination.
            If code_dy = "1" And NoeMali = 1 Then
                GoTo aa
            End If
            ' Single quotes inside code and ramz are doubled so each value stays within its SQL
            ' string literal. The row must match both the user code and the stored password.
            dtab = objDbfunctions.FunQry_sys(" SELECT *  FROM Vorod_mali where code='" + Replace(code, "'", "''") + "'  and ramze='" + Replace(ramz, "'", "''") + "'", DataType.DataTable)
            ' A found row drives the per-column checks below. No row means the credentials did not
            ' match, and the Else branch disables everything this method governs.
            If dtab.Rows.Count > 0 Then
                ' Columns 3 to 44 are read by position from SELECT *, so the physical column order
                ' of Vorod_mali must match these ordinals. A False value disables the paired
                ' controls, and True leaves them untouched. Column 16 is never read.
                If dtab.Rows(0)(3) = False Then  '  انتخاب سال مالی
                    انتخابسالمالیToolStripMenuItem.Enabled = False
                    BubbleButton4.Enabled = False
                End If
                If dtab.Rows(0)(4) = False Then  ' ایجاد سال مالی
                    ایجادسالمالیToolStripMenuItem.Enabled = False
                End If
                If dtab.Rows(0)(5) = False Then  'مشخصات شرکت
                    مشخصاتشرکتToolStripMenuItem.Enabled = False
                End If
                If dtab.Rows(0)(6) = False Then  ' تعریف سرفصلهای حسابداری

                    تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = False
                End If
                If dtab.Rows(0)(7) = False Then  'تعریف مراکز هزینه
                    تعریفمراکزهزینهToolStripMenuItem.Enabled = False

                End If
                If dtab.Rows(0)(8) = False Then  '  تعریف شرحهای ثابت
                    تعریفشرحهایثابتToolStripMenuItem.Enabled = False
                End If
                If dtab.Rows(0)(9) = False Then   ' ثبت بودجه مصوب
                    ثبتبودجهمصوبToolStripMenuItem.Enabled = False
                    BubbleButton6.Enabled = False
                End If
                If dtab.Rows(0)(10) = False Then  '  ثبت بودجه متمم
                    ثبتمتممبودجهToolStripMenuItem.Enabled = False
                    BubbleButton5.Enabled = False
                End If
                If dtab.Rows(0)(11) = False Then  '  سند حسابداری
                    سندحسابداریToolStripMenuItem.Enabled = False
                    BubbleButton7.Enabled = False
                End If

                If dtab.Rows(0)(12) = False Then '   حساب های موقت
                    بستنحسابهایموقتToolStripMenuItem.Enabled = False
                End If

                If dtab.Rows(0)(13) = False Then  '   سند افتتاحیه
                    سندافتتاحیهToolStripMenuItem.Enabled = False
                End If

                If dtab.Rows(0)(14) = False Then  ' تغییر رمز عبور
                    tagiir_ramze_karbar.Enabled = False
                End If
                ' Column 15 is checked but its branch is empty, so that permission changes no
                ' control here.
                If dtab.Rows(0)(15) = False Then  ' اطلاعات پایه
                End If
                If dtab.Rows(0)(17) = False Then   ' بازگشت به نسخه پشتیبان
                    بازیابینسخهپشتیبانToolStripMenuItem.Enabled = False
                End If
                ' Column 18 is likewise checked with an empty branch and affects nothing.
                If dtab.Rows(0)(18) = False Then ' خروج
                End If
                If dtab.Rows(0)(19) = False Then ' دفترهای مالی
                    ButtonItem3.Enabled = False
                End If
                If dtab.Rows(0)(20) = False Then 'دفتر روزنامه کل
                    ButtonItem20.Enabled = False
                End If
                If dtab.Rows(0)(21) = False Then ' دفتر معین حسابهای کل
                    ButtonItem21.Enabled = False
                End If
                If dtab.Rows(0)(22) = False Then 'کارت حسابهای تفصیلی
                    ButtonItem8.Enabled = False
                End If
                If dtab.Rows(0)(23) = False Then 'تراز عملکرد بر اساس محتوی
                    ButtonItem9.Enabled = False
                End If
                If dtab.Rows(0)(24) = False Then  'صورت جریان وجه نقد
                    ButtonItem10.Enabled = False
                End If
                If dtab.Rows(0)(25) = False Then ' گزارش های مالی
                    ButtonItem6.Enabled = False
                End If
                If dtab.Rows(0)(26) = False Then ' مانده حسابها بر اساس سطوح
                    ButtonItem7.Enabled = False
                End If
                If dtab.Rows(0)(27) = False Then 'صورتهای مالی تلفیقی
                    ButtonItem13.Enabled = False
                End If
                If dtab.Rows(0)(28) = False Then 'نظامهای هزینه یابی
                    ButtonItem11.Enabled = False
                End If
                If dtab.Rows(0)(29) = False Then '  دستمزد تولید دستی
                    ButtonItem12.Enabled = False
                End If
                If dtab.Rows(0)(30) = False Then   ' گردش کلیه حسابها بر اساس مرکز,پروژه و...
                    ButtonItem22.Enabled = False
                End If
                If dtab.Rows(0)(31) = False Then  'گزارش جانبی بودجه با مقایسه هزینه
                    ButtonItem41.Enabled = False
                End If
                If dtab.Rows(0)(32) = False Then  'گزارش جانبی بودجه با مقایسه درآمد
                    ButtonItem42.Enabled = False
                End If
                If dtab.Rows(0)(33) = False Then ' مانده حسابهای تفصیلی
                    ButtonItem25.Enabled = False
                End If
                If dtab.Rows(0)(34) = False Then  ' تطبیق اسناد
                    ButtonItem26.Enabled = False
                End If
                If dtab.Rows(0)(35) = False Then 'فرایند تطبیق اسناد
                    ButtonItem27.Enabled = False
                End If
                ' Column 36 disables ButtonItem44. It carries no label comment, unlike its
                ' neighbours.
                If dtab.Rows(0)(36) = False Then
                    ButtonItem44.Enabled = False
                End If
                If dtab.Rows(0)(37) = False Then  '  تع
                    تعToolStripMenuItem.Enabled = False
                End If
                If dtab.Rows(0)(38) = False Then
                    سنداختتامیهToolStripMenuItem.Enabled = False
                End If
                ' dastachek is set True before column 39 is tested. After this block it therefore
                ' mirrors that permission exactly, instead of keeping a value from a previous
                ' call.
                dastachek = True
                If dtab.Rows(0)(39) = False Then  ' تعریف دسته چک
                    تعریفدستهچکToolStripMenuItem.Enabled = False
                    dastachek = False
                End If
                If dtab.Rows(0)(40) = False Then ' فرایند جاری
                    ButtonItem14.Enabled = False
                End If
                If dtab.Rows(0)(41) = False Then ' مانده حسابهای بانکی
                    ButtonItem15.Enabled = False
                End If
                If dtab.Rows(0)(42) = False Then ' تحویل و تحول اسناد بانکی
                    ButtonItem16.Enabled = False
                End If
                If dtab.Rows(0)(43) = False Then ' برگشت وجه بانک
                    ButtonItem39.Enabled = False
                End If
                If dtab.Rows(0)(44) = False Then ' اختلاف کارمزد بانک
                    ButtonItem17.Enabled = False
                End If
                ' From here on the columns are read by name inside Try blocks. A missing column,
                ' or a value that cannot be compared with False, throws. The Catch then disables
                ' the same control, so any unreadable permission counts as denied.
                Try
                    If dtab.Rows(0)("taraz_hasab_v") = False Then
                        ButtonItem18.Enabled = False
                    End If
                Catch ex As Exception
                    ButtonItem18.Enabled = False
                End Try
                Try
                    ' With this pattern an older Vorod_mali without taraz_j still loads; the
                    ' end-of-period balance button is simply disabled.
                    If dtab.Rows(0)("taraz_j") = False Then  ' تراز پایانی
                        ButtonItem19.Enabled = False
                    End If
                Catch ex As Exception
                    ButtonItem19.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("daryaft") = False Then
                        دریافتToolStripMenuItem1.Enabled = False
                    End If
                Catch ex As Exception
                    دریافتToolStripMenuItem1.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("nage") = False Then
                        نقدToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    نقدToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("vosol") = False Then
                        وصولوبرگشتیاسناددریافتیToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    وصولوبرگشتیاسناددریافتیToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("odat") = False Then
                        عودتاسناددریافتیToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    عودتاسناددریافتیToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("aval_sandog") = False Then
                        اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("aval_bank") = False Then
                        اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("aval_bargashti") = False Then
                        اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("sarrasid") = False Then
                        ButtonItem28.Enabled = False
                    End If
                Catch ex As Exception
                    ButtonItem28.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("asnad_daryafti") = False Then
                        ButtonItem24.Enabled = False
                    End If
                Catch ex As Exception
                    ButtonItem24.Enabled = False
                End Try
                Try
                    ' The gofl_shabake flag governs the make-backup menu item. Unlike most flags
                    ' here, its name differs from the feature it controls.
                    If dtab.Rows(0)("gofl_shabake") = False Then
                        تهیهنسخهپشتیبانToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    تهیهنسخهپشتیبانToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("bank") = False Then
                        تعریفبانکهاToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    تعریفبانکهاToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("gozaresh_shora") = False Then
                        ButtonItem33.Enabled = False
                    End If
                Catch ex As Exception
                    ButtonItem33.Enabled = False
                End Try

                ' This flag and the three after it have empty branches and empty Catch blocks.
                ' Whatever their values, and even if the columns are absent, no control changes.
                Try
                    If dtab.Rows(0)("asnad_batafkik") = False Then  ' اسناد بر اساس طرفین

                    End If
                Catch ex As Exception
                End Try
                Try
                    If dtab.Rows(0)("tavizcode") = False Then  ' تعویض کدهای حسابداری

                    End If
                Catch ex As Exception

                End Try
                Try
                    If dtab.Rows(0)("copycode") = False Then  ' کپی سیستم

                    End If
                Catch ex As Exception

                End Try
                Try
                    If dtab.Rows(0)("system_Mali") = False Then

                    End If
                Catch ex As Exception

                End Try
                ' The income-entry, income-review, detailed-income-review and deposit-slip items
                ' each follow the same read-or-deny pattern.
                Try
                    If dtab.Rows(0)("daramad") = False Then
                        ثبتدرآمدToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    ثبتدرآمدToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("morordaramad") = False Then
                        مروردرآمدToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    مروردرآمدToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("RizDaramad") = False Then
                        مروردرآمدریزToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    مروردرآمدریزToolStripMenuItem.Enabled = False
                End Try
                Try
                    If dtab.Rows(0)("fish") = False Then
                        ثبتفیشToolStripMenuItem.Enabled = False
                    End If
                Catch ex As Exception
                    ثبتفیشToolStripMenuItem.Enabled = False
                End Try




            Else
                ثبتفیشToolStripMenuItem.Enabled = False

                ثبتدرآمدToolStripMenuItem.Enabled = False
                مروردرآمدToolStripMenuItem.Enabled = False
                انتخابسالمالیToolStripMenuItem.Enabled = False
                ' No permission row matched. The controls the row checks can disable are switched
                ' off here as a block, including both BubbleButtons and all the ButtonItems listed
                ' above.
                BubbleButton4.Enabled = False
                ایجادسالمالیToolStripMenuItem.Enabled = False
                مشخصاتشرکتToolStripMenuItem.Enabled = False
                تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = False
                تعریفمراکزهزینهToolStripMenuItem.Enabled = False
                تعریفشرحهایثابتToolStripMenuItem.Enabled = False
                ثبتبودجهمصوبToolStripMenuItem.Enabled = False
                BubbleButton6.Enabled = False
                ثبتمتممبودجهToolStripMenuItem.Enabled = False
                BubbleButton5.Enabled = False
                سندحسابداریToolStripMenuItem.Enabled = False
                BubbleButton7.Enabled = False
                بستنحسابهایموقتToolStripMenuItem.Enabled = False
                سندافتتاحیهToolStripMenuItem.Enabled = False
                tagiir_ramze_karbar.Enabled = False
                بازیابینسخهپشتیبانToolStripMenuItem.Enabled = False
                ButtonItem3.Enabled = False
                ButtonItem20.Enabled = False
                ButtonItem21.Enabled = False
                ButtonItem8.Enabled = False
                ButtonItem9.Enabled = False
                ButtonItem10.Enabled = False
                ButtonItem6.Enabled = False
                ButtonItem7.Enabled = False
                ButtonItem13.Enabled = False
                ButtonItem11.Enabled = False
                ButtonItem12.Enabled = False
                ButtonItem22.Enabled = False
                ButtonItem41.Enabled = False
                ButtonItem42.Enabled = False
                ButtonItem25.Enabled = False
                ButtonItem26.Enabled = False
                ButtonItem27.Enabled = False
                ButtonItem44.Enabled = False
                تعToolStripMenuItem.Enabled = False
                سنداختتامیهToolStripMenuItem.Enabled = False
                تعریفدستهچکToolStripMenuItem.Enabled = False
                ' Keeps dastachek consistent with the disabled cheque-book menu item when no
                ' permission row exists.
                dastachek = False
                ButtonItem14.Enabled = False
                ButtonItem15.Enabled = False
                ButtonItem16.Enabled = False
                ButtonItem39.Enabled = False
                ButtonItem17.Enabled = False
                ButtonItem18.Enabled = False
                ButtonItem19.Enabled = False
                دریافتToolStripMenuItem1.Enabled = False
                نقدToolStripMenuItem.Enabled = False
                وصولوبرگشتیاسناددریافتیToolStripMenuItem.Enabled = False
                عودتاسناددریافتیToolStripMenuItem.Enabled = False
                اولدورهاسناددریافتنینزدصندوقToolStripMenuItem.Enabled = False
                اولدورهاسناددریافتنینزدبانکToolStripMenuItem.Enabled = False
                اولدورهاسناددریافتنیواگذارشدهToolStripMenuItem.Enabled = False
                ButtonItem28.Enabled = False
                ButtonItem24.Enabled = False
                تهیهنسخهپشتیبانToolStripMenuItem.Enabled = False
                تعریفبانکهاToolStripMenuItem.Enabled = False
                ButtonItem33.Enabled = False
                مروردرآمدریزToolStripMenuItem.Enabled = False


            End If
        End If
' All three paths meet here: the admin or demo login, the code_dy/NoeMali jump, and the normal
' permission check. Everything from here on runs on each call.
aa:

        ' Unlike the permission flags, this setting both shows and hides ButtonItem37, so its
        ' visibility always matches set_narmafzar.SystemB after the call.
        If set_narmafzar.SystemB = True Then
            ButtonItem37.Visible = True
        Else
            ButtonItem37.Visible = False
        End If

        Dim tatbigh As String
        ' tatbigh holds the first four characters of the Shamsi conversion of dRemoteDate, which
        ' is the Shamsi year. For example, a result starting "1402" gives "1402".
        tatbigh = Mid(MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)

        Dim dtabshow As New DataTable
        ' The inner query finds the latest payan among years whose shoro starts with tatbigh in
        ' this code slice. The outer query returns the year rows with that payan. With no match,
        ' the subquery yields NULL, no row comes back, and the Else branch clears the year.
        dtabshow = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where  substring(shoro,1,4)='" + tatbigh + "' and  code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  )    and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'   ", DataType.DataTable)
        If dtabshow.Rows.Count > 0 Then
            ' The year name, prefixed with the fiscal-year label, is shown in the toolbar text box
            ' and the status bar. It is also kept in NameSalmali for other parts of the form.
            ToolStripTextBox5.Text = "سال مالی :" + Trim(dtabshow.Rows(0)(1).ToString())
            ToolStripStatusLabel5.Text = "سال مالی :" + Trim(dtabshow.Rows(0)(1).ToString())
            NameSalmali = "سال مالی :" + Trim(dtabshow.Rows(0)(1).ToString())
            ' salmali is the numeric year at the start of payan. A payan of "1401/12/29" gives
            ' 1401, and an empty payan gives 0 through Val.
            salmali = Val(Mid(Trim(dtabshow.Rows(0)(2).ToString()), 1, 4))
            ' Runs only after salmali and the year name are set, and only when a fiscal year was
            ' found.
            set_code_bank()
            ' For NoeMali 3 the two budget views are not redefined and keep whatever definition
            ' they already have in the database.
            If NoeMali <> 3 Then
                ' Years before 1399 use the simpler view shapes. Income (code_g 7) and expense
                ' (code_g 8, code_k 1 or 2) rows are listed only at code_t2 level, where code_t2 >
                ' 0.
                If salmali < 1399 Then
                    ' ALTER VIEW changes the stored database definition, and that definition
                    ' persists after this method returns. The DataTable result is not used.
                    objDbfunctions.FunQry("ALTER VIEW  budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", DataType.DataTable)
                    objDbfunctions.FunQry("  ALTER VIEW budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", DataType.DataTable)
                Else
                    ' From 1399 the income view lists code_k 1 at code_t2 level and code_k above 1
                    ' at code_t level where code_t2 = 0. When code_t2 is 0, name_t2 and code_h_t2
                    ' fall back to name_t and code_ht.
                    objDbfunctions.FunQry("ALTER VIEW  budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", DataType.DataTable)
                    ' The expense view takes code_k 1 at code_t2 level, code_k 2 at code_t level
                    ' and code_k 3 at code_m level. Name and code fall back from t2 to t to m, so
                    ' every row fills name_t2 and code_h.
                    objDbfunctions.FunQry(" ALTER VIEW budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", DataType.DataTable)

                End If
            End If

            ' sal99 is recomputed on every call that finds a year. It becomes True from 1399 for
            ' NoeMali 1, or NoeMali 0 with SystemB, and from 1402 for NoeMali 3. For example,
            ' salmali 1400 with NoeMali 3 leaves it False.
            sal99 = False
            If salmali >= 1399 And (NoeMali = 1 Or (NoeMali = 0 And SystemB = True)) Then
                sal99 = True
            End If
            If salmali >= 1402 And NoeMali = 3 Then
                sal99 = True
            End If
            ' Column 0 is the sal_mali row code. It becomes the displayed id and id_salmali, which
            ' scopes the unit lookup below. A non-numeric value gives 0 through Val.
            TextBox5.Text = Trim(dtabshow.Rows(0)(0).ToString())
            id_salmali = Val(dtabshow.Rows(0)(0).ToString())

            Dim dtab1 As New DataTable
            ' Reads the amount-unit setting of the chosen year within the same code slice.
            dtab1 = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", DataType.DataTable)
            If dtab1.Rows.Count > 0 Then
                ' Setting 0 selects thousand rials, 1 million rials and 2 plain rials. Any other
                ' value, or no row, leaves TagsimArgam and ArgaBe at their earlier values.
                If Val(dtab1.Rows(0)(0).ToString()) = 0 Then
                    TagsimArgam = 1000
                    ArgaBe = "(ارقام به هزار ریال)"
                End If

                If Val(dtab1.Rows(0)(0).ToString()) = 1 Then
                    TagsimArgam = 1000000
                    ArgaBe = "(ارقام به میلیون ریال)"
                End If
                If Val(dtab1.Rows(0)(0).ToString()) = 2 Then
                    TagsimArgam = 1
                    ArgaBe = "(ارقام به ریال)"
                End If

            End If
        Else
            ' No fiscal year matched. The display fields and id_salmali are cleared, and TextBox5
            ' shows 0. salmali, sal99, TagsimArgam and ArgaBe are not reset here and keep their
            ' previous values.
            ToolStripTextBox5.Text = ""
            ToolStripStatusLabel5.Text = ""
            NameSalmali = ""
            TextBox5.Text = 0
            id_salmali = 0
        End If
        ' The user and company names are shown on every path, whether or not a fiscal year was
        ' found.
        ToolStripTextBox3.Text = name_karbar
        ToolStripStatusLabel3.Text = name_karbar
        ToolStripTextBox4.Text = name_shercat
        ToolStripStatusLabel4.Text = name_shercat

    End Sub

End Class
