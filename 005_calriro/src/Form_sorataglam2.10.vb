' Builds two Crystal report printouts for one sheet. Each opens the shared connection and fills a
' typed dataset from four tables, filtered by the sheet number and the session's location codes.
' It then sets report parameters, including an amount spelled in words, and either shows the
' report in a modal viewer or prints it. Two other handlers pass the sheet number in t4 to other
' forms. Option Compare Text makes the string comparisons here ignore case.
Option Compare Text

Imports Fensaro
Imports Janus.Data.v3
Imports System.Math


Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    Private mab As Decimal

#Region "8 استعلام بهاء "


    ''' <summary>
    ''' Fills the Estelambaha report from the current sheet and shows or prints it. The handler
    ''' stops at the first failed connect or query, after showing the error text.
    ''' </summary>
    Private Sub استعلامبهاءToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles استعلامبهاءToolStripMenuItem.Click

        Dim str As String
        Dim str1 As String
        Dim fr As New Estelambaha
        Dim ds_sr As DataSetSoratRiz

        Dim da_d As SqlClient.SqlDataAdapter
        Dim da_sl As SqlClient.SqlDataAdapter
        Dim da_s2 As SqlClient.SqlDataAdapter
        Dim da_az As SqlClient.SqlDataAdapter

        Dim dt_d As DataTable
        Dim dt_sl As DataTable
        Dim dt_s2 As DataTable
        Dim dt_az As DataTable

        Try
            ' The connection is shared through set_data and is opened only when closed; it is left
            ' open afterwards.
            If set_data.con.State = ConnectionState.Closed Then
                set_data.con.Open()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ds_sr = New DataSetSoratRiz()
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        ds_sr.EnforceConstraints = False
        ' Filters on the five location codes only, so this returns the location's row whatever
        ' sheet is open. AddSoratAglamParams still binds all seven parameters.
        da_d = New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", set_data.con)
        AddSoratAglamParams(da_d)
        dt_d = New DataTable
        Try
            ' Fills the typed dataset's own table, so the report sees it under the same table
            ' name.
            da_d.Fill(ds_sr.Tables("dehyari"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        da_sl = New SqlClient.SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", set_data.con)
        AddSoratAglamParams(da_sl)
        dt_sl = New DataTable
        Try
            da_sl.Fill(ds_sr.Tables("SoratAglam1"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Try
            ' Commits a pending checkbox edit so the scan below reads the value just clicked; any
            ' failure here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' By default every row of the sheet is loaded. If any grid row has column 20 checked, the
        ' query is narrowed to rows whose stored Entekhab is '1'. For example, with three rows and
        ' only the second checked, the filter is added; with none checked, all three load. The
        ' filter reads the database flag, not the grid cells.
        str = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim i As Integer = 0
        For i = 0 To DataGridView1.RowCount - 1 Step 1

            If DataGridView1.Rows(i).Cells(20).Value = True Then
                str = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next

        da_s2 = New SqlClient.SqlDataAdapter(str, set_data.con)
        AddSoratAglamParams(da_s2)
        dt_s2 = New DataTable
        Try
            da_s2.Fill(ds_sr.Tables("SoratAglam2"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        ' Account codes are filtered by fiscal year and location only, not by sheet number.
        da_az = New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", set_data.con)
        AddSoratAglamParams(da_az)
        dt_az = New DataTable
        Try
            da_az.Fill(ds_sr.Tables("code_hasab"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        ' The data source is set before any parameter. chap_samat is left True after seting in
        ' this handler, while the petty cash handler resets it.
        fr.SetDataSource(ds_sr)
        chap_samat = True
        seting(fr)


        ' For NoeMali 4, the shown name is the company name without "فرمانداری". For other kinds,
        ' name_sh keeps whatever value it already had, unless the branch below clears it.
        If NoeMali = 4 Then
            name_sh = set_data.name_shercat.Replace("فرمانداری", "")

        End If

        ' For NoeMali 1, the full company name goes to name_sh and namesh is blank. For other
        ' kinds, name_sh is blank and namesh carries name_sh.
        If NoeMali = 1 Then
            name_sh = ""

            fr.SetParameterValue("name_sh", Trim(set_data.name_shercat))
        Else
            fr.SetParameterValue("name_sh", "")
        End If
        fr.SetParameterValue("namesh", name_sh)
        fr.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        fr.SetParameterValue("namedy", name_dy)


        str1 = ""

        ' Spells the amount in words. With more than three characters, the last three go to Three
        ' and the rest, padded with "000", go to Adad. For "1250300", this gives Adad("1250000") +
        ' " و " + Three("300") + " ریال". When Three returns blank for the last three, only the
        ' Adad part is used. With three or fewer characters, Val normalises the text (for example,
        ' "045" becomes "45") before Three.
        If Len(Trim(TextboxX_fensaro4.Text)) > 3 Then

            If Trim(Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3))) = "" Then

                str1 = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000" & "") + " ریال"
            Else
                str1 = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") + " و " + Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3)) + " ریال"

            End If

        Else
            str1 = Three(Trim(Val(TextboxX_fensaro4.Text))) + " ریال"
        End If

        fr.SetParameterValue("mab", str1)

        fr.SetParameterValue("nomayeshshomare", Ch1.Checked)

        fr.SetParameterValue("nomayeshtarikh", Ch2.Checked)
        ' Repeats the SQL filter inside the report. salmali and code_s are compared unquoted as
        ' numbers, and the location codes as quoted strings.
        fr.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(set_data.id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(set_data.code_a) & "' and {SoratAglam1.code_sh}='" & Trim(set_data.code_sh) & "' and {SoratAglam1.code_b}='" & Trim(set_data.code_b) & "' and {SoratAglam1.code_da}='" & Trim(set_data.code_da) & "' and {SoratAglam1.code_dy}='" & Trim(set_data.code_dy) & "'"
        Try

            ' noechap 0 opens the modal viewer. Otherwise one copy of pages 1 to 1000 is printed.
            ' Because ShowDialog blocks, the Finally block disposes the report only after the
            ' viewer is closed.
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = fr
                Form_gozaresh.ShowDialog()
            Else
                fr.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            fr.Close()
            fr.Dispose()
        End Try
    End Sub

#End Region

#Region "10 حکم هزینه قطعی "

    ''' <summary>
    ''' Opens the document form for the saved sheet with noe set to 2. A blank or non-numeric t4
    ''' gives Val 0, so the message is shown and nothing opens.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Sets these on the form's default instance before ShowDialog, so the form can read them
        ' when it loads.
        Form_sanadmadark.code_s = Val(t4.Text)
        Form_sanadmadark.noe = 2


        Form_sanadmadark.ShowDialog()

    End Sub

#End Region

#Region "سند هزینه قطعی "

    ''' <summary>
    ''' Prints the expense document for the sheet in t4 through the Form_sanad_ha1a default
    ''' instance. TextBox1 is cleared afterwards.
    ''' </summary>
    Private Sub سندهزینهقطعیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سندهزینهقطعیToolStripMenuItem.Click
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Form_sanad_ha1a.TextBox1.Text = Val(t4.Text)
            Form_sanad_ha1a.db_show_k()
            Form_sanad_ha1a.print_SanadHazine(False)
            Form_sanad_ha1a.TextBox1.Text = ""
        Catch ex As Exception
            ' On any failure, the whole load and print is tried once more. If that also fails,
            ' only TextBox1 is cleared and no message is shown.
            Try
                Form_sanad_ha1a.TextBox1.Text = Val(t4.Text)
                Form_sanad_ha1a.db_show_k()
                Form_sanad_ha1a.print_SanadHazine(False)
                Form_sanad_ha1a.TextBox1.Text = ""

            Catch ex2 As Exception
                Try
                    Form_sanad_ha1a.TextBox1.Text = ""

                Catch ex3 As Exception

                End Try
            End Try

        End Try
    End Sub
#End Region

    Private Sub TIdBank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIdBank.TextChanged

    End Sub


#Region "50 فرم تنخواه گردون "

    ''' <summary>
    ''' Builds the petty cash report. It spells the amount into MabHorofi first, using the same
    ''' Adad/Three split as the inquiry report, then loads the same four tables.
    ''' </summary>
    Private Sub فرمتنخواهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمتنخواهToolStripMenuItem.Click
        Dim str As String
        Dim MabHorofi As String
        MabHorofi = ""

        If Len(Trim(TextboxX_fensaro4.Text)) > 3 Then


            If Trim(Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3))) = "" Then

                MabHorofi = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000" & "") + " ریال"
            Else
                MabHorofi = Adad(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000") + " و " + Three(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3)) + " ریال"

            End If
        Else
            MabHorofi = Three(Trim(Val(TextboxX_fensaro4.Text))) + " ریال"
        End If


        Dim fr As New SoratAglamTanlhah
        Dim ds_sr As DataSetSoratRiz

        Dim da_d As SqlClient.SqlDataAdapter
        Dim da_sl As SqlClient.SqlDataAdapter
        Dim da_s2 As SqlClient.SqlDataAdapter
        Dim da_az As SqlClient.SqlDataAdapter

        Dim dt_d As DataTable
        Dim dt_sl As DataTable
        Dim dt_s2 As DataTable
        Dim dt_az As DataTable

        Try
            If set_data.con.State = ConnectionState.Closed Then
                set_data.con.Open()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ds_sr = New DataSetSoratRiz()
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        ds_sr.EnforceConstraints = False
        da_d = New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", set_data.con)
        AddSoratAglamParams(da_d)
        dt_d = New DataTable
        Try
            da_d.Fill(ds_sr.Tables("dehyari"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        da_sl = New SqlClient.SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", set_data.con)
        AddSoratAglamParams(da_sl)
        dt_sl = New DataTable
        Try
            da_sl.Fill(ds_sr.Tables("SoratAglam1"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        str = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim i As Integer = 0
        For i = 0 To DataGridView1.RowCount - 1 Step 1

            ' This report checks grid column 1 for a selected row, where the inquiry report checks
            ' column 20.
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                str = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next

        da_s2 = New SqlClient.SqlDataAdapter(str, set_data.con)
        AddSoratAglamParams(da_s2)
        dt_s2 = New DataTable
        Try
            da_s2.Fill(ds_sr.Tables("SoratAglam2"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        da_az = New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", set_data.con)
        AddSoratAglamParams(da_az)
        dt_az = New DataTable
        Try
            da_az.Fill(ds_sr.Tables("code_hasab"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        fr.SetDataSource(ds_sr)
        chap_samat = True
        seting(fr)

        ' Resets chap_samat right after seting, unlike the inquiry handler, which leaves it True.
        chap_samat = False
        fr.SetParameterValue("name_shahrdari", set_data.name_shercat)
        fr.SetParameterValue("MabHorofi", MabHorofi)

        ' There is no NoeMali 1 branch here. For kinds other than 4, namef receives name_sh as it
        ' already stands.
        If NoeMali = 4 Then
            name_sh = set_data.name_shercat.Replace("فرمانداری", "")
        End If
        fr.SetParameterValue("namef", name_sh)
        fr.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        ' The bank name from TNameBank is passed as the Mahal parameter.
        fr.SetParameterValue("Mahal", TNameBank.Text.Trim)
        fr.SetParameterValue("nomayeshtarikh", Ch2.Checked)
        fr.SetParameterValue("nomayeshshomare", Ch1.Checked)
        fr.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(set_data.id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(set_data.code_a) & "' and {SoratAglam1.code_sh}='" & Trim(set_data.code_sh) & "' and {SoratAglam1.code_b}='" & Trim(set_data.code_b) & "' and {SoratAglam1.code_da}='" & Trim(set_data.code_da) & "' and {SoratAglam1.code_dy}='" & Trim(set_data.code_dy) & "'"

        Try
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = fr
                Form_gozaresh.ShowDialog()
            Else
                fr.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            fr.Close()
            fr.Dispose()
        End Try

    End Sub


#End Region

    Private Sub AddSoratAglamParams(ByVal da As SqlClient.SqlDataAdapter)
        With da.SelectCommand.Parameters
            .AddWithValue("@code_s", Val(TextBox1.Text) & "")
            .AddWithValue("@salmali", set_data.id_salmali & "")
            .AddWithValue("@code_a", set_data.code_a & "")
            .AddWithValue("@code_sh", set_data.code_sh & "")
            .AddWithValue("@code_b", set_data.code_b & "")
            .AddWithValue("@code_da", set_data.code_da & "")
            .AddWithValue("@code_dy", set_data.code_dy & "")
        End With
    End Sub

End Class
