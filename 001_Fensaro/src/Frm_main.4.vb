' Handles the main window's database housekeeping: unlocking records by resetting flag columns,
' backing up the company database before closing, and shutting the application down. The menu
' handler calls payrol and mali_shahrdari, then clears more flags and empties FrmFlag. BakClose
' runs the backup, sets testclose and closes the form. FormClosing reads testclose, and the same
' mali_shardari_in_internet and ToolStripMenuItem9 test that BakClose uses, to decide whether to
' cancel the close or to finish it. Shared state includes testclose, NoeBakup, id_shercat and the
' connection con.
Option Compare Text
Imports System.Data.SqlClient
Imports Fensaro.modPublic
Imports Fensaro.set_data
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets flag to '0' on every payroll table. The first failing update stops the rest and the
    ''' exception is passed on to the caller.
    ''' </summary>
    Private Sub payrol()
        Try

            ' None of these statements has a WHERE clause, so every row of each listed table gets
            ' flag='0'. A DataTable is requested even though an UPDATE returns no rows.
            objDbfunctions.FunQry(" update p_setsabt_morakhasi_avaldore set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_morakhasi_mojavez set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_moarefi_kosorat set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_moarefi_mazaya set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_moarefi_morakhasi set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_karkard set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_bank set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_darsade_bazneshastegi set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_estekhdam set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_etelaate_maliat set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_etlate_persnel set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_gorohe_maliati set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_hageBime_taminEjtemai set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_jadvale_maliati set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_kargah set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_keshvar set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_khadamat_darmani set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_madrak set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_mahal set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_ostan set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_poste_sazemani set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_raste set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_reshte set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_sazeman set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_shahr set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_shobe set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_shogl set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_tagvim_datagrid set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_tamin_ejtemai set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_vahed_sazemani set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_vam_fardi set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_moarefi_vam set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_vam_fardi_kasr set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_vam_fardi_tadil set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_moarefi_Sanavat set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_moarefi_eydi set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_setSabt set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_kosorat_hokm_kosor set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_taahodat_hokm_kosor set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_av_moarefi_taahodat set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_Hokm_Kosor_moshakhasat set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_Ahkam_Sayer set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_Ahkam_Moshakhasat set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_Anvae_Hokm set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_Ahkam_Hogog set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_sal_mali set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_Ev_Etelaate_Mahane set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_tatili set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_M_Mohasebe_Hogog_sarbarg set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_As_Pardakht_alalhasab set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update p_As_Pardakht_Hogog_sarbarg set flag='0' ", ClsFunction.DataType.DataTable)


        Catch ex As Exception
            ' A bare Throw keeps the original stack trace, so the caller's catch sees the failing
            ' update's own exception.
            Throw
        End Try



    End Sub

    ''' <summary>
    ''' The steps run in order: payroll tables, then mali_shahrdari, then the system and d_ tables,
    ''' and last FrmFlag. An exception at any step skips the rest, and the single catch shows an
    ''' error message instead of the success message.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem12.Click

        Try
            payrol()
            mali_shahrdari()
            ' Uses FunQry_Sys rather than FunQry, the same call this file uses for every shercat
            ' and FrmFlag statement.
            objDbfunctions.FunQry_Sys("update shercat set flag='0'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update  d_namesadre set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update  d_namevarde set flag='0'  ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" update  d_chart set flag='0' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" update  d_bigani set flag='0'  ", ClsFunction.DataType.DataTable)
            ' This table gets two named columns set to '0' instead of a flag column.
            objDbfunctions.FunQry(" update  d_tanzimat set name_daryafty_sayer='0' ,name_ersaliy_sayer='0' ", ClsFunction.DataType.DataTable)


            ' Deletes every FrmFlag row, not only the current user's row as FormClosing does.
            objDbfunctions.FunQry_Sys(" delete from FrmFlag  ", ClsFunction.DataType.DataTable)

            ' This message is reached only when every statement above has run without an
            ' exception.
            Pmsgbox.ShowMessage(1, "بازکردن قفل شبکه انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' The backup runs only under the same condition that makes FormClosing intercept a close. If
    ''' the condition is false, the method skips straight to setting testclose and closing. A
    ''' failure inside shows a message and returns without closing.
    ''' </summary>
    Public Sub BakClose()
        If mali_shardari_in_internet = False And ToolStripMenuItem9.Enabled = True Then
            Try
                ' Bakup is set to '0' before the backup starts; FormClosing sets it back to '1'
                ' when the close completes.
                objDbfunctions.FunQry_Sys(" update    shercat  set Bakup='0'  where  id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

                Dim masir_bakup As New DataTable
                Dim bakupNoe As New DataTable

                masir_bakup = objDbfunctions.FunQry_Sys("select PatchBakUp from  shercat where id ='" & id_shercat & "'", ClsFunction.DataType.DataTable)


                ' Rows(0) requires a shercat row for id_shercat; with none, the index error goes
                ' to the outer catch. An empty path opens the settings dialog and returns without
                ' setting testclose, so the window stays open.
                If masir_bakup.Rows(0)(0).ToString.Trim = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا مسیر تهیه نسخه پشتیبان را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Call Frm_tanzimat.ShowDialog()
                    Exit Sub
                End If
                ' This query checks all shercat rows, not only id_shercat. If no row has
                ' BakupNoe='1', NoeBakup becomes 1 and a differential backup is chosen below;
                ' otherwise NoeBakup keeps its previous value.
                bakupNoe = objDbfunctions.FunQry_Sys("select top(1) BakupNoe from  shercat where BakupNoe='1'  ", ClsFunction.DataType.DataTable)
                If bakupNoe.Rows.Count < 1 Then
                    NoeBakup = 1
                End If
                Dim Compression As New DataTable
                ' Compression is likewise enabled when any shercat row has BakupNoeF='1', and the
                ' clause is added only to full backups.
                Compression = objDbfunctions.FunQry_Sys("select top(1) BakupNoeF from  shercat where BakupNoeF='1'  ", ClsFunction.DataType.DataTable)
                Dim Compression_S As String = ""

                If Compression.Rows.Count > 0 Then
                    Compression_S = " WITH COMPRESSION "
                End If

                ' ServerVersion begins with the major version, so "15.00.2000" splits to "15" and
                ' becomes SQLServer2019. An unlisted major leaves the raw version string in
                ' serversql. A non-numeric first part makes Integer.Parse throw into the outer
                ' catch.
                Dim serversql As String = set_data.con.ServerVersion
                Dim sp() As String = serversql.Split(New String() {"."}, StringSplitOptions.None)

                Select Case Integer.Parse(sp(0))
                    Case 8 : serversql = "SQLServer2000"
                    Case 9 : serversql = "SQLServer2005"
                    Case 10 : serversql = "SQLServer2008R2"
                    Case 11 : serversql = "SQLServer2012"
                    Case 12 : serversql = "SQLServer2014"
                    Case 13 : serversql = "SQLServer2016"
                    Case 14 : serversql = "SQLServer2017"
                    Case 15 : serversql = "SQLServer2019"
                    Case 16 : serversql = "SQLServer2022"
                    Case Else
                End Select

                Dim Tar As String

                ' The Mid calls below take characters 1–4, 6–7 and 9–10. They therefore assume a
                ' YYYY?MM?DD layout with separators at positions 5 and 8, giving file names like
                ' ..._YYYY_MM_DD-....
                Tar = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                Dim shercat As New DataTable
                shercat = objDbfunctions.FunQry_Sys(" select database_name,name,DataKh from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

                ' The file name is the backup folder, FullBakup_, the database name, the date
                ' parts, the hour, m and s separated by backticks, and the server label. PatchBK2
                ' follows the same pattern with a fixed prefix in place of the database name.
                Dim PatchBK As String = masir_bakup.Rows(0)(0).ToString.Trim & "\FullBakup_" & Trim(shercat.Rows(0)(0).ToString) & "_" & Mid(Tar, 1, 4) & "_" & Mid(Tar, 6, 2) & "_" & Mid(Tar, 9, 2) & "-" & info.Hour & "`" & m & "`" & s & serversql & ".bak"

                Dim PatchBK2 As String = masir_bakup.Rows(0)(0).ToString.Trim & "\FullBakup_mivirel_" & Mid(Tar, 1, 4) & "_" & Mid(Tar, 6, 2) & "_" & Mid(Tar, 9, 2) & "-" & info.Hour & "`" & m & "`" & s & serversql & ".bak"

                Try

                Catch ex As Exception

                End Try

                ' The name is wrapped in brackets and any ] is doubled, so a database name
                ' containing ] stays a single identifier.
                Dim dbName As String = "[" & Replace(Trim(shercat.Rows(0)(0).ToString), "]", "]]") & "]"

                Dim cmd As New SqlCommand
                cmd.CommandTimeout = 1000000000

                ' Differential file names leave out the server label. The path is stored in m, and
                ' m is also used inside its own expression.
                If NoeBakup = 1 Then
                    m = masir_bakup.Rows(0)(0).ToString.Trim & "\DIFFERENTI_" & Trim(shercat.Rows(0)(0).ToString) & "_" & Mid(Tar, 1, 4) & "_" & Mid(Tar, 6, 2) & "_" & Mid(Tar, 9, 2) & "-" & info.Hour & "`" & m & "`" & s & ".bak"


                    ' Single quotes in the path are doubled so the path stays a valid T-SQL string
                    ' literal.
                    cmd = New SqlCommand(" Backup Database " & dbName & " to Disk='" & Replace(m, "'", "''") & "'  WITH  DIFFERENTIAL ", con)
                Else

                    cmd = New SqlCommand(" Backup Database " & dbName & " to Disk='" & Replace(PatchBK, "'", "''") & "' " & Compression_S, con)

                End If
                ' The adapter takes only cmd's text and runs the BACKUP statement through Fill on
                ' con; the resulting table is not used afterwards.
                Dim da As New SqlDataAdapter(cmd.CommandText, con)
                Dim dt As New DataTable
                da.SelectCommand.CommandTimeout = 1000000000


                ' Column 1 of shercat is name. For the listed names, a full backup to PatchBK
                ' always runs through FunQry, even when NoeBakup is 1.
                If Trim(shercat.Rows(0)(1).ToString) = "شهرداری تیتکان بزنوید" Or Trim(shercat.Rows(0)(1).ToString) = "شهرداری آقکند" Or Trim(shercat.Rows(0)(1).ToString) = "شهرداری شندآباد" Or Trim(shercat.Rows(0)(1).ToString) = "زنجان مرکزی" Or Trim(shercat.Rows(0)(1).ToString) = "بخشداری" Then
                    objDbfunctions.FunQry(" Backup Database " & dbName & " to Disk='" & Replace(PatchBK, "'", "''") & "' " & Compression_S, ClsFunction.DataType.DataTable)

                Else
                    Try
                        ' If Fill throws, the catch runs a full backup to PatchBK with
                        ' ExecuteNonQuery. A failure there reaches the outer catch, so the form
                        ' does not close.
                        da.Fill(dt)
                    Catch ex As Exception
                        Dim ctext As String = " Backup Database " & dbName & " to Disk='" & Replace(PatchBK, "'", "''") & "' " & Compression_S
                        Dim cmdFull As New SqlCommand(ctext, con)
                        cmdFull.CommandTimeout = 1000000000
                        cmdFull.ExecuteNonQuery()
                    End Try

                End If


                ' When SystemAV is true, DatabaseNameAnbar is also backed up to PatchBK2 with the
                ' same compression choice. Its errors are swallowed, so a failure here does not
                ' stop the close.
                If set_narmafzar.SystemAV = True Then
                    Dim cmdAnbar As New SqlCommand
                    cmdAnbar.CommandTimeout = 1000000000
                    cmdAnbar = New SqlCommand(" Backup Database [" & Replace(DatabaseNameAnbar, "]", "]]") & "] to Disk='" & Replace(PatchBK2, "'", "''") & "' " & Compression_S, con)
                    Try
                        objDbfunctions.FunQry(cmdAnbar.CommandText, ClsFunction.DataType.DataTable)
                    Catch ex As Exception
                    End Try

                End If

            Catch ex As Exception
                ' Exit Sub leaves testclose unchanged, so the form stays open after a failed
                ' backup.
                Pmsgbox.ShowMessage(1, "تهیه نسخه پشتیبان انجام نشد لطفا با شرکت نمونه افزار تماس بگیرید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
        ' With testclose True, FormClosing skips the splash dialog and takes its else branch.
        testclose = True
        Me.Close()
    End Sub


    ''' <summary>
    ''' Closing the login form is best effort; any exception is ignored.
    ''' </summary>
    Private Sub Frm_main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Frm_vorod.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When t1 holds 110, the application exits with no backup and no flag cleanup. A non-numeric
    ''' t1 makes CDbl throw, and the catch also exits.
    ''' </summary>
    Private Sub Frm_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If CDbl(Frm_vorod.t1.Text) = 110 Then
                ExitOnce()
                Exit Sub
            End If

            ' The close is cancelled and SplashScreen10 is shown with noe=1. If testclose is still
            ' False after the dialog, the window stays open. If it became True, execution falls
            ' through to ExitOnce with the cancel still set.
            If testclose = False And mali_shardari_in_internet = False And ToolStripMenuItem9.Enabled = True Then
                e.Cancel = True
                SplashScreen10.noe = 1
                Call SplashScreen10.ShowDialog()
                If testclose = False Then Exit Sub
            Else
                Try
                    ' The window is hidden before the database updates, so the user does not see
                    ' it while they run.
                    Me.Visible = False
                Catch ex As Exception
                End Try

                ' Bakup is marked '1', and only this user's FrmFlag row is removed, with quotes in
                ' the user code doubled.
                objDbfunctions.FunQry_Sys(" update    shercat  set Bakup='1'  where  id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry_Sys(" delete from FrmFlag where  CodeKarbar='" & Replace(Frm_vorod.t1.Text, "'", "''") & "' ", ClsFunction.DataType.DataTable)


            End If

            ' Both branches, and the catch below, end in ExitOnce, so an error during the close
            ' still shuts the application down.
            ExitOnce()
        Catch ex As Exception
            ExitOnce()
        End Try

    End Sub

    ''' <summary>
    ''' Application.Exit, begun once: under Mono it raises this window's FormClosing again, whose
    ''' call would begin it again without end (.NET does not begin an exit that is under way).
    ''' </summary>
    Private Sub ExitOnce()
        ' A Static local keeps its value between calls, so a re-entrant call made during
        ' Application.Exit finds it True and returns at once.
        Static exiting As Boolean
        If exiting Then Exit Sub
        exiting = True
        Application.Exit()
        ' The flag is cleared after Exit returns, so a later call can start an exit again.
        exiting = False
    End Sub

End Class
