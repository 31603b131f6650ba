' Imports an Excel sheet into the accounting tables. Each run of rows sharing a first-column code
' becomes one header row in sanad1, and every row becomes one line in sanad2.
' ToolStripButton16_Click_1 only lets the user pick the workbook and then shows SplashScreen1.
' InsertExcel reads that choice from OpenFileDialog1.FileName, so the dialog must have been
' accepted before it runs. When samat carries the PakupVaSanad flag, InsertExcel first backs up
' the database. Option Compare Text makes every string = and <> here ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads Sheet1 of the chosen workbook and asks for confirmation. It may back up the database,
    ''' then writes one sanad1 header per code group and one sanad2 line per row. Finally it writes
    ''' the document number used for the current code_dy back into TextBox1.
    ''' </summary>
    Public Sub InsertExcel()
        ' The ACE provider reads .xlsx as "Excel 12.0 Xml" and any other extension as "Excel 8.0".
        ' IMEX=1 reads mixed-type columns as text, and HDR=YES takes the first sheet row as column
        ' names, which the ORDER BY clauses rely on.
        Dim cn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & OpenFileDialog1.FileName & "; Extended Properties='" & If(OpenFileDialog1.FileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase), "Excel 12.0 Xml", "Excel 8.0") & "; IMEX=1; HDR=YES'"

        Dim dt As New DataTable
        ' The ORDER BY keeps rows with the same first-column code together. The loop below opens a
        ' new header each time that code changes, so unsorted rows would split one code into
        ' several documents.
        Dim da As New OleDbDataAdapter("Select * From [Sheet1$] order by [کد دهیاری],[ردیف]", cn)
        Try

            da.Fill(dt)
        Catch ex As Exception

            ' Runs when the first header spelling is missing from the sheet. It retries with
            ' another spelling of the code column and sorts by the amount columns instead.
            Dim da1 As New OleDbDataAdapter("Select * From [Sheet1$] order by [کدهیاری],[مبلغ بس],[مبلغ بد]", cn)
            Try
                da1.Fill(dt)
            Catch ex1 As Exception

                Dim da2 As New OleDbDataAdapter("Select * From [Sheet1$] order by [کد دهیاری],[مبلغ بس],[مبلغ بد]", cn)
                Try
                    da2.Fill(dt)
                Catch ex2 As Exception
                    ' All three layouts failed, so dt stays empty and the Rows.Count test below
                    ' skips the import.
                    Pmsgbox.ShowMessage(1, "فرمت فایل اکسل صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Try
        End Try
        ' An empty sheet ends here with no message; a file none of the queries could read is
        ' reported above.
        If dt.Rows.Count > 0 Then
            Try
                ' Answering No leaves the database untouched, because nothing has been written
                ' yet.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید سند فوق در ایجاد شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                    Exit Sub
                End If
                Try
                    Dim dm As New DataTable
                    ' A row in samat with PakupVaSanad='1' for the current organisation codes
                    ' turns on the backup before import. Without such a row, no backup is made.
                    dm = objDbfunctions.FunQry(" select PakupVaSanad from samat where " & _
                            "  PakupVaSanad='1' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and " & _
                              "code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If dm.Rows.Count > 0 Then
                        Dim Backupdatabase As String

                        Backupdatabase = ""
                        ' The company name picks the backup folder: backup_dataMali for this name,
                        ' backup_data otherwise. With Option Compare Text, letter case does not
                        ' matter in this test.
                        If name_shercat = "شرکت نمونه" Then
                            ' The server name is the part of DataSource before the first
                            ' backslash. If it differs from this machine, the backup goes to a
                            ' share on that server. With no backslash the whole DataSource is the
                            ' server's name.
                            If ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) <> My.Computer.Name Then
                                ' The file name joins code, code_dy, id_salmali, the trimmed
                                ' TextBox1 and TextBox2 (quotes doubled for the SQL literal), the
                                ' database name, and date parts. Then it adds the hour, minute and
                                ' second separated by backticks. With date_roze in yyyy/mm/dd
                                ' form, Mid 1-4, 6-2 and 9-2 give yyyy, mm and dd.
                                Backupdatabase = "Backup Database " & DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_dataMali\Sys\InsertSanadBakup_" & code & "_" & code_dy & "_" & id_salmali & "_" & Me.TextBox1.Text.Trim.Replace("'", "''") & "_" & Me.TextBox2.Text.Trim.Replace("'", "''") & "_" & DatabaseName & "_" & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            Else
                                ' The server is this machine, so the path starts at the local
                                ' set_data.buffer folder instead of a UNC share. In this branch
                                ' the year part comes from Form_Main_mali_a1.date_r rather than
                                ' date_roze.
                                Backupdatabase = "Backup Database " & DatabaseName & " to Disk='" & set_data.buffer & "\backup_dataMali\Sys\InsertSanadBakup_" & code & "_" & code_dy & "_" & id_salmali & "_" & Me.TextBox1.Text.Trim.Replace("'", "''") & "_" & Me.TextBox2.Text.Trim.Replace("'", "''") & "_" & DatabaseName & "_" & Mid(Form_Main_mali_a1.date_r, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            End If
                        Else
                            If ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) <> My.Computer.Name Then
                                ' The remote backup_data branch names its file with the
                                ' DarjSanadBakup prefix. The local branch below uses
                                ' InsertSanadBakup.
                                Backupdatabase = "Backup Database " & DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_data\Sys\DarjSanadBakup_" & code & "_" & code_dy & "_" & id_salmali & "_" & Me.TextBox1.Text.Trim.Replace("'", "''") & "_" & Me.TextBox2.Text.Trim.Replace("'", "''") & "_" & DatabaseName & "_" & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            Else
                                Backupdatabase = "Backup Database " & DatabaseName & " to Disk='" & set_data.buffer & "\backup_data\Sys\InsertSanadBakup_" & code & "_" & code_dy & "_" & id_salmali & "_" & Me.TextBox1.Text.Trim.Replace("'", "''") & "_" & Me.TextBox2.Text.Trim.Replace("'", "''") & "_" & DatabaseName & "_" & Mid(Form_Main_mali_a1.date_r, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                            End If
                        End If
                        ' The BACKUP runs on Fensaro.set_data.con. Any error in the check or the
                        ' backup falls into the empty Catch, and the import then continues without
                        ' a backup.
                        Dim com As New SqlCommand(Backupdatabase, Fensaro.set_data.con)
                        com.ExecuteNonQuery()
                    End If
                Catch ex As Exception

                End Try

                ' cod_s1 holds the first-column code of the group being written. s1 holds the
                ' header number used for the user's own code_dy, and code_s holds the number for
                ' the current group.
                Dim cod_s1 As String = ""
                Dim s1 As Integer = 0
                Dim code_s As Integer = Val(Me.TextBox1.Text)

                For I As Integer = 0 To dt.Rows.Count - 1


                    Dim dsalmali As New DataTable
                    ' Column 0 of the sheet is the code_dy. With set_data.salmali holding Y, only
                    ' the sal_mali row whose shoro equals Y/01/01 for that code_dy is matched. A
                    ' row with no such year record is skipped entirely.
                    dsalmali = objDbfunctions.FunQry("select  code,code_a,code_sh,code_b,code_da,code_dy from sal_mali where shoro='" & set_data.salmali & "/01/01' and  code_dy='" & dt.Rows(I).Item(0).ToString.Trim.Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
                    If dsalmali.Rows.Count < 1 Then
                        Continue For
                    End If
                    Dim salmali1 As Integer = 0
                    ' This reads the same year code again as a scalar. If the text does not start
                    ' with a number, Val yields 0.
                    salmali1 = Val(Trim(objDbfunctions.FunQry("select  code from sal_mali where shoro='" & set_data.salmali & "/01/01' and  code_dy='" & dt.Rows(I).Item(0).ToString.Trim.Replace("'", "''") & "' ", ClsFunction.DataType.Int64).ToString))
                    ' A change in the first-column code starts a new header. cod_s1 is updated
                    ' before the zero test, so later rows with the same code do not re-enter this
                    ' block.
                    If dt.Rows(I).Item(0).ToString.Trim <> cod_s1 Then
                        cod_s1 = dt.Rows(I).Item(0).ToString.Trim
                        If salmali1 = 0 Then
                            Continue For
                        End If
                        ' The next header number is the highest code_s for that year and code_dy
                        ' plus one. For example, a maximum of 57 gives 58, and an empty result
                        ' text gives Val 0 and so 1.
                        code_s = Val(Trim(objDbfunctions.FunQry("select max (code_s) from sanad1 where salmali=" & salmali1 & " and code_dy='" & cod_s1.Replace("'", "''") & "' ", ClsFunction.DataType.Int64).ToString)) + 1
                        ' For the user's own code_dy, a positive number typed in TextBox1 replaces
                        ' the computed one.
                        If set_data.code_dy.Trim = dt.Rows(I).Item(0).ToString.Trim And Val(Me.TextBox1.Text) > 0 Then
                            code_s = Val(Me.TextBox1.Text)
                        End If
                        If set_data.code_dy.Trim = dt.Rows(I).Item(0).ToString.Trim Then
                            s1 = code_s
                        End If


                        Dim com1 As New SqlClient.SqlCommand
                        com1.Connection = ClsFunction.setcon()
                        ' The header's date and description come from columns 5 and 6 of the
                        ' group's first row. Its debit, credit and difference totals come from
                        ' TextBox5, TextBox4 and TextBox11, not from the sheet.
                        com1.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,noe,sum_bad,sum_bas,ekhtalaf,code_sal,code_a,code_sh,code_b,code_da,code_dy,Creator)" & _
                                                                      "values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@noe,@sum_bad,@sum_bas,@ekhtalaf,@code_sal,@code_a,@code_sh,@code_b,@code_da,@code_dy,@Creator )"

                        com1.Parameters.AddWithValue("@salmali", salmali1)
                        com1.Parameters.AddWithValue("@code_s", code_s)
                        com1.Parameters.AddWithValue("@date_s", dt.Rows(I).Item(5).ToString.Trim)
                        com1.Parameters.AddWithValue("@sharh", dt.Rows(I).Item(6).ToString.Trim)

                        com1.Parameters.AddWithValue("@taraz", CheckBox1.Checked)
                        com1.Parameters.AddWithValue("@sabt_m", False)
                        com1.Parameters.AddWithValue("@sabt_g", False)
                        com1.Parameters.AddWithValue("@noe", 0)
                        ' CDec throws on an empty or non-numeric box. The outer Catch then stops
                        ' the whole loop.
                        com1.Parameters.AddWithValue("@sum_bad", CDec(Replace(Me.TextBox5.Text, ",", "")))

                        com1.Parameters.AddWithValue("@sum_bas", CDec(Replace(Me.TextBox4.Text, ",", "")))
                        com1.Parameters.AddWithValue("@ekhtalaf", CDec(Replace(Me.TextBox11.Text, ",", "")))

                        com1.Parameters.AddWithValue("@code_sal", 0)
                        ' The organisation codes are copied from the sal_mali row found for the
                        ' sheet's code_dy, not from the form's current codes.
                        com1.Parameters.AddWithValue("@code_a", dsalmali.Rows(0).Item(1).ToString)
                        com1.Parameters.AddWithValue("@code_sh", dsalmali.Rows(0).Item(2).ToString)
                        com1.Parameters.AddWithValue("@code_b", dsalmali.Rows(0).Item(3).ToString)
                        com1.Parameters.AddWithValue("@code_da", dsalmali.Rows(0).Item(4).ToString)
                        com1.Parameters.AddWithValue("@code_dy", dsalmali.Rows(0).Item(5).ToString)
                        com1.Parameters.AddWithValue("@Creator", set_data.name_karbar)


                        com1.ExecuteNonQuery()
                    End If

                    Dim dhesab As New DataTable
                    ' Column 1 is looked up as the account code within this year and organisation.
                    ' Its result supplies the account levels for the line.
                    dhesab = objDbfunctions.FunQry("select code_h,code_hv,code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh from serch_hasab_vabaste where salmali=" & salmali1 & " and code_h='" & dt.Rows(I).Item(1).ToString.Trim.Replace("'", "''") & "'     and code_a='" & dsalmali.Rows(0).Item(1).ToString & "'  and code_sh='" & dsalmali.Rows(0).Item(2).ToString & "' and code_b='" & dsalmali.Rows(0).Item(3).ToString & "' and code_da='" & dsalmali.Rows(0).Item(4).ToString & "' and code_dy='" & dsalmali.Rows(0).Item(5).ToString & "' ", ClsFunction.DataType.DataTable)

                    Dim rsanad2 As Integer = 0
                    rsanad2 = Val(Trim(objDbfunctions.FunQry("select max(r) from sanad2 where code_s='" & code_s & "' and  salmali='" & salmali1 & "'    and code_a='" & dsalmali.Rows(0).Item(1).ToString & "'  and code_sh='" & dsalmali.Rows(0).Item(2).ToString & "' and code_b='" & dsalmali.Rows(0).Item(3).ToString & "' and code_da='" & dsalmali.Rows(0).Item(4).ToString & "' and code_dy='" & dsalmali.Rows(0).Item(5).ToString & "'  ", ClsFunction.DataType.Int64).ToString))

                    Dim com As New SqlClient.SqlCommand
                    com.Connection = ClsFunction.setcon()
                    com.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas" & _
                                         ",code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh)" & _
                                          "values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh)"

                    com.Parameters.AddWithValue("@salmali", salmali1)
                    com.Parameters.AddWithValue("@code_s", code_s)
                    com.Parameters.AddWithValue("@r", rsanad2 + 1)

                    ' When the account is found, its level codes are stored. Otherwise the line is
                    ' still inserted, with an empty account code and zero levels.
                    If dhesab.Rows.Count > 0 Then
                        com.Parameters.AddWithValue("@code_h", Trim(dhesab.Rows(0).Item(0).ToString))
                        com.Parameters.AddWithValue("@code_g", Val(dhesab.Rows(0).Item(2).ToString))
                        com.Parameters.AddWithValue("@code_k", Val(dhesab.Rows(0).Item(3).ToString))
                        com.Parameters.AddWithValue("@code_m", Val(dhesab.Rows(0).Item(4).ToString))
                        com.Parameters.AddWithValue("@code_t", Val(dhesab.Rows(0).Item(5).ToString))
                        com.Parameters.AddWithValue("@code_mh", Val(0))
                        com.Parameters.AddWithValue("@sharh_articl", dt.Rows(I).Item(2).ToString.Trim)
                        ' Line amounts go through Val without removing separators. A cell reading
                        ' 1,500 is therefore stored as 1, while the header totals have their
                        ' commas stripped.
                        com.Parameters.AddWithValue("@mab_bad", Val(dt.Rows(I).Item(3).ToString.Trim))
                        com.Parameters.AddWithValue("@mab_bas", Val(dt.Rows(I).Item(4).ToString.Trim))
                        com.Parameters.AddWithValue("@code_h_m", Trim(dhesab.Rows(0).Item(1).ToString))
                        com.Parameters.AddWithValue("@shomare", 0)
                        com.Parameters.AddWithValue("@code_a", dsalmali.Rows(0).Item(1).ToString)
                        com.Parameters.AddWithValue("@code_sh", dsalmali.Rows(0).Item(2).ToString)
                        com.Parameters.AddWithValue("@code_b", dsalmali.Rows(0).Item(3).ToString)
                        com.Parameters.AddWithValue("@code_da", dsalmali.Rows(0).Item(4).ToString)
                        com.Parameters.AddWithValue("@code_dy", dsalmali.Rows(0).Item(5).ToString)
                        com.Parameters.AddWithValue("@sh_fish", 0)
                        com.Parameters.AddWithValue("@code_t2", Val(dhesab.Rows(0).Item(6).ToString))
                        com.Parameters.AddWithValue("@code_goroh", Val(dhesab.Rows(0).Item(7).ToString))
                        com.Parameters.AddWithValue("@code_zirgoroh", Val(dhesab.Rows(0).Item(8).ToString))
                    Else
                        com.Parameters.AddWithValue("@code_h", "")
                        com.Parameters.AddWithValue("@code_g", 0)
                        com.Parameters.AddWithValue("@code_k", 0)
                        com.Parameters.AddWithValue("@code_m", 0)
                        com.Parameters.AddWithValue("@code_t", 0)
                        com.Parameters.AddWithValue("@code_mh", 0)
                        com.Parameters.AddWithValue("@sharh_articl", dt.Rows(I).Item(2).ToString.Trim)
                        com.Parameters.AddWithValue("@mab_bad", Val(dt.Rows(I).Item(3).ToString.Trim))
                        com.Parameters.AddWithValue("@mab_bas", Val(dt.Rows(I).Item(4).ToString.Trim))
                        com.Parameters.AddWithValue("@code_h_m", "")
                        com.Parameters.AddWithValue("@shomare", 0)
                        com.Parameters.AddWithValue("@code_a", dsalmali.Rows(0).Item(1).ToString)
                        com.Parameters.AddWithValue("@code_sh", dsalmali.Rows(0).Item(2).ToString)
                        com.Parameters.AddWithValue("@code_b", dsalmali.Rows(0).Item(3).ToString)
                        com.Parameters.AddWithValue("@code_da", dsalmali.Rows(0).Item(4).ToString)
                        com.Parameters.AddWithValue("@code_dy", dsalmali.Rows(0).Item(5).ToString)
                        com.Parameters.AddWithValue("@sh_fish", 0)
                        com.Parameters.AddWithValue("@code_t2", 0)
                        com.Parameters.AddWithValue("@code_goroh", 0)
                        com.Parameters.AddWithValue("@code_zirgoroh", 0)

                    End If
                    ' Each sanad2 insert runs on its own command from setcon. No transaction is
                    ' opened in this method, so rows written before a failure remain.
                    com.ExecuteNonQuery()
                Next
                ' This message appears even when every sheet row was skipped because no year
                ' record matched.
                Pmsgbox.ShowMessage(1, "سند فوق ایجاد شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBox1.Text = ""
                ' s1 stays 0 when no group matched set_data.code_dy, so TextBox1 then shows 0.
                Me.TextBox1.Text = s1
            Catch ex As Exception
                ' Any error in the confirmation, numbering or insert steps is reported with the
                ' same "Excel format is not correct" message as an unreadable file.
                Pmsgbox.ShowMessage(1, "فرمت فایل اکسل صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prepares and shows the file dialog. On OK it hands control to SplashScreen1 rather than
    ''' calling InsertExcel directly.
    ''' </summary>
    Private Sub ToolStripButton16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        Try
            OpenFileDialog1.FileName = ""
            ' The title lists the expected column order, which matches the indices 0 to 6 read in
            ' InsertExcel: dehyari code, account code, line description, debit, credit, date and
            ' overall description.
            OpenFileDialog1.Title = "فرمت:کد دهیاری،کد حساب،شرح آرتیکل،مبلغ بد،مبلغ بس،تاریخ،شرح کل"
        Catch ex As Exception
        End Try
        With OpenFileDialog1
            ' A single filter entry accepts both .xls and .xlsx. InsertExcel picks the matching
            ' Excel version from the extension.
            .Filter = "Microsoft Excel(*.xls,*.xlsx)| *.xls;*.xlsx; "
            .FilterIndex = 1
        End With
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then

            ' noe is set before ShowDialog so the splash form can read it when it opens. The
            ' dialog is modal, so this handler waits until it closes.
            SplashScreen1.noe = 69
            SplashScreen1.ShowDialog()

        End If
    End Sub

End Class
