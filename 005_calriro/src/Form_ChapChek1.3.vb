' Lets the user set, one field at a time, where each item of a cheque is printed, saves the full
' set of positions per unit, and lays out and prints a cheque report with them. sabt copies the
' two masked-box values into the v_/h_ field pair picked by ComboBox1. For each qualifying unit,
' it then inserts or updates a moshakhasat_chek row and finally calls print. printnew1 reads one
' cheque for the grid row selected in Form_Morore_Daste_Chek, turns its amount into words, and
' moves report objects by those same v_/h_ fields. Every select goes through FillTable. Option
' Compare Text makes the string = tests ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form_ChapChek1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of its items matters: sabt compares the trimmed text against items 0 to 5, and
    ''' each index selects one v_/h_ field pair.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Val of this text is the code_2 key, used both to find the existing row and to write it.
    ''' Empty text gives 0, and "12ab" gives 12.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When checked, the unit filter is dropped, so the positions are written for every dehyari row
    ''' with sabt=1 and not just the current unit.
    ''' </summary>
    Private WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Writes the positions held in the twelve v_/h_ fields, not only the pair just edited, into
    ''' moshakhasat_chek for every unit that has the configured account, then prints.
    ''' </summary>
    Private Sub sabt()
        Try
            ' Only the pair whose item matches the text changes; the other five keep values from
            ' earlier saves, so a full layout is built up over several saves. For example, if the
            ' text matches item 3 and the boxes hold "7.5" and "3", then v_mab_nagde = 7.5 and
            ' h_mab_nagde = 3. If the combo has fewer than six items, Items(n) throws and the
            ' catch shows its message.
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items(0)) Then
                v_ch = Val(MaskedTextBox6.Text)
                h_ch = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items(1)) Then
                v_date_a = Val(MaskedTextBox6.Text)
                h_date_a = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items(2)) Then
                v_date_h = Val(MaskedTextBox6.Text)
                h_date_h = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items(3)) Then
                v_mab_nagde = Val(MaskedTextBox6.Text)
                h_mab_nagde = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items(4)) Then
                v_mab_h = Val(MaskedTextBox6.Text)
                h_mab_h = Val(MaskedTextBox5.Text)
            End If
            If Trim(ComboBox1.Text) = Trim(ComboBox1.Items(5)) Then
                v_vagh = Val(MaskedTextBox6.Text)
                h_vagh = Val(MaskedTextBox5.Text)
            End If
            Dim dt_da As New DataTable
            Dim where_da As String = ""
            Dim cmd_da As New SqlCommand
            ' With the box unchecked, the query is narrowed to the current unit's three codes.
            If CheckBox1.Checked = False Then
                where_da = " and  code_dy=@code_dy and  code_da=@code_da and  code_b=@code_b    "
                ' Concatenating with "" turns a Nothing code into an empty string, so the
                ' parameter always gets a string value.
                cmd_da.Parameters.AddWithValue("@code_dy", "" & set_data.code_dy)
                cmd_da.Parameters.AddWithValue("@code_da", "" & set_data.code_da)
                cmd_da.Parameters.AddWithValue("@code_b", "" & set_data.code_b)
            End If


            cmd_da.CommandText = " select code_a,code_sh,code_b,code_da,code_dy  from dehyari  where sabt=1 " & where_da
            dt_da = FillTable(cmd_da)
            If set_narmafzar.NoeMali <> 3 Then
                ' The values must stay in the same order as the select's columns. If the current
                ' unit is also in the query result, it is processed twice, and the second pass
                ' finds the row written by the first and updates it.
                dt_da.Rows.Add(set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            End If

            ' With no rows, nothing is written, but print still runs.
            If dt_da.Rows.Count > 0 Then
                For ii = 0 To dt_da.Rows.Count - 1
                    Dim dt_gkmch As New DataTable
                    Dim cmd_gkmch As New SqlCommand
                    ' The account codes code_g to code_t2 come from fields set outside this
                    ' method. A unit with no matching code_hasab row for this fiscal year is
                    ' skipped without a row being written.
                    cmd_gkmch.CommandText = " select code_h from code_hasab  where salmali=@salmali and code_g=@code_g" & _
                                                           "  and code_k=@code_k  and code_m=@code_m" & _
                                                           "  and code_t=@code_t   and  code_t2=@code_t2" & _
                                                    "   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    cmd_gkmch.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    cmd_gkmch.Parameters.AddWithValue("@code_g", code_g)
                    cmd_gkmch.Parameters.AddWithValue("@code_k", code_k)
                    cmd_gkmch.Parameters.AddWithValue("@code_m", code_m)
                    cmd_gkmch.Parameters.AddWithValue("@code_t", code_t)
                    cmd_gkmch.Parameters.AddWithValue("@code_t2", code_t2)
                    cmd_gkmch.Parameters.AddWithValue("@code_a", dt_da.Rows(ii).Item("code_a").ToString)
                    cmd_gkmch.Parameters.AddWithValue("@code_sh", dt_da.Rows(ii).Item("code_sh").ToString)
                    cmd_gkmch.Parameters.AddWithValue("@code_b", dt_da.Rows(ii).Item("code_b").ToString)
                    cmd_gkmch.Parameters.AddWithValue("@code_da", dt_da.Rows(ii).Item("code_da").ToString)
                    cmd_gkmch.Parameters.AddWithValue("@code_dy", dt_da.Rows(ii).Item("code_dy").ToString)
                    dt_gkmch = FillTable(cmd_gkmch)
                    If dt_gkmch.Rows.Count > 0 Then
                        Dim dt_ch As New DataTable


                        Dim cmd_ch As New SqlCommand
                        ' This existence check uses the same keys as the update's where clause, so
                        ' an update always hits the row this query found.
                        cmd_ch.CommandText = " select * from moshakhasat_chek where salmali=@salmali and code_2=@code_2 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                        cmd_ch.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd_ch.Parameters.AddWithValue("@code_2", Val(TextBox1.Text))
                        cmd_ch.Parameters.AddWithValue("@code_a", dt_da.Rows(ii).Item("code_a").ToString)
                        cmd_ch.Parameters.AddWithValue("@code_sh", dt_da.Rows(ii).Item("code_sh").ToString)
                        cmd_ch.Parameters.AddWithValue("@code_b", dt_da.Rows(ii).Item("code_b").ToString)
                        cmd_ch.Parameters.AddWithValue("@code_da", dt_da.Rows(ii).Item("code_da").ToString)
                        cmd_ch.Parameters.AddWithValue("@code_dy", dt_da.Rows(ii).Item("code_dy").ToString)
                        dt_ch = FillTable(cmd_ch)
                        If dt_ch.Rows.Count < 1 Then
                            Dim CMD As New SqlCommand

                            CMD.Connection = ClsFunction.setcon()

                            ' New rows always get code_1 = 103. The mab_nagde pair is stored in
                            ' the v_mab_a/h_mab_a columns.
                            CMD.CommandText = "insert into moshakhasat_chek(salmali,code_1,code_2,nomode,v_ch,h_ch,v_mab_a,h_mab_a,v_mab_h,h_mab_h,v_date_a,h_date_a,v_date_h,h_date_h,v_vagh,h_vagh ,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_1,@code_2,@nomode,@v_ch,@h_ch,@v_mab_a,@h_mab_a,@v_mab_h,@h_mab_h,@v_date_a,@h_date_a,@v_date_h,@h_date_h,@v_vagh,@h_vagh,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                            CMD.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            CMD.Parameters.AddWithValue("@code_1", 103)
                            CMD.Parameters.AddWithValue("@code_2", Val(TextBox1.Text))
                            CMD.Parameters.AddWithValue("@nomode", Trim(ComboBox2.Text))
                            CMD.Parameters.AddWithValue("@v_ch", v_ch)
                            CMD.Parameters.AddWithValue("@h_ch", h_ch)
                            CMD.Parameters.AddWithValue("@v_mab_a", v_mab_nagde)
                            CMD.Parameters.AddWithValue("@h_mab_a", h_mab_nagde)
                            CMD.Parameters.AddWithValue("@v_mab_h", v_mab_h)
                            CMD.Parameters.AddWithValue("@h_mab_h", h_mab_h)
                            CMD.Parameters.AddWithValue("@v_date_a", v_date_a)
                            CMD.Parameters.AddWithValue("@h_date_a", h_date_a)
                            CMD.Parameters.AddWithValue("@v_date_h", v_date_h)
                            CMD.Parameters.AddWithValue("@h_date_h", h_date_h)
                            CMD.Parameters.AddWithValue("@v_vagh", v_vagh)
                            CMD.Parameters.AddWithValue("@h_vagh", h_vagh)
                            CMD.Parameters.AddWithValue("@code_g", code_g)
                            CMD.Parameters.AddWithValue("@code_k", code_k)
                            CMD.Parameters.AddWithValue("@code_m", code_m)
                            CMD.Parameters.AddWithValue("@code_t", code_t)
                            CMD.Parameters.AddWithValue("@code_t2", code_t2)
                            CMD.Parameters.AddWithValue("@code_a", dt_da.Rows(ii).Item("code_a").ToString)
                            CMD.Parameters.AddWithValue("@code_sh", dt_da.Rows(ii).Item("code_sh").ToString)
                            CMD.Parameters.AddWithValue("@code_b", dt_da.Rows(ii).Item("code_b").ToString)
                            CMD.Parameters.AddWithValue("@code_da", dt_da.Rows(ii).Item("code_da").ToString)
                            CMD.Parameters.AddWithValue("@code_dy", dt_da.Rows(ii).Item("code_dy").ToString)
                            ' Rows from earlier loop passes stay written if a later pass throws,
                            ' because no transaction wraps the loop. ExecuteNonQuery needs the
                            ' connection from setcon to be open.
                            CMD.ExecuteNonQuery()

                        Else
                            Dim CMD As New SqlCommand

                            CMD.Connection = ClsFunction.setcon()

                            ' The filter uses code_2, fiscal year and unit, the same keys as the
                            ' existence check. The account codes are written with the positions.
                            CMD.CommandText = " update moshakhasat_chek set nomode=@nomode,v_ch=@v_ch,h_ch=@h_ch,v_mab_a=@v_mab_a,h_mab_a=@h_mab_a,v_mab_h=@v_mab_h,h_mab_h=@h_mab_h,v_date_a=@v_date_a,h_date_a=@h_date_a,v_date_h=@v_date_h, h_date_h=@h_date_h,v_vagh=@v_vagh,h_vagh=@h_vagh,code_g=@code_g,code_k=@code_k,code_m=@code_m,code_t=@code_t,code_t2=@code_t2  where code_2=@code_2 and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                            CMD.CommandType = CommandType.Text
                            ' The parameters are added in a different order from the SQL text.
                            ' SqlClient binds them by name, so the order has no effect.
                            CMD.Parameters.AddWithValue("@nomode", Trim(ComboBox2.Text))
                            CMD.Parameters.AddWithValue("@v_ch", v_ch)
                            CMD.Parameters.AddWithValue("@h_ch", h_ch)
                            CMD.Parameters.AddWithValue("@v_mab_a", v_mab_nagde)
                            CMD.Parameters.AddWithValue("@h_mab_a", h_mab_nagde)
                            CMD.Parameters.AddWithValue("@v_mab_h", v_mab_h)
                            CMD.Parameters.AddWithValue("@h_mab_h", h_mab_h)
                            CMD.Parameters.AddWithValue("@v_date_a", v_date_a)
                            CMD.Parameters.AddWithValue("@h_date_a", h_date_a)
                            CMD.Parameters.AddWithValue("@v_date_h", v_date_h)
                            CMD.Parameters.AddWithValue("@h_date_h", h_date_h)
                            CMD.Parameters.AddWithValue("@v_vagh", v_vagh)
                            CMD.Parameters.AddWithValue("@h_vagh", h_vagh)
                            CMD.Parameters.AddWithValue("@code_g", code_g)
                            CMD.Parameters.AddWithValue("@code_t", code_t)
                            CMD.Parameters.AddWithValue("@code_t2", code_t2)
                            CMD.Parameters.AddWithValue("@code_m", code_m)
                            CMD.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                            CMD.Parameters.AddWithValue("@code_k", code_k)
                            CMD.Parameters.AddWithValue("@code_2", Val(TextBox1.Text))
                            CMD.Parameters.AddWithValue("@code_a", dt_da.Rows(ii).Item("code_a").ToString)
                            CMD.Parameters.AddWithValue("@code_sh", dt_da.Rows(ii).Item("code_sh").ToString)
                            CMD.Parameters.AddWithValue("@code_b", dt_da.Rows(ii).Item("code_b").ToString)
                            CMD.Parameters.AddWithValue("@code_da", dt_da.Rows(ii).Item("code_da").ToString)
                            CMD.Parameters.AddWithValue("@code_dy", dt_da.Rows(ii).Item("code_dy").ToString)
                            CMD.ExecuteNonQuery()

                        End If
                    End If

                Next

            End If
            ' print runs only when every query and write above succeeded; any exception jumps to
            ' the catch instead.
            print()
        Catch ex As Exception
            ' Every exception, database errors included, shows this same fixed message; ex's text
            ' is not shown.
            Pmsgbox.ShowMessage(1, "لطفا مشخصات چک را صحیح وارد نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' The save button's only job is to run sabt.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Help page paths are built from set_data.buffer. NoeMali 3 also uses
    ''' Form_Main_mali_a1.Helpe_Name. Any failure to start the page is ignored silently.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            If set_narmafzar.NoeMali = 3 Then
                System.Diagnostics.Process.Start(set_data.buffer & "" & calriro.Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page434.htm")
            Else
                System.Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page629.htm")
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the cheque report for the grid row selected in Form_Morore_Daste_Chek. It fills in
    ''' the date, the amount in digits and in words, and the payee text, then places the report
    ''' objects by the v_/h_ fields before printing.
    ''' </summary>
    Private Sub printnew1()


        Dim t1 As String
        Dim rp As New chek_malat_aslinew

        Dim cmd_print As New SqlCommand
        ' The last three columns are returned as empty literals so that later code can read them
        ' by name.
        cmd_print.CommandText = "select mablagd as mab_bas,date_chd as dae_ch,babatd as vagh,'' as ShomareSheba,'' as Nazadebank,'' as sharh_articl from show_moror_dasta_chek  where salmali=@salmali and code_gb=@code_gb and code_kb=@code_kb and code_mb=@code_mb and code_tb=@code_tb and code_t2b=@code_t2b and code_d=@code_d and sh_chek=@sh_chek  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd_print.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
        ' The account codes come from grid columns 8 to 13 and the cheque number from column 2, so
        ' the grid's column order has to stay as this code expects. A grid with no current row
        ' makes these lines throw.
        cmd_print.Parameters.AddWithValue("@code_gb", Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(8).Value.ToString))
        cmd_print.Parameters.AddWithValue("@code_kb", Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(9).Value.ToString))
        cmd_print.Parameters.AddWithValue("@code_mb", Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(10).Value.ToString))
        cmd_print.Parameters.AddWithValue("@code_tb", Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(11).Value.ToString))
        cmd_print.Parameters.AddWithValue("@code_t2b", Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(12).Value.ToString))
        cmd_print.Parameters.AddWithValue("@code_d", Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(13).Value.ToString))
        cmd_print.Parameters.AddWithValue("@sh_chek", Trim(Form_Morore_Daste_Chek.DataGridView1.CurrentRow.Cells(2).Value.ToString))
        cmd_print.Parameters.AddWithValue("@code_a", "" & set_data.code_a)
        cmd_print.Parameters.AddWithValue("@code_sh", "" & set_data.code_sh)
        cmd_print.Parameters.AddWithValue("@code_b", "" & set_data.code_b)
        cmd_print.Parameters.AddWithValue("@code_da", "" & set_data.code_da)
        cmd_print.Parameters.AddWithValue("@code_dy", "" & set_data.code_dy)
        ' dt is a class field, and this call replaces whatever it held. With no matching row,
        ' dt.Rows(0) below throws outside the Try, so the exception reaches the caller.
        dt = FillTable(cmd_print)


        ' Splits the amount string into the part before its last three digits (padded with "000"
        ' and passed to Adad) and its last three digits (passed to Three). For example, "1250300"
        ' gives Adad(1250000), then " و ", then Three(300). When Three returns blank text for the
        ' last three digits, only the Adad part is used.
        If Len(Trim(dt.Rows(0).Item(0).ToString)) > 3 Then
            If Trim(Three(CInt(Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) = "" Then
                t1 = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " ریال"

            Else
                t1 = Adad(CDbl(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, Len(Trim(dt.Rows(0).Item(0).ToString)) - 3) & "000")) & " و " & Three(CInt((Mid(Trim(dt.Rows(0).Item(0).ToString), Len(Trim(dt.Rows(0).Item(0).ToString)) - 2, 3)))) & " ریال"
            End If
        Else
            ' An amount of at most three characters is passed to Three alone.
            t1 = (Three(CInt(Trim(dt.Rows(0).Item(0).ToString)))) & " ریال"
        End If

        rp.SetParameterValue("date_a", Trim(dt.Rows(0).Item(1).ToString))
        ' Commas are removed before the conversion, and the value is regrouped, so 1250300 prints
        ' as "1,250,300###". A literal "###" is appended here and to vagh, and mab_h gets it at
        ' the front.
        rp.SetParameterValue("mab_a", Format(CDec(Replace(Trim(dt.Rows(0).Item(0).ToString), ",", "")), "###,###,###,###,###,###,###,###") & "###")
        rp.SetParameterValue("date_h", h_date)


        rp.SetParameterValue("mab_h", ("###" & t1))

        Dim s As String

        s = Trim(dt.Rows(0).Item(2).ToString) & "###"

        ' The payee text is replaced with a transfer instruction only when a ShomareSheba value is
        ' present and the company name is one of three fixed names. A 24-character number gets
        ' "IR" put in front of it.
        If Trim(dt.Rows(0).Item("ShomareSheba").ToString) <> "" And (Fensaro.set_data.name_shercatAsli = "بخشداری تبریز" Or Fensaro.set_data.name_shercatAsli = "بخشداری تبریز رضوی" Or Fensaro.set_data.name_shercatAsli = "بخشداری باسمنج") Then

            Dim str_sheba As String
            str_sheba = ""
            If Trim(dt.Rows(0).Item("ShomareSheba").ToString).Length = 24 Then
                str_sheba = "IR"
            End If
            s = "خودتان جهت واریز بحساب شماره " & str_sheba & Trim(dt.Rows(0).Item("ShomareSheba").ToString) & " بنام " & Trim(dt.Rows(0).Item(2).ToString) & " نزد بانک " & Trim(dt.Rows(0).Item("Nazadebank").ToString) & " انتقال بطریق حواله پایا بابت " & Trim(dt.Rows(0).Item("sharh_articl").ToString) & "###"

        End If

        rp.SetParameterValue("vagh", s)

        Try


            ' These names are read for the first six objects, so a report with fewer objects
            ' throws here and the catch shows the message.
            Dim rr As String = rp.ReportDefinition.Sections(0).ReportObjects.Item(0).Name
            Dim r1 As String = rp.ReportDefinition.Sections(0).ReportObjects.Item(1).Name

            Dim r2 As String = rp.ReportDefinition.Sections(0).ReportObjects.Item(5).Name
            Dim r22 As String = rp.ReportDefinition.Sections(0).ReportObjects.Item(3).Name

            Dim r3 As String = rp.ReportDefinition.Sections(0).ReportObjects.Item(4).Name
            Dim r4 As String = rp.ReportDefinition.Sections(0).ReportObjects.Item(2).Name

            Dim start_left As Integer
            Dim left1 As Integer

            ' Centres the cheque width h_ch inside 21 units and scales the result by 566.82572.
            ' For example, h_ch = 17 gives Int(4 × 566.82572 / 2) = 1133. A width above 21 gives a
            ' negative start.
            start_left = Int((21 - Val(h_ch)) * 566.82572 / 2)
            rp.ReportDefinition.Sections(0).ReportObjects.Item(5).Left = start_left
            ' Each Left is start_left plus the field's horizontal offset scaled the same way, so
            ' h_mab_nagde = 2 gives 1133 + 1133 = 2266.
            rp.ReportDefinition.Sections(0).ReportObjects.Item(5).Left = (start_left + Int(Val(h_mab_nagde) * 566.82572))
            ' Top counts down from the cheque height v_ch. Only this object takes an extra 5 off,
            ' so v_ch = 8 and v_mab_nagde = 1 give Int(2 × 566.82572) = 1133.
            rp.ReportDefinition.Sections(0).ReportObjects.Item(5).Top = Int(Val(v_ch - v_mab_nagde - 5) * 566.82572)

            ' Objects are addressed by index: 4 takes the date_a pair, 3 takes mab_h, 0 takes
            ' vagh, and 1 takes date_h. Reordering the report's objects changes which text each
            ' pair moves.
            rp.ReportDefinition.Sections(0).ReportObjects.Item(4).Left = (start_left + Int(Val(h_date_a) * 566.82572))
            rp.ReportDefinition.Sections(0).ReportObjects.Item(4).Top = Int(Val(v_ch - v_date_a) * 566.82572)

            rp.ReportDefinition.Sections(0).ReportObjects.Item(3).Left = (start_left + Int(Val(h_mab_h) * 566.82572))
            rp.ReportDefinition.Sections(0).ReportObjects.Item(3).Top = Int(Val(v_ch - v_mab_h) * 566.82572)

            rp.ReportDefinition.Sections(0).ReportObjects.Item(0).Left = (start_left + Int(Val(h_vagh) * 566.82572))
            rp.ReportDefinition.Sections(0).ReportObjects.Item(0).Top = Int(Val(v_ch - v_vagh) * 566.82572)

            rp.ReportDefinition.Sections(0).ReportObjects.Item(1).Left = (start_left + Int(Val(h_date_h) * 566.82572))
            rp.ReportDefinition.Sections(0).ReportObjects.Item(1).Top = Int(Val(v_ch - v_date_h) * 566.82572)

            left1 = start_left + Int(Val(h_date_h) * 566.82572)
            ' Printing goes through Form_gozaresh's viewer. Any failure in layout or printing
            ' shows its message.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.CrystalReportViewer1.PrintReport()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Runs a select on the connection from setcon, always as plain text, and returns the rows in a
    ''' new DataTable. If nothing matches, the table is empty rather than Nothing.
    ''' </summary>
    Private Function FillTable(ByVal cmd As SqlCommand) As DataTable
        Dim table As New DataTable
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandType = CommandType.Text
        ' SqlDataAdapter.Fill opens the connection itself when it is closed and puts it back in
        ' that state afterwards.
        Using adapter As New SqlDataAdapter(cmd)
            adapter.Fill(table)
        End Using
        Return table
    End Function

End Class
