' Computes a per-employee yearly benefit for the chosen year (t3), month (c1) and employment code
' (t1), then saves it for the sheet id in t0. For each checked grid row it takes the benefit's
' configured formula, replaces each token with a value read for that employee, evaluates the
' formula, prorates the result by the days in column 3 and caps it for some years. When the
' benefit is taxable and the employee has a tax group and tax status, it also looks up the tax
' bracket. The grid then shows total, tax and net in columns 4 to 6. Rows are built in an
' in-memory table that replaces the stored rows for the sheet in one bulk copy, and the sheet
' header is then marked as saved.
Imports CrystalDecisions.CrystalReports.Engine
Imports TextboxX_fensaroAll
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Etelaate_Eide
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole calculation and save in one pass. Every early exit before the delete and bulk
    ''' copy leaves the stored result rows and the sheet header unchanged.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' An empty grid means there are no employees to compute, so the user is warned and focus
        ' goes back to t0 before anything is read from the database.
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Focus goes back to t0 because that box supplies the Id that the delete, the bulk
            ' copy and the header update all key on.
            t0.Focus()
            Exit Sub
        End If
        Dim dt_kar, dt_mazaya, dt_kos, dt_kosorat, dt_k_sa, dt_dastmozd, dt_shm_sh_hokm, dt_hokme_kosor, dt_av_m, dt_dastmozd_data As New DataTable

        Dim dt_pardakhtmali As New DataTable
        ' The month number is the combo's zero-based index plus one, so the first item is month 1.
        ' If any tax payment document row exists for this year and month, the period is locked and
        ' the calculation does not run.
        dt_pardakhtmali = objDbfunctions.FunQry("select Sal from P_SanadPardakhtMaliyat where Sal='" & t3.Text & "' and mah='" & (c1.SelectedIndex + 1).ToString & "' ", ClsFunction.DataType.DataTable)
        If dt_pardakhtmali.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits an edit still open in the grid, such as a checkbox just ticked, so that
            ' Cells(0) below reads the new value. Any failure here is ignored and the last
            ' committed value is used.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        Dim j, i As Integer
        ' Sal and mah are strings built once from t3 and c1. Every query below reuses them, so all
        ' lookups for all employees refer to the same period.
        Dim Sal As String = t3.Text

        Dim mah As String = (c1.SelectedIndex + 1).ToString

        ' Holds the value that replaces a Maz token. It is reset to 0 at the start of each such
        ' token, so a benefit with no value found contributes 0.
        Dim daya_taabr As Double

        ' Holds the ruling number used to fetch ruling-based amounts: sh_hokm for Maz tokens and
        ' shomare for kos and taa tokens. An empty value skips the amount lookup.
        Dim datep As String


        Dim dt_moafi_mazaya, dt_khosusiat_av_mazaya As New DataTable

        ' Taxable amount. It starts as the capped total and can then be lowered to the top of the
        ' tax table before the bracket lookup.
        Dim mablagh_maliati As Double
        Dim dt_mablag_maliati As New DataTable

        ' Monthly hours from the work calendar: hours plus minutes/60. The kar tokens use it as
        ' the factor between days and hours. It stays 0 when the calendar has no row for the
        ' month.
        Dim jam_mah_mod As Double

        ' Says whether tax is computed. It is re-read from the characteristic before every grid
        ' row and may then be replaced by the employee's own ruling flag.
        Dim is_maliyat As Boolean = False
        ' Id of the latest characteristic row for the benefit. It keeps its default 0 when none is
        ' found, which stops the run, and it is written to the sheet header at the end.
        Dim code_makhfi As Integer
        ' Shared string. It first takes mabnaye_mohasebe; each kar token that finds a
        ' characteristic overwrites it with that work item's unit. The value persists across
        ' tokens and rows, so a kar token whose unit lookup finds nothing reuses the previous
        ' unit.
        Dim name_mazaya As String = ""

        Dim dt_sharayete_hogoogi As New DataTable
        Dim dt_taghir_nooe_bime As New DataTable
        ' Loads p_M_Mohasebe_Eydi filtered on Id -1000 to get a DataTable with that table's
        ' columns. Each computed employee row is appended to it, and it is the source of the bulk
        ' copy at the end.
        dt_dastmozd = objDbfunctions.FunQry("select * from  p_M_Mohasebe_Eydi  where Id=" & "-1000" & " ", ClsFunction.DataType.DataTable)

        ' Reads the calendar hours and minutes for this employment code and month. The fiscal year
        ' must be one whose start is on or after Sal/01/01 and whose end is on or before
        ' Sal/12/30.
        dt_k_sa = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(t1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and mah=" & Val(mah) & " and salmali in (select code from p_sal_mali where  shoro>='" & Trim(Sal) & "/01/01'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  payan<='" & Trim(Sal) & "/12/30' )", ClsFunction.DataType.DataTable)
        If dt_k_sa.Rows.Count > 0 Then
            ' Converts hours and minutes to decimal hours. For example, 176 hours and 30 minutes
            ' gives 176 + 30/60 = 176.5, rounded to two decimals.
            jam_mah_mod = Val((dt_k_sa.Rows(0).Item(0).ToString)) + (Val(dt_k_sa.Rows(0).Item(1).ToString) / 60)
            jam_mah_mod = Math.Round(jam_mah_mod, 2)
        End If

        ' Picks the characteristic row with the highest code_makhfi for the benefit among rows
        ' that were issued and in effect by the selected year and month. Rows whose validity ends
        ' before that month are excluded; an empty or null sal_etabar counts as open-ended.
        dt_khosusiat_av_mazaya = objDbfunctions.FunQry(" SELECT mabnaye_mohasebe,code_makhfi,maliat from p_av_mazaya_khososiat   where code_estekhdam='" & Val(t1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi in(select max(code_makhfi) from  p_av_mazaya_khososiat where  code_estekhdam='" & Val(t1.Text) & "'      and  name_mazaya=N'عیدی و پاداش' and (sale_sodor<'" & t3.Text & "' or (sale_sodor='" & t3.Text & "' and mahe_sodor<='" & c1.SelectedIndex + 1 & "' )) and (sale_ejra<'" & t3.Text & "' or (sale_ejra='" & t3.Text & "' and mahe_ejra<='" & c1.SelectedIndex + 1 & "' ))  and ((sal_etabar>'" & t3.Text & "' or (sal_etabar='" & t3.Text & "' and mah_etabar>='" & c1.SelectedIndex + 1 & "' ))or sal_etabar='' or sal_etabar is null) )  and  name_mazaya=N'عیدی و پاداش'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_khosusiat_av_mazaya.Rows.Count > 0 Then
            ' The maliat column is assigned straight to a Boolean, so this flag decides whether
            ' the tax branch runs for employees without a ruling override.
            is_maliyat = dt_khosusiat_av_mazaya.Rows(0).Item("maliat")
            name_mazaya = Trim(dt_khosusiat_av_mazaya.Rows(0).Item(0).ToString)
            code_makhfi = Val(dt_khosusiat_av_mazaya.Rows(0).Item(1).ToString)
        End If


        ' Without a characteristic there is no formula to evaluate, so the run stops before any
        ' grid row is touched.
        If code_makhfi = 0 Then
            Pmsgbox.ShowMessage(1, "برای مزایای عیدی و پاداش خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        dt_moafi_mazaya = New DataTable
        ' Loads the formula rows tied to the chosen characteristic. Only the first row's
        ' ebarat_mohasabati is used later, for every employee.
        dt_moafi_mazaya = objDbfunctions.FunQry(" SELECT ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam='" & Val(t1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat=" & code_makhfi & " and  name_mazaya=N'عیدی و پاداش'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' A characteristic with no formula row is treated the same as a missing characteristic.
        If dt_moafi_mazaya.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای مزایای عیدی و پاداش خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim ebarat_ As String

        ' Token array of the formula. Tokens are replaced in place by numeric strings, and the
        ' array is rebuilt from the same formula text for each employee.
        Dim ebar_sh() As String
        Dim ebar_sh1 As String
        ' Running total for one kar token. It is reset at the start of the token and summed over
        ' the matching monthly entry rows.
        Dim mablag_hokm As Double
        ' Records whether at least one grid row was checked. If none was, the run ends with a
        ' message and nothing is saved.
        Dim flag_pr As Boolean
        flag_pr = False
        ' Walks every grid row. Unchecked rows still pay for the characteristic query below but
        ' are otherwise skipped.
        For j = 0 To DataGridView1.Rows.Count - 1
            ' The same characteristic query is repeated for each grid row so that is_maliyat is
            ' reset from the characteristic. Without this, a ruling override set for one employee
            ' would carry over to the next.
            dt_khosusiat_av_mazaya = objDbfunctions.FunQry(" SELECT mabnaye_mohasebe,code_makhfi,maliat from p_av_mazaya_khososiat   where code_estekhdam='" & Val(t1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi in(select max(code_makhfi) from  p_av_mazaya_khososiat where  code_estekhdam='" & Val(t1.Text) & "'      and  name_mazaya=N'عیدی و پاداش' and (sale_sodor<'" & t3.Text & "' or (sale_sodor='" & t3.Text & "' and mahe_sodor<='" & c1.SelectedIndex + 1 & "' )) and (sale_ejra<'" & t3.Text & "' or (sale_ejra='" & t3.Text & "' and mahe_ejra<='" & c1.SelectedIndex + 1 & "' ))  and ((sal_etabar>'" & t3.Text & "' or (sal_etabar='" & t3.Text & "' and mah_etabar>='" & c1.SelectedIndex + 1 & "' ))or sal_etabar='' or sal_etabar is null) )  and  name_mazaya=N'عیدی و پاداش'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt_khosusiat_av_mazaya.Rows.Count > 0 Then
                is_maliyat = dt_khosusiat_av_mazaya.Rows(0).Item("maliat")
            End If
            ' Only rows whose checkbox cell is True are computed. Column 1 holds the personnel
            ' code used in every per-employee query below.
            If DataGridView1.Rows(j).Cells(0).Value = True Then
                ' The salary-ruling query takes rulings of the salary kind issued and in effect by
                ' the end of the month and still valid at its start, highest olaviat first. Row 0
                ' is therefore the ruling used for Maz amounts and for the tax override.
                flag_pr = True
                '---------------------------حکم مشخصات
                dt_shm_sh_hokm = objDbfunctions.FunQry(" select sh_hokm,NoeKar,date_ejra,Shagel,Troz,date_estakhdam,date_sodor,code_estakhdam  from p_Ev_Ahkam_Moshakhasat   where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')   and  date_ejra<='" & Sal.ToString.Trim & "/" & set_mah(Val(mah)) & "/31'  and date_sodor <='" & t3.Text.Trim & "/" & set_mah(Val(c1.SelectedIndex + 1)) & "/31' and (  date_atabar >='" & t3.Text.Trim & "/" & set_mah(Val(c1.SelectedIndex + 1)) & "/01' or date_atabar='' or date_atabar is null )    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY olaviat DESC  ", ClsFunction.DataType.DataTable)
                '---------------------------حکم مشخصات
                '--------------------------------حکم منضم شده 
                dt_hokme_kosor = objDbfunctions.FunQry(" select shomare from p_Ev_Hokm_Kosor_moshakhasat   where     date_ejra<='" & Sal.ToString.Trim & "/" & set_mah(Val(mah)) & "/01'  and date_sodor <='" & t3.Text.Trim & "/" & set_mah(Val(c1.SelectedIndex + 1).ToString) & "/01'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY olaviat DESC  ", ClsFunction.DataType.DataTable)
                '--------------------------------حکم منضم شده 
                If is_maliyat = True And dt_shm_sh_hokm.Rows.Count > 0 Then
                    ' When the benefit is taxable and the employee has a salary ruling, that
                    ' ruling's chek_darayi value in p_Ev_Ahkam_Sayer replaces the flag. If no such
                    ' row exists, the characteristic's flag stays.
                    dt_sharayete_hogoogi = New DataTable
                    dt_sharayete_hogoogi = objDbfunctions.FunQry(" select chek_darayi from p_Ev_Ahkam_Sayer where sh_hokm=N'" & Trim(dt_shm_sh_hokm.Rows(0).Item(0).ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt_sharayete_hogoogi.Rows.Count > 0 Then
                        is_maliyat = dt_sharayete_hogoogi.Rows(0).Item(0)
                    End If
                End If

                ' The formula text is split on "~". For example, a text "A~*~B" gives the tokens
                ' A, *, B, and each token is checked and possibly replaced on its own.
                ebarat_ = Trim(dt_moafi_mazaya.Rows(0).Item(0).ToString)
                ebar_sh = Split(ebarat_, "~")

                For i = 0 To ebar_sh.GetUpperBound(0)

                    ' Tokens of one character, such as operators or single digits, and empty
                    ' tokens are left as they are but still take part in the join below.
                    If ebar_sh(i) <> "" And ebar_sh(i).Length > 1 Then
                        ' The first three characters of the trimmed token choose the case. T1, T2,
                        ' T3 and TF match only when the whole trimmed token is exactly those two
                        ' characters. Tokens starting with kar, Maz, kos or taa match as prefixes
                        ' of longer parameter names. Any other token is left unchanged.
                        Select Case Mid(Trim(ebar_sh(i)), 1, 3)
                            ' T1, T2 and T3 take tabai1, tabai2 or tabai3 from the employee's
                            ' p_ep_bime_darmani row with the latest tarikh_ejra on or before the
                            ' first of the month. They become 0 when there is no such row.
                            Case "T1"
                                Dim dt_t1 As New DataTable
                                ' The inner query's maximum tarikh_ejra is filtered by company
                                ' codes but not by the first-of-month bound in the outer form.
                                ' Only the bound inside the subquery limits it to dates up to the
                                ' first of the month.
                                dt_t1 = objDbfunctions.FunQry(" select tabai1 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                If dt_t1.Rows.Count > 0 Then
                                    ebar_sh(i) = Val(dt_t1.Rows(0).Item(0).ToString)
                                Else
                                    ebar_sh(i) = 0
                                End If
                            Case "T2"
                                Dim dt_t2 As New DataTable
                                dt_t2 = objDbfunctions.FunQry(" select tabai2 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  b.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                If dt_t2.Rows.Count > 0 Then
                                    ebar_sh(i) = Val(dt_t2.Rows(0).Item(0).ToString)
                                Else
                                    ebar_sh(i) = 0
                                End If
                            Case "T3"
                                Dim dt_t3 As New DataTable
                                dt_t3 = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  b.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                If dt_t3.Rows.Count > 0 Then
                                    ebar_sh(i) = Val(dt_t3.Rows(0).Item(0).ToString)
                                Else
                                    ebar_sh(i) = 0
                                End If
                            ' TF first takes TedadF from the latest p_ep_bime_darmani row. If none
                            ' exists, it takes TedadFarzand from the latest p_ep_bime_Ejtemai row.
                            ' If neither exists, it becomes 0.
                            Case "TF"
                                Dim dt_TF As New DataTable
                                dt_TF = objDbfunctions.FunQry(" select TedadF from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                If dt_TF.Rows.Count > 0 Then
                                    ebar_sh(i) = Val(dt_TF.Rows(0).Item(0).ToString)
                                Else
                                    dt_TF = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a  where code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & Sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_TF.Rows.Count > 0 Then
                                        ebar_sh(i) = Val(dt_TF.Rows(0).Item(0).ToString)
                                    Else
                                        ebar_sh(i) = 0
                                    End If
                                End If
                            ' A kar token is a work-item parameter. It is replaced by the
                            ' employee's monthly entries for that item, converted to the unit of
                            ' the item's characteristic.
                            Case "kar"
                                mablag_hokm = 0
                                ' The full trimmed token is the parameter key in p_av_karkard. The
                                ' first matching row's name_karkard is the work item name.
                                dt_kar = objDbfunctions.FunQry("select name_karkard from p_av_karkard where parameter='" & Trim(ebar_sh(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                If dt_kar.Rows.Count > 0 Then


                                    ' Takes this month's entries whose name contains the work item
                                    ' name, ordered by noe. The first row's code_makhfi selects
                                    ' the characteristic whose unit decides the conversion.
                                    dt_kos = objDbfunctions.FunQry("select name,magdar,code_makhfi from p_Ev_Etelaate_Mahane where code_estakhdam='" & Val(t1.Text).ToString.Trim & "' and   sal_jari=" & Val(Sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and name like N'%" & Trim(dt_kar.Rows(0).Item(0).ToString) & "%'  order by noe", ClsFunction.DataType.DataTable)
                                    If dt_kos.Rows.Count > 0 Then

                                        ' Reads noe_karkard, the unit text, for that
                                        ' characteristic. It goes into the shared name_mazaya and
                                        ' is compared with the literal unit strings below.
                                        dt_av_m = objDbfunctions.FunQry(" SELECT noe_karkard from p_av_karkard_khososiat   where  code_estekhdam='" & Val(t1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi=" & Val(dt_kos.Rows(0).Item(2).ToString) & " and  name_karkard=N'" & Trim(dt_kar.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                        If dt_av_m.Rows.Count > 0 Then
                                            name_mazaya = Trim(dt_av_m.Rows(0).Item(0).ToString)
                                        End If
                                        ' Each entry row is classified by the marker its name
                                        ' contains. InStr returns a position, and the Or of two
                                        ' positions is non-zero when either marker is present.
                                        For i_c1 = 0 To dt_kos.Rows.Count - 1
                                            ' Day-based units add روز and مورد entries as they
                                            ' are. Hours are divided by jam_mah_mod and minutes by
                                            ' 60 × jam_mah_mod. For example, with jam_mah_mod 8,
                                            ' entries of 3 days and 4 hours give 3 + 4/8 = 3.5.
                                            If name_mazaya = "روز" Or name_mazaya = "روز/ساعت/دقیقه" Then
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "روز") Or InStr(dt_kos.Rows(i_c1).Item(0).ToString, "مورد") Then
                                                    mablag_hokm = mablag_hokm + Val((dt_kos.Rows(i_c1).Item(1).ToString))
                                                End If
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "ساعت") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)) / jam_mah_mod)
                                                End If
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "دقیقه") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)) / (60 * jam_mah_mod))
                                                End If
                                            End If
                                            ' Hour-based units multiply روز and مورد entries by
                                            ' jam_mah_mod, add hours as they are and divide
                                            ' minutes by 60. For example, with jam_mah_mod 8, 2
                                            ' days and 30 minutes give 16 + 0.5 = 16.5.
                                            If name_mazaya = "ساعت / دقیقه" Then
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "روز") Or InStr(dt_kos.Rows(i_c1).Item(0).ToString, "مورد") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)) * jam_mah_mod)
                                                End If
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "ساعت") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)))
                                                End If
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "دقیقه") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)) / 60)
                                                End If
                                            End If
                                            ' The plain hour unit uses the same conversion as the
                                            ' hour/minute unit. A unit matching none of the three
                                            ' literals adds nothing, so the token becomes 0.
                                            If name_mazaya = "ساعت" Then
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "روز") Or InStr(dt_kos.Rows(i_c1).Item(0).ToString, "مورد") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)) * jam_mah_mod)
                                                End If
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "ساعت") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)))
                                                End If
                                                If InStr(dt_kos.Rows(i_c1).Item(0).ToString, "دقیقه") Then
                                                    mablag_hokm = mablag_hokm + (Val((dt_kos.Rows(i_c1).Item(1).ToString)) / 60)
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                                ' A kar token is always replaced, with 0 when the item, its
                                ' entries or a matching unit is missing.
                                ebar_sh(i) = mablag_hokm.ToString

                            ' A Maz token is a benefit parameter. Its noe_mazaya decides whether
                            ' the value comes from this month's entered data (ورودی) or from the
                            ' salary ruling (حکمی).
                            Case "Maz"
                                Dim dt1_c1, k_c0 As Integer
                                daya_taabr = 0
                                dt_mazaya = objDbfunctions.FunQry("select name_mazaya,noe_mazaya from p_av_moarefi_mazaya where parameter='" & Trim(ebar_sh(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                If dt_mazaya.Rows.Count > 0 Then
                                    Dim sour As String = Trim(dt_mazaya.Rows(0).Item(1).ToString)
                                    ' For the entered source, the value is the month's
                                    ' p_Ev_Etelaate_Mahane amount for that benefit name with noe
                                    ' starting with M. Query errors are swallowed and leave 0.
                                    If sour = "ورودی" Then
                                        Try
                                            dt_mablag_maliati = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where  code_estakhdam='" & Val(t1.Text).ToString.Trim & "' and    sal_jari=" & Val(Sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and noe like 'M%' ", ClsFunction.DataType.DataTable)
                                            If dt_mablag_maliati.Rows.Count > 0 Then
                                                daya_taabr = Val(dt_mablag_maliati.Rows(0).Item(0).ToString)
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        ' For the ruling source, the amount is read only when the
                                        ' benefit has a current characteristic for this employee:
                                        ' highest code_makhfi by execution and issue date,
                                        ' geyre_faal '0', sabt '1', and still valid this month.
                                        If sour = "حکمی" Then
                                            Dim dt_khosa_hokm As New DataTable
                                            dt_khosa_hokm = objDbfunctions.FunQry("SELECT        p_av_mazaya_khososiat.code_makhfi, p_av_mazaya_khososiat.mabnaye_mohasebe FROM            p_av_moarefi_mazaya RIGHT OUTER JOIN  p_av_mazaya_khososiat ON p_av_moarefi_mazaya.code_dy = p_av_mazaya_khososiat.code_dy AND p_av_moarefi_mazaya.code_da = p_av_mazaya_khososiat.code_da AND p_av_moarefi_mazaya.code_b = p_av_mazaya_khososiat.code_b AND p_av_moarefi_mazaya.code_sh = p_av_mazaya_khososiat.code_sh AND   p_av_moarefi_mazaya.code_a = p_av_mazaya_khososiat.code_a AND p_av_moarefi_mazaya.name_mazaya = p_av_mazaya_khososiat.name_mazaya where p_av_mazaya_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_mazaya_khososiat AS a   WHERE         code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and    a.name_mazaya = p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = p_av_mazaya_khososiat.code_estekhdam  and (a.sale_ejra<" & Sal & "  or  (a.sale_ejra= " & Sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < " & Sal & "  OR  (a.sale_sodor =  " & Sal & "  AND a.mahe_sodor <=" & Val(mah) & " ))   ) and p_av_mazaya_khososiat.geyre_faal='0' and p_av_mazaya_khososiat.sabt='1' and (p_av_mazaya_khososiat.sal_etabar>" & Sal & "  or  p_av_mazaya_khososiat.sal_etabar='0' or  p_av_mazaya_khososiat.sal_etabar is null  or  (p_av_mazaya_khososiat.sal_etabar= " & Sal & "   and     p_av_mazaya_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_mazaya_khososiat.code_estekhdam='" & Val(t1.Text) & "'        and p_av_mazaya_khososiat.code_a='" & code_a & "'  and p_av_mazaya_khososiat.code_sh='" & code_sh & "' and p_av_mazaya_khososiat.code_b='" & code_b & "' and p_av_mazaya_khososiat.code_da='" & code_da & "' and p_av_mazaya_khososiat.code_dy='" & code_dy & "'      and p_av_mazaya_khososiat.code_a='" & code_a & "'  and p_av_mazaya_khososiat.code_sh='" & code_sh & "' and p_av_mazaya_khososiat.code_b='" & code_b & "' and p_av_mazaya_khososiat.code_da='" & code_da & "' and p_av_mazaya_khososiat.code_dy='" & code_dy & "'  and    (p_av_moarefi_mazaya.noe_mazaya = N'حکمی') and   (p_av_moarefi_mazaya.name_mazaya=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "')      ", ClsFunction.DataType.DataTable)
                                            If dt_khosa_hokm.Rows.Count > 0 Then
                                                datep = ""

                                                ' The ruling number comes from row 0 of the
                                                ' salary-ruling query, the highest-olaviat ruling.
                                                ' With no ruling, datep stays empty and the value
                                                ' stays 0.
                                                If dt_shm_sh_hokm.Rows.Count > 0 Then
                                                    datep = Trim(dt_shm_sh_hokm.Rows(0).Item(0).ToString)
                                                End If

                                                If datep <> "" Then
                                                    Try
                                                        ' Reads the benefit's mablag under that ruling
                                                        ' number from p_Ev_Ahkam_Hogog.
                                                        dt_mablag_maliati = objDbfunctions.FunQry(" SELECT mablag from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & datep & "'  and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_mazaya=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                                        If dt_mablag_maliati.Rows.Count > 0 Then
                                                            dt1_c1 = 0
                                                            k_c0 = 0
                                                            ' dt1_c1 is an Integer, so the Double from Val is
                                                            ' rounded to a whole number before it becomes the
                                                            ' token value.
                                                            dt1_c1 = Val(dt_mablag_maliati.Rows(0).Item(0).ToString)
                                                            daya_taabr = dt1_c1
                                                        End If


                                                    Catch ex As Exception
                                                    End Try

                                                End If
                                            End If

                                        End If
                                    End If
                                    ' When the parameter has no row in p_av_moarefi_mazaya, this
                                    ' line is skipped and the token text stays in the formula
                                    ' unchanged.
                                    ebar_sh(i) = daya_taabr.ToString
                                End If

                            ' A kos token is a deduction parameter. It follows the same
                            ' entered-or-ruling choice as Maz, with C-prefixed monthly entries and
                            ' the attached ruling from dt_hokme_kosor.
                            Case "kos"
                                Dim kosorat_mali As Double
                                Dim mablag_kosor As Integer
                                kosorat_mali = 0
                                ' Looks up the deduction by the full trimmed token. If no row is
                                ' found, the token text stays in the formula.
                                dt_kosorat = objDbfunctions.FunQry("select name_kosorat,noe_kosorat from p_av_moarefi_kosorat where parameter='" & Trim(ebar_sh(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                If dt_kosorat.Rows.Count > 0 Then
                                    Dim sour As String = Trim(dt_kosorat.Rows(0).Item(1).ToString)
                                    If sour = "ورودی" Then

                                        Try
                                            ' Entered deductions are this month's
                                            ' p_Ev_Etelaate_Mahane amounts for the deduction name
                                            ' with noe starting with C. Errors are swallowed and
                                            ' leave 0.
                                            dt_mablag_maliati = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where  code_estakhdam='" & Val(t1.Text).ToString.Trim & "' and   sal_jari=" & Val(Sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_kosorat.Rows(0).Item(0).ToString) & "' and noe like 'C%'", ClsFunction.DataType.DataTable)
                                            If dt_mablag_maliati.Rows.Count > 0 Then
                                                kosorat_mali = Val(dt_mablag_maliati.Rows(0).Item(0).ToString)
                                            End If
                                        Catch ex As Exception

                                        End Try

                                    Else
                                        If sour = "حکمی" Then
                                            Dim dt_khosa_hokm As New DataTable
                                            ' Same current-characteristic test as for benefits,
                                            ' applied to p_av_kosorat_khososiat for this deduction
                                            ' name.
                                            dt_khosa_hokm = objDbfunctions.FunQry("SELECT        p_av_kosorat_khososiat.code_makhfi FROM            p_av_moarefi_kosorat RIGHT OUTER JOIN   p_av_kosorat_khososiat ON p_av_moarefi_kosorat.code_dy = p_av_kosorat_khososiat.code_dy AND p_av_moarefi_kosorat.code_da = p_av_kosorat_khososiat.code_da AND   p_av_moarefi_kosorat.code_b = p_av_kosorat_khososiat.code_b AND p_av_moarefi_kosorat.code_sh = p_av_kosorat_khososiat.code_sh AND  p_av_moarefi_kosorat.code_a = p_av_kosorat_khososiat.code_a AND p_av_moarefi_kosorat.name_kosorat = p_av_kosorat_khososiat.name_kosorat where p_av_kosorat_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_kosorat_khososiat AS a   WHERE           code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  a.name_kosorat = p_av_kosorat_khososiat.name_kosorat AND a.code_estekhdam = p_av_kosorat_khososiat.code_estekhdam  and (a.sale_ejra<" & Sal & "  or  (a.sale_ejra= " & Sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < " & Sal & "  OR  (a.sale_sodor =  " & Sal & "  AND a.mahe_sodor <=" & Val(mah) & " ))   ) and p_av_kosorat_khososiat.geyre_faal='0' and p_av_kosorat_khososiat.sabt='1' and (p_av_kosorat_khososiat.sal_etabar>" & Sal & "  or  p_av_kosorat_khososiat.sal_etabar='0' or  p_av_kosorat_khososiat.sal_etabar is null  or  (p_av_kosorat_khososiat.sal_etabar= " & Sal & "   and    p_av_kosorat_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_kosorat_khososiat.code_estekhdam='" & Val(t1.Text) & "'      and p_av_kosorat_khososiat.code_a='" & code_a & "'  and p_av_kosorat_khososiat.code_sh='" & code_sh & "' and p_av_kosorat_khososiat.code_b='" & code_b & "' and p_av_kosorat_khososiat.code_da='" & code_da & "' and p_av_kosorat_khososiat.code_dy='" & code_dy & "'   and     (p_av_moarefi_kosorat.noe_kosorat = N'حکمی')  and   (p_av_moarefi_kosorat.name_kosorat=N'" & Trim(dt_kosorat.Rows(0).Item(0).ToString) & "')      ", ClsFunction.DataType.DataTable)

                                            If dt_khosa_hokm.Rows.Count > 0 Then
                                                datep = ""

                                                ' Ruling-based deductions take their number from row
                                                ' 0 of the attached-ruling query, ordered by olaviat
                                                ' descending, rather than from the salary ruling.
                                                If dt_hokme_kosor.Rows.Count > 0 Then
                                                    datep = Trim(dt_hokme_kosor.Rows(0).Item(0).ToString)
                                                End If

                                                If datep <> "" Then
                                                    Try
                                                        ' Reads the amount from p_Ev_kosorat_hokm_kosor for
                                                        ' that shomare, limited to date_ejra on or before
                                                        ' date_payan.
                                                        dt_mablag_maliati = objDbfunctions.FunQry(" SELECT mablag from p_Ev_kosorat_hokm_kosor   where shomare=N'" & datep & "'  and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_kosorat=N'" & Trim(dt_kosorat.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                        If dt_mablag_maliati.Rows.Count > 0 Then
                                                            mablag_kosor = 0
                                                            ' mablag_kosor is an Integer, so the amount is
                                                            ' rounded to a whole number before it is used.
                                                            mablag_kosor = Val(dt_mablag_maliati.Rows(0).Item(0).ToString)
                                                            kosorat_mali = mablag_kosor
                                                        End If


                                                    Catch ex As Exception
                                                    End Try

                                                End If

                                            End If
                                        End If
                                    End If
                                    ' A kos token is replaced with 0 when its deduction is defined
                                    ' but no amount is found.
                                    ebar_sh(i) = kosorat_mali.ToString

                                End If
                            ' A taa token is an obligation parameter. It mirrors kos but reads the
                            ' p_av_moarefi_taahodat and p_av_taahodat_khososiat tables, with
                            ' monthly entries whose noe starts with t.
                            Case "taa"
                                Dim kosorat_mali As Double
                                kosorat_mali = 0
                                ' dt_kosorat is reused to hold the obligation definition; its
                                ' columns are name_taahodat and noe_taahodat.
                                dt_kosorat = objDbfunctions.FunQry("select name_taahodat,noe_taahodat from p_av_moarefi_taahodat where parameter='" & Trim(ebar_sh(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                If dt_kosorat.Rows.Count > 0 Then
                                    Dim sour As String = Trim(dt_kosorat.Rows(0).Item(1).ToString)
                                    If sour = "ورودی" Then
                                        Try
                                            dt_mablag_maliati = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where  code_estakhdam='" & Val(t1.Text).ToString.Trim & "' and   sal_jari=" & Val(Sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_kosorat.Rows(0).Item(0).ToString) & "'and noe like 't%' ", ClsFunction.DataType.DataTable)
                                            If dt_mablag_maliati.Rows.Count > 0 Then
                                                kosorat_mali = Val(dt_mablag_maliati.Rows(0).Item(0).ToString)
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        If sour = "حکمی" Then
                                            Dim dt_khosa_hokm As New DataTable
                                            ' Same current-characteristic test as for benefits,
                                            ' applied to p_av_taahodat_khososiat for this
                                            ' obligation name.
                                            dt_khosa_hokm = objDbfunctions.FunQry(" SELECT        p_av_taahodat_khososiat.code_makhfi FROM            p_av_moarefi_taahodat RIGHT OUTER JOIN   p_av_taahodat_khososiat ON p_av_moarefi_taahodat.code_dy = p_av_taahodat_khososiat.code_dy AND p_av_moarefi_taahodat.code_da = p_av_taahodat_khososiat.code_da AND   p_av_moarefi_taahodat.code_b = p_av_taahodat_khososiat.code_b AND p_av_moarefi_taahodat.code_sh = p_av_taahodat_khososiat.code_sh AND  p_av_moarefi_taahodat.code_a = p_av_taahodat_khososiat.code_a AND p_av_moarefi_taahodat.name_taahodat = p_av_taahodat_khososiat.name_taahodat where p_av_taahodat_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_taahodat_khososiat AS a   WHERE         code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and    a.name_taahodat = p_av_taahodat_khososiat.name_taahodat AND a.code_estekhdam = p_av_taahodat_khososiat.code_estekhdam  and (a.sale_ejra<" & Sal & "  or  (a.sale_ejra= " & Sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < " & Sal & "  OR  (a.sale_sodor =  " & Sal & "  AND a.mahe_sodor <=" & Val(mah) & " ))   ) and p_av_taahodat_khososiat.geyre_faal='0' and p_av_taahodat_khososiat.sabt='1' and (p_av_taahodat_khososiat.sal_etabar>" & Sal & "  or  p_av_taahodat_khososiat.sal_etabar='0' or  p_av_taahodat_khososiat.sal_etabar is null  or  (p_av_taahodat_khososiat.sal_etabar= " & Sal & "   and    p_av_taahodat_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_taahodat_khososiat.code_estekhdam='" & Val(t1.Text) & "'      and p_av_taahodat_khososiat.code_a='" & code_a & "'  and p_av_taahodat_khososiat.code_sh='" & code_sh & "' and p_av_taahodat_khososiat.code_b='" & code_b & "' and p_av_taahodat_khososiat.code_da='" & code_da & "' and p_av_taahodat_khososiat.code_dy='" & code_dy & "'  and     (p_av_moarefi_taahodat.noe_taahodat = N'حکمی') and   (p_av_moarefi_taahodat.name_taahodat=N'" & Trim(dt_kosorat.Rows(0).Item(0).ToString) & "')      ", ClsFunction.DataType.DataTable)
                                            If dt_khosa_hokm.Rows.Count > 0 Then
                                                datep = ""

                                                ' Like kos, the ruling-based obligation uses the
                                                ' attached-ruling number from dt_hokme_kosor.
                                                If dt_hokme_kosor.Rows.Count > 0 Then
                                                    datep = Trim(dt_hokme_kosor.Rows(0).Item(0).ToString)
                                                End If

                                                If datep <> "" Then
                                                    Try
                                                        ' Reads the amount from p_Ev_taahodat_hokm_kosor for
                                                        ' that shomare, with date_ejra on or before
                                                        ' date_payan.
                                                        dt_mablag_maliati = objDbfunctions.FunQry(" SELECT mablag from p_Ev_taahodat_hokm_kosor   where shomare=N'" & datep & "'  and code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_taahodat=N'" & Trim(dt_kosorat.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                        If dt_mablag_maliati.Rows.Count > 0 Then
                                                            ' CInt rounds the amount to a whole number, matching
                                                            ' how kos and Maz amounts are rounded.
                                                            kosorat_mali = CInt(Val(dt_mablag_maliati.Rows(0).Item(0).ToString))
                                                        End If


                                                    Catch ex As Exception
                                                    End Try

                                                End If

                                            End If
                                        End If
                                    End If
                                    ebar_sh(i) = kosorat_mali.ToString

                                End If
                        End Select
                    End If

                Next

                ' Rejoins the tokens with no separator. For example, tokens "50000000", "*", "2"
                ' become "50000000*2", which is the text handed to the evaluator.
                ebar_sh1 = Join(ebar_sh, "")
                ' The evaluator's string result is read with Val below. Any part of the result
                ' that Val cannot parse as a number at its start is dropped.
                ebar_sh1 = Evaluator.EvalToString(ebar_sh1)
                Dim mablagh_kol As Double

                mablagh_kol = 0
                ' Prorates the yearly amount by the days in column 3. For example, 36,500,000 /
                ' 365 × 100 days gives 10,000,000, rounded to a whole number.
                mablagh_kol = Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))


                ' For 1397 and for 1399 through 1403, the prorated amount is limited to a fixed
                ' ceiling for that year. Any other year keeps the uncapped value from the line
                ' above. The comparison is on the exact t3 text.
                If t3.Text = "1397" Then
                    If (Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))) > 33338070 Then
                        mablagh_kol = 33338070
                    Else
                        mablagh_kol = Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))
                    End If
                End If

                If t3.Text = "1399" Then
                    If (Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))) > 57312810 Then
                        mablagh_kol = 57312810
                    Else
                        mablagh_kol = Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))
                    End If
                End If

                ' For 1400, a prorated 90,000,000 would be stored as 79,664,850; a prorated
                ' 50,000,000 stays as it is.
                If t3.Text = "1400" Then
                    If (Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))) > 79664850 Then
                        mablagh_kol = 79664850
                    Else
                        mablagh_kol = Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))
                    End If
                End If

                ' For 1401, a value above 125,392,500 is stored as that ceiling.
                If t3.Text = "1401" Then
                    If (Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))) > 125392500 Then
                        mablagh_kol = 125392500
                    Else
                        mablagh_kol = Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))
                    End If
                End If

                ' For 1402, a value above 159,248,520 is stored as that ceiling.
                If t3.Text = "1402" Then
                    If (Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))) > 159248520 Then
                        mablagh_kol = 159248520
                    Else
                        mablagh_kol = Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))
                    End If
                End If

                ' For 1403, a value above 214,985,520 is stored as that ceiling.
                If t3.Text = "1403" Then
                    If (Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))) > 214985520 Then
                        mablagh_kol = 214985520
                    Else
                        mablagh_kol = Math.Round((Val(ebar_sh1) / 365) * Val(DataGridView1.Rows(j).Cells(3).Value.ToString))
                    End If
                End If
                ' Column 4 shows the capped total, which is also the starting taxable amount.
                DataGridView1.Rows(j).Cells(4).Value = Math.Round(mablagh_kol)


                Dim mablag_mashmol_maliyat As Double
                ' Tax defaults to 0. Every path that finds no tax data leaves the net equal to the
                ' total.
                mablag_mashmol_maliyat = 0

                If is_maliyat = True Then

                    ' The taxable amount is the whole capped total, with no exemption subtracted
                    ' here.
                    mablagh_maliati = mablagh_kol

                    If mablagh_maliati > 0 Then

                        Dim str_maliyat_tarikh_payan, dar_khost_tarikh As String


                        ' Builds the first day and the last day of the month. The last day is 31
                        ' for months 1 to 6, 30 for months 7 to 11 and 29 for month 12.
                        dar_khost_tarikh = Trim(Sal.ToString & "/" & set_mah(mah) & "/01")
                        str_maliyat_tarikh_payan = ""
                        If Val(set_mah(mah)) < 7 Then
                            str_maliyat_tarikh_payan = Trim(Sal.ToString & "/" & set_mah(mah) & "/31")
                        End If
                        If Val(set_mah(mah)) < 12 And Val(set_mah(mah)) > 6 Then
                            str_maliyat_tarikh_payan = Trim(Sal.ToString & "/" & set_mah(mah) & "/30")
                        End If
                        If Val(set_mah(mah)) = 12 Then
                            str_maliyat_tarikh_payan = Trim(Sal.ToString & "/" & set_mah(mah) & "/29")
                        End If
                        Dim dt_hokm_taghir_nooe_bime As New DataTable
                        Dim olaviat As Integer = 0
                        ' Finds the highest olaviat among the employee's rulings of the listed
                        ' kinds with date_ejra on or before date_payan. The names are passed
                        ' through ClsFunction.toPersianSQL before being put into the query.
                        ' olaviat stays 0 when none match.
                        dt_hokm_taghir_nooe_bime = objDbfunctions.FunQry(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "' and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or name_hokm=N'حکم استخدام' or name_hokm=N'حکم افزایش حقوق' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات' " & " or name_hokm=N'حکم افزایش حقوق1400') ") & " and date_ejra<= '" & date_payan & "'    )      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_hokm_taghir_nooe_bime.Rows.Count > 0 Then
                            olaviat = Val(dt_hokm_taghir_nooe_bime.Rows(0).Item(0).ToString)
                        End If
                        dt_taghir_nooe_bime = New DataTable
                        ' Joins the ruling details to that highest-olaviat ruling and keeps only a
                        ' positive code_gorohe_maliati. Column 1 of row 0 is the tax group that
                        ' selects the tax table.
                        dt_taghir_nooe_bime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.shomare_parvande, p_Ev_Ahkam_Sayer.code_gorohe_maliati, p_Ev_Ahkam_Sayer.code_p,p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat  FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN   p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND    p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p   WHERE     p_Ev_Ahkam_Sayer.code_gorohe_maliati > 0 and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'  and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat & "'      and p_Ev_Ahkam_Sayer.code_a='" & code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        dt_dastmozd_data = New DataTable
                        ' Returns a row only when the employee's latest p_ep_maliat record up to
                        ' month end has NoeMafiyatMaliyat 0. The maximum date is taken over all
                        ' records, so a newer record with another value suppresses the tax.
                        dt_dastmozd_data = objDbfunctions.FunQry("select NoeMafiyatMaliyat from p_ep_maliat where NoeMafiyatMaliyat=0 and  code_p='" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and tarikh_ejra<='" & Sal & "/" & set_mah(Val(mah)) & "/31'   and tarikh_ejra in (select max(tarikh_ejra) from p_ep_maliat where code_p='" & Trim(DataGridView1.Rows(j).Cells(1).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and tarikh_ejra<='" & Sal & "/" & set_mah(Val(mah)) & "/31'   ) ", ClsFunction.DataType.DataTable)
                        ' Tax is computed only when both a tax group and that status row exist.
                        ' Otherwise the tax stays 0.
                        If dt_taghir_nooe_bime.Rows.Count > 0 And dt_dastmozd_data.Rows.Count > 0 Then
                            Dim dt_mablagh_master_pay, dt_madarek As New DataTable
                            Dim dt_amalkard As New DataTable
                            Dim mablg_bp As Double
                            dt_madarek = New DataTable
                            mablg_bp = 0
                            ' Gets the highest mablag_ta of the latest tax table for the group.
                            ' Only tables executed from the start of date_payan's year up to
                            ' date_payan, and issued by date_payan, are considered.
                            dt_mablagh_master_pay = objDbfunctions.FunQry("SELECT max(mablag_ta)  FROM p_jadvale_peyvast_show where    code_makhfi in (SELECT MAX(code_makhfi) AS code_makhfi FROM p_jadvale_maliati where  code_gorohe_maliati='" & Val(dt_taghir_nooe_bime.Rows(0).Item(1).ToString) & "'  and  tarikh_ejra>='" & date_payan.Substring(0, 4) & "/01/01'   and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            If dt_mablagh_master_pay.Rows.Count > 0 Then
                                ' Lowers an amount above the table's top bound to that bound, so
                                ' the bracket lookup below still finds a bracket. For example,
                                ' 300,000,000 against a top of 250,000,000 is taxed as
                                ' 250,000,000.
                                If Val(dt_mablagh_master_pay.Rows(0).Item(0).ToString) < mablagh_maliati Then
                                    mablagh_maliati = Val(dt_mablagh_master_pay.Rows(0).Item(0).ToString)
                                End If
                            End If

                            ' Finds the bracket of the same table whose mablag_az to mablag_ta
                            ' range contains the taxable amount. If no bracket matches, the tax
                            ' stays 0.
                            dt_madarek = objDbfunctions.FunQry("SELECT code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,mablag_mashmul, maliat_joz  FROM p_jadvale_peyvast_show where mablag_az<=" & mablagh_maliati & " and  mablag_ta >=" & mablagh_maliati & " and  code_makhfi in (SELECT MAX(code_makhfi) AS code_makhfi FROM p_jadvale_maliati where  code_gorohe_maliati='" & Val(dt_taghir_nooe_bime.Rows(0).Item(1).ToString) & "'  and  tarikh_ejra>='" & date_payan.Substring(0, 4) & "/01/01'   and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                            If dt_madarek.Rows.Count > 0 Then
                                ' Tax within the bracket is (amount − mablag_az) × nerkh / 100,
                                ' converted with CInt. For example, 12,000,000 in a bracket from
                                ' 10,000,000 at rate 10 gives 200,000.
                                mablag_mashmol_maliyat = CInt((mablagh_maliati - Val(dt_madarek.Rows(0).Item(2).ToString)) * Val(dt_madarek.Rows(0).Item(4).ToString) / 100)
                                ' Adds the sum of maliat_joz for brackets of the same table with a
                                ' lower code_peyvast. For example, lower brackets totalling
                                ' 150,000 make the tax 350,000.
                                dt_amalkard = objDbfunctions.FunQry("SELECT sum(maliat_joz) from p_jadvale_peyvast_show where code_makhfi=" & Val(dt_madarek.Rows(0).Item(0).ToString) & " and code_peyvast<" & Val(dt_madarek.Rows(0).Item(1).ToString) & "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                If dt_amalkard.Rows.Count > 0 Then
                                    mablag_mashmol_maliyat = mablag_mashmol_maliyat + Val(dt_amalkard.Rows(0).Item(0).ToString)
                                End If

                            End If
                        End If
                    End If
                End If

                ' Column 5 shows the tax and column 6 the net, each built from the rounded total
                ' and the rounded tax. For example, 10,000,000 − 350,000 gives 9,650,000.
                DataGridView1.Rows(j).Cells(5).Value = Math.Round(mablag_mashmol_maliyat)
                DataGridView1.Rows(j).Cells(6).Value = Math.Round(mablagh_kol) - Math.Round(mablag_mashmol_maliyat)

                Try
                    ' Values are added by position: sheet id, personnel code, days, total, tax,
                    ' net, then five zeros, so their order must match the columns of
                    ' p_M_Mohasebe_Eydi. A row that fails to add is silently left out of the save.
                    dt_dastmozd.Rows.Add(t0.Text, DataGridView1.Rows(j).Cells(1).Value.ToString.Trim, Val(DataGridView1.Rows(j).Cells(3).Value.ToString.Trim), Val(DataGridView1.Rows(j).Cells(4).Value.ToString.Trim), Val(DataGridView1.Rows(j).Cells(5).Value.ToString.Trim), Val(DataGridView1.Rows(j).Cells(6).Value.ToString.Trim), 0, 0, 0, 0, 0)
                Catch ex As Exception
                End Try
            End If
        Next

        ' Runs after the loop, so when no row was checked nothing has been written to the grid or
        ' the database.
        If flag_pr = False Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The old rows for this sheet Id are deleted only when there is at least one new row to
        ' write.
        If dt_dastmozd.Rows.Count > 0 Then
            ' Deletes the sheet's existing rows first, so a repeated calculation replaces the
            ' earlier result instead of adding to it.
            objDbfunctions.FunQry_param(" delete from p_M_Mohasebe_Eydi where Id=@Id ", "@Id", Val(t0.Text))
            ' Bulk copies the whole in-memory table through Fensaro.set_data.con. The delete above
            ' and this copy are separate calls with no shared transaction in this code.
            Using sqbc As New SqlBulkCopy(Fensaro.set_data.con)
                ' Allows the copy up to 600 seconds and sends rows in batches of 1000.
                sqbc.BulkCopyTimeout = 600
                sqbc.DestinationTableName = "p_M_Mohasebe_Eydi"
                sqbc.BatchSize = 1000
                sqbc.WriteToServer(dt_dastmozd)
            End Using

        End If
        ' Marks the sheet header as saved and records the characteristic id used. This runs
        ' whenever at least one row was checked, even if no result row could be added.
        objDbfunctions.FunQry_param(" update  p_M_Mohasebe_EydiSarbarg set Sabt='1' , code_makhfi='" & code_makhfi & "' where Id=@Id ", "@Id", Val(t0.Text))
        RRefresh()
    End Sub

End Class
