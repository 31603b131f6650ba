' Holds maintenance actions for the main form, each started from a button, a menu item or a timer.
' All of them work through the shared objDbfunctions helper and module-level connections and
' flags. One copies the code_s '1' rows of sanad1 and sanad2 under new codes. One rebuilds the
' budje_pishnahadi tables from boje. One merges one moein_hasab account into another. One opens
' SelbeTo.Frm_main after several gate checks, and Timer2 ends the application when the signed-in
' user's stored Flag no longer matches modPublic.FlagKarbar.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports System.Diagnostics.Process
Imports System.Windows.Forms
Imports System


Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim dt As New DataTable
        Dim dtfr_hslt As New DataTable
        For I As Integer = 2 To 1000
            dt = objDbfunctions.FunQry("SELECT        salmali, " & I.ToString & " as code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, code_a, code_sh, code_b, code_da, code_dy  FROM            sanad1 where code_s='1'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' No ColumnMappings are set, so SqlBulkCopy matches columns by position. The
                ' SELECT column order must follow the column order of dbo.sanad1.
                Using bulkCopy As New SqlBulkCopy(con)
                    bulkCopy.DestinationTableName = "dbo.sanad1"

                    Try
                        ' A failed write only prints its message to the console. The loop moves on
                        ' to sanad2 and the next I, and the final "Ok" box appears whether or not
                        ' writes failed.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                    Finally

                    End Try
                End Using
            End If

            dt = objDbfunctions.FunQry("SELECT        salmali, " & I.ToString & " as code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md,   code_td, vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d FROM           sanad2  where code_s='1'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(con)
                    bulkCopy.DestinationTableName = "dbo.sanad2"

                    Try
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                    Finally

                    End Try
                End Using
            End If

        Next
        MessageBox.Show("Ok")
    End Sub

    ''' <summary>
    ''' Rebuilds the proposal tables from boje in this order: confirmation, choosing the year to
    ''' keep, running the setup script, clearing seven tables, then one pass over boje rows. Each
    ''' boje row is routed by code_g and code_k. If boje has no matching rows, the method returns
    ''' before the "Ok" message.
    ''' </summary>
    Sub TabdilBodjeGadim()


        Dim dt, dtsh, dt_sal_mali As DataTable
        Dim sahm_jari As String
        Dim i As Integer

        ' Answering No leaves every table untouched.
        If Pmsgbox.ShowMessage(1, " آیا می خواهید تبدیل بودجه انجام شود", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim s_mali_01 As String = ""
        dt_sal_mali = New DataTable
        ' Only the first returned code is used. If no sal_mali row matches, s_mali_01 stays empty
        ' and every following delete and select covers all years.
        dt_sal_mali = objDbfunctions.FunQry("SELECT        code FROM            sal_mali WHERE        (SUBSTRING(shoro, 1, 4) = '1399') AND (code_da = '0') ", ClsFunction.DataType.DataTable)
        If dt_sal_mali.Rows.Count > 0 Then
            ' Example: a code of 12 gives " WHERE salmali <> '12' ". The same filter goes to the
            ' deletes and to the boje read, so the rows kept and the rows rebuilt never overlap.
            s_mali_01 = " WHERE salmali <> '" + SqlLiteral(dt_sal_mali.Rows(0)(0)) + "' "
        End If

        ' The script under Frm_vorod.buffer runs before any delete or insert.
        objDbfunctions.Execute_SqlScript(Frm_vorod.buffer & "\FensaroSetShahrdari.sql")
        ' Seven DELETE statements are sent as one batch, each with the same filter. Rerunning the
        ' method therefore clears earlier output before inserting again instead of adding
        ' duplicates.
        objDbfunctions.FunQry(" delete from  Budget_Omrani_Amaliat  " + s_mali_01 + "  delete from  Budget_Omrani_Vahed  " & s_mali_01 & "  delete from budje_pishnahadi_daramad " & s_mali_01 & "   delete from budje_pishnahadi_hazinejari " & s_mali_01 & "    delete from budje_pishnahadi_hazineomrani " & s_mali_01 & "    delete from budje_pishnahadi_hazineomrani_amaliatproge " + s_mali_01 + " delete from budje_pishnahadi_hazineomrani_manabetamin " + s_mali_01 + "   ", ClsFunction.DataType.DataTable)


        dt = New DataTable
        dtsh = New DataTable
        dt = objDbfunctions.FunQry(" select * from boje  " & s_mali_01, ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then Exit Sub
        For i = 0 To dt.Rows.Count - 1
            ' Reset for each row so a sahm_jari found for an earlier row is not reused.
            sahm_jari = "0"

            ' Rows with code_g 7 go to budje_pishnahadi_daramad. sahm_jari comes from the first
            ' budje_pishnahadi_daramad_sh row that matches all five codes, or stays "0".
            If dt.Rows(i).Item("code_g").ToString.Trim = "7" Then
                dtsh = objDbfunctions.FunQry("select sahm_jari from budje_pishnahadi_daramad_sh where code_g='" & SqlLiteral(dt.Rows(i).Item("code_g")) & "' and  code_k='" & SqlLiteral(dt.Rows(i).Item("code_k")) & "' and  code_m='" & SqlLiteral(dt.Rows(i).Item("code_m")) & "' and  code_t='" & SqlLiteral(dt.Rows(i).Item("code_t")) & "' and  code_t2='" & SqlLiteral(dt.Rows(i).Item("code_t2")) & "' ", ClsFunction.DataType.DataTable)
                If dtsh.Rows.Count > 0 Then
                    ' Quoted here and then written into all four sahm_jari columns of the insert.
                    sahm_jari = SqlLiteral(dtsh.Rows(0).Item("sahm_jari"))
                End If
                ' mab_boje_p and mab_boje_m get mab_m rounded. Both motamem amounts get mab_m +
                ' mab_af - mab_ka rounded. Example: mab_m 1000.6, mab_af 200, mab_ka 50 gives 1001
                ' and 1151. Math.Round on a Double rounds halves to even, so 2.5 becomes 2.
                objDbfunctions.FunQry("insert into budje_pishnahadi_daramad (salmali,code_g,code_k,code_m,code_t,code_t2,mab_boje_p,sahm_jari," &
                                                 "mab_boje_m,sahm_jari_m,sahm_jarie_motamem,mab_boje_motamem," &
                                                 "sahm_jarie_motamem_p,mab_boje_motamem_p,code_a,code_b,code_sh,code_da,code_dy) " &
                                                 "values ('" & SqlLiteral(dt.Rows(i).Item("salmali")) & "','" & SqlLiteral(dt.Rows(i).Item("code_g")) & "','" & SqlLiteral(dt.Rows(i).Item("code_k")) & "','" & SqlLiteral(dt.Rows(i).Item("code_m")) & "','" & SqlLiteral(dt.Rows(i).Item("code_t")) & "','" &
                                                 SqlLiteral(dt.Rows(i).Item("code_t2")) & "','" & Math.Round(Val(dt.Rows(i).Item("mab_m").ToString.Trim)).ToString &
                                                 "','" & sahm_jari & "','" & Math.Round(Val(dt.Rows(i).Item("mab_m").ToString.Trim)).ToString &
                                                 "','" & sahm_jari &
                                                  "','" & sahm_jari & "','" & Math.Round(Val((Val(dt.Rows(i).Item("mab_m")) + Val(dt.Rows(i).Item("mab_af")) - Val(dt.Rows(i).Item("mab_ka"))).ToString)).ToString & "','" & sahm_jari & "','" & Math.Round(Val((Val(dt.Rows(i).Item("mab_m")) + Val(dt.Rows(i).Item("mab_af")) - Val(dt.Rows(i).Item("mab_ka"))).ToString)).ToString &
                                                 "',0,0,0,0,0)", ClsFunction.DataType.DataTable)
            End If
            ' Rows with code_g 8 and code_k 1 or 2 go to budje_pishnahadi_hazinejari. The pishnadi
            ' and mosavab amounts are rounded mab_m, and both motamem amounts are the rounded
            ' mab_m + mab_af - mab_ka. Rows with other code_g values, or code_g 8 with another
            ' code_k, insert nothing.
            If dt.Rows(i).Item("code_g").ToString.Trim = "8" And (dt.Rows(i).Item("code_k").ToString.Trim = "1" Or dt.Rows(i).Item("code_k").ToString.Trim = "2") Then
                objDbfunctions.FunQry("insert into    budje_pishnahadi_hazinejari(salmali, code_g, code_k, code_m, code_t, code_t2, " &
                                        "mab_pishnadi, mab_mosavab ,mab_motamem,mab_motamem_p, code_a, code_sh, code_b, code_da, code_dy)  values ('" & SqlLiteral(dt.Rows(i).Item("salmali")) & "','" & SqlLiteral(dt.Rows(i).Item("code_g")) & "','" & SqlLiteral(dt.Rows(i).Item("code_k")) & "','" & SqlLiteral(dt.Rows(i).Item("code_m")) & "','" & SqlLiteral(dt.Rows(i).Item("code_t")) & "','" & SqlLiteral(dt.Rows(i).Item("code_t2")) & "','" &
                                                 Math.Round(Val(dt.Rows(i).Item("mab_m").ToString.Trim)).ToString & "','" &
                                                Math.Round(Val(dt.Rows(i).Item("mab_m").ToString.Trim)).ToString & "','" &
                                                Math.Round(Val(Val(dt.Rows(i).Item("mab_m")) + Val(dt.Rows(i).Item("mab_af")) - Val(dt.Rows(i).Item("mab_ka")))).ToString &
                                                   "','" &
                                                  Math.Round(Val(Val(dt.Rows(i).Item("mab_m")) + Val(dt.Rows(i).Item("mab_af")) - Val(dt.Rows(i).Item("mab_ka")))).ToString &
                                                  "',0,0,0,0,0)", ClsFunction.DataType.DataTable)
            End If

            ' Rows with code_g 8 and code_k 3 produce two inserts. The first goes to
            ' budje_pishnahadi_hazineomrani with pi_sabt and ms_sabt set to '1'. The second goes
            ' to the manabetamin table. The amaliatproge and Budget_Omrani tables are only cleared
            ' by this method.
            If dt.Rows(i).Item("code_g").ToString.Trim = "8" And dt.Rows(i).Item("code_k").ToString.Trim = "3" Then
                objDbfunctions.FunQry("insert into    budje_pishnahadi_hazineomrani(salmali, code_g, code_k, code_m, code_t, code_t2, " &
                                        " pi_sabt, ms_sabt, code_a, code_sh, code_b, code_da, code_dy) values ('" & SqlLiteral(dt.Rows(i).Item("salmali")) & "','" & SqlLiteral(dt.Rows(i).Item("code_g")) & "','" & SqlLiteral(dt.Rows(i).Item("code_k")) & "','" & SqlLiteral(dt.Rows(i).Item("code_m")) & "','" & SqlLiteral(dt.Rows(i).Item("code_t")) & "','" &
                                                SqlLiteral(dt.Rows(i).Item("code_t2")) & "','1','1','0','0','0','0','0' ) ", ClsFunction.DataType.DataTable)


                ' Each of the four source-name columns gets the same fixed Unicode label. The pi
                ' and ms amounts are rounded mab_m, and the mt and p_mt amounts are the rounded
                ' mab_m + mab_af - mab_ka.
                objDbfunctions.FunQry("insert into budje_pishnahadi_hazineomrani_manabetamin(salmali, code_g, code_k, code_m, code_t, code_t2, pi_manbae_tamin, pi_etabar_pishnahadi, " &
                            "ms_manbae_tamin, ms_etabar_pishnahadi,   " &
                             "mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi, code_a, code_sh, code_b, code_da, code_dy)  " &
                                    "values ('" & SqlLiteral(dt.Rows(i).Item("salmali")) & "','" & SqlLiteral(dt.Rows(i).Item("code_g")) & "','" & SqlLiteral(dt.Rows(i).Item("code_k")) & "','" & SqlLiteral(dt.Rows(i).Item("code_m")) & "','" & SqlLiteral(dt.Rows(i).Item("code_t")) & "','" &
                                                SqlLiteral(dt.Rows(i).Item("code_t2")) & "',N'درآمدهاي شهرداري','" & Math.Round(Val(dt.Rows(i).Item("mab_m").ToString.Trim)).ToString &
                                                        "',N'درآمدهاي شهرداري','" & Math.Round(Val(dt.Rows(i).Item("mab_m").ToString.Trim)).ToString &
                                                          "',N'درآمدهاي شهرداري','" & CStr(Math.Round(Val((Val(dt.Rows(i).Item("mab_m")) + Val(dt.Rows(i).Item("mab_af")) - Val(dt.Rows(i).Item("mab_ka"))).ToString))) &
                                                          "',N'درآمدهاي شهرداري','" & CStr(Math.Round(Val((Val(dt.Rows(i).Item("mab_m")) + Val(dt.Rows(i).Item("mab_af")) - Val(dt.Rows(i).Item("mab_ka"))).ToString))) &
                                                         "',0,0,0,0,0)", ClsFunction.DataType.DataTable)
            End If
        Next i
        MessageBox.Show("Ok")
    End Sub

    ''' <summary>
    ''' Trims the value and doubles each single quote so it can sit inside a '...' SQL literal; for
    ''' example "ab'c " becomes "ab''c". A DBNull value gives an empty string.
    ''' </summary>
    Private Function SqlLiteral(value As Object) As String
        Return value.ToString.Trim.Replace("'", "''")
    End Function

    Private Sub تبدیلبودجهToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles تبدیلبودجهToolStripMenuItem.Click
        TabdilBodjeGadim()

    End Sub

    Private Sub مازادکسریToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles مازادکسریToolStripMenuItem.Click
        ' Sends one batch for code_g 5, code_k 10. It renames the code_m 10 account, deletes the
        ' code_m 11 account and moves pish_farz and sanad2 rows from code_m 11 to 10. Only then
        ' does it set code_h '510010' on rows at code_m 10, so the moved rows also receive the new
        ' code_h.
        objDbfunctions.FunQry(" update moein_hasab set name_m=N'مازاد کسری'  where code_g=5 and code_k=10 and code_m=10    delete from moein_hasab  where code_g=5 and code_k=10 and code_m=11 update pish_farz set code_m='10'  where code_g=5 and code_k=10 and code_m=11  update sanad2 set code_m='10'  where code_g=5 and code_k=10 and code_m=11    update sanad2 set code_h='510010'  where code_g=5 and code_k=10 and code_m=10    update pish_farz set code_h='510010'  where code_g=5 and code_k=10 and code_m=10   ", ClsFunction.DataType.DataTable)
        MessageBox.Show("Ok")
    End Sub

    ''' <summary>
    ''' GogareshJameMostagel is taken from mali_shardari_in_internet and, when true, skips the
    ''' access check and the conRAD open. The handler returns silently if calriro.exe is missing
    ''' under Frm_vorod.buffer or SystemGT is False. The outer Try discards any error.
    ''' </summary>
    Private Sub ButtonX3_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGdeh1.Click
        Try


            GogareshJameMostagel = mali_shardari_in_internet

            If System.IO.File.Exists(Frm_vorod.buffer & "\calriro.exe") = False Then
                Exit Sub
            End If

            If SystemGT = False Then
                Exit Sub
            End If


            Dim daccess As New DataTable

            ' Looks for a UserD row with Sath=1 for the typed login Id. A missing row blocks entry
            ' only when GogareshJameMostagel is False.
            daccess = objDbfunctions.FunQry_Sys(" select code_a from UserD where  Id='" & Frm_vorod.t1.Text.Trim.Replace("'", "''") & "'   and Sath=1  ", ClsFunction.DataType.DataTable)
            If daccess.Rows.Count < 1 And GogareshJameMostagel = False Then
                Pmsgbox.ShowMessage(1, "برای کاربر فوق دسترسی تعیین نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Dim dt As New DataTable
            ' Any error from Open is ignored. Success is judged by checking State again
            ' afterwards.
            If conRAD.State = ConnectionState.Closed And GogareshJameMostagel = False Then
                Try
                    conRAD.Open()
                Catch ex As Exception

                End Try
                If conRAD.State = ConnectionState.Closed Then
                    Pmsgbox.ShowMessage(1, "دسترسی به پایگاه داده مقدور نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            ' ErsalKol("") runs only when NoeMali is 3, GogareshJameMostagel is False and the
            ' login code is not 110.
            If NoeMali = 3 And GogareshJameMostagel = False And Val(Frm_vorod.t1.Text) <> 110 Then ErsalKol("")


            Try
                ' The flag is copied into SelbeTo before the dialog opens. This form is hidden
                ' while the modal dialog runs, and the Finally block shows it again even when the
                ' dialog throws.
                Dim fr As New SelbeTo.Frm_main
                SelbeTo.GogareshJameMostagel = GogareshJameMostagel
                Me.Visible = False
                fr.ShowDialog()
            Catch ex As Exception

            Finally
                Me.Visible = True
            End Try

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' On each tick, reads the stored Flag for the login code. The check only acts when a row
    ''' exists, the login form is hidden, ChekKarbar is True and the code is not 110. A mismatch
    ''' with modPublic.FlagKarbar ends the session.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        Dim dt_f_kol As New DataTable
        ' Val turns the typed code into a number, so "0042" is sent as code='42'.
        dt_f_kol = objDbfunctions.FunQry_Sys(" SELECT Flag FROM User_Sys where code='" & Val(Frm_vorod.t1.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt_f_kol.Rows.Count > 0 And Frm_vorod.Visible = False And ChekKarbar = True And Val(Frm_vorod.t1.Text) <> 110 Then
            If Val(dt_f_kol.Rows(0).Item(0).ToString) <> modPublic.FlagKarbar Then
                ' Cleared before the message box because timer ticks keep firing during the modal
                ' message loop. Without this, each later tick would open another box.
                ChekKarbar = False

                Pmsgbox.ShowMessage(1, "کد کاربری فوق توسط کاربر دیگر باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
                Try
                    ' Application.Exit and the two Close calls each sit in their own Try, so a
                    ' failure in one does not stop the others.
                    System.Windows.Forms.Application.Exit()
                Catch ex As Exception

                End Try
                Try
                    Frm_vorod.Close()
                Catch ex As Exception

                End Try
                Try
                    Form2.Close()
                Catch ex As Exception

                End Try

            End If

        End If

    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

End Class
