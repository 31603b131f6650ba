' Sets up the main window after login and keeps its status bar clock running. At Load it reads the
' database server clock, copies the login code and password into shared settings, and then hides
' or disables menu items and buttons based on the login code, password, machine name and the
' user's User_set permission row. At Shown it decrypts a value stored in the shercat table,
' records the current user, logs a FrmFlag row and sends CREATE FUNCTION statements for two
' table-valued functions, the second of which reads from the first. Load, Shown and the permission
' query all read the login form's text boxes t1, t2 and t3, so that form must still hold its
' values while this one starts. Option Compare Text makes every string comparison in this file
' ignore case, including the password and machine-name checks.
Option Compare Text
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports SelbeTo.ClassChek
Imports System.Globalization
Imports Janus.Windows.GridEX
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub Frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim dt_r As New DataTable
            ' Asks the database for its own clock so dates come from the server, not the
            ' workstation. The first cell of the first row is turned into text, trimmed and parsed
            ' as a DateTime.
            dt_r = DirectCast(objDbfunctions.FunQry(" select CURRENT_TIMESTAMP ", ClsFunction.DataType.DataTable), DataTable)
            dRemoteDate = Convert.ToDateTime(dt_r.Rows(0)(0).ToString.Trim)
        Catch ex As Exception
            ' Any failure lands here: no connection, an empty result that makes Rows(0) throw, or
            ' text that cannot be parsed. The local clock is then used, so dRemoteDate is always
            ' set once this block ends.
            dRemoteDate = Now
        End Try

        Frm_tanzimat.dt_show()
        Try
            ' If t1 or t3 is not a TextBox, the cast throws and the empty Catch leaves set_data
            ' holding whatever it had before.
            SelbeTo.set_data.user_Id = CType(Frm_vorod.t1, TextBox).Text
            SelbeTo.set_data.user_pas = CType(Frm_vorod.t3, TextBox).Text
        Catch ex As Exception

        End Try

        Try
            ' This is a text test, so only the exact login code "110" keeps the update and
            ' conversion items. For example "0110" hides them, even though Val at the next check
            ' would read it as 110.
            If CType(Frm_vorod.t1, TextBox).Text <> "110" Then
                تبدیلبودجهToolStripMenuItem.Visible = False
                مازادکسریToolStripMenuItem.Visible = False
                ToolStripMenuItem12.Visible = False
                آپدیتکددهیاری96ToolStripMenuItem.Visible = False
                آپدیتکددریافتدهیاریهاToolStripMenuItem.Visible = False
                آپدیتدستهچکToolStripMenuItem.Visible = False
                آپدیتحداقلحقوقToolStripMenuItem.Visible = False
                آپدیتشهرداریToolStripMenuItem.Visible = False
            End If
            ' Or is not short-circuit, so both sides are evaluated, and a mismatch on either side
            ' hides settings, Button1, Button2 and the send item. The code is compared as a number
            ' through Val and the password is trimmed first. Under Option Compare Text the
            ' password test ignores case.
            If Val(CType(Frm_vorod.t1, TextBox).Text) <> 110 Or Trim(CType(Frm_vorod.t3, TextBox).Text) <> "ADMIN_PASSWORD_PLACEHOLDER" Then
                تنظیماتToolStripMenuItem.Visible = False
                Button1.Visible = False
                Button2.Visible = False
                ارسالToolStripMenuItem.Visible = False
            End If
            ' The Arkdabil send item stays visible only on the one machine whose name matches, and
            ' the match ignores case.
            If My.Computer.Name <> "devhost.example" Then
                ارسالبهسامانهاردبیلToolStripMenuItem1.Visible = False
            End If
            Dim dt_kh As New DataTable
            ' Permission flags come from the system database by way of FunQry_Sys, not the company
            ' database. The login code goes through Val, so "12a" looks up code 12, and the number
            ' is embedded as a quoted literal.
            dt_kh = DirectCast(objDbfunctions.FunQry_Sys(" SELECT  shercat,poshtiban,bazyabi,goflshabakae,karbaran,tagirramz,malishardari,hogog_dastmozd,dabirkhane,anbar,systemkh  FROM  User_set where code='" & Val(CType(Frm_vorod.t1, TextBox).Text) & "'", ClsFunction.DataType.DataTable), DataTable)
            ' A user saved in the users window has no User_set row and keeps every item.
            If dt_kh.Rows.Count > 0 Then
                ' Each flag can only disable its own controls and never re-enables them, so a True
                ' flag leaves the control as the designer set it. Any exception in this block,
                ' including one from a flag value that cannot be compared with False, goes to the
                ' Catch below.
                If dt_kh.Rows(0)("shercat") = False Then ToolStripMenuItem2.Enabled = False
                ' And is not short-circuit here either. ButtonX13 is disabled only when the user
                ' lacks systemkh and set_narmafzar.SystemKh is on.
                If dt_kh.Rows(0)("systemkh") = False And set_narmafzar.SystemKh Then ButtonX13.Enabled = False
                If dt_kh.Rows(0)("poshtiban") = False Then ToolStripMenuItem9.Enabled = False
                If dt_kh.Rows(0)("bazyabi") = False Then ToolStripMenuItem10.Enabled = False
                If dt_kh.Rows(0)("goflshabakae") = False Then ToolStripMenuItem12.Enabled = False
                If dt_kh.Rows(0)("karbaran") = False Then ToolStripMenuItem7.Enabled = False
                If dt_kh.Rows(0)("tagirramz") = False Then ToolStripMenuItem4.Enabled = False
                ' One flag controls all three accounting buttons (city, organization, village)
                ' together.
                If dt_kh.Rows(0)("malishardari") = False Then
                    BtnHesabShahr.Enabled = False
                    BtnHesabSazman.Enabled = False
                    BtnHesabDeh.Enabled = False
                End If
                If dt_kh.Rows(0)("hogog_dastmozd") = False Then BtnHogog.Enabled = False
                If dt_kh.Rows(0)("dabirkhane") = False Then BtnDabirkhane.Enabled = False
                If dt_kh.Rows(0)("anbar") = False Then ButtonX2.Enabled = False
            End If
        Catch ex As Exception
            ' When the permission lookup or any earlier step in the Try fails, every
            ' permission-controlled control is disabled, the same set the flags govern, with
            ' ButtonX13 still subject to SystemKh. Visibility changes already made before the
            ' failure are kept.
            ToolStripMenuItem2.Enabled = False
            If set_narmafzar.SystemKh Then ButtonX13.Enabled = False
            ToolStripMenuItem9.Enabled = False
            ToolStripMenuItem10.Enabled = False
            ToolStripMenuItem12.Enabled = False
            ToolStripMenuItem7.Enabled = False
            ToolStripMenuItem4.Enabled = False
            BtnHesabShahr.Enabled = False
            BtnHesabSazman.Enabled = False
            BtnHesabDeh.Enabled = False
            BtnHogog.Enabled = False
            BtnDabirkhane.Enabled = False
            ButtonX2.Enabled = False
        End Try
