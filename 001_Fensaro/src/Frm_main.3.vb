' Moves the user from this main form into the calriro financial module and back again. VorodMali
' and ButtonX1_Click first look up the selected company's database name. They then copy session
' state into calriro's shared set_data, set_narmafzar and rep_set: the connection string, user
' fields, login-form values, font settings and software flags. After that they hide this form
' while calriro.Form_Main_mali_a1 runs as a modal dialog. The menu handlers show other forms
' modally and then dispose them, and mali_shahrdari resets status columns across several tables.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Fensaro.modPublic
Imports SelbeTo
Imports System.IO
Imports Bravara
Imports Miritor
Imports LinkShell

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region "menu mali Shahrdari Fensaro3_demo"

    ''' <summary>
    ''' Both menu items open the company form modally. Disposing the default instance afterwards
    ''' makes the next click build a fresh form instead of reusing the closed one.
    ''' </summary>
    Private Sub مديريتشرکتهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مدیریتشرکتهاToolStripMenuItem.Click, ToolStripMenuItem2.Click
        Frm_EP_Company1.ShowDialog()
        Frm_EP_Company1.Dispose()
    End Sub

    ''' <summary>
    ''' After the user form closes, it and three related forms are disposed, so each one is rebuilt
    ''' from scratch the next time it is referenced.
    ''' </summary>
    Private Sub تعريفکاربرToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکاربرToolStripMenuItem1.Click, ToolStripMenuItem7.Click
        Frm_K_User.ShowDialog()
        Frm_K_User.Dispose()
        Frm_tarif_karbar_dabirkhane1.Dispose()
        Frm_tarif_karbar_mali.Dispose()
        Frm_tarif_karbar_yekparche.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same show-then-dispose pattern for Frm_darbare.
    ''' </summary>
    Private Sub دربارهماToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دربارهماToolStripMenuItem.Click, ToolStripMenuItem13.Click
        Frm_darbare.ShowDialog()
        Frm_darbare.Dispose()
    End Sub

    Private Sub چاپفاکتورToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپفاکتورToolStripMenuItem.Click
        ' All the work for this click is handed to Frm_vorod.TestUpdateClike.
        Frm_vorod.TestUpdateClike()
    End Sub

    Private Sub خروجToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles خروجToolStripMenuItem.Click, ToolStripMenuItem16.Click
        Me.Close()
    End Sub

#End Region

#Region "sub"

    ''' <summary>
    ''' Requires a selected company, then branches on the show_dehyari rows with sabt='1'. Exactly
    ''' one row leads to the fiscal-year lookup and the calriro dialog, and any other count opens
    ''' Form_Tarif_Deh instead. When no exception occurs, this form is made visible again at the end
    ''' of every path past the company checks.
    ''' </summary>
    Private Sub VorodMali()
        ' An id_shercat of 0 stops here with a message, before anything is copied into calriro.
        If id_shercat = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim Dtgrop As New DataTable
        Dim dt As New DataTable
        ' The company id is looked up through FunQry_Sys. Only the first column of the first row
        ' is used later, for DatabaseName.
        dt = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' These assignments run before the show_dehyari check, so calriro's shared fields are
        ' already filled even on the path that ends in Form_Tarif_Deh.
        calriro.set_data.conmalistring = set_data.con.ConnectionString

        Frm_tanzimat.dt_show()
        calriro.set_narmafzar.NoeMali = set_narmafzar.NoeMali
        calriro.set_narmafzar.system_daryaft = set_narmafzar.system_daryaft
        calriro.set_narmafzar.system_daramad = set_narmafzar.system_daramad
        calriro.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
        calriro.rep_set.SizeFont = Val(Frm_tanzimat.N1.Text.Trim)
        calriro.set_data.user_pas = modPublic.user_pas
        calriro.set_data.user_name = modPublic.user_name
        calriro.set_data.user_name_sys = modPublic.user_name_sys

        calriro.set_data.sting1 = Frm_vorod.sting1
        calriro.set_data.id_shercat = modPublic.id_shercat
        calriro.set_data.buffer = Frm_vorod.buffer
        calriro.set_data.DatabaseName = Trim(dt.Rows(0).Item(0).ToString)
        calriro.set_data.name_karbar = "کاربر : " & Trim(Frm_vorod.t2.Text)
        calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
        set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
        calriro.set_data.code = Val(Frm_vorod.t1.Text)

        ' The password from Frm_vorod.t3 is passed only in encrypted form. Here the key is fixed,
        ' while the later block and ButtonX1_Click pick the key according to SystemB.
        calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "ali")
        calriro.set_data.demo = set_data.demo
        calriro.set_data.takkarbar = set_data.takkarbar
        Me.Visible = False
        ' code was set from Val of the same text just above, and this assignment replaces it with
        ' the trimmed text itself.
        calriro.set_data.code = Frm_vorod.t1.Text.Trim

        frm_mali_shafrdari = New calriro.Form_Main_mali_a1

        calriro.set_data.buffer = Frm_vorod.buffer
        Miritor.set_data.buffer = Frm_vorod.buffer
        ' NoeBarname is cleared and NoeMali is forced to 3 here. In the one-row branch, NoeMali is
        ' copied again from set_narmafzar before the dialog opens.
        calriro.set_data.NoeBarname = ""
        calriro.set_narmafzar.NoeMali = 3

        ' Only a count of exactly one takes this branch. With 0 or 2 rows, the Else branch shows
        ' Form_Tarif_Deh.
        Dtgrop = objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable)
        If Dtgrop.Rows.Count = 1 Then
            ' The five code columns go both to set_data and to SFrm_salmali, and the sal_mali
            ' query below filters on all five.
            calriro.set_data.code_a = Trim(Dtgrop.Rows.Item(0).Item("code_a"))
            calriro.set_data.code_sh = Trim(Dtgrop.Rows.Item(0).Item("code_sh"))
            calriro.set_data.code_b = Trim(Dtgrop.Rows.Item(0).Item("code_b"))
            calriro.set_data.code_da = Trim(Dtgrop.Rows.Item(0).Item("code_da"))
            calriro.set_data.code_dy = Trim(Dtgrop.Rows.Item(0).Item("code_dy"))

            calriro.set_data.SFrm_salmali.code_a = Trim(Dtgrop.Rows.Item(0).Item("code_a"))
            calriro.set_data.SFrm_salmali.code_sh = Trim(Dtgrop.Rows.Item(0).Item("code_sh"))
            calriro.set_data.SFrm_salmali.code_b = Trim(Dtgrop.Rows.Item(0).Item("code_b"))
            calriro.set_data.SFrm_salmali.code_da = Trim(Dtgrop.Rows.Item(0).Item("code_da"))
            calriro.set_data.SFrm_salmali.code_dy = Trim(Dtgrop.Rows.Item(0).Item("code_dy"))
            calriro.set_data.NameSalmali = ""
            ' Replace turns every Persian yeh (ی) in name_dy into the Arabic yeh (ي) before the
            ' prefix is added. name_shercat is set again from ToolStripStatusLabel19 if a fiscal
            ' year is found.
            set_data.name_shercat = "دهیاری " & Replace(Trim(Dtgrop.Rows.Item(0).Item("name_dy").ToString), "ی", "ي")
            Dim sal As String
            ' sal is the first four characters of what MiladiToShamsi.tabdil returns for
            ' dRemoteDate. It is compared with the first four characters of sal_mali.shoro.
            sal = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)

            Dim dtsalb As New DataTable
            ' The inner query takes the highest code among the sal_mali rows with these five codes
            ' whose shoro starts with sal, and the outer query returns that row's code, name and
            ' shoro prefix. For example, if rows coded 7 and 9 both start with sal, row 9 comes
            ' back. If no row matches, the max is NULL and the result is empty, which leads to
            ' LodeSalmali.
            dtsalb = objDbfunctions.FunQry(" SELECT code,name,substring(shoro,1,4)  FROM sal_mali   where code_a='" & calriro.set_data.code_a & "'  and code_sh='" & calriro.set_data.code_sh & "' and code_b='" & calriro.set_data.code_b & "' and code_da='" & calriro.set_data.code_da & "' and code_dy='" & calriro.set_data.code_dy & "' and code in (SELECT max(code)  FROM sal_mali   where substring(shoro,1,4)='" & (sal) & "' and   code_a='" & calriro.set_data.code_a & "'  and code_sh='" & calriro.set_data.code_sh & "' and code_b='" & calriro.set_data.code_b & "' and code_da='" & calriro.set_data.code_da & "' and code_dy='" & calriro.set_data.code_dy & "')", ClsFunction.DataType.DataTable)
            If dtsalb.Rows.Count > 0 Then

                ' A code of 0, or one that Val cannot read as a number, is handled like a missing
                ' year and goes to LodeSalmali.
                If Val(dtsalb.Rows.Item(0).Item(0).ToString) > 0 Then
                    calriro.set_data.id_salmali = Val(dtsalb.Rows.Item(0).Item(0).ToString)
                    calriro.set_data.NameSalmali = "سال مالی :" & Trim(dtsalb.Rows.Item(0).Item(1).ToString)
                    ' salmali holds Val of the four-character prefix, so "1402" becomes 1402.
                    calriro.set_data.salmali = Val(dtsalb.Rows.Item(0).Item(2).ToString)
                    calriro.set_data.NoeBarname = ""
                    calriro.set_data.LodesetDeh()
                    calriro.set_data.NoeDeh = 0
                    Frm_tanzimat.dt_show()
                    calriro.set_narmafzar.NoeMali = set_narmafzar.NoeMali
                    calriro.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
                    calriro.rep_set.SizeFont = Val(Frm_tanzimat.N1.Text.Trim)
                    calriro.set_narmafzar.system_daryaft = set_narmafzar.system_daryaft
                    calriro.set_narmafzar.system_daramad = set_narmafzar.system_daramad
                    calriro.set_narmafzar.SystemB = set_narmafzar.SystemB



                    ' A fresh Form_Main_mali_a1 is built here, after the fiscal-year fields are
                    ' set. Its Tag carries this program's connection string.
                    frm_mali_shafrdari = New calriro.Form_Main_mali_a1
                    frm_mali_shafrdari.Tag = set_data.con.ConnectionString

                    calriro.set_data.user_pas = modPublic.user_pas
                    calriro.set_data.user_name = modPublic.user_name
                    calriro.set_data.user_name_sys = modPublic.user_name_sys

                    calriro.set_data.sting1 = Frm_vorod.sting1
                    calriro.set_data.id_shercat = modPublic.id_shercat
                    calriro.set_data.buffer = Frm_vorod.buffer
                    calriro.set_data.DatabaseName = Trim(dt.Rows(0).Item(0).ToString)
                    calriro.set_data.name_karbar = "کاربر : " & Trim(Frm_vorod.t2.Text)
                    set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
                    calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
                    calriro.set_data.code = Val(Frm_vorod.t1.Text)
                    calriro.set_data.AllowUpgradesDate = set_data.AllowUpgradesDate
                    calriro.set_data.DatePoshtibani = set_data.DatePoshtibani
                    ' The encryption key for the password depends on SystemB, the same choice that
                    ' ButtonX1_Click makes.
                    If set_narmafzar.SystemB = False Then
                        calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "alid")
                    Else
                        calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "ali")
                    End If
                    calriro.set_data.demo = set_data.demo
                    calriro.set_data.takkarbar = set_data.takkarbar
                    Me.Visible = False

                    ' NoeDeh is 1 only while the dialog is open, and it goes back to 0 once the
                    ' dialog closes.
                    calriro.set_data.NoeDeh = 1
                    frm_mali_shafrdari.ShowDialog()

                    calriro.set_data.NoeDeh = 0
                    frm_mali_shafrdari.Dispose()
                    Me.Visible = True
                Else
                    calriro.set_data.LodeSalmali()
                End If

            Else
                calriro.set_data.LodeSalmali()
            End If
        Else
            calriro.set_data.NoeBarname = ""
            ' Any exception raised while disposing the previous Form_Tarif_Deh is ignored, so a
            ' new instance is always built, has its filter cleared and is shown.
            Try
                calriro.set_data.SFrm_Tarif_Deh_a.Dispose()
            Catch ex As Exception

            End Try
            calriro.set_data.SFrm_Tarif_Deh_a = New calriro.Form_Tarif_Deh
            calriro.set_data.SFrm_Tarif_Deh_a.clerfilter()
            calriro.set_data.SFrm_Tarif_Deh_a.ShowDialog()
        End If

        ' Brings this form back after either branch, including after LodeSalmali or
        ' Form_Tarif_Deh.
        Me.Visible = True


    End Sub

    ''' <summary>
    ''' A second way into calriro that skips the show_dehyari and fiscal-year steps. NoeDeh stays 0,
    ''' and name_shercatAsli receives the company name from the system database.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click, BtnHesabShahr.Click
        Try
            ' Without calriro.exe in the buffer folder, the method returns silently.
            If Not System.IO.File.Exists(Frm_vorod.buffer & "\" & "calriro.exe") Then
                Exit Sub
            End If
            ' VB applies Not before And, and And before Or. So this exits when NoeMali is 2, 3, 4
            ' or 5, or when NoeMali is not 1 and SystemB, system_daramad and system_daryaft are
            ' all False. For example, NoeMali 1 always continues, NoeMali 0 with SystemB True
            ' continues, and NoeMali 0 with all three flags False exits.
            If Not set_narmafzar.NoeMali = 1 And set_narmafzar.SystemB = False And set_narmafzar.system_daramad = False And set_narmafzar.system_daryaft = False Or set_narmafzar.NoeMali = 3 Or set_narmafzar.NoeMali = 4 Or set_narmafzar.NoeMali = 5 Or set_narmafzar.NoeMali = 2 Then
                Exit Sub
            End If
            If id_shercat = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt As New DataTable
            ' Besides database_name, this query reads the company's name, which is stored in
            ' name_shercatAsli.
            dt = objDbfunctions.FunQry_Sys(" select database_name,name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            calriro.set_data.conmalistring = set_data.con.ConnectionString
            set_data.name_shercatAsli = dt.Rows(0).Item(1).ToString.Trim()
            calriro.set_data.NoeDeh = 0
            ' Frm_tanzimat.dt_show is called before cc1 and N1 are read, and the font name and
            ' size copied to rep_set come from those controls.
            Frm_tanzimat.dt_show()
            calriro.set_narmafzar.NoeMali = set_narmafzar.NoeMali
            calriro.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
            ' Val returns 0 for an empty or non-numeric N1, so SizeFont can end up 0.
            calriro.rep_set.SizeFont = Val(Frm_tanzimat.N1.Text.Trim)
            calriro.set_narmafzar.system_daryaft = set_narmafzar.system_daryaft
            calriro.set_narmafzar.system_daramad = set_narmafzar.system_daramad
            calriro.set_narmafzar.SystemB = set_narmafzar.SystemB

            frm_mali_shafrdari = New calriro.Form_Main_mali_a1

            frm_mali_shafrdari.Tag = set_data.con.ConnectionString

            calriro.set_data.user_pas = modPublic.user_pas
            calriro.set_data.user_name = modPublic.user_name
            calriro.set_data.user_name_sys = modPublic.user_name_sys

            calriro.set_data.sting1 = Frm_vorod.sting1
            calriro.set_data.id_shercat = modPublic.id_shercat
            calriro.set_data.buffer = Frm_vorod.buffer
            calriro.set_data.DatabaseName = Trim(dt.Rows(0).Item(0).ToString)
            calriro.set_data.name_karbar = "کاربر : " & Trim(Frm_vorod.t2.Text)
            set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.code = Val(Frm_vorod.t1.Text)
            calriro.set_data.AllowUpgradesDate = set_data.AllowUpgradesDate
            calriro.set_data.DatePoshtibani = set_data.DatePoshtibani
            If set_narmafzar.SystemB = False Then
                calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "alid")
            Else
                calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "ali")
            End If
            calriro.set_data.demo = set_data.demo
            calriro.set_data.takkarbar = set_data.takkarbar
            ' Visible is restored after the dialog returns, or in the Catch when an error occurs,
            ' where the error message is shown.
            Me.Visible = False

            ' If ShowDialog throws, the Dispose call below is skipped.
            frm_mali_shafrdari.ShowDialog()

            frm_mali_shafrdari.Dispose()
            Me.Visible = True
        Catch ex As Exception
            Me.Visible = True
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Sets every listed column to '0' in every row of each table, because none of the updates has
    ''' a WHERE clause. In daryaft1 and daramad1 the column is spelled falag.
    ''' </summary>
    Private Sub mali_shahrdari()
        ' All the updates share one Try, so the first update that fails skips the rest, and the
        ' empty Catch shows nothing.
        Try

            ' In sanad1 it is the id column, not a flag, that is set to '0'.
            objDbfunctions.FunQry(" update sanad1 set id='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update daryaft2 set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update daryaft1 set falag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update nagde_vagozari_daryafty1 set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update vosol_bargashti1 set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update odat_chek_dayafti1 set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update daramad2 set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update daramad1 set falag='0' ", ClsFunction.DataType.DataTable)
            ' daramad, hazinejari and sabt each have four columns here (plain, mosavab, p_motamem
            ' and motamem), and all twelve are reset together.
            objDbfunctions.FunQry(" update budje_date set   flag_daramad='0', flag_hazinejari='0', flag_sabt='0', flag_daramad_mosavab='0', flag_hazinejari_mosavab='0', flag_sabt_mosavab='0', flag_daramad_p_motamem='0',  flag_hazinejari_p_motamem='0', flag_sabt_p_motamem='0', flag_daramad_motamem='0', flag_hazinejari_motamem='0', flag_sabt_motamem='0'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update budje_pishnahadi_hazineomrani set flag='0', flag_mosavab='0', flag_p_motamem='0', flag_motamem='0' ", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try
    End Sub


#End Region


End Class
