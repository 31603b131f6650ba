' Menu handlers on the main form for entering and correcting budget data, with Option Compare Text
' making string equality in this file ignore case. Each handler first asks TestShow for access
' with a section and item label and stops if it is refused. It then requires a fiscal year in
' ToolStripTextBox5, and some handlers also require flag rows in budje_date or samat. Only then
' does it open one modal dialog, picked from NoeMali, SystemB and salmali. The income handler also
' redefines a SQL table-valued function before and after its dialog, and the unit codes in
' set_data feed every lookup.
Option Compare Text
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

#Region "ثبت و اصلاح اطلاعات بودجه"

    ''' <summary>
    ''' Income proposal entry. For NoeMali 5 after year 1400 it alters
    ''' budje_pishnahadi_daramad_f_show to a definition without date filters, shows the
    ''' council-style dialog, then alters the function again to a date-bounded definition. The first
    ''' definition is therefore in force only while the dialog is open, and the second is what stays
    ''' in the database afterwards. Other cases only pick a dialog.
    ''' </summary>
    Private Sub DaramadPishnahadi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaramadPishnahadi.Click
        If Not TestShow("بودجه نویسی", "پیش بینی درآمدها") Then
            Exit Sub
        End If
        ' Mid from character 11 drops the first ten characters of the box text. If the text is ten
        ' characters or shorter, or only trailing spaces follow, the result is empty and the
        ' handler ends with a prompt to pick a fiscal year.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If NoeMali = 5 And salmali > 1400 Then
            Dim selqry As String
            selqry = ""

            ' ALTER FUNCTION replaces an existing definition, so the function must already exist
            ' in the database. @TagsimArgam is the divisor applied to every computed sum. A
            ' @testmohasebe of 0 makes every column return its stored value without computing
            ' anything.
            selqry = " ALTER  FUNCTION [dbo].[budje_pishnahadi_daramad_f_show](@code_sal_gabl int,@code_sal_magabl int,@sal int,@TagsimArgam int,@testmohasebe int )"

            selqry &= " RETURNS table"
            selqry &= " as"
            selqry &= " return ( "

            ' Keeps the stored amount when it compares greater than ' 0' or when @testmohasebe is
            ' 0. Otherwise it sums mab_bas minus mab_bad over sanad rows for year
            ' @code_sal_magabl. Those rows must match all ten code columns of the row and have noe
            ' other than '1' or '2', or a null noe. Example: 1,000,000 minus 250,000 with
            ' @TagsimArgam 1000 gives 750. With no matching rows the sum is null.
            selqry &= " SELECT     code_h_t2, name_t2, CASE WHEN mab_p_v_g_dore_gabl > ' 0'  or @testmohasebe ='0'  THEN mab_p_v_g_dore_gabl ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_dore_gabl"
            ' The fallback reads mab_boje_m of the same code key from the budje_pishnahadi_daramad
            ' row for year @code_sal_gabl. Because it is a scalar subquery, the key and year must
            ' match at most one row.
            selqry &= " , CASE WHEN mab_p_b_m_dore_gabl > ' 0' or @testmohasebe ='0'  THEN mab_p_b_m_dore_gabl ELSE (select mab_boje_m from budje_pishnahadi_daramad where  code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_b_m_dore_gabl"
            ' Same computed fallback as the first column, but for the year @code_sal_magabl
            ' portion of the estimate basis. The next column takes the @code_sal_gabl portion.
            selqry &= " , CASE WHEN mab_p_v_g_sa_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_sa_mabna_baravord ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl    and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_sa_mabna_baravord"
            selqry &= " , CASE WHEN mab_p_v_g_noh_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_noh_mabna_baravord ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl    and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_noh_mabna_baravord"
            ' Total of the two basis columns. Each computed side is wrapped so a null sum becomes
            ' 0, so a side with no matching documents does not make the total null. Example: 750
            ' and no rows gives 750.
            selqry &= " , CASE WHEN mab_p_v_g_sa_mabna_baravord > ' 0'  or @testmohasebe ='0' THEN mab_p_v_g_sa_mabna_baravord ELSE (select case when round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) is not null then round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) else 0 end as a from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl   and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END+ CASE WHEN mab_p_v_g_noh_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_noh_mabna_baravord ELSE (select case when round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) is not null then round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) else 0 end as a from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl    and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END as sum_mab_p_v_g"
            selqry &= " ,salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy"
            selqry &= " , mab_boje_p, sahm_jari, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem"
            selqry &= " FROM         dbo.budje_pishnahadi_daramad_show AS a)"
            ' Runs the DDL through FunQry. The returned DataTable is not used.
            objDbfunctions.FunQry(selqry, ClsFunction.DataType.DataTable)
            ' ShowDialog blocks until the dialog closes. Disposing the default instance makes the
            ' next My.Forms access build a fresh form.
            My.Forms.Form_Budget_Pishnahadi_Daramad11shora.ShowDialog()
            My.Forms.Form_Budget_Pishnahadi_Daramad11shora.Dispose()

            ' Second definition, identical to the first except that both basis sums are limited by
            ' date_s.
            selqry = " ALTER  FUNCTION [dbo].[budje_pishnahadi_daramad_f_show](@code_sal_gabl int,@code_sal_magabl int,@sal int,@TagsimArgam int,@testmohasebe int )"

            selqry &= " RETURNS table"
            selqry &= " as"
            selqry &= " return ( "

            selqry &= " SELECT     code_h_t2, name_t2, CASE WHEN mab_p_v_g_dore_gabl > ' 0'  or @testmohasebe ='0'  THEN mab_p_v_g_dore_gabl ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_dore_gabl"
            selqry &= " , CASE WHEN mab_p_b_m_dore_gabl > ' 0' or @testmohasebe ='0'  THEN mab_p_b_m_dore_gabl ELSE (select mab_boje_m from budje_pishnahadi_daramad where  code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_b_m_dore_gabl"
            ' Keeps only documents dated after the 30th of month 09 of year @sal-2. Example: @sal
            ' 1403 builds '1401/09/30', so rows from 1401/10/01 onward in year @code_sal_magabl
            ' count.
            selqry &= " , CASE WHEN mab_p_v_g_sa_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_sa_mabna_baravord ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl  and date_s> cast(@sal-2 as char(4))+'/09/30'  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_sa_mabna_baravord"
            ' Keeps only documents dated before the 1st of month 10 of year @sal-1. Example: @sal
            ' 1403 builds '1402/10/01', so year @code_sal_gabl rows up to 1402/09/30 count.
            selqry &= " , CASE WHEN mab_p_v_g_noh_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_noh_mabna_baravord ELSE (select round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl  and date_s< cast((@sal-1) as char(4))+'/10/01'  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END AS mab_p_v_g_noh_mabna_baravord"
            ' Applies the same two date bounds inside the null-to-zero total, so it always equals
            ' the sum of the two bounded columns above.
            selqry &= " , CASE WHEN mab_p_v_g_sa_mabna_baravord > ' 0'  or @testmohasebe ='0' THEN mab_p_v_g_sa_mabna_baravord ELSE (select case when round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) is not null then round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) else 0 end as a from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_magabl  and date_s> cast(@sal-2 as char(4))+'/09/30'  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END+ CASE WHEN mab_p_v_g_noh_mabna_baravord > ' 0' or @testmohasebe ='0'  THEN mab_p_v_g_noh_mabna_baravord ELSE (select case when round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) is not null then round((sum(mab_bas)-sum (mab_bad))/@TagsimArgam,0) else 0 end as a from sanad where ((noe<>'2' and noe<>'1') or noe is null) and code_a=a.code_a   and code_sh=a.code_sh  and code_b=a.code_b  and code_da=a.code_da and code_dy=a.code_dy  and salmali=@code_sal_gabl  and date_s< cast(@sal-1 as char(4))+'/10/01'  and code_g=a.code_g  and code_k=a.code_k and code_m=a.code_m  and code_t=a.code_t  and code_t2=a.code_t2 ) END as sum_mab_p_v_g"
            selqry &= " ,salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy"
            selqry &= " , mab_boje_p, sahm_jari, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem"
            selqry &= " FROM         dbo.budje_pishnahadi_daramad_show AS a)"
            objDbfunctions.FunQry(selqry, ClsFunction.DataType.DataTable)

        Else
            ' And binds tighter than Or, so this reads as ((NoeMali 1, or NoeMali 0 with SystemB)
            ' and year at least 1399) or (NoeMali 3 and year at least 1402). Example: NoeMali 3 in
            ' 1401 opens Form_Budget_Pishnahadi_Daramad11a. So does NoeMali 5 in 1400, because the
            ' branch above needs a year after 1400.
            If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Or NoeMali = 3 And salmali >= 1402 Then
                My.Forms.Form_Budget_Pishnahadi_Daramad99.ShowDialog()
                My.Forms.Form_Budget_Pishnahadi_Daramad99.Dispose()
            Else
                My.Forms.Form_Budget_Pishnahadi_Daramad11a.ShowDialog()
                My.Forms.Form_Budget_Pishnahadi_Daramad11a.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Development expense proposal. The samat format flag decides between the shared development
    ''' form and the older per-year forms.
    ''' </summary>
    Private Sub OmraniPishnahadi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OmraniPishnahadi.Click
        If Not TestShow("بودجه نویسی", "برآورد هزینه های عمرانی") Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim rdr As DataTable = New DataTable
        ' Looks for a samat row with formatjadisabtbodjeOmrani '1' for the current unit's five
        ' codes. Single quotes in the codes are doubled so each value stays inside its SQL
        ' literal. The DataTable created on the line above is replaced by this result.
        rdr = objDbfunctions.FunQry(" select formatjadisabtbodjeOmrani from samat where  formatjadisabtbodjeOmrani='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)

        ' Any matching row selects Form_Budget_Omrani, which is told through noe_form that it is
        ' in proposal mode.
        If rdr.Rows.Count > 0 Then
            My.Forms.Form_Budget_Omrani.noe_form = "Budget_Pishnahadi"
            My.Forms.Form_Budget_Omrani.ShowDialog()
            My.Forms.Form_Budget_Omrani.Dispose()

        Else
            ' Sets the mode on Form_Budget_Pishnahadi_Hazine_Omrani1 before the year test, so the
            ' mode is set on that form in both branches.
            My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Pishnahadi"
            ' Unlike the income and current-expense handlers, there is no NoeMali 3 clause here.
            ' NoeMali 3 therefore always gets Form_Budget_Pishnahadi_Hazine_Omrani1.
            If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Then
                My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Pishnahadi"
                My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
                My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
            Else
                My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
                My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Current expense proposal. The dialog is chosen by NoeMali and year only, with no database
    ''' check.
    ''' </summary>
    Private Sub JariPishnahadi_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles JariPishnahadi.Click
        If Not TestShow("بودجه نویسی", "برآورد هزینه های جاری") Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The order of tests matters. NoeMali 5 after 1400 is caught first, and any other NoeMali
        ' 5 year falls to the next test and gets the older council form.
        If NoeMali = 5 And salmali > 1400 Then
            My.Forms.Form_Budget_Pishnahadi_Hazine_JariShora1401.ShowDialog()
            My.Forms.Form_Budget_Pishnahadi_Hazine_JariShora1401.Dispose()
        Else
            If NoeMali = 5 Then
                My.Forms.Form_Budget_Pishnahadi_Hazine_JariShora.ShowDialog()
                My.Forms.Form_Budget_Pishnahadi_Hazine_JariShora.Dispose()
            Else
                ' Same precedence as in the income handler: (NoeMali 1, or NoeMali 0 with SystemB,
                ' from 1399) or (NoeMali 3 from 1402) opens the 99 form, and everything else opens
                ' the 11 form.
                If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Or salmali >= 1402 And NoeMali = 3 Then
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Jari99.ShowDialog()
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Jari99.Dispose()

                Else
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Jari11.ShowDialog()
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Jari11.Dispose()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Approved current expenses. This dialog opens only after a proposal has been recorded for the
    ''' unit and year.
    ''' </summary>
    Private Sub jariMosavab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jariMosavab.Click
        If Not TestShow("بودجه نویسی", "مصوب هزینه های جاری") Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As DataTable = New DataTable
        ' Checks for a budje_date row with sabt_pishnahadi '1' for the unit codes and
        ' set_data.id_salmali. The year filter uses id_salmali without quotes, while form choice
        ' below uses salmali. Only the row count is read.
        dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and salmali=" & set_data.id_salmali & "", ClsFunction.DataType.DataTable)
        ' No row means no proposal has been registered. An error is shown and no form opens.
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Picks the approved form with the same NoeMali and year rule as the current expense
            ' proposal handler.
            If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Or salmali >= 1402 And NoeMali = 3 Then
                My.Forms.Form_Budget_Mosavab_Hazine_Jari99.ShowDialog()
                My.Forms.Form_Budget_Mosavab_Hazine_Jari99.Dispose()
            Else
                My.Forms.Form_Budget_Mosavab_Hazine_Jari.ShowDialog()
                My.Forms.Form_Budget_Mosavab_Hazine_Jari.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Approved development expenses. It runs the proposal check from jariMosavab first and then
    ''' the samat format check from OmraniPishnahadi.
    ''' </summary>
    Private Sub OmraniMosavab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OmraniMosavab.Click
        If Not TestShow("بودجه نویسی", "مصوب هزینه های عمرانی") Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As DataTable = New DataTable
        Dim dt_f As DataTable = New DataTable
        ' Same budje_date proposal check as jariMosavab. The samat lookup below runs only when
        ' this finds a row.
        dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and salmali=" & set_data.id_salmali & "", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            dt_f = objDbfunctions.FunQry(" select formatjadisabtbodjeOmrani from samat where  formatjadisabtbodjeOmrani='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
            ' A samat format row routes to Form_Budget_Omrani, now with noe_form set for approved
            ' mode instead of proposal mode.
            If dt_f.Rows.Count > 0 Then
                My.Forms.Form_Budget_Omrani.noe_form = "Budget_Mosavab"
                My.Forms.Form_Budget_Omrani.ShowDialog()
                My.Forms.Form_Budget_Omrani.Dispose()
            Else
                My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Mosavab"

                ' Same year rule as the development proposal, with no NoeMali 3 clause.
                If (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And salmali >= 1399 Then
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Mosavab"
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
                Else
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
                    My.Forms.Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Overall approved budget entry. It needs the same registered-proposal row as the other
    ''' approved handlers and always opens Form_Budget_Mosavab1.
    ''' </summary>
    Private Sub Mosavabekolli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mosavabekolli.Click
        If Not TestShow("بودجه نویسی", "ثبت بودجه مصوب") Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As DataTable = New DataTable
        dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and salmali=" & set_data.id_salmali & "", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Sets noe_form before showing the dialog so the form is in approved mode when it
            ' loads.
            My.Forms.Form_Budget_Mosavab1.noe_form = "Budget_Mosavab"
            My.Forms.Form_Budget_Mosavab1.ShowDialog()
            My.Forms.Form_Budget_Mosavab1.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Supplement and correction of approved income. It needs a budje_date row flagged for a
    ''' registered supplement instead of a registered proposal.
    ''' </summary>
    Private Sub MotamemDaramad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MotamemDaramad.Click
        If Not TestShow("بودجه نویسی", "اصلاح و متمم مصوب درآمدها") Then
            Exit Sub
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim dt As DataTable = New DataTable
        ' Filters on sabt_motamem_p '1' instead of sabt_pishnahadi. The selected date_pishnahadi
        ' column is not read, and only the row count decides the outcome.
        dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and salmali=" & set_data.id_salmali & "", ClsFunction.DataType.DataTable)
        ' No flagged row shows an error that the supplement has not been recorded, and the dialog
        ' stays closed.
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "بودجه پیشنهادی متمم ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            My.Forms.Form_Budget_Motamem_Daramad.ShowDialog()
            My.Forms.Form_Budget_Motamem_Daramad.Dispose()
        End If
    End Sub

#End Region
End Class
