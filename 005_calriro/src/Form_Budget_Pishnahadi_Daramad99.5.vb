' Maintains the revenue side of the proposed budget for the organisation and fiscal year held in
' shared values such as salmali, NoeMali, code_a and the set_data codes. The load handler sets
' which toolbar buttons show, and the form's size and title, from the year, the NoeMali type and
' the user code. Two rebuild commands stop once budje_date marks the proposal as registered.
' Otherwise they either reset a Soft_Version flag and call a Form_Main_mali_a1 routine for 1400 or
' 1401, or, from 1402 on, show SplashScreen1 and regenerate budje_pishnahadi_hazinejari from
' budje_pishnahadi_hazinejariE. The Excel import leaves its path in OpenFileDialog1, where
' ImportExcellData reads it, maps each sheet row to account codes through tafsili_hasab2 and
' writes the amounts into budje_pishnahadi_daramad, finishing like the rebuilds with dg_show.
Partial Public Class Form_Budget_Pishnahadi_Daramad99
    Inherits System.Windows.Forms.Form

    Private Sub Form_Budget_Pishnahadi_Daramad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call set_data.SetCodeBodje()
        ' Only user code 110 gets ToolStripButton9. It is never hidden here, so for every other
        ' user its designer default applies.
        If Fensaro.set_data.code_karbar = 110 Then
            ToolStripButton9.Visible = True
        End If

        ' ToolStripButton7 is shown only for fiscal years 1400, 1401 and 1402; for example,
        ' salmali 1399 or 1403 hides it.
        If salmali <> 1400 And salmali <> 1401 And salmali <> 1402 Then
            ToolStripButton7.Visible = False

        Else
            ToolStripButton7.Visible = True

        End If
        ' Hidden first so that only the NoeMali = 3 branch below can show it.
        ToolStripButton15.Visible = False
        ' Type 3 overrides the year test above: ToolStripButton7 is hidden even for 1400 to 1402,
        ' and the split button and ToolStripButton15 are offered instead.
        If NoeMali = 3 Then
            ToolStripButton7.Visible = False

            ToolStripSplitButton1.Visible = True
            ToolStripButton15.Visible = True

        Else
            ToolStripSplitButton1.Visible = False
        End If
        ' Type 5 drops GroupPanel1 and pins the form at 1028 by 649. Because the minimum and
        ' maximum sizes are equal, the user cannot resize it.
        If NoeMali = 5 Then
            GroupPanel1.Visible = False
            Me.MinimumSize = New Size(1028, 649)
            Me.MaximumSize = New Size(1028, 649)
            Me.Size = New Size(1028, 649)
            StartPosition = FormStartPosition.CenterScreen
        End If
        ' The leading spaces push the caption across the title bar. For type 3 the name_dy value
        ' is inserted before the year.
        If NoeMali = 3 Then
            Me.Text = "                                                                                                بودجه پیشنهادی _ درآمدها ومنابع تامین اعتبار - دهیاری " & name_dy & "_سال" & salmali
        Else
            Me.Text = "                                                                                                بودجه پیشنهادی _ درآمدها ومنابع تامین اعتبار_سال" & salmali
        End If
    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            ' A missing PDF or viewer raises an exception whose message is shown.
            Process.Start(buffer & "\یادداشت بودجه.pdf")

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub


    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        ' Opens the settings form modally, so this form waits until it closes.
        Form_Tanzimat1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the proposal data for the current year. The budje_date lookup blocks the rebuild
    ''' once a row with sabt_pishnahadi = '1' exists for this organisation and year, so a registered
    ''' proposal is not rebuilt.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim tarkib_hazineh_pishnadi As DataTable = New DataTable

        tarkib_hazineh_pishnadi = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)

        If tarkib_hazineh_pishnadi.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' For 1402 and later, SplashScreen1 is shown modally in mode 70, and it must close before
        ' the table rebuild below starts.
        If salmali >= 1402 Then
            SplashScreen1.noe = 70
            SplashScreen1.ShowDialog()
        End If
        ' For 1400 and 1401, a year-specific Soft_Version column is zeroed before the matching
        ' Form_Main_mali_a1 routine is called. Each year touches only its own column.
        If salmali = 1400 Then
            objDbfunctions.FunQry("  update Soft_Version set   EditeBodje=0 ", ClsFunction.DataType.DataTable)
            Call Form_Main_mali_a1.setbodjeshahrdari1400()
        End If

        If salmali = 1401 Then
            objDbfunctions.FunQry("  update Soft_Version set   EditeBodje1401=0 ", ClsFunction.DataType.DataTable)
            Call Form_Main_mali_a1.setbodjeshahrdari1401()
        End If

        ' The delete comes first so that the summed rows inserted next do not sit beside earlier
        ' copies. It filters only on salmali and code_k above 1, not on the organisation codes.
        If salmali >= 1402 Then
            objDbfunctions.FunQry(" delete budje_pishnahadi_hazinejari where salmali=" & Val(set_data.id_salmali) & " and code_k>1 ", ClsFunction.DataType.DataTable)

            ' Collapses budje_pishnahadi_hazinejariE into one row per year and code combination by
            ' summing each quantity and amount column. For example, two source rows with
            ' mab_pishnadi 100 and 250 under the same codes become one row with 350. Because no
            ' column list is given, the select order must match the target table.
            objDbfunctions.FunQry("insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi, " & _
                          "    sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2 " & _
                          " FROM            budje_pishnahadi_hazinejariE where   code_k>1  and salmali=" & Val(set_data.id_salmali) & " " & _
                          " group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)

        End If

        ' Runs on every path that passed the registration check, including years below 1400, where
        ' none of the branches above changed anything.
        Call dg_show()

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' When sabt_form is True, the import is blocked entirely.
        If sabt_form = True Then
            Exit Sub
        End If
        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception
        End Try
        With OpenFileDialog1
            .Filter = "Microsoft Excel(*.xls,*.xlsx)| *.xls;*.xlsx; "
            .FilterIndex = 1
        End With

        ' Cancelling does nothing. On OK, the chosen path stays in OpenFileDialog1, where
        ' ImportExcellData reads it, and SplashScreen1 is shown modally in mode 33.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim path As New IO.FileInfo(OpenFileDialog1.FileName)
            SplashScreen1.noe = 33
            SplashScreen1.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Reads the workbook named in OpenFileDialog1 and writes its amounts into
    ''' budje_pishnahadi_daramad for the current organisation and year. When an account has no row
    ''' yet, a zeroed row is inserted first.
    ''' </summary>
    Public Sub ImportExcellData()
        ' noe_bozorg is 1 on every path, so the scaling below leaves amounts unchanged: a cell of
        ' 5000 is written as 5000 by either branch.
        Dim noe_bozorg As Integer = 1
        If NoeMali <> 3 Then
            noe_bozorg = 1
        End If

        ' The ACE OLE DB provider uses Excel 12.0 Xml for names ending .xlsx in any case, and
        ' Excel 8.0 for all others. IMEX=1 reads mixed columns as text. HDR=YES takes the first
        ' sheet row as column names, so that row never reaches DT.
        Dim stConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & OpenFileDialog1.FileName & "; Extended Properties='" & If(OpenFileDialog1.FileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase), "Excel 12.0 Xml", "Excel 8.0") & "; IMEX=1; HDR=YES'"
        Dim DT As New DataTable
        Dim oleDa As New OleDb.OleDbDataAdapter("Select * From [Sheet1$]", stConn)
        Try
            oleDa.Fill(DT)
        Catch ex As Exception

        End Try

        ' An unreadable file or a missing Sheet1 leaves DT empty and the second named sheet is
        ' tried. If that also fails, its error is shown, nothing is imported and the grid is still
        ' refreshed.
        If DT.Rows.Count < 1 Then
            oleDa = New OleDb.OleDbDataAdapter("Select * From [مصوب درآمد$]", stConn)
            Try
                oleDa.Fill(DT)
            Catch ex As Exception
                ' Only a failure on the second sheet is reported. The first failure is dropped
                ' silently.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If

        Try

            Dim tafsili3_showDT As New DataTable
            Dim command As New SqlClient.SqlCommand
            command.Connection = ClsFunction.setcon
            ' The loop starts at 1, so DT row 0, the first row under the header, is not processed.
            ' A DT with zero or one row writes nothing.
            For i As Integer = 1 To DT.Rows.Count - 1
                ' Column 0 holds the code_h value. ASCII and Arabic commas are stripped before
                ' Val, so "1,234" becomes 1234. Type 3 looks only at code_g 6 and type 1 only at
                ' code_g 7. For any other type, tafsili3_showDT stays the empty table and no row
                ' is written.
                If NoeMali = 3 Then
                    tafsili3_showDT = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and ltrim(rtrim(code_h))=" & Val(DT.Rows.Item(i).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_g=6", ClsFunction.DataType.DataTable)
                End If
                If NoeMali = 1 Then
                    tafsili3_showDT = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and ltrim(rtrim(code_h))=" & Val(DT.Rows.Item(i).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_g=7", ClsFunction.DataType.DataTable)
                End If
                ' Only the first matching tafsili_hasab2 row supplies the five codes. A sheet row
                ' whose code_h matches nothing is skipped without a message.
                If tafsili3_showDT.Rows.Count > 0 Then
                    Try


                        Dim showDT As DataTable = New DataTable
                        ' Checks whether this account already has a proposal row for the
                        ' organisation and year.
                        showDT = objDbfunctions.FunQry(" select * from   budje_pishnahadi_daramad  where code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " and code_g=" & Val(tafsili3_showDT.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_k=" & Val(tafsili3_showDT.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")) & "  and code_m=" & Val(tafsili3_showDT.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")) & "  and code_t=" & Val(tafsili3_showDT.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")) & "  and code_t2=" & Val(tafsili3_showDT.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", "")), ClsFunction.DataType.DataTable)
                        ' A fresh command per row keeps the insert's parameters from piling up.
                        ' The shared command below is reused only with new text and no parameters.
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon

                            ' A missing row is inserted with every amount 0, so the update below
                            ' has a row to set. If the insert fails, its error is shown and the
                            ' loop continues; the update then matches no row.
                            If showDT.Rows.Count < 1 Then

                                cmd.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari)" & _
                                                 "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @mab_p_v_g_dore_gabl, @mab_p_b_m_dore_gabl, @mab_p_v_g_sa_mabna_baravord, @mab_p_v_g_noh_mabna_baravord, @mab_boje_p, @sahm_jari)"

                                ' 1 is CommandType.Text.
                                cmd.CommandType = 1
                                cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                                cmd.Parameters.AddWithValue("@code_g", Val(tafsili3_showDT.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")))
                                cmd.Parameters.AddWithValue("@code_k", Val(tafsili3_showDT.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")))
                                cmd.Parameters.AddWithValue("@code_m", Val(tafsili3_showDT.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")))
                                cmd.Parameters.AddWithValue("@code_t", Val(tafsili3_showDT.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")))
                                cmd.Parameters.AddWithValue("@code_t2", Val(tafsili3_showDT.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", "")))
                                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                cmd.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", 0)
                                cmd.Parameters.AddWithValue("@mab_p_b_m_dore_gabl", 0)
                                cmd.Parameters.AddWithValue("@mab_p_v_g_sa_mabna_baravord", 0)
                                cmd.Parameters.AddWithValue("@mab_p_v_g_noh_mabna_baravord", 0)
                                cmd.Parameters.AddWithValue("@mab_boje_p", 0)
                                cmd.Parameters.AddWithValue("@sahm_jari", 0)

                                Try
                                    cmd.ExecuteNonQuery()
                                Catch ex As Exception
                                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End Try
                            End If


                    Catch ex As Exception

                    End Try

                    ' Sheet columns 2, 3, 4, 5 and 7 feed the five amounts in that order; columns
                    ' 1 and 6 are not read. Each cell has its commas stripped and goes through
                    ' Val, so a blank or text cell writes 0. The multiply branch keeps fractions.
                    ' The type-3 branch rounds with Math.Round, which rounds halves to even:
                    ' 1250.5 becomes 1250 and 1251.5 becomes 1252. The codes in the where clause
                    ' are trimmed strings inlined as numbers.
                    If NoeMali <> 3 Then
                        command.CommandText = " update budje_pishnahadi_daramad set DateSabt='" & set_data.date_roze & "' ,mab_p_v_g_dore_gabl=" & Val(DT.Rows(i).Item(2).ToString.Replace(",", "").Replace("،", "")) * noe_bozorg & ",mab_p_b_m_dore_gabl=" & Val(DT.Rows(i).Item(3).ToString.Replace(",", "").Replace("،", "")) * noe_bozorg & ",mab_p_v_g_sa_mabna_baravord=" & Val(DT.Rows(i).Item(4).ToString.Replace(",", "").Replace("،", "")) * noe_bozorg & ",mab_p_v_g_noh_mabna_baravord=" & Val(DT.Rows(i).Item(5).ToString.Replace(",", "").Replace("،", "")) * noe_bozorg & ",mab_boje_p=" & Val(DT.Rows(i).Item(7).ToString.Replace(",", "").Replace("،", "")) * noe_bozorg & "  where code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " and code_g=" & Trim(tafsili3_showDT.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_k=" & Trim(tafsili3_showDT.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")) & "  and code_m=" & Trim(tafsili3_showDT.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")) & "  and code_t=" & Trim(tafsili3_showDT.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")) & "  and code_t2=" & Trim(tafsili3_showDT.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", ""))

                    Else
                        command.CommandText = " update budje_pishnahadi_daramad set DateSabt='" & set_data.date_roze & "' ,mab_p_v_g_dore_gabl=" & Math.Round(Val(DT.Rows(i).Item(2).ToString.Replace(",", "").Replace("،", "")) / noe_bozorg) & ",mab_p_b_m_dore_gabl=" & Math.Round(Val(DT.Rows(i).Item(3).ToString.Replace(",", "").Replace("،", "")) / noe_bozorg) & ",mab_p_v_g_sa_mabna_baravord=" & Math.Round(Val(DT.Rows(i).Item(4).ToString.Replace(",", "").Replace("،", "")) / noe_bozorg) & ",mab_p_v_g_noh_mabna_baravord=" & Math.Round(Val(DT.Rows(i).Item(5).ToString.Replace(",", "").Replace("،", "")) / noe_bozorg) & ",mab_boje_p=" & Math.Round(Val(DT.Rows(i).Item(7).ToString.Replace(",", "").Replace("،", "")) / noe_bozorg) & "  where code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & " and code_g=" & Trim(tafsili3_showDT.Rows(0).Item(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_k=" & Trim(tafsili3_showDT.Rows(0).Item(1).ToString.Replace(",", "").Replace("،", "")) & "  and code_m=" & Trim(tafsili3_showDT.Rows(0).Item(2).ToString.Replace(",", "").Replace("،", "")) & "  and code_t=" & Trim(tafsili3_showDT.Rows(0).Item(3).ToString.Replace(",", "").Replace("،", "")) & "  and code_t2=" & Trim(tafsili3_showDT.Rows(0).Item(4).ToString.Replace(",", "").Replace("،", ""))

                    End If

                    command.CommandType = 1
                    ' An exception here leaves the outer Try, which shows it, and skips every
                    ' remaining sheet row. Rows already written stay, and dg_show and set_jammablag
                    ' still run.
                    command.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        ' Runs after the loop whether the loop finished, stopped on an error or had no rows, and
        ' set_jammablag follows dg_show.
        dg_show()
        set_jammablag()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Passes the grid as currently shown, with an empty second argument.
        ClsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub


    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
    End Sub



    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Opens the refresh form modally, so this form waits until it closes.
        Form_Budget_Pishnahadi_Refresh.ShowDialog()
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick

    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ' noe is set to 1 on the shared form instance before ShowDialog, so the value is in place
        ' when the dialog opens. The button is visible only for NoeMali 3.
        Form_entakhab_shand_aCopy.noe = 1
        Form_entakhab_shand_aCopy.ShowDialog()

    End Sub


    ''' <summary>
    ''' Performs the same rebuild as ToolStripButton7, with the same registration check and year
    ''' branches, so a change to one handler usually has to be copied to the other.
    ''' </summary>
    Private Sub طبقسامانهسازمانToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles طبقسامانهسازمانToolStripMenuItem.Click
        Dim tarkib_hazineh_pishnadi As DataTable = New DataTable

        tarkib_hazineh_pishnadi = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)

        If tarkib_hazineh_pishnadi.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If salmali >= 1402 Then
            ' Mode 71, instead of 70, is the only difference from the ToolStripButton7 handler.
            SplashScreen1.noe = 71
            SplashScreen1.ShowDialog()
        End If
        If salmali = 1400 Then
            objDbfunctions.FunQry("  update Soft_Version set   EditeBodje=0 ", ClsFunction.DataType.DataTable)
            Call Form_Main_mali_a1.setbodjeshahrdari1400()
        End If

        If salmali = 1401 Then
            objDbfunctions.FunQry("  update Soft_Version set   EditeBodje1401=0 ", ClsFunction.DataType.DataTable)
            Call Form_Main_mali_a1.setbodjeshahrdari1401()
        End If
        If salmali >= 1402 Then
            objDbfunctions.FunQry(" delete budje_pishnahadi_hazinejari where salmali=" & Val(set_data.id_salmali) & " and code_k>1 ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi, " & _
                          "    sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2 " & _
                          " FROM            budje_pishnahadi_hazinejariE where   code_k>1  and salmali=" & Val(set_data.id_salmali) & " " & _
                          " group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)
        End If


        ' As in the other rebuild, this runs whenever the registration check passed, even when no
        ' year branch applied.
        dg_show()

    End Sub
End Class
