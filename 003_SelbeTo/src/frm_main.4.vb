' Main form logic for startup data loading, the status-bar clock and database backups. On Shown,
' unless GogareshJameMostagel is set, the form switches input to Persian and rebuilds several
' lookup tables by copying rows from the database named in set_data.databaseName and from
' CalriRoRADSys. Each Timer1 tick reads the server's time into the form-level info, m and s
' fields. bak and BakD later reuse those fields to stamp the default backup file name. Backups run
' in a fixed order: validate id_shercat, look up its database_name in shercat, ask for a path,
' then issue a full or differential BACKUP DATABASE.
Imports System.Globalization
Imports System.Windows.Forms.InputLanguage
Imports Fensaro.FrmMessage
Imports System.Data.SqlClient
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub Frm_main_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        IdDeh = "0"
        ' Any exception while reading or assigning date_roze is swallowed, and the label keeps its
        ' previous text.
        Try
            ToolStripStatusLabel13.Text = Fensaro.set_data.date_roze
        Catch ex As Exception

        End Try
        ToolStripStatusLabel17.Text = "کاربر : " & Fensaro.set_data.name_karbar

        ' When GogareshJameMostagel is True, the empty branch skips the whole language and table
        ' initialization.
        If GogareshJameMostagel Then

        Else

            Dim ci As New CultureInfo("fa-ir")
            CurrentInputLanguage = FromCulture(ci)
            ' id_salmali starts at 1 and is replaced by max(code) from sal_mali on the first timer
            ' tick that finds the label empty.
            set_data.id_salmali = 1


            ' One batch empties all five tables before they are refilled. The "insert ... select
            ' *" lines that follow rely on each target having the same column order as its source.
            ' The source for Ostan is named astan.
            objDbfunctions.FunQry_Sys(" delete from Ostan  delete from shahrastan   delete from bakhsh   delete from dahastan   delete from dehyari     ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys(" insert into Ostan select * from  " & Fensaro.set_data.databaseName & ".dbo.astan", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys("  insert into shahrastan select * from  " & Fensaro.set_data.databaseName & ".dbo.shahrastan", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys("  insert into bakhsh select * from  " & Fensaro.set_data.databaseName & ".dbo.bakhsh", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys("  insert into dahastan select * from  " & Fensaro.set_data.databaseName & ".dbo.dahastan", ClsFunction.DataType.DataTable)
            ' Only dehyari rows with sabt=1 are copied. The columns are listed explicitly and end
            ' with constant zeros for E1 and the four Sabt columns.
            objDbfunctions.FunQry_Sys("   insert into dehyari select code_a, code_sh, code_b, code_da, code_dy, name_dy, code_posty, tel, fax, adress, arm, codeing_p, sabt, 0 as E1,0 as  SabtOs, 0 as SabtSh,0 as  SabtBa,0 as  SabtDa, 0 as SabtDy   from  " & Fensaro.set_data.databaseName & ".dbo.dehyari where sabt=1 ", ClsFunction.DataType.DataTable)

            ' AllDeh and DehAllE are cleared and refilled through FunQry, not the FunQry_Sys used
            ' for the tables above.
            objDbfunctions.FunQry(" delete from AllDeh ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete from DehAllE  ", ClsFunction.DataType.DataTable)


            ' Id joins the five trimmed codes, so code_a "1", code_sh "02", code_b "3", code_da
            ' "04" and code_dy "005" give "102304005". The contact columns are filled with fixed
            ' placeholders ('0', '' or null).
            objDbfunctions.FunQry("    insert into AllDeh SELECT        1 AS IdKashvar, code_a as IdOstan, code_sh as IdShahrstan, code_b as IdBakhsh, code_da as IdDehstan, name_a as Ostan, name_sh as Shahrstan, name_b as Bakhsh, name_da as Dehestan, name_dy as Abadi, LTRIM(RTRIM(code_a)) + LTRIM(RTRIM(code_sh)) + LTRIM(RTRIM(code_b)) + LTRIM(RTRIM(code_da))     + LTRIM(RTRIM(code_dy)) AS Id, code_dy as CodeDy, code_a AS code_a, code_sh AS code_sh, code_b AS code_b, code_da AS code_da, code_dy AS code_dy, name_dy AS name_dy,'0'  as code_posty, '0' as  tel,'0' as  fax,'' as  adress,null as arm, '' as codeing_p,    '0' as      sabt FROM            CalriRoRADSys.dbo.dehyarishow  ", ClsFunction.DataType.DataTable)
            ' DehAllE is built from AllDeh, so it must run after the AllDeh insert.
            objDbfunctions.FunQry("  insert into DehAllE SELECT        IdKashvar, code_a, code_sh, code_b, code_da, Ostan as name_a, Shahrstan as  name_sh, Bakhsh as name_b, Dehestan as name_da,  Abadi as name_dy, code_dy  FROM            AllDeh ", ClsFunction.DataType.DataTable)


        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The clock shows the time from set_data.ServerName, not the local machine. The result
        ' stays in info for later use in backup file names.
        info = ClassGetDateServer.GetNetRemoteTOD(set_data.ServerName)

        ' Concatenating 0 pads to two digits: 7 becomes "07" and 42 stays "42". The hour is never
        ' padded, so the label reads e.g. 9:05:07.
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

        Try
            ToolStripStatusLabel13.Text = Fensaro.set_data.date_roze
        Catch ex As Exception

        End Try
        ToolStripStatusLabel17.Text = "کاربر : " & Fensaro.set_data.name_karbar

        ToolStripStatusLabel15.Text = info.Hour & ":" & m & ":" & s

        ' sal_mali is queried only while the label is empty. After that, each tick just redisplays
        ' set_data.id_salmali, so a change made elsewhere shows up on the next tick.
        If ToolStripStatusLabel19.Text.Trim = "" Then

            Dim dt_salmali As New DataTable

            dt_salmali = objDbfunctions.FunQry("   SELECT max( code )  FROM sal_mali     ", ClsFunction.DataType.DataTable)

            If dt_salmali.Rows.Count > 0 Then

                ToolStripStatusLabel19.Text = "سال مالی :" & Trim(dt_salmali.Rows(0).Item(0).ToString)

                set_data.id_salmali = Trim(dt_salmali.Rows(0).Item(0).ToString)

            End If

        Else

            ToolStripStatusLabel19.Text = "سال مالی :" & set_data.id_salmali

        End If

    End Sub

    ''' <summary>
    ''' Assumes bak has already confirmed the shercat row exists and that SaveFileDialog1.FileName
    ''' holds the chosen path. Doubling "]" keeps the name a single bracketed identifier, and
    ''' doubling "'" keeps the path one string literal. SQL Server resolves the Disk path on the
    ''' server machine.
    ''' </summary>
    Sub Bakup()

        Dim dt_shercat As New DataTable

        dt_shercat = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("Backup Database [" & Trim(dt_shercat.Rows(0).Item(0).ToString).Replace("]", "]]") & "] to Disk='" & SaveFileDialog1.FileName.Replace("'", "''") & "'", ClsFunction.DataType.DataTable)

    End Sub


    Private Sub bak()
        ' An id_shercat of 0 means no company is selected, so no query or dialog is attempted.
        If id_shercat = 0 Then
            ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dt_shercat As New DataTable

        dt_shercat = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

        If dt_shercat.Rows.Count < 1 Then
            ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try

            ' The dialog opens in the backup_data folder under Frm_vorod.buffer.
            SaveFileDialog1.InitialDirectory = Frm_vorod.buffer & "\backup_data"
            With SaveFileDialog1
                .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "تهیه نسخه پشتیبان"
            End With

            ' The Mid calls expect date_sh laid out as four year digits, a separator, two month
            ' digits, a separator and two day digits. Positions 1–4, 6–7 and 9–10 are joined with
            ' underscores.
            Dim date_sh As String = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)

            ' With hour 9, m "05" and s "07", the name ends "-9`05`07". Backticks stand in for
            ' colons, which Windows file names cannot contain. The time values come from the last
            ' Timer1 tick.
            Dim str As String = "FullBakup_" & Trim(dt_shercat.Rows(0).Item(0).ToString) & "_" & Mid(date_sh, 1, 4) & "_" & Mid(date_sh, 6, 2) & "_" & Mid(date_sh, 9, 2) & "-" & info.Hour & "`" & m & "`" & s

            SaveFileDialog1.FileName = str
            ' Cancelling the dialog ends the method without a backup.
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then Bakup()

        Catch ex As Exception
            ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click

        bak()

    End Sub
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click

        Frm_Restore.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        ' Disposing the default instance after it closes means the next menu click gets a freshly
        ' built form.
        Frm_takheir_ramze_karbar.ShowDialog()
        Frm_takheir_ramze_karbar.Dispose()

    End Sub

    ''' <summary>
    ''' Same as Bakup except WITH DIFFERENTIAL, which SQL Server accepts only if the database
    ''' already has a full backup.
    ''' </summary>
    Sub BakupD()

        Dim dt_shercat As New DataTable

        dt_shercat = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("Backup Database [" & Trim(dt_shercat.Rows(0).Item(0).ToString).Replace("]", "]]") & "] to Disk='" & SaveFileDialog1.FileName.Replace("'", "''") & "'  WITH  DIFFERENTIAL ", ClsFunction.DataType.DataTable)

    End Sub
    ''' <summary>
    ''' Same checks and dialog as bak; only the "DifferentialBakup_" name prefix and the final call
    ''' to BakupD differ.
    ''' </summary>
    Private Sub BakD()

        If id_shercat = 0 Then
            ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dt_shercat As New DataTable

        dt_shercat = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)


        If dt_shercat.Rows.Count < 1 Then
            ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try

            SaveFileDialog1.InitialDirectory = Frm_vorod.buffer & "\backup_data"
            With SaveFileDialog1
                .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "تهیه نسخه پشتیبان"
            End With

            Dim date_sh As String = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)

            Dim str As String = "DifferentialBakup_" & Trim(dt_shercat.Rows(0).Item(0).ToString) & "_" & Mid(date_sh, 1, 4) & "_" & Mid(date_sh, 6, 2) & "_" & Mid(date_sh, 9, 2) & "-" & info.Hour & "`" & m & "`" & s

            SaveFileDialog1.FileName = str
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then BakupD()

        Catch ex As Exception
            ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    Private Sub تهیهنسخهپشتیبانجزئیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تهیهنسخهپشتیبانجزئیToolStripMenuItem.Click

        BakD()

    End Sub

    ''' <summary>
    ''' For each id from 2 to 1000, this reads the sanad1 and sanad2 rows whose code_s is '1' and
    ''' writes them back with code_s replaced by id. That makes 999 copies of document 1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dt As New DataTable

        For id As Integer = 2 To 1000
            dt = objDbfunctions.FunQry("SELECT        salmali, " & id.ToString & " as code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, code_a, code_sh, code_b, code_da, code_dy  FROM            sanad1 where code_s='1'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                ' Without column mappings, SqlBulkCopy matches columns by position, so the SELECT
                ' list must follow the column order of sanad1.
                Using bc As New SqlBulkCopy(set_data.con)


                    bc.DestinationTableName = "sanad1"
                    Try

                        bc.WriteToServer(dt)


                    Catch ex As Exception
                        ' A failed batch is only written to the console, and the loop moves on to
                        ' the next id.
                        Console.WriteLine(ex.Message)
                    Finally

                    End Try
                End Using

            End If


            ' Same copy for the article rows in sanad2; its SELECT list also has to follow
            ' sanad2's column order.
            dt = objDbfunctions.FunQry("SELECT        salmali, " & id.ToString & " as code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md,   code_td, vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d FROM           sanad2  where code_s='1'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bc As New SqlBulkCopy(set_data.con)


                    bc.DestinationTableName = "sanad2"
                    Try

                        bc.WriteToServer(dt)


                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                    Finally

                    End Try
                End Using

            End If

        Next
        ' Shown after all iterations, whether or not any batch failed.
        MessageBox.Show("Ok")
    End Sub

End Class
