' Builds and shows a monthly cheque report for the current fiscal year and the globally selected
' code_a, code_sh, code_b, code_da and code_dy values. The user picks a month in ComboBox1 and a
' cheque filter with three radio buttons, moving between them by keyboard. print then runs five
' aggregate SQL queries over daryaft_show and daryaft1, passes the totals to the report as
' parameters, sets a record selection formula and opens the report modally in Form_gozaresh. reset
' restores the defaults when the form is shown and when ToolStripButton4 is clicked.
' set_narmafzar.NoeMali decides which of two report classes is used and what the window title is.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Public Class Form_Kh_Rep_Shora
    ''' <summary>
    ''' These public codes are zeroed by reset, but print never reads them, so they have no effect
    ''' on this form's report.
    ''' </summary>
    Public code_g As Integer
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Form_Kh_Rep_Shora_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F6 reaches the same print routine as PrintToolStripButton.
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    ''' <summary>
    ''' Selects the first month and the first cheque filter and zeroes the codes. It then focuses
    ''' the month list so keyboard entry starts there.
    ''' </summary>
    Private Sub reset()
        ComboBox1.SelectedIndex = 0
        RadioButton1.Checked = True
        code_g = 0
        code_k = 0
        code_m = 0
        code_t = 0
        code_t2 = 0
        ComboBox1.Focus()
    End Sub
    Private Sub Form_Kh_Rep_Shora_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter as handled keeps it from default processing. Focus moves on to the
            ' first filter option.
            e.Handled = True
            RadioButton1.Focus()
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' F1 opens the selection dialog modally and returns here when it closes. Up goes back to
        ' the month list, and Enter or Down goes on to the first filter option.
        If e.KeyCode = Keys.F1 Then Form_entakhab_hasab_asli.ShowDialog()
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then RadioButton1.Focus()
    End Sub

    Private Sub RadioButton1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton1.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox1.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            RadioButton2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Making the navigator the active control and selecting the print button leaves
            ' keyboard focus on printing, which ends the field chain.
            Me.ActiveControl = Me.BindingNavigator1
            Me.PrintToolStripButton.Select()

        End If
    End Sub

    ''' <summary>
    ''' This is the middle filter option: Up and Down move to its neighbours, and Enter jumps to the
    ''' print button like the other options.
    ''' </summary>
    Private Sub RadioButton2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton2.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            RadioButton1.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            RadioButton3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.ActiveControl = Me.BindingNavigator1
            Me.PrintToolStripButton.Select()

        End If
    End Sub

    ''' <summary>
    ''' This is the last option in the chain, so only Up and Enter are handled.
    ''' </summary>
    Private Sub RadioButton3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            RadioButton2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            Me.ActiveControl = Me.BindingNavigator1
            Me.PrintToolStripButton.Select()

        End If
    End Sub
    ''' <summary>
    ''' Collects the totals, fills the report and shows it. The month number is always SelectedIndex
    ''' + 1. The four year columns run from the base year to base + 3. Amounts go into mab1..mab4,
    ''' and the earlier-month cheque count goes into tedad_radif_prb.
    ''' </summary>
    Private Sub print()
        Dim tedad_radif_prb As Double
        Dim count_dynamic As Double
        Dim mab1 As Double
        Dim mab2 As Double
        Dim mab3 As Double
        Dim mab4 As Double
        ' Stays 0 when no sal_mali row matches, which makes every year filter below use 0 to 3.
        Dim code_dynamic As Integer = 0
        Dim tbl_day_sal As New DataTable
        Dim tbl As New DataTable
        Dim where_a As String
        Dim where_b As String
        mab1 = 0
        mab2 = 0
        mab3 = 0
        mab4 = 0
        tedad_radif_prb = 0
        count_dynamic = 0
        tbl_day_sal = objDbfunctions.FunQry("select shoro from sal_mali where code='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tbl_day_sal.Rows.Count > 0 Then
            ' Takes the first four characters of shoro as the base year. For example, shoro
            ' "1399/01/01" gives 1399. Val turns non-numeric text into 0.
            code_dynamic = CInt(Val(Mid(tbl_day_sal.Rows(0).Item(0).ToString, 1, 4)))
        End If
        where_a = ""
        where_b = ""
        ' RadioButton1 keeps only rows whose noe_chek equals the fixed value, and RadioButton2
        ' excludes that value. RadioButton3 leaves both strings empty, so it applies no type
        ' filter. where_a is the SQL form of the condition, and where_b is the same condition in
        ' Crystal formula syntax on daryaft2.
        If RadioButton1.Checked = True Then
            where_a = " and noe_chek=N'عادی' "
            where_b = " and {daryaft2.noe_chek}='عادی' "
        End If
        If RadioButton2.Checked = True Then
            where_a = " and noe_chek<>N'عادی' "
            where_b = " and {daryaft2.noe_chek}<>'عادی' "
        End If

        ' Sums and counts cheques whose datetavafogi year equals the base year. Each cheque must
        ' belong to a daryaft1 header of this fiscal year dated in a month before the chosen one,
        ' matched through the composite "salmali/code_d" text key. For example, SelectedIndex 2
        ' gives month 3, so headers from months 1 and 2 are counted.
        tbl = objDbfunctions.FunQry(" select sum(mablag_chek),count(mablag_chek) from daryaft_show where SUBSTRING (datetavafogi,1,4)='" & code_dynamic.ToString & "' " & where_a & "  and (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))in (select  (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))  from daryaft1 where  salmali='" & id_salmali & "' and  cast ( SUBSTRING (date,6,2) as int ) <'" & (ComboBox1.SelectedIndex + 1) & "')   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            ' When no rows match, SUM returns NULL. DBNull.ToString gives empty text and Val turns
            ' that into 0, so missing data yields a zero amount instead of an error.
            mab1 = Val(tbl.Rows(0).Item(0).ToString)
            tedad_radif_prb = tedad_radif_prb + Val(tbl.Rows(0).Item(1).ToString)
        End If
        ' Repeats the query for year base + 1, and the next two queries cover base + 2 and base +
        ' 3. Each count is added to tedad_radif_prb, while each sum goes into its own mab
        ' variable.
        tbl = objDbfunctions.FunQry(" select sum(mablag_chek),count(mablag_chek) from daryaft_show where SUBSTRING (datetavafogi,1,4)='" & (code_dynamic + 1).ToString & "' " & where_a & "  and (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))in (select  (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))  from daryaft1 where  salmali='" & id_salmali & "' and  cast ( SUBSTRING (date,6,2) as int ) <'" & (ComboBox1.SelectedIndex + 1) & "')   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            mab2 = Val(tbl.Rows(0).Item(0).ToString)
            tedad_radif_prb = tedad_radif_prb + Val(tbl.Rows(0).Item(1).ToString)
        End If
        tbl = objDbfunctions.FunQry(" select sum(mablag_chek),count(mablag_chek) from daryaft_show where SUBSTRING (datetavafogi,1,4)='" & (code_dynamic + 2).ToString & "' " & where_a & "   and (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))in (select  (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))  from daryaft1 where  salmali='" & id_salmali & "' and  cast ( SUBSTRING (date,6,2) as int ) <'" & (ComboBox1.SelectedIndex + 1) & "')   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            mab3 = Val(tbl.Rows(0).Item(0).ToString)
            tedad_radif_prb = tedad_radif_prb + Val(tbl.Rows(0).Item(1).ToString)
        End If
        tbl = objDbfunctions.FunQry(" select sum(mablag_chek),count(mablag_chek) from daryaft_show where SUBSTRING (datetavafogi,1,4)='" & (code_dynamic + 3).ToString & "' " & where_a & "   and (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))in (select  (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))  from daryaft1 where  salmali='" & id_salmali & "' and  cast ( SUBSTRING (date,6,2) as int ) <'" & (ComboBox1.SelectedIndex + 1) & "')  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            mab4 = Val(tbl.Rows(0).Item(0).ToString)
            tedad_radif_prb = tedad_radif_prb + Val(tbl.Rows(0).Item(1).ToString)
        End If

        ' Counts cheques from headers dated exactly in the chosen month across the four-year span.
        ' BETWEEN compares four-character strings, which sort like the numbers as long as both
        ' bounds have four digits. Only the count column is used here, and the sum is ignored.
        tbl = objDbfunctions.FunQry(" select sum(mablag_chek),count(mablag_chek) from daryaft_show where (SUBSTRING (datetavafogi,1,4) between '" & code_dynamic.ToString & "' and '" & (code_dynamic + 3).ToString & "')  " & where_a & "  and (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))in (select  (cast(salmali as nvarchar(15))+'/'+ cast(code_d as nvarchar(15)))  from daryaft1 where  salmali='" & id_salmali & "' and  cast ( SUBSTRING (date,6,2) as int ) ='" & (ComboBox1.SelectedIndex + 1) & "')  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            count_dynamic = count_dynamic + Val(tbl.Rows(0).Item(1).ToString)
        End If
        ' The two branches differ only in the report class they create. Any change to parameters
        ' or selection formulas has to be made in both.
        If set_narmafzar.NoeMali = 4 Then
            Dim objReport As New list_shoraMali
            ' chap_samat is raised only for the duration of rep_set.seting and is cleared right
            ' after.
            chap_samat = True
            rep_set.seting(objReport)
            chap_samat = False
            ' The prefix is added only when t2 has text; otherwise name_bank is passed as an empty
            ' string.
            If Trim(t2.Text) <> "" Then
                objReport.SetParameterValue("name_bank", "حساب جاری " & Trim(t2.Text))
            Else
                objReport.SetParameterValue("name_bank", Trim(t2.Text))
            End If
            objReport.SetParameterValue("tarikh", Trim(ComboBox1.Text) & " ماه سال " & code_dynamic.ToString)
            objReport.SetParameterValue("name_sh", set_data.name_shercat)
            ' sal1..sal4 carry the same base to base + 3 years used for mab_gabl1..mab_gabl4, so
            ' the years and amounts must stay in the same order.
            objReport.SetParameterValue("sal1", code_dynamic.ToString)
            objReport.SetParameterValue("sal2", (code_dynamic + 1).ToString)
            objReport.SetParameterValue("sal3", (code_dynamic + 2).ToString)
            objReport.SetParameterValue("sal4", (code_dynamic + 3).ToString)
            objReport.SetParameterValue("jam_mah", "جمع " & Trim(ComboBox1.Text) & " ماه سال " & code_dynamic.ToString)
            objReport.SetParameterValue("jam_kol", "جمع کل تا آخر " & Trim(ComboBox1.Text) & " ماه سال " & code_dynamic.ToString)
            objReport.SetParameterValue("mab_gabl1", mab1)
            objReport.SetParameterValue("mab_gabl2", mab2)
            objReport.SetParameterValue("mab_gabl3", mab3)
            objReport.SetParameterValue("mab_gabl4", mab4)
            objReport.SetParameterValue("sum_radif", count_dynamic)
            objReport.SetParameterValue("radif_gabl", tedad_radif_prb)
            If RadioButton1.Checked = True Then

                ' With RadioButton1, the formula also limits the datetavafogi year to base..base +
                ' 3 through daryaft2tarikhtagir_show_max. The other options select the chosen
                ' month's rows in any year, with only where_b added.
                objReport.RecordSelectionFormula = "{daryaft2.salmali}=" & Val(id_salmali) & " and ToNumber (mid({daryaft1.date},6,2))=" & (ComboBox1.SelectedIndex + 1) & " and {daryaft2.code_a}='" & code_a & "'  and {daryaft2.code_sh}='" & code_sh & "' and {daryaft2.code_b}='" & code_b & "' and {daryaft2.code_da}='" & code_da & "' and {daryaft2.code_dy}='" & code_dy & "'   and ToNumber (mid({daryaft2tarikhtagir_show_max.datetavafogi},1,4)) in " & code_dynamic.ToString & " to  " & (code_dynamic + 3).ToString & where_b
            Else
                objReport.RecordSelectionFormula = "{daryaft2.salmali}=" & Val(id_salmali) & " and ToNumber (mid({daryaft1.date},6,2))=" & (ComboBox1.SelectedIndex + 1) & " and {daryaft2.code_a}='" & code_a & "'  and {daryaft2.code_sh}='" & code_sh & "' and {daryaft2.code_b}='" & code_b & "' and {daryaft2.code_da}='" & code_da & "' and {daryaft2.code_dy}='" & code_dy & "'   " & where_b
            End If


            Form_gozaresh.CrystalReportViewer1.ReportSource = objReport
            Form_gozaresh.ShowDialog()
        Else
            ' This branch is used for any NoeMali other than 4 and sets the same parameters and
            ' formulas on list_shora.
            Dim objReport As New list_shora
            chap_samat = True
            rep_set.seting(objReport)
            chap_samat = False
            If Trim(t2.Text) <> "" Then
                objReport.SetParameterValue("name_bank", "حساب جاری " & Trim(t2.Text))
            Else
                objReport.SetParameterValue("name_bank", Trim(t2.Text))
            End If

            objReport.SetParameterValue("tarikh", Trim(ComboBox1.Text) & " ماه سال " & code_dynamic.ToString)
            objReport.SetParameterValue("name_sh", set_data.name_shercat)
            objReport.SetParameterValue("sal1", code_dynamic.ToString)
            objReport.SetParameterValue("sal2", (code_dynamic + 1).ToString)
            objReport.SetParameterValue("sal3", (code_dynamic + 2).ToString)
            objReport.SetParameterValue("sal4", (code_dynamic + 3).ToString)
            objReport.SetParameterValue("jam_mah", "جمع " & Trim(ComboBox1.Text) & " ماه سال " & code_dynamic.ToString)
            objReport.SetParameterValue("jam_kol", "جمع کل تا آخر " & Trim(ComboBox1.Text) & " ماه سال " & code_dynamic.ToString)
            objReport.SetParameterValue("mab_gabl1", mab1)
            objReport.SetParameterValue("mab_gabl2", mab2)
            objReport.SetParameterValue("mab_gabl3", mab3)
            objReport.SetParameterValue("mab_gabl4", mab4)
            objReport.SetParameterValue("sum_radif", count_dynamic)
            objReport.SetParameterValue("radif_gabl", tedad_radif_prb)
            If RadioButton1.Checked = True Then

                objReport.RecordSelectionFormula = "{daryaft2.salmali}=" & Val(id_salmali) & " and ToNumber (mid({daryaft1.date},6,2))=" & (ComboBox1.SelectedIndex + 1) & " and {daryaft2.code_a}='" & code_a & "'  and {daryaft2.code_sh}='" & code_sh & "' and {daryaft2.code_b}='" & code_b & "' and {daryaft2.code_da}='" & code_da & "' and {daryaft2.code_dy}='" & code_dy & "'   and ToNumber (mid({daryaft2tarikhtagir_show_max.datetavafogi},1,4)) in " & code_dynamic.ToString & " to  " & (code_dynamic + 3).ToString & where_b
            Else
                objReport.RecordSelectionFormula = "{daryaft2.salmali}=" & Val(id_salmali) & " and ToNumber (mid({daryaft1.date},6,2))=" & (ComboBox1.SelectedIndex + 1) & " and {daryaft2.code_a}='" & code_a & "'  and {daryaft2.code_sh}='" & code_sh & "' and {daryaft2.code_b}='" & code_b & "' and {daryaft2.code_da}='" & code_da & "' and {daryaft2.code_dy}='" & code_dy & "'   " & where_b
            End If


            Form_gozaresh.CrystalReportViewer1.ReportSource = objReport
            Form_gozaresh.ShowDialog()
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path is built from buffer. Any failure to start it is caught and
            ' ignored, so the form stays open.
            Process.Start(buffer + "\helpSh\Help_Shahrdari_files\Page781.htm")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_Kh_Rep_Shora_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is changed only for NoeMali 4, the same case in which print uses
        ' list_shoraMali.
        If set_narmafzar.NoeMali = 4 Then
            Me.Text = "                                            گزارش ماهانه "
        End If
    End Sub
End Class
