' Checks user access to menu actions, derives the bank account codes and SQL filter fragments,
' reopens a form, loads the single registered row from show_dehyari, and removes or renumbers
' certain revenue accounts. These shared methods communicate only through shared fields.
' LodesetDeh fills code_a through code_dy and name_shercat. set_code_bank and SetHesab99SH read
' those same fields when they build their queries. Because of Option Compare Text, the string =
' and InStr tests in this file ignore case.
Option Compare Text
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.Drawing.Drawing2D

Partial Public Class set_data


    ''' <summary>
    ''' Returns True unless the access check runs and finds no matching VorodAll row. In that case
    ''' it shows an error message naming Noe and returns False.
    ''' </summary>
    Public Shared Function TestDastrasi(ByVal Menu As String, ByVal ZirMenu As String, ByVal Noe As String) As Boolean

        ' Assigning to the function name sets the result that the fall-through End Function
        ' returns. The check is skipped when DastrasiKarbaranJadid is off or code is 110, and then
        ' the result stays True.
        TestDastrasi = True

        If (DastrasiKarbaranJadid And code <> 110) Then
            Dim tblDastrasi As New DataTable
            ' Single quotes in each value are doubled before embedding. A row counts only if
            ' IdKarbar, Menu, ZirMenu and Noe all match under the fixed Sys value. Duplicate grant
            ' rows still pass.
            tblDastrasi = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & Replace(code, "'", "''") & "' and Menu=N'" & Replace(Menu, "'", "''") & "'  and ZirMenu=N'" & Replace(ZirMenu, "'", "''") & "'  and Noe=N'" & Replace(Noe, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If (tblDastrasi.Rows.Count < 1) Then
                Pmsgbox.ShowMessage(1, "برای کاربر فوق امکان " & Noe & "  تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs the same check as TestDastrasi but shows no message, so the caller decides how to react
    ''' to False.
    ''' </summary>
    Public Shared Function TestDastrasiBedonpyam(ByVal Menu As String, ByVal ZirMenu As String, ByVal Noe As String) As Boolean

        TestDastrasiBedonpyam = True
        If (DastrasiKarbaranJadid And code <> 110) Then
            Dim tblDastrasi As New DataTable

            tblDastrasi = objDbfunctions.FunQry_sys(" select IdKarbar  from VorodAll  where  Sys=N'حسابداری'  and  IdKarbar='" & Replace(code, "'", "''") & "' and Menu=N'" & Replace(Menu, "'", "''") & "'  and ZirMenu=N'" & Replace(ZirMenu, "'", "''") & "'  and Noe=N'" & Replace(Noe, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If (tblDastrasi.Rows.Count < 1) Then
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Fills code_g_bank, code_k_bank and code_m_bank, then builds shart_bank and ShartCodeHesab
    ''' from them. Callers must read those two fields after this runs.
    ''' </summary>
    Public Shared Sub set_code_bank()
        code_g_bank = 1

        ' The If blocks that follow run in order, and a later match overrides an earlier one. For
        ' example, NoeMali 4 first takes the <>3 branch (11, 2) and then becomes 3, 0.
        If (set_narmafzar.NoeMali <> 3) Then
            code_k_bank = 11
            code_m_bank = 2
        Else
            code_k_bank = 12
            code_m_bank = 0
        End If
        If (set_narmafzar.NoeMali = 4) Then
            code_k_bank = 3
            code_m_bank = 0
        End If
        ' With NoeMali 2, both substrings must occur in name_shercat, which LodesetDeh builds with
        ' a fixed prefix.
        If (set_narmafzar.NoeMali = 2 And InStr(name_shercat, "میانه") > 0 And InStr(name_shercat, "سازمان") > 0) Then
            code_k_bank = 11
            code_m_bank = 0
        End If
        If (set_narmafzar.NoeMali = 1 And code_dy = "1") Then
            code_k_bank = 11
            code_m_bank = 0
        End If

        Dim dt_Bank As New DataTable
        ' A pish_farz row for the current year and location overrides the defaults above, and only
        ' its first row is used. Val turns an empty or non-numeric value into 0, and a zero code_k
        ' or code_m drops that part of shart_bank.
        dt_Bank = objDbfunctions.FunQry("select * from pish_farz where code_g>0 and  salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and name_h=N'بانکها' ", ClsFunction.DataType.DataTable)
        If (dt_Bank.Rows.Count > 0) Then
            code_g_bank = Val(dt_Bank.Rows(0)("code_g").ToString)
            code_k_bank = Val(dt_Bank.Rows(0)("code_k").ToString)
            code_m_bank = Val(dt_Bank.Rows(0)("code_m").ToString)
        End If

        ' This line runs after the pish_farz lookup, so for this one company name it wins over the
        ' table.
        If (set_narmafzar.NoeMali = 4 And name_shercat = "شرکت تعاونی مسکن کارکنان استان آذربایجان شرقی") Then code_k_bank = 1 : code_m_bank = 1

        ' Each fragment starts with " and " so it can be appended to an existing WHERE clause.
        ' With g=1, k=11, m=2 the result is " and code_g='1' and code_k=11 and code_m=2". With
        ' k=11, m=0 it stops after code_k.
        shart_bank = ""
        If (code_k_bank > 0) Then
            shart_bank = " and code_g='" & code_g_bank.ToString & "' and code_k=" & code_k_bank.ToString & ""
        End If
        If (code_m_bank > 0) Then
            shart_bank = shart_bank & " and code_m=" & code_m_bank.ToString & ""
        End If

        ' Stays empty unless a branch below sets it. Every non-empty value ends in " and " so it
        ' can prefix further conditions. A row passes if it lies outside the bank group and the
        ' listed groups, or if it is deeper than the bank account's own level.
        ShartCodeHesab = ""
        If (set_narmafzar.NoeMali <> 3) Then
            ' Years after 1398 exclude only group 7 and admit its rows with code_m>'0'. Earlier
            ' years also exclude group 8 and admit group 7 and 8 rows only with code_t2>'0'.
            If (salmali > 1398) Then
                ShartCodeHesab = " (((code_g <> '7'  and code_g<>'" & code_g_bank.ToString & "' )or (code_g='" & code_g_bank.ToString & "' and  code_k<>'" & code_k_bank.ToString & "')or (code_g='" & code_g_bank.ToString & "' and  code_k='" & code_k_bank.ToString & "' and  code_m<>'" & code_m_bank.ToString & "' ) or (code_g='" & code_g_bank.ToString & "' and  code_k='" & code_k_bank.ToString & "' and  code_m='" & code_m_bank.ToString & "' and code_t>'0' ) or (code_g='7' and code_m>'0') )  ) and  "
            Else
                ShartCodeHesab = " (((code_g <> '7' and code_g <> '8' and code_g<>'" & code_g_bank.ToString & "' )or (code_g='" & code_g_bank.ToString & "' and  code_k<>'" & code_k_bank.ToString & "')or (code_g='" & code_g_bank.ToString & "' and  code_k='" & code_k_bank.ToString & "' and  code_m<>'" & code_m_bank.ToString & "' ) or (code_g='" & code_g_bank.ToString & "' and  code_k='" & code_k_bank.ToString & "' and  code_m='" & code_m_bank.ToString & "' and code_t>'0' ) or (code_g='7' and code_t2>'0')or (code_g='8' and code_t2>'0'))  ) and  "
            End If
        End If
        If (set_narmafzar.NoeMali = 3) Then
            ' For NoeMali 3, groups 6 and 7 are excluded, and the bank-group tests check code_k
            ' but not code_m. Years after 1401 admit groups 6 and 7 by code_m>'0', and earlier
            ' years by code_t2>'0'.
            If (salmali > 1401) Then
                ShartCodeHesab = " (((code_g <> '6' and code_g <> '7' and code_g<>'" & code_g_bank.ToString & "' )or (code_g='" & code_g_bank.ToString & "' and  code_k<>'" & code_k_bank.ToString & "')or (code_g='" & code_g_bank.ToString & "' and  code_k='" & code_k_bank.ToString & "' and code_t>'0')or (code_g='6' and code_m>'0')or (code_g='7' and code_m>'0'))  ) and  "
            Else
                ShartCodeHesab = " (((code_g <> '6' and code_g <> '7' and code_g<>'" & code_g_bank.ToString & "' )or (code_g='" & code_g_bank.ToString & "' and  code_k<>'" & code_k_bank.ToString & "')or (code_g='" & code_g_bank.ToString & "' and  code_k='" & code_k_bank.ToString & "' and code_t>'0')or (code_g='6' and code_t2>'0')or (code_g='7' and code_t2>'0'))  ) and  "
            End If

        End If
        ' Overwrites the string built in the <>3 branch. For NoeMali 4 no other group is excluded,
        ' only the bank account's own levels.
        If (set_narmafzar.NoeMali = 4) Then ShartCodeHesab = " (  code_g<>'" & code_g_bank.ToString & "' or (code_g='" & code_g_bank.ToString & "' and  code_k<>'" & code_k_bank.ToString & "')or (code_g='" & code_g_bank.ToString & "' and  code_k='" & code_k_bank.ToString & "' and code_t>'0')  ) and  "

    End Sub

    ''' <summary>
    ''' Disposes any previous instance before creating a new one. The empty Catch absorbs the
    ''' exception when nothing was created yet, and also any error from the modal ShowDialog.
    ''' </summary>
    Public Shared Sub Lode()

        Try
            SFrm_Tarif_Deh_a.Dispose()
        Catch ex As Exception

        End Try

        SFrm_Tarif_Deh_a = New Form_Tarif_Deh

        Try
            SFrm_Tarif_Deh_a.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The query always runs, but fields change only when NoeMali is 3 and exactly one row has
    ''' sabt='1'. Zero or several rows leave all shared codes and names as they were.
    ''' </summary>
    Public Shared Sub LodesetDeh()

        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable)
        If set_narmafzar.NoeMali = 3 Then
            If (dt.Rows.Count = 1) Then
                code_a = Trim(dt.Rows(0).Item("code_a"))
                code_sh = Trim(dt.Rows(0).Item("code_sh"))
                code_b = Trim(dt.Rows(0).Item("code_b"))
                code_da = Trim(dt.Rows(0).Item("code_da"))
                code_dy = Trim(dt.Rows(0).Item("code_dy"))

                ' The same codes are copied into SFrm_salmali so that form sees the loaded
                ' location.
                SFrm_salmali.code_a = Trim(dt.Rows(0).Item("code_a"))
                SFrm_salmali.code_sh = Trim(dt.Rows(0).Item("code_sh"))
                SFrm_salmali.code_b = Trim(dt.Rows(0).Item("code_b"))
                SFrm_salmali.code_da = Trim(dt.Rows(0).Item("code_da"))
                SFrm_salmali.code_dy = Trim(dt.Rows(0).Item("code_dy"))

                My.Forms.Form_Main_mali_a1.ToolStripTextBox4.Text = Replace(Trim(dt.Rows(0).Item("name_dy").ToString), "ی", "ي")

                ' Each name is trimmed and has ی replaced by ي, so the stored values and the
                ' toolbar text use the second form of the letter.
                name_dy = Replace(Trim(dt.Rows(0).Item("name_dy").ToString), "ی", "ي")
                name_shercat = "دهیاری " & Replace(Trim(dt.Rows(0).Item("name_dy").ToString), "ی", "ي")
                name_da = Replace(Trim(dt.Rows(0).Item("name_da").ToString), "ی", "ي")
                name_b = Replace(Trim(dt.Rows(0).Item("name_b").ToString), "ی", "ي")
                name_sh = Replace(Trim(dt.Rows(0).Item("name_sh").ToString), "ی", "ي")
                name_a = Replace(Trim(dt.Rows(0).Item("name_a").ToString), "ی", "ي")

            End If

        End If

    End Sub
    ''' <summary>
    ''' Works only when the current year and location already have the code_t2=9 account with code_h
    ''' '160209'. Each of three proposed-budget accounts that has no positive mab_boje_p is then
    ''' deleted from both budje_pishnahadi_daramad and tafsili_hasab2.
    ''' </summary>
    Public Shared Sub SetHesab99SH()


        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(" select code_a from  tafsili_hasab2 where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=9  and code_h='160209'  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If (dt.Rows.Count > 0) Then
            ' A row with a zero or negative amount counts as absent, so its account is deleted as
            ' well.
            dt = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If (dt.Rows.Count < 1) Then
                objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            End If

            dt = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If (dt.Rows.Count < 1) Then
                objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where   code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            End If

            ' When this account is removed, the next two updates renumber code_t2=9 to '160208'
            ' and code_t2=10 to '160209'. After that, the guard query above no longer matches
            ' code_t2=9, so this whole block does not run again for that year and location.
            dt = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8    and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If (dt.Rows.Count < 1) Then
                objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where   code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update   tafsili_hasab2 set code_h='160208',code_boje='160208',name_t2=N'جریمه حذف پارکینگ' where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=9   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update   tafsili_hasab2 set code_h='160209',code_boje='160209' where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=10   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            End If
        End If

        ' These two calls run whether or not the guard above matched.
        setcodedaramad99shahrdari()
        setcodedaramad1400shahrdari()

    End Sub

End Class
