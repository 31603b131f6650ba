' Renumbers the accounting documents of one scope (fiscal year set_data.id_salmali plus code_a,
' code_sh, code_b, code_da and code_dy) so their numbers run without gaps in date_s order.
' Numbering starts at the value in TextBox1, or at 1 when that box is empty or zero. ShomreDate
' refuses to run while another user has the FormMali form open for the same scope, then asks for
' confirmation and, when the samat flag calls for it, writes a database backup. The renumbering
' runs in two batched passes of UPDATE statements. Pass one moves each affected number in sanad1
' and in every table that stores a document number to a temporary value above the current maximum.
' Pass two turns each temporary value into its final number by counting the sanad1 rows below it,
' and the two passes share one transaction that is committed only after pass two.
Option Compare Text

Imports calriro.modPublic
Imports Fensaro
Imports Fensaro.clsenum
Imports calriro.set_data
Imports calriro.Pmsgbox

Partial Public Class Form_shomaregozari_asnad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole renumbering in one call, from the lock check to the final bar() call. It
    ''' works on values not declared in this method: code, code_a, code_sh, code_b, code_da and
    ''' code_dy, together with set_data.id_salmali. These must describe the intended scope before
    ''' the call. Nearly every query below filters on this same set. The exception is daramadIRSabt,
    ''' which is filtered on salmali and code_dy only.
    ''' </summary>
    Sub ShomreDate()
        Dim sh As String = ""
        Dim d_ca As New DataTable
        ' Looks in FrmFlagShow, through the FunQry_sys helper rather than FunQry, for rows left by
        ' any user other than the current one (CodeKarbar differs from code) who has FormMali open
        ' for exactly this scope.
        d_ca = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='FormMali'  and   CodeKarbar <>" & code & " and  salmali='" & set_data.id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "'  and  code_b='" & code_b & "'  and code_da='" & code_da & "' and  code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If d_ca.Rows.Count > 0 Then
            For i As Integer = 0 To d_ca.Rows.Count - 1
                ' Builds one display string from all matching users, joined with " / ". For
                ' example, rows for users A and B give "A / B". Surrounding spaces are trimmed
                ' from each name.
                If i = 0 Then sh = Trim(d_ca.Rows(i)("NameKarbar").ToString) Else sh = sh & " / " & Trim(d_ca.Rows(i)("NameKarbar").ToString)
            Next
            ' When anyone else holds the form, their names appear in an error box. The method then
            ' returns before reading sanad1, asking for confirmation or writing anything.
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & sh & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If


        ' rzero stays empty unless a positive start value is given, in which case every later max
        ' and select on sanad1 is limited to that range.
        Dim rzero As String = ""
        ' Val reads the leading number of the text, so an empty, non-numeric or zero box gives 0.
        ' That leaves rzero empty and renumbers the whole scope. A negative value also leaves
        ' rzero empty.
        If Val(TextBox1.Text) > 0 Then rzero = " code_s>='" & Val(TextBox1.Text) & "' and "
        Dim saDa As New SqlClient.SqlDataAdapter()
        Dim saDs As New DataSet()
        saDa.SelectCommand = New SqlClient.SqlCommand()
        saDa.SelectCommand.Connection = ClsFunction.setcon()
        ' The ORDER BY date_s fixes the new sequence: the i-th row returned gets the i-th number
        ' in both passes. Rows with equal date_s come back in an order this ORDER BY does not pin
        ' down.
        saDa.SelectCommand.CommandText = "SELECT code_s  FROM sanad1 where " & rzero & "  salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by date_s   "
        saDa.SelectCommand.CommandType = CommandType.Text
        ' Only code_s is read. The result table is named anbar and is read back under that name
        ' throughout the method.
        saDa.Fill(saDs, "anbar")


        ' Confirmation comes after the select but before any backup or update, so answering No
        ' leaves the database untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید شماره گذاری انجام شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        sh = ""
        ' With no documents in range nothing else happens apart from releasing saDs, even though
        ' the user agreed to renumber.
        If saDs.Tables("anbar").Rows.Count > 0 Then
            Try
                Dim d_ss As New DataTable
                ' The backup is written only when a samat row for this scope has PakupVaSanad set
                ' to '1'. Any exception from this lookup, from building the statement or from
                ' running the BACKUP is swallowed by the Catch below. In that case renumbering
                ' continues without a backup.
                d_ss = objDbfunctions.FunQry(" select PakupVaSanad from samat where  PakupVaSanad='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If d_ss.Rows.Count > 0 Then

                    ' sh is reused here to hold the BACKUP statement. It is cleared again before
                    ' pass one builds its batch into it.
                    sh = ""
                    ' When set_data.name_shercat equals the one name tested here, backups go under
                    ' backup_dataMali; otherwise they go under backup_data. Option Compare Text
                    ' makes this test and the host-name comparisons below case-insensitive.
                    If set_data.name_shercat = "شهرداری صوفیان" Then
                        ' DataSource is read as server\instance, and the part before the backslash
                        ' is compared with this machine's name. On another machine the path must
                        ' be a UNC share on the server, because BACKUP writes to the server's
                        ' disk. On the same machine, set_data.buffer is used as the local folder.
                        ' With no backslash the whole DataSource is the server's name.
                        If Not ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) = My.Computer.Name Then

                            ' The file name packs several values together. It includes
                            ' set_data.code, set_data.code_dy, id_salmali and the raw TextBox1 and
                            ' TextBox2 text, with single quotes doubled so they cannot close the
                            ' Disk literal. It also includes the database name, characters 1–4,
                            ' 6–7 and 9–10 of set_data.date_roze, and the Hour, m and s values of
                            ' Form_Main_mali_a1 separated by backticks. For a date_roze laid out
                            ' as yyyy/mm/dd, the date part becomes yyyy_mm_dd. TextBox2 is used
                            ' only here.
                            sh = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_dataMali\Sys\ShomaregozariBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"

                        Else
                            ' Identical to the remote form above except for its root,
                            ' set_data.buffer, in place of the server share.
                            sh = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_dataMali\Sys\ShomaregozariBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"

                        End If
                    Else
                        ' The same remote and local choice again, with backup_data in place of
                        ' backup_dataMali and otherwise the same file name.
                        If Not ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) = My.Computer.Name Then

                            sh = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_data\Sys\ShomaregozariBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"

                        Else
                            sh = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_data\Sys\ShomaregozariBakup_" & set_data.code & "_" & set_data.code_dy & "_" & set_data.id_salmali & "_" & TextBox1.Text.Trim.Replace("'", "''") & "_" & TextBox2.Text.Trim.Replace("'", "''") & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"

                        End If
                    End If


                    ' The backup runs on the shared Fensaro connection, not on a fresh one from
                    ' ClsFunction.setcon.
                    Dim sqlku As New SqlClient.SqlCommand(sh, Fensaro.set_data.con)
                    ' No CommandTimeout is set on this command, so the library default applies.
                    ' Renumbering starts only after the backup has returned or failed.
                    sqlku.ExecuteNonQuery()
                End If

            Catch ex As Exception
            End Try

            ' acount stays 1 if the max query below throws, so pass-one numbers then begin at 2
            ' plus the start value.
            Dim acount As Double = 1

            Dim d_num As New DataTable
            ' Takes the highest number among the same rows selected above, so every temporary
            ' number in pass one lies above every number those rows hold now. For example,
            ' documents numbered 1 to 50 with an empty start box give a maximum of 50.
            d_num = objDbfunctions.FunQry("select max(code_s) from sanad1 where " & rzero & "  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Try

                ' A NULL maximum becomes an empty string, which Val reads as 0, so acount becomes
                ' 1.
                acount = Val(d_num.Rows(0)(0).ToString) + 1
            Catch ex As Exception
            End Try

            ' sh is emptied so that pass one's batch does not start with the backup statement.
            sh = ""

            ' stat is filled only just before pass two, where it sets the first final number.
            Dim stat As String = ""

            Dim d_sa As New DataTable
            Dim is_h_y As Boolean = False
            ' The p_As_Pardakht_HogogMazya_sarbarg updates are added in both passes only when
            ' INFORMATION_SCHEMA shows that table exists. A statement naming a missing table would
            ' make the whole batch fail and roll back.
            d_sa = objDbfunctions.FunQry("select table_name from INFORMATION_SCHEMA.TABLES where TABLE_TYPE = 'BASE TABLE' and  table_name='p_As_Pardakht_HogogMazya_sarbarg' ", ClsFunction.DataType.DataTable)
            If d_sa.Rows.Count > 0 Then is_h_y = True
            ' Pass one gives row i, in date order, the temporary number i + 1 + acount + start.
            ' With start 0 and a maximum of 50, acount is 51 and rows 0, 1, 2 become 52, 53, 54.
            ' Every temporary number exceeds every old number in range. So no update can land on a
            ' number that a later row still has to be matched by.
            For i As Integer = 0 To saDs.Tables("anbar").Rows.Count - 1
                ' An exception while building one row's statements skips only that row's text; the
                ' loop carries on with the next row.
                Try

                    '-----------------------------------------------zamayem-------------------------------------------------------
                    sh += " update sanad1 set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    ' Each table is matched on the old number plus the scope, so headers (sanad1),
                    ' lines (sanad2) and every linked table move together. If two sanad1 rows
                    ' share an old number, the first matching iteration moves both, and later
                    ' iterations match nothing.
                    sh += " update sanad2 set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    ' sanad2 also holds a document number in CodeSEtebar. The CodeSEtebar>0 test
                    ' keeps rows where it is 0 out of the renumbering.
                    sh += " update sanad2 set CodeSEtebar='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where  CodeSEtebar>0 and  CodeSEtebar='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                    ' zamayem's number moves in step with sanad1, because pass two recounts it
                    ' against the same temporary values.
                    sh += " update zamayem set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    If Fensaro.set_data.conImage.State = Data.ConnectionState.Open Then
                        ' When the image connection is open, the zamayem table in that database is
                        ' updated as well. It is addressed by a three-part name built from
                        ' conImage.Database and sent inside the same batch and transaction as the
                        ' rest.
                        sh += " update " & Fensaro.set_data.conImage.Database & ". dbo.zamayem set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    End If

                    '-----------------------------------------------daryaft1-------------------------------------------------------
                    sh += " update daryaft1 set sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    ' darkhast1 and Takhsis1 are renumbered only when SystemKh or SystemKh7 is
                    ' set. The same test gates them in pass two, so both passes touch the same set
                    ' of tables.
                    If Fensaro.set_narmafzar.SystemKh = True Or Fensaro.set_narmafzar.SystemKh7 = True Then
                        sh += " update darkhast1 set sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                        sh += " update Takhsis1 set sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    End If
                    ' daramad1 rows whose sanad is 0 are left out, in this pass and in the
                    ' matching statement of pass two.
                    sh += " update daramad1 set sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where  sanad>0 and sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update nagde_vagozari_daryafty1 set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update vosol_bargashti1 set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update odat_chek_dayafti1 set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    ' SoratAglam1 and DaramadTax1 keep the document number under IdSanad;
                    ' SoratAglam2 and DaramadTax2 keep it under code_ssanad.
                    sh += " update SoratAglam1 set IdSanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where IdSanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update SoratAglam2 set code_ssanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_ssanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update DaramadTax1 set IdSanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where IdSanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update DaramadTax2 set code_ssanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_ssanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update sanad2markazhazine set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update sanadmadarekpayvast set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update p_As_Pardakht_alalhasab set sh_sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where sh_sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update p_As_Pardakht_Hogog_sarbarg set sh_sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where sh_sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    If is_h_y Then sh += " update p_As_Pardakht_HogogMazya_sarbarg set sh_sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where sh_sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    sh += " update P_SanadPardakhtMaliyat set IdSanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where IdSanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    ' This table is matched on salmali and code_dy only, so rows of every code_a,
                    ' code_sh, code_b and code_da under that code_dy are matched.
                    sh += " update daramadIRSabt set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_dy='" & code_dy & "'"
                    ' pardakht1 and PardakhtAmaliyat1 join both passes only when the payrol flag
                    ' is set.
                    If set_narmafzar.payrol = True Then
                        sh += " update pardakht1 set sanad='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where sanad='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                        sh += " update PardakhtAmaliyat1 set code_s='" & (i + 1 + acount + Val(TextBox1.Text)) & "' where code_s='" & Trim(saDs.Tables("anbar").Rows(i)(0).ToString) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                    End If
                Catch ex As Exception
                End Try
            Next

            '------------------------------------------------------------------------------------
            Dim sqlCmd2 As New SqlClient.SqlCommand()
            With sqlCmd2
                ' Pass one runs on a connection from ClsFunction.setcon, not on the shared Fensaro
                ' connection used for the backup.
                .Connection = ClsFunction.setcon()
                ' CommandTimeout is in seconds, so 100000 lets a large batch run for more than a
                ' day before it times out.
                .CommandTimeout = 100000
                .CommandType = CommandType.Text
                ' The whole pass-one text is sent as one batch, so all its UPDATEs travel in a
                ' single round trip.
                .CommandText = sh

            End With
            ' tr starts as Nothing so the Catch can tell whether BeginTransaction was reached
            ' before trying to roll back.
            Dim tr As SqlClient.SqlTransaction = Nothing
            Try

                ' Both passes run in one transaction, so a failure in either leaves every number
                ' as it was.
                tr = sqlCmd2.Connection.BeginTransaction()
                sqlCmd2.Transaction = tr
                ' There is no commit here. Pass one's changes stay pending until pass two has run.
                sqlCmd2.ExecuteNonQuery()

            Catch ex As Exception
                If tr IsNot Nothing Then
                    Try
                        ' A failing rollback is ignored so that the error message below is still
                        ' shown.
                        tr.Rollback()
                    Catch
                    End Try
                End If
                Pmsgbox.ShowMessage(1, "شماره گذاری سند انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaving here skips pass two. The rollback has put the earlier numbers back.
                Exit Sub
            End Try

            ' sh is emptied again and then refilled with pass two's batch.
            sh = ""

            ' stat sets the first final number. With start 0 it is count+1, so the earliest row
            ' gets 1. With start 10 it is count+10, so the earliest moved row gets exactly 10.
            ' Rows below 10 were never touched by pass one and keep their numbers.
            If Val(TextBox1.Text) = 0 Then
                stat = "count(code_s)+1+" & Val(TextBox1.Text) & ""
            Else
                stat = "count(code_s)+" & Val(TextBox1.Text) & ""
            End If

            ' Pass two gives each row numbered at or above the start a new number. That number is
            ' the count of sanad1 rows in scope numbered from the start up to, but not including,
            ' its own, plus the offset in stat. Continuing the example, temporary numbers 52, 53,
            ' 54 see 0, 1, 2 lower rows and become 1, 2, 3. Inside the subquery the bare code_s
            ' belongs to sanad1, and zamayem.code_s ties the count to the outer row.
            sh += " update zamayem set code_s=(select " & stat & " from sanad1  where code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <zamayem.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            If Fensaro.set_data.conImage.State = Data.ConnectionState.Open Then
                sh += " update " & Fensaro.set_data.conImage.Database & ". dbo.zamayem set code_s=(select " & stat & " from sanad1  where code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <zamayem.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            End If
            ' Every table other than sanad1 is recounted while sanad1 still holds the temporary
            ' numbers. This is why sanad1 itself comes last in the batch.
            sh += " update sanad2 set code_s=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <sanad2.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            ' CodeSEtebar is recounted the same way against sanad1, with rows holding 0 again
            ' excluded.
            sh += " update sanad2 set CodeSEtebar=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <sanad2.CodeSEtebar and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where  CodeSEtebar>0 and  CodeSEtebar  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            sh += " update daryaft1 set sanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <daryaft1.sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            If Fensaro.set_narmafzar.SystemKh = True Or Fensaro.set_narmafzar.SystemKh7 = True Then
                sh += " update darkhast1 set sanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <darkhast1.sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                sh += " update Takhsis1 set sanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <Takhsis1.sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            End If
            ' The sanad>0 test matches pass one, so daramad1 rows without a document number stay
            ' at 0.
            sh += " update daramad1 set sanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <daramad1.sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where  sanad>0 and sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update nagde_vagozari_daryafty1 set code_s=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <nagde_vagozari_daryafty1.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update vosol_bargashti1 set code_s=(select " & stat & " from sanad1  where code_s  >= '" & Val(TextBox1.Text) & "' and  code_s  <vosol_bargashti1.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update odat_chek_dayafti1 set code_s=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <odat_chek_dayafti1.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update SoratAglam1 set IdSanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <SoratAglam1.IdSanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update SoratAglam2 set code_ssanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <SoratAglam2.code_ssanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_ssanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update DaramadTax1 set IdSanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <DaramadTax1.IdSanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update DaramadTax2 set code_ssanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <DaramadTax2.code_ssanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_ssanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            sh += " update sanad2markazhazine set code_s=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <sanad2markazhazine.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            sh += " update sanadmadarekpayvast set code_s=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <sanadmadarekpayvast.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            sh += " update p_As_Pardakht_alalhasab set sh_sanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <p_As_Pardakht_alalhasab.sh_sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            ' Here the inner sanad1 carries the alias a. The count is still tied to the outer row
            ' through p_As_Pardakht_Hogog_sarbarg.sh_sanad.
            sh += " update p_As_Pardakht_Hogog_sarbarg set sh_sanad=(select " & stat & " from sanad1 as a  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <p_As_Pardakht_Hogog_sarbarg.sh_sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            If is_h_y Then sh += " update p_As_Pardakht_HogogMazya_sarbarg set sh_sanad=(select " & stat & " from sanad1 as a  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <p_As_Pardakht_HogogMazya_sarbarg.sh_sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sh_sanad>= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            If set_narmafzar.payrol = True Then
                sh += " update pardakht1 set sanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <pardakht1.sanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where sanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                sh += " update PardakhtAmaliyat1 set code_s=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <PardakhtAmaliyat1.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            End If

            sh += " update P_SanadPardakhtMaliyat set IdSanad=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <P_SanadPardakhtMaliyat.IdSanad and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where IdSanad  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            ' Both the count and the outer filter use only salmali and code_dy. So sanad1 rows of
            ' every code_a, code_sh, code_b and code_da under that code_dy enter the count.
            sh += " update daramadIRSabt set code_s=(select " & stat & " from sanad1  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <daramadIRSabt.code_s and salmali='" & set_data.id_salmali.ToString & "'  and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "'  and code_dy='" & code_dy & "'"
            ' sanad1 is renumbered last, after every dependent table has read its temporary
            ' numbers. The alias a separates the counted rows from the row being updated,
            ' sanad1.code_s. The subquery sees the numbers as they stood before this statement, so
            ' rows already changed by it do not disturb the counts.
            sh += " update sanad1 set code_s=(select " & stat & " from sanad1 as a  where  code_s  >= '" & Val(TextBox1.Text) & "' and code_s  <sanad1.code_s and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') where code_s  >= '" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

            Dim sqlCmd1 As New SqlClient.SqlCommand()
            With sqlCmd1
                ' Pass two's command gets its connection from ClsFunction.setcon, the same source
                ' pass one used.
                .Connection = ClsFunction.setcon()
                .CommandText = sh
                .CommandTimeout = 100000
                .CommandType = CommandType.Text

            End With
            Try

                ' Pass two is attached to the transaction begun for pass one. The Commit after it
                ' makes both passes permanent together.
                sqlCmd1.Transaction = tr
                sqlCmd1.ExecuteNonQuery()
                tr.Commit()

            Catch ex As Exception
                ' A failure here is reported and both passes are rolled back. The method still
                ' reaches bar().
                If tr IsNot Nothing Then
                    Try
                        tr.Rollback()
                    Catch
                    End Try
                End If
                ' The same error message as for pass one is shown. Unlike that path, the method
                ' does not leave here and still calls bar().
                Pmsgbox.ShowMessage(1, "شماره گذاری سند انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            '------------------------------------------------------------------------------------
            bar()


        End If
        ' Releases the dataset reference on every path that gets this far, including when no
        ' documents were in range.
        saDs = Nothing
    End Sub

End Class
