' Budget-report printing for this form. Each of three toolbar buttons sets noe_print and calls
' print. print first checks the sanad1 table for entries of the current unit and fiscal year that
' are not yet registered, and may send the user to Form_sabt_asnad_koli instead. Otherwise
' print_asli checks the two combo boxes and passes their indexes to the shared ChapBodje.
' ChapBodje builds one SQL query for the chosen stage and form, fills a DataTable, binds it to a
' Crystal report, and either previews it or prints it after the user confirms.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System
Imports System.Drawing.Printing

Partial Public Class Form_Budget_Rep
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows whose sabt_m is NULL do not satisfy "sabt_m &lt;&gt; 1" in SQL, so only rows holding
    ''' some value other than 1 count as unregistered. If the user answers Yes, the registration
    ''' form opens modally and nothing is printed on that call. Any other answer prints as usual.
    ''' </summary>
    Private Sub print()
        'ايجاد و ثبت اسناد در صورت ايجاد
        Dim table_tmp As New DataTable
        table_tmp = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali) & " and sabt_m <> 1 and code_a='" & SqlText(code_a) & "' " & " and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
        If table_tmp.Rows.Count > 0 Then
            If Pmsgbox.ShowMessage(1, "برخي اسناد ثبت نشده است ، آيا مي خواهيد ثبت شوند؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then
                print_asli()
            Else
                My.Forms.Form_sabt_asnad_koli.ShowDialog()
            End If
        Else
            print_asli()
        End If
    End Sub
    ''' <summary>
    ''' Doubles single quotes so that any value, including Nothing (which becomes an empty string),
    ''' can be placed inside a quoted SQL literal in print.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Sets "n", which is the only value that makes ChapBodje open the preview window instead of
    ''' asking to print.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        noe_print = "n"
        print()

    End Sub

    ''' <summary>
    ''' "m" and "mAll" lead to the same path in ChapBodje, because it only tests for "n".
    ''' </summary>
    Private Sub PrintToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        noe_print = "m"
        print()

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Any exception from starting the help page is caught and ignored, so the form is
            ' unaffected.
            System.Diagnostics.Process.Start(buffer & "" & My.Forms.Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3779.htm")
        Catch ex As Exception


        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        noe_print = "mAll"
        print()

    End Sub

    ''' <summary>
    ''' Builds the budget form chosen in c2 for the stage chosen in c1 (0 proposed, 1 approved,
    ''' 2 proposed amendment, 3 amendment, 4 blank form) and shows it in Form_gozaresh; with
    ''' noe_print other than "n" it is printed after confirmation. proje is the c2 index of the
    ''' project form, which reads the account picked in t1 (code_g .. code_t2). Amounts are scaled
    ''' by zarib (TagsimArgamBodje).
    ''' </summary>
    Friend Shared Sub ChapBodje(ByVal marhale As Integer, ByVal gozaresh As Integer, ByVal onvan As String, ByVal proje As Integer, ByVal zarib As Double, ByVal noe_print As String,
                                ByVal hg As Integer, ByVal hk As Integer, ByVal hm As Integer, ByVal ht As Integer, ByVal ht2 As Integer)
        ' These four arrays are parallel and indexed by marhale. Entry 4, the blank form, reuses
        ' the proposed-stage columns; its amounts are zeroed through z.
        Dim daramad() As String = {"mab_boje_p", "mab_boje_m", "mab_boje_motamem_p", "mab_boje_motamem", "mab_boje_p"}
        Dim sahm() As String = {"sahm_jari", "sahm_jari_m", "sahm_jarie_motamem_p", "sahm_jarie_motamem", "sahm_jari"}
        Dim jari() As String = {"mab_pishnadi", "mab_mosavab", "mab_motamem_p", "mab_motamem", "mab_pishnadi"}
        Dim omrani() As String = {"pi_", "ms_", "p_mt_", "mt_", "pi_"}
        ' Out-of-range stages fall back to 0 so that the array lookups below cannot go out of
        ' bounds.
        If marhale < 0 Or marhale > 4 Then marhale = 0
        ' The factor is written into the SQL text, so InvariantCulture keeps a dot as the decimal
        ' separator. For example, zarib 0.001 becomes "0.001" and never "0,001". Stage 4 forces
        ' "0", so every amount column comes out as 0.
        Dim z As String = If(marhale = 4, "0", zarib.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        Dim vahed As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
        Dim sql As String
        ' Cases are tested in order. 0 and 1 match first, then proje (6 from print_asli), then 5,
        ' 7 and 8. A proje value of 5, 7 or 8 would take the proje branch instead.
        Select Case gozaresh
            Case 0, 1
                ' The current share is rounded before scaling, and the development share is the
                ' remainder. For example, income 1000 with a 30 percent share gives mablag_jari
                ' 300 and mablag_omrani 700, each multiplied by z.
                sql = "select code_h_t2 as code_h, name_t2 as name, isnull(" & daramad(marhale) & ",0)*" & z & " as mablag, isnull(" & sahm(marhale) & ",0) as darsad, " &
                      " round(isnull(" & daramad(marhale) & ",0)*isnull(" & sahm(marhale) & ",0)/100,0)*" & z & " as mablag_jari, " &
                      " (isnull(" & daramad(marhale) & ",0)-round(isnull(" & daramad(marhale) & ",0)*isnull(" & sahm(marhale) & ",0)/100,0))*" & z & " as mablag_omrani " &
                      " from budje_pishnahadi_daramad_show where " & vahed & " order by code_h_t2"
            Case proje
                ' Lists one account, chosen by the @hg..@ht2 codes, and adds its funding source as
                ' the sharh column.
                sql = "select a.code_h, a.name_t2 as name, isnull(m." & omrani(marhale) & "etabar_pishnahadi,0)*" & z & " as mablag, 0 as darsad, 0 as mablag_jari, isnull(m." & omrani(marhale) & "etabar_pishnahadi,0)*" & z & " as mablag_omrani, m." & omrani(marhale) & "manbae_tamin as sharh " &
                      " from budje_pishnahadi_hazineomrani_manabetamin as m inner join tafsili_hasab2 as a on a.salmali=m.salmali and a.code_a=m.code_a and a.code_sh=m.code_sh and a.code_b=m.code_b and a.code_da=m.code_da and a.code_dy=m.code_dy " &
                      " and a.code_g=m.code_g and a.code_k=m.code_k and a.code_m=m.code_m and a.code_t=m.code_t and a.code_t2=m.code_t2 " &
                      " where m.code_a=@code_a and m.code_sh=@code_sh and m.code_b=@code_b and m.code_da=@code_da and m.code_dy=@code_dy and m.salmali=@salmali " &
                      " and m.code_g=@hg and m.code_k=@hk and m.code_m=@hm and m.code_t=@ht and m.code_t2=@ht2"
            Case 5
                ' Totals development credit per code_h and name across all accounts of the unit.
                sql = "select a.code_h, a.name_t2 as name, sum(isnull(m." & omrani(marhale) & "etabar_pishnahadi,0))*" & z & " as mablag, 0 as darsad, 0 as mablag_jari, sum(isnull(m." & omrani(marhale) & "etabar_pishnahadi,0))*" & z & " as mablag_omrani " &
                      " from budje_pishnahadi_hazineomrani_manabetamin as m inner join tafsili_hasab2 as a on a.salmali=m.salmali and a.code_a=m.code_a and a.code_sh=m.code_sh and a.code_b=m.code_b and a.code_da=m.code_da and a.code_dy=m.code_dy " &
                      " and a.code_g=m.code_g and a.code_k=m.code_k and a.code_m=m.code_m and a.code_t=m.code_t and a.code_t2=m.code_t2 " &
                      " where m.code_a=@code_a and m.code_sh=@code_sh and m.code_b=@code_b and m.code_da=@code_da and m.code_dy=@code_dy and m.salmali=@salmali " &
                      " group by a.code_h, a.name_t2 order by a.code_h"
            Case 7
                ' Produces three fixed summary rows: income, current credit and development
                ' credit. Each subquery repeats vahed, so the same named parameters are reused
                ' several times.
                sql = "select '1' as code_h, N'درآمدها و منابع تامین اعتبار' as name, isnull((select sum(" & daramad(marhale) & ") from budje_pishnahadi_daramad_show where " & vahed & "),0)*" & z & " as mablag, 0 as darsad, 0 as mablag_jari, 0 as mablag_omrani " &
                      " union all select '2', N'اعتبارات جاری', isnull((select sum(" & jari(marhale) & ") from budje_pishnahadi_hazinejari_show where " & vahed & "),0)*" & z & ", 0, isnull((select sum(" & jari(marhale) & ") from budje_pishnahadi_hazinejari_show where " & vahed & "),0)*" & z & ", 0 " &
                      " union all select '3', N'اعتبارات عمرانی', isnull((select sum(" & omrani(marhale) & "etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where " & vahed & "),0)*" & z & ", 0, 0, isnull((select sum(" & omrani(marhale) & "etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where " & vahed & "),0)*" & z
            Case 8
                ' Groups current expenses by code_k. The code is cast to text so that the code_h
                ' column has the same type as in the other queries.
                sql = "select cast(code_k as nvarchar(10)) as code_h, max(name_k) as name, sum(isnull(" & jari(marhale) & ",0))*" & z & " as mablag, 0 as darsad, sum(isnull(" & jari(marhale) & ",0))*" & z & " as mablag_jari, 0 as mablag_omrani " &
                      " from budje_pishnahadi_hazinejari_show where " & vahed & " group by code_k order by code_k"
            Case Else
                Dim shart As String = ""
                ' Index 2 limits the rows to code_k 1 and index 3 to code_k 2. Index 4 and any
                ' other unmatched index list all current expenses.
                If gozaresh = 2 Then shart = " and code_k=1 "
                If gozaresh = 3 Then shart = " and code_k=2 "
                sql = "select code_h, name_t2 as name, isnull(" & jari(marhale) & ",0)*" & z & " as mablag, 0 as darsad, isnull(" & jari(marhale) & ",0)*" & z & " as mablag_jari, 0 as mablag_omrani " &
                      " from budje_pishnahadi_hazinejari_show where " & vahed & shart & " order by code_h"
        End Select
        cmd.CommandText = sql
        ' Every parameter is added even when the chosen query does not use it. Missing unit codes
        ' are sent as empty strings, and the fiscal year passes through Val, so text that is not
        ' numeric becomes 0.
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@hg", hg)
        cmd.Parameters.AddWithValue("@hk", hk)
        cmd.Parameters.AddWithValue("@hm", hm)
        cmd.Parameters.AddWithValue("@ht", ht)
        cmd.Parameters.AddWithValue("@ht2", ht2)
        Dim dt As New DataTable("bodje")
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using

        ' Stages 1 to 3 each have their own report class. Stage 0 and the blank stage 4 share
        ' a_bodjeh1_2p.
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass
        Select Case marhale
            Case 1 : rpt = New a_bodjeh_1_1ms
            Case 2 : rpt = New a_bodjeh_1_1mtp
            Case 3 : rpt = New a_bodjeh_1_1mt
            Case Else : rpt = New a_bodjeh1_2p
        End Select
        ' chap_samat is set to True only while rep_set.seting runs on the report and is cleared
        ' right after.
        chap_samat = True
        rpt.SetDataSource(dt)
        rep_set.seting(rpt)
        chap_samat = False
        ' These parameter names have to exist in every report class chosen above.
        rpt.SetParameterValue("shercat", Trim(set_data.name_shercat & ""))
        rpt.SetParameterValue("noe", Trim(onvan))
        rpt.SetParameterValue("sal", set_data.salmali)
        rpt.SetParameterValue("tarikh", Trim(set_data.date_roze & ""))
        ' Preview shows the report modally in Form_gozaresh. Printing sends one uncollated copy,
        ' and page bounds 0, 0 mean all pages. Answering No does nothing.
        If noe_print = "n" Then
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
        ElseIf Pmsgbox.ShowMessage(1, "آیا گزارش چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            rpt.PrintToPrinter(1, False, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Prints the budget form chosen in c2 for the stage in c1 (c2 index 6 is the project form of
    ''' the account picked in t1).
    ''' </summary>
    Private Sub print_asli()
        ' SelectedIndex is -1 when nothing is chosen. Without this check, ChapBodje would silently
        ' treat a stage of -1 as 0.
        If c1.SelectedIndex < 0 Or c2.SelectedIndex < 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع بوجه را انتخاب نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The report title is built from the texts of both combo boxes, and 6 marks the index of
        ' the project form. The account codes come from this form's code_g..code_t2 fields.
        ChapBodje(c1.SelectedIndex, c2.SelectedIndex, c1.Text & " - " & c2.Text, 6, TagsimArgamBodje, noe_print, code_g, code_k, code_m, code_t, code_t2)
    End Sub
End Class