'''''''''''''''''''deh''''''''''''''''''''''''
        If set_narmafzar.NoeMali = 3 Or set_narmafzar.system_InfoDeh Then
            Dim sr_dh As New DataTable
            ' Only registered rows (sabt = '1') count, and of those only the first row returned is
            ' examined.
            sr_dh = DirectCast(objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable), DataTable)
            If sr_dh.Rows.Count > 0 Then
                ' ToolStripMenuItem3 is hidden only when three things hold: the first registered
                ' row has code_a "04", the InfoDeh option is on, and the login is neither of the
                ' two exempted codes.
                If Trim(sr_dh.Rows(0)("code_a")) = "04" And set_narmafzar.system_InfoDeh And
                      CType(Frm_vorod.t1, TextBox).Text.Trim <> "1111111111" And
                        CType(Frm_vorod.t1, TextBox).Text.Trim <> "110" Then
                    ToolStripMenuItem3.Visible = False
                End If
                ' For financial type 3 the button needs at least one registered row. Shown checks
                ' this again without the InfoDeh condition.
                If set_narmafzar.NoeMali = 3 Then
                    ButtonX1.Visible = True
                End If
            End If
        End If

    End Sub



    Private Sub Frm_main_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

    End Sub

    Private Sub Frm_main_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Dim dt_TIdk As New DataTable
            ' Reads TIdk from the system database's shercat table. Only the first row's value is
            ' used, and a missing or null value skips the whole decode.
            dt_TIdk = DirectCast(objDbfunctions.FunQry_Sys("select TIdk from shercat   ", ClsFunction.DataType.DataTable), DataTable)
            Dim TIdk As String = "0"
            If dt_TIdk.Rows.Count > 0 AndAlso Not IsDBNull(dt_TIdk.Rows(0)("TIdk")) Then
                ' The splash form is shown fully transparent so its t_d text box can hold the
                ' decoded text during decryption without anything appearing on screen. It is
                ' closed again right after.
                SplashScreen111.Opacity = 0.00
                Call SplashScreen111.Show()
                ' The column is expected to hold a byte array. Its bytes are read as UTF-8 text,
                ' and a value of any other type makes the cast throw, which the empty Catch
                ' swallows.
                SplashScreen111.t_d.Text = System.Text.Encoding.UTF8.GetString(CType(dt_TIdk.Rows(0)("TIdk"), Byte())).ToString

                ' Val turns the decrypted text into a number, which is stored back into a String.
                ' For example, decrypted "42abc" becomes 42 and is stored as "42", and text with
                ' no leading digits gives "0".
                TIdk = Val(Encryptor.DecryptText(Trim(SplashScreen111.t_d.Text), "TIDK_KEY_PLACEHOLDER"))

                ' set_data.TIdkaB is written only when a value was found and decrypted. Otherwise
                ' it keeps its earlier value.
                set_data.TIdkaB = TIdk

                Call SplashScreen111.Close()
                ' Resets opacity after closing so the splash form appears normally if it is shown
                ' again later.
                SplashScreen111.Opacity = 100.00
            End If
        Catch ex As Exception

        End Try
        ' The numeric user code is derived with Val, so the same text-to-number rules as the
        ' permission query apply.
        set_data.code_karbar = Val(CType(Frm_vorod.t1, TextBox).Text)
        testclose = False
        ' The Persian prefix reads "User :" and is followed by the trimmed name from the login
        ' form.
        calriro.set_data.name_karbar = "کاربر : " & Trim(CType(Frm_vorod.t2, TextBox).Text)
        calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)

        ' Adds one FrmFlag row each time this form is shown. It holds the user code, with
        ' apostrophes doubled so they stay inside the string literal, this form's name, and '0' in
        ' every other column.
        objDbfunctions.FunQry_Sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & Replace(CType(Frm_vorod.t1, TextBox).Text, "'", "''") & "','" & Name.Trim & "','0','0','0','0','0','0','0')", ClsFunction.DataType.DataTable)

        ' Defines a table-valued function over the letter kartable. A parameter value of 0 turns
        ' that filter off, so (5, 0) returns recipient 5 in every period. The first half covers
        ' incoming and internal letters (NoeName not '3') and pairs an outside sender with
        ' NaemwDakhali '0' and an inside sender with '1'. Its WHERE tests d_namevarde and sender
        ' columns, so kartable rows with no matching letter drop out despite the outer joins.
        ' NoeName labels come from NaemwDakhali and Emza: 0/0 incoming, 1/0 internal, 0/1
        ' incoming-signed, otherwise internal-signed.
        objDbfunctions.FunQry(" CREATE  FUNCTION [dbo].[d_kartable_namevarde_showFu](@code_karbar int,@code_dore int)  RETURNS table  " &
                              " as return ( SELECT        d_kartable_namevarde.code_erjakonande, d_shakhs_daronsazmani_show_2.name_k AS name_erjakonande, " &
                              "   d_kartable_namevarde.code_dayaftkonande,   " &
                              " d_shakhs_daronsazmani_show_1.name_k As name_dayaftkonande, d_kartable_namevarde.sh_sabt, d_namevarde.date_sabt, d_namevarde.sh_name, " &
                              " d_namevarde.date_name, d_namevarde.mozo,   " &
                              " d_namevarde.tabagebandi, d_erja_name.code_erja, d_erja_name.mohlat_agdam, " &
                              " d_shakhs_daronsazmani_show_2.onvan AS samat_erjakonande, d_kartable_namevarde.code, d_kartable_namevarde.id,     " &
                              " d_kartable_namevarde.noe, d_kartable_namevarde.tayid, d_kartable_namevarde.moshahede, d_namevarde.time_sabt, d_namevarde.frstande, d_namevarde.bargasht,   " &
                              " d_namevarde.date_bargasht, d_namevarde.sharh, d_namevarde.nahvedaryaft, d_namevarde.arjaeyat, d_namevarde.vaziyat, d_namevarde.sabt, MAX(d_namevarde.code_karbar)    " &
                              " As code_karbar1, d_namevarde.flag, d_namevarde.nahveya_bargasht, d_namevarde.mozoe_ersal, d_shakhse_daron_boron_sazmani.name_k As name_frstande, " &
                              " d_namevarde.noe As noe_name,     d_erja_name.sharh_arja, d_vorod_show.code_p, d_vorod_show.name_p, d_namevarde.frstande AS code_frstande, d_vorod_show.name AS sabtkonade, " &
                              " d_kartable_namevarde.code_dabirkhane,     d_kartable_namevarde.code_dore, d_kartable_namevarde.noe_erja, d_kartable_namevarde.date_agdam, d_kartable_namevarde.zaman_agdam, d_kartable_namevarde.sharh_agdam,    " &
                              " d_kartable_namevarde.shomare_pasokh, d_erja_name.date_erja, d_erja_name.time_erja, d_namevarde.NaemwDakhali, CASE WHEN d_namevarde.NaemwDakhali = '0' AND   " &
                              " d_kartable_namevarde.Emza = '0' THEN N'نامه وارده' ELSE CASE WHEN d_namevarde.NaemwDakhali = '1' AND    d_kartable_namevarde.Emza = '0' THEN N'نامه داخلی' ELSE " &
                              " CASE WHEN d_namevarde.NaemwDakhali = '0' AND    d_kartable_namevarde.Emza = '1' THEN N'نامه وارده-امضا' ELSE N'نامه داخلی-امضا' END END " &
                              " END AS NoeName, d_namevarde.Noefrstande, d_kartable_namevarde.Emza  " &
                              " FROM            d_shakhse_daron_boron_sazmani RIGHT OUTER JOIN     " &
                              " d_vorod_show RIGHT OUTER JOIN    " &
                              " d_kartable_namevarde LEFT OUTER JOIN    " &
                              " d_erja_name On d_kartable_namevarde.code_dore = d_erja_name.code_dore And d_kartable_namevarde.code_dabirkhane = d_erja_name.code_dabirkhane And    " &
                              "d_kartable_namevarde.code_erjakonande = d_erja_name.code_karbar AND d_kartable_namevarde.code_erja = d_erja_name.code_erja LEFT OUTER JOIN   " &
                              " d_namevarde On d_kartable_namevarde.code_dore = d_namevarde.code_dore And  " &
                              " d_kartable_namevarde.code_dabirkhane = d_namevarde.code_dabirkhane And    " &
                              "  d_kartable_namevarde.sh_sabt = d_namevarde.sh_sabt ON d_vorod_show.code = d_namevarde.code_karbar ON d_shakhse_daron_boron_sazmani.noe_indax = d_namevarde.Noefrstande AND     " &
                              " d_shakhse_daron_boron_sazmani.code_sh = d_namevarde.frstande LEFT OUTER JOIN   " &
                              " d_shakhs_daronsazmani_show AS d_shakhs_daronsazmani_show_1 ON d_kartable_namevarde.code_dayaftkonande = d_shakhs_daronsazmani_show_1.code_sh LEFT OUTER JOIN   " &
                              " d_shakhs_daronsazmani_show As d_shakhs_daronsazmani_show_2 On d_kartable_namevarde.code_erjakonande = d_shakhs_daronsazmani_show_2.code_sh  " &
                              " WHERE   (d_kartable_namevarde.code_dayaftkonande=@code_karbar or @code_karbar=0) and (d_kartable_namevarde.code_dore=@code_dore or @code_dore=0)  and" &
                              "    d_namevarde.sh_sabt <> '0' AND ((d_shakhse_daron_boron_sazmani.noe = N'برون سازماني') AND (d_namevarde.NaemwDakhali = '0') AND (d_kartable_namevarde.NoeName <> '3') OR " &
                              " (d_shakhse_daron_boron_sazmani.noe = N'درون سازماني') AND (d_namevarde.NaemwDakhali = '1') AND (d_kartable_namevarde.NoeName <> '3'))  GROUP BY d_kartable_namevarde.code_erjakonande," &
                              " d_shakhs_daronsazmani_show_2.name_k, d_kartable_namevarde.code_dayaftkonande, d_shakhs_daronsazmani_show_1.name_k, d_kartable_namevarde.sh_sabt," &
                              "       d_namevarde.date_sabt, d_namevarde.sh_name, d_namevarde.date_name, d_namevarde.mozo, d_namevarde.tabagebandi, d_erja_name.code_erja, d_erja_name.mohlat_agdam," &
                              "      d_shakhs_daronsazmani_show_2.onvan, d_kartable_namevarde.code, d_kartable_namevarde.id, d_kartable_namevarde.noe, d_namevarde.time_sabt, d_namevarde.frstande, d_namevarde.bargasht," &
                              "     d_namevarde.date_bargasht, d_namevarde.sharh, d_namevarde.nahvedaryaft, d_namevarde.arjaeyat, d_namevarde.vaziyat, d_namevarde.nahveya_bargasht, d_namevarde.mozoe_ersal," &
                              "     d_shakhse_daron_boron_sazmani.name_k, d_namevarde.flag, d_namevarde.sabt, d_kartable_namevarde.moshahede, d_kartable_namevarde.tayid, d_namevarde.noe, d_erja_name.sharh_arja," &
                              "     d_vorod_show.code_p, d_vorod_show.name_p, d_vorod_show.name, d_kartable_namevarde.code_dabirkhane, d_kartable_namevarde.code_dore, d_kartable_namevarde.noe_erja," &
                              "     d_kartable_namevarde.date_agdam, d_kartable_namevarde.zaman_agdam, d_kartable_namevarde.sharh_agdam, d_kartable_namevarde.shomare_pasokh, d_erja_name.date_erja," &
                              "     d_erja_name.time_erja, d_namevarde.NaemwDakhali, d_namevarde.Noefrstande, d_kartable_namevarde.Emza  UNION " &
                    " Select        d_kartable_namevarde_1.code_erjakonande, d_shakhs_daronsazmani_show_2.name_k As name_erjakonande, d_kartable_namevarde_1.code_dayaftkonande, " &
                              "      d_shakhs_daronsazmani_show_1.name_k AS name_dayaftkonande, d_kartable_namevarde_1.sh_sabt, d_namesadre.date_sabt, CAST(d_namesadre.sh_name AS nvarchar(50)), d_namesadre.date_name, " &
                              "    d_namesadre.mozo, d_namesadre.tabagebandi, d_erja_name_1.code_erja, d_erja_name_1.mohlat_agdam, d_shakhs_daronsazmani_show_2.onvan As samat_erjakonande, d_kartable_namevarde_1.code, " &
                              "     d_kartable_namevarde_1.id, d_kartable_namevarde_1.noe, d_kartable_namevarde_1.tayid, d_kartable_namevarde_1.moshahede, d_namesadre.time_sabt, d_vorod_show_1.code_p AS frstande, " &
                              "      d_namesadre.bargasht, d_namesadre.date_bargasht, d_namesadre.sharh, d_namesadre.nahvedaryaft, d_namesadre.arjaeyat, d_namesadre.vaziyat, d_namesadre.sabt, " &
                              "     MAX(d_namesadre.code_karbar) AS code_karbar1, d_namesadre.flag, '0' AS nahveya_bargasht, '' AS mozoe_ersal, d_vorod_show_1.name_p AS name_frstande, d_namesadre.noe AS noe_name, " &
                              "     d_erja_name_1.sharh_arja, d_vorod_show_1.code_p, d_vorod_show_1.name_p, d_vorod_show_1.code_p As code_frstande, d_vorod_show_1.name As sabtkonade, d_kartable_namevarde_1.code_dabirkhane , " &
                              "    d_kartable_namevarde_1.code_dore, d_kartable_namevarde_1.noe_erja, d_kartable_namevarde_1.date_agdam, d_kartable_namevarde_1.zaman_agdam, d_kartable_namevarde_1.sharh_agdam, " &
                              "   d_kartable_namevarde_1.shomare_pasokh, d_erja_name_1.date_erja, d_erja_name_1.time_erja, '0' AS NaemwDakhali,   " &
                              " CASE WHEN d_kartable_namevarde_1.Emza = '1' THEN N'نامه صادره - امضا' ELSE N'نامه صادره' END AS NoeName, '0' AS Noefrstande, d_kartable_namevarde_1.Emza  " &
                              " FROM            d_vorod_show As d_vorod_show_1 RIGHT OUTER JOIN     " &
                              "d_kartable_namevarde AS d_kartable_namevarde_1 LEFT OUTER JOIN    " &
                              " d_erja_name As d_erja_name_1 On d_kartable_namevarde_1.code_dore = d_erja_name_1.code_dore And d_kartable_namevarde_1.code_dabirkhane = d_erja_name_1.code_dabirkhane And     " &
                              " d_kartable_namevarde_1.code_erjakonande = d_erja_name_1.code_karbar AND d_kartable_namevarde_1.code_erja = d_erja_name_1.code_erja LEFT OUTER JOIN    " &
                              " d_namesadre On d_kartable_namevarde_1.code_dore = d_namesadre.code_dore And d_kartable_namevarde_1.code_dabirkhane = d_namesadre.code_dabirkhane And     " &
                              " d_kartable_namevarde_1.sh_sabt = d_namesadre.sh_sabt ON d_vorod_show_1.code = d_namesadre.code_karbar LEFT OUTER JOIN    " &
                              " d_shakhs_daronsazmani_show As d_shakhs_daronsazmani_show_1 On d_kartable_namevarde_1.code_dayaftkonande = d_shakhs_daronsazmani_show_1.code_sh LEFT OUTER JOIN    " &
                              "d_shakhs_daronsazmani_show AS d_shakhs_daronsazmani_show_2 ON d_kartable_namevarde_1.code_erjakonande = d_shakhs_daronsazmani_show_2.code_sh  " &
                              " WHERE       (d_kartable_namevarde_1.code_dayaftkonande=@code_karbar Or @code_karbar=0) And (d_kartable_namevarde_1.code_dore=@code_dore Or @code_dore=0)  And  " &
                              " d_kartable_namevarde_1.sh_sabt <> '0' AND (d_kartable_namevarde_1.NoeName = '3')  GROUP BY d_kartable_namevarde_1.code_erjakonande," &
                              " d_shakhs_daronsazmani_show_2.name_k, d_kartable_namevarde_1.code_dayaftkonande, d_shakhs_daronsazmani_show_1.name_k, d_kartable_namevarde_1.sh_sabt," &
                              "       d_namesadre.date_sabt, d_namesadre.sh_name, d_namesadre.date_name, d_namesadre.mozo, d_namesadre.tabagebandi, d_erja_name_1.code_erja, d_erja_name_1.mohlat_agdam," &
                              "       d_shakhs_daronsazmani_show_2.onvan, d_kartable_namevarde_1.code, d_kartable_namevarde_1.id, d_kartable_namevarde_1.noe, d_namesadre.time_sabt, d_namesadre.bargasht, d_namesadre.date_bargasht," &
                              "      d_namesadre.sharh, d_namesadre.nahvedaryaft, d_namesadre.arjaeyat, d_namesadre.vaziyat, d_namesadre.flag, d_namesadre.sabt, d_kartable_namevarde_1.moshahede," &
                              "      d_kartable_namevarde_1.tayid, d_namesadre.noe, d_erja_name_1.sharh_arja, d_vorod_show_1.code_p, d_vorod_show_1.name_p, d_vorod_show_1.name, d_kartable_namevarde_1.code_dabirkhane," &
                              "      d_kartable_namevarde_1.code_dore, d_kartable_namevarde_1.noe_erja, d_kartable_namevarde_1.date_agdam, d_kartable_namevarde_1.zaman_agdam, d_kartable_namevarde_1.sharh_agdam," &
                              "     d_kartable_namevarde_1.shomare_pasokh, d_erja_name_1.date_erja, d_erja_name_1.time_erja, d_kartable_namevarde_1.Emza) ", ClsFunction.DataType.DataTable)
        ' This function left-joins d_kartable_namevarde_showFu, so the previous statement must
        ' have created that function first. The inner join to d_bigani keeps only archive entries
        ' whose archive record exists for the same user and id. Each entry is matched to kartable
        ' rows by period, secretariat and code_name, with the same 0-means-all filters.
        objDbfunctions.FunQry("CREATE  FUNCTION [dbo].[d_baigani_showFu](@code_karbar int,@code_dore int) RETURNS table as Return (  SELECT        d_bigani_name_varde.id_bigani, d_bigani_name_varde.code, d_bigani_name_varde.code_name, d_bigani_name_varde.code_karbar, d_bigani_name_varde.date_b,     " &
                              " d_kartable_namevarde_show.sh_sabt, d_kartable_namevarde_show.sh_name, d_kartable_namevarde_show.code_erjakonande, d_kartable_namevarde_show.name_erjakonande,     " &
                              " d_kartable_namevarde_show.mozo, d_kartable_namevarde_show.tabagebandi, d_kartable_namevarde_show.code_dayaftkonande, d_kartable_namevarde_show.name_dayaftkonande,    " &
                              " d_kartable_namevarde_show.date_sabt, d_kartable_namevarde_show.date_name, d_kartable_namevarde_show.code_karbar1 As Expr1, d_kartable_namevarde_show.code_erja,    " &
                              " d_kartable_namevarde_show.mohlat_agdam, d_kartable_namevarde_show.samat_erjakonande, d_kartable_namevarde_show.code AS Expr2, d_kartable_namevarde_show.id,    " &
                              " d_kartable_namevarde_show.noe, d_kartable_namevarde_show.tayid, d_kartable_namevarde_show.moshahede, d_kartable_namevarde_show.frstande, d_kartable_namevarde_show.bargasht,    " &
                              " d_kartable_namevarde_show.date_bargasht, d_kartable_namevarde_show.sharh, d_kartable_namevarde_show.nahvedaryaft, d_kartable_namevarde_show.arjaeyat, d_kartable_namevarde_show.vaziyat,    " &
                              " d_kartable_namevarde_show.sabt, d_kartable_namevarde_show.code_karbar1, d_kartable_namevarde_show.flag, d_kartable_namevarde_show.nahveya_bargasht,   " &
                              " d_kartable_namevarde_show.mozoe_ersal, d_kartable_namevarde_show.name_frstande, d_kartable_namevarde_show.noe_name, d_kartable_namevarde_show.sharh_arja,    " &
                              " d_kartable_namevarde_show.code_p, d_kartable_namevarde_show.name_p, d_bigani_name_varde.code_dabirkhane, d_bigani_name_varde.code_dore, d_bigani_name_varde.sh_sabt As Expr3,    " &
                              " d_bigani.name  FROM            d_bigani_name_varde INNER JOIN     " &
                              " d_bigani ON d_bigani_name_varde.code_karbar = d_bigani.code_karbar AND d_bigani_name_varde.id_bigani = d_bigani.id LEFT OUTER JOIN     " &
                              " d_kartable_namevarde_showFu(@code_karbar,@code_dore) As     " &
                   "   d_kartable_namevarde_show On d_bigani_name_varde.code_dore = d_kartable_namevarde_show.code_dore And     " &
                              " d_bigani_name_varde.code_dabirkhane = d_kartable_namevarde_show.code_dabirkhane AND d_bigani_name_varde.code_name = d_kartable_namevarde_show.code WHERE   (d_bigani_name_varde.code_karbar=@code_karbar Or @code_karbar=0) And (d_bigani_name_varde.code_dore=@code_dore Or @code_dore=0)) ", ClsFunction.DataType.DataTable)
        ChekKarbar = True
        Try
            Try
                ' If Getroz fails, the date label keeps its designer text and the rest of the
                ' setup continues.
                ToolStripStatusLabel13.Text = set_data.Getroz
            Catch ex As Exception
            End Try

            ToolStripStatusLabel17.Text = "کاربر : " & Trim(CType(Frm_vorod.t2, TextBox).Text)
            ToolStripMenuItem1.Visible = True

            ' Switches the keyboard to the Persian (fa-IR) layout. Any exception in this Try is
            ' swallowed, so the form still opens with the current layout and the labels set above
            ' stay as they are.
            Dim newCulture As CultureInfo = New CultureInfo("fa-ir")

            InputLanguage.CurrentInputLanguage =
                InputLanguage.FromCulture(newCulture)


        Catch ex As Exception

        End Try

        ' Repeats the Load check for financial type 3, but without the InfoDeh condition, so
        ' ButtonX1 is shown whenever a registered row exists.
        If set_narmafzar.NoeMali = 3 Then
            Dim sr As New DataTable
            sr = DirectCast(objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable), DataTable)
            If sr.Rows.Count > 0 Then
                ButtonX1.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared fields hold the clock the timer last read. m and s hold the minute and second as
    ''' two-digit text.
    ''' </summary>
    Public Shared info As DateTime
    Public Shared m As String
    Public Shared s As String
    ''' <summary>
    ''' Each tick keeps the shared connection open and refreshes the clock shown in the status bar.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Only a Closed state triggers Open, and any error while opening is ignored until the
            ' next tick.
            If set_data.con.State = ConnectionState.Closed Then
                set_data.con.Open()
            End If
        Catch ex As Exception

        End Try
        Try
            ' When the program runs over the internet the local clock is used. Otherwise the time
            ' comes from the database server machine, and any failure falls back to the local
            ' clock.
            If mali_shardari_in_internet Then
                info = Now
            Else
                info = ClassGetDateServer.GetNetRemoteTOD(set_data.ServerName)
            End If

        Catch ex As Exception
            info = Now
        End Try
        ' Below 10, a "0" is concatenated in front. For example, second 7 becomes "07" and second
        ' 42 stays "42".
        If info.Second < 10 Then
            s = 0 & info.Second
        Else
            s = info.Second
        End If
        If info.Minute < 10 Then
            m = 0 & info.Minute
        Else
            m = info.Minute
        End If
        ' The hour is not padded, so 9:05:07 shows as "9:05:07".
        ToolStripStatusLabel15.Text = info.Hour & ":" & m & ":" & s
    End Sub


End Class
