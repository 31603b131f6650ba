' Renumbers the vouchers (code_s in sanad1) inside the scope fixed by id_salmali, code_a, code_sh,
' code_b, code_da and code_dy, and carries the new numbers into every table that stores a voucher
' number. The click handler first refuses to run while other users have FrmFlagShow rows for the
' same scope. It then checks the six-digit limit, asks for confirmation and takes a database
' backup. Next it builds one long batch of UPDATE statements that either shifts numbers upward
' from a start value or compacts them into a gap-free sequence, and sends it through
' objDbfunctions.funNonQry. Last, it writes a row to g_karbaran and calls bar. Option Compare Text
' makes every string comparison here ignore letter case, including the host-name and company-name
' tests.
Option Compare Text

Imports System.Data.SqlClient


Partial Public Class Form_shomaregozari_asnad1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' TextBox1 gives the lowest voucher number affected and TextBox2 the amount to shift by. Both
    ''' filled selects shift mode, and an empty TextBox2 selects compact mode. An empty TextBox1
    ''' with a filled TextBox2 is refused. Every early exit comes before any backup or update, so a
    ''' refused click changes nothing. The globals code, id_salmali, code_a, code_sh, code_b,
    ''' code_da and code_dy must already hold the current user and scope, since every query below is
    ''' filtered by them.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim codes = New DataTable
        Dim i As Integer
        Dim ms As String


        ' Finds FrmFlagShow rows for FormMali in the same scope whose CodeKarbar differs from the
        ' current user's code. Rows of the current user are excluded, so only other sessions block
        ' the run.
        codes = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='FormMali'  and   CodeKarbar <>" & code & " and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "'  and  code_b='" & code_b & "' and code_da='" & code_da & "' and  code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Any matching row stops renumbering, so numbers are never changed while another user's
        ' session of the same scope is recorded as open.
        If codes.Rows.Count > 0 Then
            ms = ""
            ' Joins the trimmed names with " / ". The first row starts the string so no leading
            ' separator appears: rows named A and B give "A / B".
            For i = 0 To codes.Rows.Count - 1
                If i = 0 Then
                    ms = Trim(codes.Rows(i).Item("NameKarbar").ToString)
                Else
                    ms = ms & " / " & Trim(codes.Rows(i).Item("NameKarbar").ToString)
                End If
            Next
            ' Shows the collected names in an error box and leaves before anything is written.
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & ms & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Dim max_sanad As String = ""
        ' Reads the current highest voucher number in the scope. Val turns the returned text into
        ' a number and gives 0 when the text has no leading digits, so an empty scope passes the
        ' limit check below.
        max_sanad = Val(objDbfunctions.FunQry("select max(code_s) from sanad1 where salmali=" & id_salmali.ToString & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int32).ToString())

        ' max_sanad holds text, but adding a number to it makes VB add numerically. Example: a highest
        ' voucher of 999990 and a shift of 20 give 1000010, which is refused. In compact mode the
        ' shift box is empty, Val gives 0, and only the current maximum is tested.
        If max_sanad + Val(TextBox2.Text) > 999999 Then
            ' Leaves before the backup, so a refused shift has written nothing.
            Pmsgbox.ShowMessage(1, "شماره سند بزرگتر از 6 رقم می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Refuses a shift amount without a start number. Only two paths continue from here: both
        ' boxes filled (shift mode), or TextBox2 empty (compact mode). In compact mode an empty
        ' TextBox1 makes Val give 0, so every voucher in the scope is renumbered.
        If Trim(TextBox1.Text) = "" And Trim(TextBox2.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره سند را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub


        End If


        ' Answering No skips everything after this point: both backups, the updates, the
        ' g_karbaran entry and bar.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید شماره گذاری انجام شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            ' The first backup is taken only when samat has a row for this scope with PakupVaSanad
            ' equal to '1'. The empty Catch swallows any exception, including a failed backup, so
            ' renumbering goes on anyway.
            Try
                Dim cm1 As SqlCommand
                Dim dt3 As DataTable = New DataTable()

                Dim AddDataBase As String

                ' Only the row count of this result is used; the value read back is never
                ' examined.
                dt3 = objDbfunctions.FunQry(" select PakupVaSanad from samat where  PakupVaSanad='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                If dt3.Rows.Count > 0 Then
                    AddDataBase = ""
                    ' The target folder depends on a fixed comparison of set_data.name_shercat. A
                    ' match writes under backup_dataMali and any other name under backup_data.
                    ' Apart from the folder, all four branches build the same file name.
                    If set_data.name_shercat = "شرکت نمونه" Then
                        ' The host is taken as the part of DataSource before the first backslash
                        ' (all of it when there is none). When the host differs from this
                        ' machine's name, the file is written to a share on that host. Otherwise
                        ' it goes under set_data.buffer.
                        If ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) <> My.Computer.Name Then
                            ' The file name joins code, code_dy, id_salmali, both box texts, the
                            ' database name, the date from date_roze, and the hour, minute and
                            ' second from Form_Main_mali_a1, with backticks between the time
                            ' parts. Mid takes characters 1 to 4, 6 to 7 and 9 to 10 of date_roze,
                            ' so a value shaped YYYY/MM/DD becomes YYYY_MM_DD. Quotes in the box
                            ' texts are doubled so they stay inside the Disk='...' literal.
                            AddDataBase = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"


                        Else
                            ' The SQL Server host is this machine, so the path is rooted at
                            ' set_data.buffer instead of a UNC share.
                            AddDataBase = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"

                        End If

                    Else
                        If ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) <> My.Computer.Name Then
                            ' Share path for every other company name; it differs from the branch
                            ' above only in the backup_data folder.
                            AddDataBase = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"

                        Else
                            ' Local variant of the backup_data path, rooted at set_data.buffer.
                            AddDataBase = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"


                        End If

                    End If
                    ' The command runs on set_data.con itself, so that connection must already be
                    ' open. An exception raised here lands in the empty Catch below.
                    cm1 = New SqlCommand(AddDataBase, Fensaro.set_data.con)

                    ' ExecuteNonQuery returns only after SQL Server finishes the BACKUP statement,
                    ' so a successful file is complete before the second backup and the updates
                    ' begin.
                    cm1.ExecuteNonQuery()
                End If
            Catch ex As Exception

            End Try

            ' A second backup to the same path is attempted on every confirmed run, whether or not
            ' the samat flag was set, this time through objDbfunctions.FunQry. Any exception that
            ' reaches this Catch is also ignored, so a failed backup never stops the renumbering.
            Try
                ' Uses the same company-name and host tests as the first backup, so both attempts
                ' resolve to the same folder and file name whenever the inputs are unchanged.
                If set_data.name_shercat = "شرکت نمونه" Then
                    If ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) <> My.Computer.Name Then
                        Call objDbfunctions.FunQry("Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)
                    Else
                        ' Local variant of the backup_dataMali path.
                        Call objDbfunctions.FunQry("Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_dataMali\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)

                    End If
                Else
                    If ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) <> My.Computer.Name Then
                        ' Share variant of the backup_data path for other company names.
                        Call objDbfunctions.FunQry("Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)
                    Else
                        ' Local variant of the backup_data path.
                        Call objDbfunctions.FunQry("Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_data\Sys\ShomaregozariBakup_" + code + "_" + code_dy + "_" & id_salmali & "_" & TextBox1.Text.Trim().Replace("'", "''") & "_" & TextBox2.Text.Trim().Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" + Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'", ClsFunction.DataType.DataTable)

                    End If
                End If
            Catch ex As Exception

            End Try




            Dim dt12 As DataTable = New DataTable()
            Dim tsad_pardakhtsarbarg As Boolean = False

            ' Checks whether p_As_Pardakht_HogogMazya_sarbarg exists as a base table in the
            ' current database. The flag set here keeps that table's UPDATE out of both batches
            ' when the table is absent, because a statement naming a missing table would make the
            ' batch fail.
            dt12 = objDbfunctions.FunQry("select table_name from INFORMATION_SCHEMA.TABLES where TABLE_TYPE = 'BASE TABLE' and  table_name='p_As_Pardakht_HogogMazya_sarbarg' ", ClsFunction.DataType.DataTable)
            If dt12.Rows.Count > 0 Then
                tsad_pardakhtsarbarg = True
            End If

            ' Both boxes filled selects shift mode. The Else branch handles an empty TextBox2,
            ' since an empty TextBox1 with a filled TextBox2 was refused earlier.
            If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
                Dim zsqddl As String

                ' The batch is one string of UPDATE statements separated only by spaces, which
                ' T-SQL accepts without semicolons.
                zsqddl = ""
                ' Shift mode adds TextBox2 to every voucher number at or above TextBox1. For
                ' example, with TextBox1 at 50 and TextBox2 at 3, vouchers 48, 49, 50 and 51
                ' become 48, 49, 53 and 54, which leaves 50 to 52 free. Every statement uses the
                ' same start and amount, so numbers held in different tables stay matched.
                zsqddl = zsqddl & " update sanad1 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' Each statement in this mode tests its own column and never reads sanad1, so the
                ' order of statements in the shift batch does not change the result.
                zsqddl = zsqddl & " update sanad2 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                ' CodeSEtebar is shifted by the same rule, but the >0 test keeps rows holding 0 at
                ' 0, even when a non-numeric or zero TextBox1 makes the start value 0.
                zsqddl = zsqddl & " update sanad2 set CodeSEtebar=CodeSEtebar+" & Val(TextBox2.Text) & " where CodeSEtebar>0 and  CodeSEtebar  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update zamayem set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' When the image connection is open, zamayem in that database is shifted too. It
                ' is addressed by a database-qualified name inside the same batch, so that
                ' database must be reachable from the server that runs the batch.
                If Fensaro.set_data.conImage.State = ConnectionState.Open Then

                    zsqddl = zsqddl & " update " & Fensaro.set_data.conImage.Database & ". dbo.zamayem set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                ' daryaft1, darkhast1, Takhsis1, daramad1 and pardakht1 keep the number in a
                ' column named sanad. Apart from the column name, the filter is the same as for
                ' sanad1.
                zsqddl = zsqddl & " update daryaft1 set sanad=sanad+" & Val(TextBox2.Text) & " where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' darkhast1 and Takhsis1 are included only when SystemKh or SystemKh7 in
                ' set_narmafzar is True.
                If Fensaro.set_narmafzar.SystemKh = True Or Fensaro.set_narmafzar.SystemKh7 = True Then
                    zsqddl = zsqddl & " update darkhast1 set sanad=sanad+" & Val(TextBox2.Text) & " where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                    zsqddl = zsqddl & " update Takhsis1 set sanad=sanad+" & Val(TextBox2.Text) & " where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                ' As with CodeSEtebar, daramad1 rows whose sanad is 0 are left unchanged.
                zsqddl = zsqddl & " update daramad1 set sanad=sanad+" & Val(TextBox2.Text) & " where sanad>0 and  sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update nagde_vagozari_daryafty1 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update vosol_bargashti1 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update odat_chek_dayafti1 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' SoratAglam1, DaramadTax1 and P_SanadPardakhtMaliyat keep the number in IdSanad.
                ' SoratAglam2 and DaramadTax2 keep it in code_ssanad. All of them use the same
                ' start and amount.
                zsqddl = zsqddl & " update SoratAglam1 set IdSanad=IdSanad+" & Val(TextBox2.Text) & " where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update SoratAglam2 set code_ssanad=code_ssanad+" & Val(TextBox2.Text) & " where code_ssanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update DaramadTax1 set IdSanad=IdSanad+" & Val(TextBox2.Text) & " where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                zsqddl = zsqddl & " update DaramadTax2 set code_ssanad=code_ssanad+" & Val(TextBox2.Text) & " where code_ssanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' sanad2markazhazine and sanadmadarekpayvast use code_s with the full scope
                ' filter, the same as sanad1.
                zsqddl = zsqddl & " update sanad2markazhazine set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update sanadmadarekpayvast set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' The p_As_Pardakht tables keep the number in sh_sanad.
                zsqddl = zsqddl & " update p_As_Pardakht_alalhasab set sh_sanad=sh_sanad+" & Val(TextBox2.Text) & " where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                zsqddl = zsqddl & " update p_As_Pardakht_Hogog_sarbarg set sh_sanad=sh_sanad+" & Val(TextBox2.Text) & " where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                ' Added only when the existence check above found the table.
                If tsad_pardakhtsarbarg Then
                    zsqddl = zsqddl & " update p_As_Pardakht_HogogMazya_sarbarg set sh_sanad=sh_sanad+" & Val(TextBox2.Text) & " where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                zsqddl = zsqddl & " update P_SanadPardakhtMaliyat set IdSanad=IdSanad+" & Val(TextBox2.Text) & " where IdSanad>= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' pardakht1 and PardakhtAmaliyat1 are updated only when set_narmafzar.payrol is
                ' True.
                If set_narmafzar.payrol = True Then
                    zsqddl = zsqddl & " update pardakht1 set sanad=sanad+" & Val(TextBox2.Text) & " where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    zsqddl = zsqddl & " update PardakhtAmaliyat1 set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                ' daramadIRSabt is filtered only by salmali and code_dy. Its rows are shifted
                ' under every code_a, code_sh, code_b and code_da value that shares those two.
                zsqddl = zsqddl & " update daramadIRSabt set code_s=code_s+" & Val(TextBox2.Text) & " where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'  and code_dy='" & code_dy & "'"

                ' All updates go to the server as one batch in a single command. A transaction
                ' wraps it, so statements that ran before a failing one are rolled back. The
                ' backups above are a further way back.
                If Not objDbfunctions.funNonQry(zsqddl) Then
                    ' The exception detail is discarded and only a generic failure message is
                    ' shown. Updates that had already run are rolled back.
                    Pmsgbox.ShowMessage(1, "شماره گذاری سند انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Else

                ' Compact mode gives each number at or above TextBox1 a new value: one plus the
                ' count of sanad1 vouchers in the scope with a smaller number. This closes the
                ' gaps. The dependent tables are updated first and sanad1 last, because every
                ' subquery counts against the current sanad1 numbers. Renumbering sanad1 earlier
                ' would make the later counts use the new numbers.
                Dim zsqddl As String
                zsqddl = ""
                ' For example, sanad1 holds 1, 2, 5 and 9 and TextBox1 is 3. A zamayem row holding
                ' 5 finds two smaller vouchers and becomes 3, and one holding 9 finds three and
                ' becomes 4. Rows below 3 are not touched. A value that is not in sanad1, such as
                ' 7, also finds three and becomes 4.
                zsqddl = zsqddl & " update zamayem set code_s=(select count(code_s)+1 from sanad1  where code_s  <zamayem.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                If Fensaro.set_data.conImage.State = ConnectionState.Open Then
                    ' Same rule for the image database's zamayem. The fully qualified name in the
                    ' correlation makes the subquery compare against that table's row while it
                    ' counts sanad1 in the current database.
                    zsqddl = zsqddl & " update " & Fensaro.set_data.conImage.Database & ". dbo.zamayem set code_s=(select count(code_s)+1 from sanad1  where code_s  <" & Fensaro.set_data.conImage.Database & ".dbo.zamayem.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                ' sanad2 rows are mapped with the same count, so a line that held 9 in the example
                ' above ends with 4, matching its voucher.
                zsqddl = zsqddl & " update sanad2 set code_s=(select count(code_s)+1 from sanad1  where code_s  <sanad2.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                ' CodeSEtebar is ranked against sanad1.code_s by the same count. Values of 0 are
                ' kept, as in shift mode.
                zsqddl = zsqddl & " update sanad2 set CodeSEtebar=(select count(code_s)+1 from sanad1  where code_s  <sanad2.CodeSEtebar and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where  CodeSEtebar>0 and  CodeSEtebar  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' The sanad-column tables use the same count against sanad1, correlated on their
                ' own sanad value.
                zsqddl = zsqddl & " update daryaft1 set sanad=(select count(code_s)+1 from sanad1  where code_s  <daryaft1.sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                If Fensaro.set_narmafzar.SystemKh = True Or Fensaro.set_narmafzar.SystemKh7 = True Then
                    ' Included only under the same SystemKh or SystemKh7 condition as in shift
                    ' mode.
                    zsqddl = zsqddl & " update darkhast1 set sanad=(select count(code_s)+1 from sanad1  where code_s  <darkhast1.sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                    zsqddl = zsqddl & " update Takhsis1 set sanad=(select count(code_s)+1 from sanad1  where code_s  <Takhsis1.sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                ' daramad1 rows with sanad 0 are skipped, so they do not receive rank 1.
                zsqddl = zsqddl & " update daramad1 set sanad=(select count(code_s)+1 from sanad1  where code_s  <daramad1.sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where  sanad>0 and  sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update nagde_vagozari_daryafty1 set code_s=(select count(code_s)+1 from sanad1  where code_s  <nagde_vagozari_daryafty1.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update vosol_bargashti1 set code_s=(select count(code_s)+1 from sanad1  where code_s  <vosol_bargashti1.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update odat_chek_dayafti1 set code_s=(select count(code_s)+1 from sanad1  where code_s  <odat_chek_dayafti1.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' IdSanad and code_ssanad are ranked against sanad1.code_s in the same way as
                ' code_s.
                zsqddl = zsqddl & " update SoratAglam1 set IdSanad=(select count(code_s)+1 from sanad1  where code_s  <SoratAglam1.IdSanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update SoratAglam2 set code_ssanad=(select count(code_s)+1 from sanad1  where code_s  <SoratAglam2.code_ssanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_ssanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update DaramadTax1 set IdSanad=(select count(code_s)+1 from sanad1  where code_s  <DaramadTax1.IdSanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                zsqddl = zsqddl & " update DaramadTax2 set code_ssanad=(select count(code_s)+1 from sanad1  where code_s  <DaramadTax2.code_ssanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_ssanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update sanadmadarekpayvast set code_s=(select count(code_s)+1 from sanad1  where code_s  <sanadmadarekpayvast.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update sanad2markazhazine set code_s=(select count(code_s)+1 from sanad1  where code_s  <sanad2markazhazine.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                zsqddl = zsqddl & " update p_As_Pardakht_alalhasab set sh_sanad=(select count(code_s)+1 from sanad1  where code_s  <p_As_Pardakht_alalhasab.sh_sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                ' Here the subquery aliases sanad1 as a. The unqualified columns inside still
                ' resolve to sanad1 and the outer table is named in full, so the result matches
                ' the statements without an alias.
                zsqddl = zsqddl & " update p_As_Pardakht_Hogog_sarbarg set sh_sanad=(select count(code_s)+1 from sanad1 as a  where code_s  <p_As_Pardakht_Hogog_sarbarg.sh_sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                If tsad_pardakhtsarbarg Then
                    ' Added only when the table was found by the existence check.
                    zsqddl = zsqddl & " update p_As_Pardakht_HogogMazya_sarbarg set sh_sanad=(select count(code_s)+1 from sanad1 as a  where code_s  <p_As_Pardakht_HogogMazya_sarbarg.sh_sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                If set_narmafzar.payrol = True Then

                    ' Included only when set_narmafzar.payrol is True, as in shift mode.
                    zsqddl = zsqddl & " update pardakht1 set sanad=(select count(code_s)+1 from sanad1  where   code_s  <pardakht1.sanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                    zsqddl = zsqddl & " update PardakhtAmaliyat1 set code_s=(select count(code_s)+1 from sanad1  where code_s  <PardakhtAmaliyat1.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                End If

                zsqddl = zsqddl & " update P_SanadPardakhtMaliyat set IdSanad=(select count(code_s)+1 from sanad1  where code_s  <P_SanadPardakhtMaliyat.IdSanad and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' As in shift mode, daramadIRSabt is scoped only by salmali and code_dy, and so is
                ' its count. Vouchers of every code_a, code_sh, code_b and code_da combination
                ' that share those two are counted, so its ranks can differ from those in the
                ' other tables.
                zsqddl = zsqddl & " update daramadIRSabt set code_s=(select count(code_s)+1 from sanad1  where code_s  <daramadIRSabt.code_s and salmali='" & id_salmali.ToString & "'  and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "'  and code_dy='" & code_dy & "'"

                ' sanad1 itself is renumbered last. The alias a separates the counted rows from
                ' the row being updated. SQL Server computes every new value of one UPDATE from
                ' the rows as they stood before that statement, so numbers set earlier in this
                ' statement do not change later counts. With 1, 2, 5, 9 and start 3 the result is
                ' 1, 2, 3, 4. Two vouchers that share a number count the same smaller rows and end
                ' with the same new number.
                zsqddl = zsqddl & " update sanad1 set code_s=(select count(code_s)+1 from sanad1 as a  where code_s  <sanad1.code_s and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                ' funNonQry reports failure by returning False. The log entry and bar below still
                ' run afterwards.
                If Not objDbfunctions.funNonQry(zsqddl) Then
                    ' As in shift mode, statements that ran before the error are rolled back.
                    Pmsgbox.ShowMessage(1, "شماره گذاری سند انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If


            End If


            ' Records the renumbering in g_karbaran with the current user's code and name,
            ' TextBox1 as a number in sh_m_as, TextBox2's text in date_m_as, date_roze, and the
            ' time shown in Form_Main_mali_a1.ToolStripTextBox2. It runs in both modes, even when
            ' funNonQry returned False, and its own result is not checked. Quotes in the texts are
            ' doubled to keep them inside the SQL literals.
            Call objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(code) & " , '" & Trim(name_karbar).Replace("'", "''") & "' , 'سند' , " & Val(TextBox1.Text) & " , '" & Trim(TextBox2.Text).Replace("'", "''") & "' , 'شماره گذاری مجدد' , '" & date_roze & "' , '" & Trim(Form_Main_mali_a1.ToolStripTextBox2.Text).Replace("'", "''") & "',''," & id_salmali & ", '" & code_a & "', '" & code_sh & "', '" & code_b & "', '" & code_da & "', '" & code_dy & "' ) ")

            ' Called last on every confirmed run, after the log row, whichever mode ran and
            ' whether or not the batch succeeded.
            Call bar()


        End If
    End Sub

End Class
