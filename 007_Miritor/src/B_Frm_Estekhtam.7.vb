' Pastes the payroll setup of one employment type onto another: the code held in codeestekhdamcopy
' is the source, and the grid's current row is the target. The paste handler runs a chain of
' guards and returns at the first one that fails. The guards check that something was copied, that
' a row is selected, that source and target differ, that the target has no calculated salary, and
' that the user confirms. It then goes through twelve tables, deleting the target's rows in each
' and reinserting the source's rows under the target code. Clearing codeestekhdamcopy at the end
' lets each copy be pasted only once.
Imports Fensaro.clsSearch
Imports Calriro.ClssLanguage
Partial Public Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Overwrites the selected employment type's setup with the copied one, using only
    ''' objDbfunctions.FunQry with SQL built from the two integer codes.
    ''' </summary>
    Private Sub جایگذاریخصوصیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریخصوصیاتToolStripMenuItem.Click
        ' Zero in codeestekhdamcopy means no source is held, and every insert below selects its
        ' rows by that code, so the paste cannot go on without it.
        If codeestekhdamcopy = 0 Then
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر کپی نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim code As Integer = 0

        Try
            ' CurrentRow is Nothing when no row is selected, and ToString fails on a null cell
            ' Value, so both cases land in the Catch. Val reads the leading number of the text, so
            ' "12" gives 12 and text with no leading digits gives 0.
            code = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString())
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        ' Pasting onto the source itself would delete the source's rows before the matching insert
        ' reads them, leaving that type with no setup in any of the tables.
        If code = codeestekhdamcopy Then
            Pmsgbox.ShowMessage(1, "استخدام کپی شده با استخدام انتخابی برابر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim dt1 = New DataTable
        ' The target's salary calculations in every scope are checked, matching the deletes below. Any
        ' row with magdar above '0' blocks the paste, so already-calculated salaries keep the
        ' setup they were computed with.
        dt1 = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where magdar>'0' and   code_estakhdam='" & code & "'  ", ClsFunction.DataType.DataTable)


        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای نوع استخدام فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' Only a No result aborts; any other dialog result goes on to the overwrite.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کپی انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub


        ' Each table is handled as a delete-then-insert pair, so the target ends up with exactly
        ' the source's rows rather than the union of both. Swapping the pair would delete the rows
        ' that were just copied.
        objDbfunctions.FunQry(" delete from  p_tagvim_datagrid where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        ' The insert has no column list, so each select must give its values in the table's own
        ' column order. The target code is spliced in as a literal at code_estekhdam's position:
        ' second here, but third in p_av_karkard_khososiat, after name_karkard and code_makhfi.
        objDbfunctions.FunQry(" insert into p_tagvim_datagrid select salmali, '" & code & "' as code_estekhdam, mah, rooz, saat, dagige, sabt, flag, tatilat, code_a, code_sh, code_b, code_da, code_dy  from p_tagvim_datagrid  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_tagvim_rooz where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_tagvim_rooz select salmali, '" & code & "' as code_estekhdam, mah, date_rooz, rooz, name_tatili, code_a, code_sh, code_b, code_da, code_dy  from p_tagvim_rooz  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_karkard_khososiat where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_av_karkard_khososiat select name_karkard, code_makhfi, '" & code & "' as code_estekhdam, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, noe_karkard, estegrar, entegal, anbashtgar, moavage, sabt, geyre_faal, code_a, code_sh, code_b, code_da, code_dy  from p_av_karkard_khososiat  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_kosorat_khososiat where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        ' Here the code literal comes before code_makhfi, the reverse of the karkard table above,
        ' so the position has to be checked per table when columns change.
        objDbfunctions.FunQry(" insert into p_av_kosorat_khososiat select  name_kosorat,  '" & code & "' as code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, sabt, geyre_faal, sal_etabar, mah_etabar,    moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy  from p_av_kosorat_khososiat  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)


        objDbfunctions.FunQry(" delete from  p_av_mazaya_khososiat where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_av_mazaya_khososiat select  name_mazaya,  '" & code & "' as code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal,   estegrar, sabt, geyre_faal, sal_etabar, mah_etabar, code_a, code_sh, code_b, code_da, code_dy  from p_av_mazaya_khososiat  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_taahodat_khososiat where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_av_taahodat_khososiat select  name_taahodat,'" & code & "' as code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, sabt, geyre_faal, sal_etabar, mah_etabar,    moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy from p_av_taahodat_khososiat  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_avkosorat_mohasebat where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_avkosorat_mohasebat select name_kosorat,'" & code & "' as code_estekhdam, code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, mab_hadagal_bime, mab_hadaksar_bime, code_a, code_sh, code_b,   code_da, code_dy from p_avkosorat_mohasebat  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)


        objDbfunctions.FunQry(" delete from  p_avmazaya_mohasebat where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_avmazaya_mohasebat select name_mazaya, '" & code & "' as code_estekhdam, code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy from p_avmazaya_mohasebat  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from  p_avtaahodat_mohasebat where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_avtaahodat_mohasebat select name_taahodat, '" & code & "' as  code_estekhdam, code_khososiat, ebarat_mohasabati, tarjome_ebarat_mohasabati, ebarat_sharti, tarjome_ebarat_sharti, sabt, code_a, code_sh, code_b, code_da, code_dy  from p_avtaahodat_mohasebat  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)

        ' The three *_estekhdam_hesab tables use the same column list, differing only in the
        ' leading name column, so a column added to one usually needs the same edit in the other
        ' two inserts.
        objDbfunctions.FunQry(" delete from  p_kosorat_estekhdam_hesab where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_kosorat_estekhdam_hesab select name_kosorat,'" & code & "' as code_estekhdam, code_t, code_m, code_k, code_g, code_t2, code_v1, code_v2, code_a, code_sh, code_b, code_da, code_dy  from p_kosorat_estekhdam_hesab  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_mazaya_estekhdam_hesab where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_mazaya_estekhdam_hesab select name_mazaya,'" & code & "' as code_estekhdam, code_t, code_m, code_k, code_g, code_t2, code_v1, code_v2, code_a, code_sh, code_b, code_da, code_dy  from p_mazaya_estekhdam_hesab  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from  p_taahodat_estekhdam_hesab where code_estekhdam='" & code & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into p_taahodat_estekhdam_hesab select name_taahodat, '" & code & "' as code_estekhdam, code_t, code_m, code_k, code_g, code_t2, code_v1, code_v2, code_a, code_sh, code_b, code_da, code_dy  from p_taahodat_estekhdam_hesab  where code_estekhdam='" & codeestekhdamcopy & "' ", ClsFunction.DataType.DataTable)
        ' The success message follows the last insert directly; nothing between the guards and
        ' this line returns early.
        Pmsgbox.ShowMessage(1, "جایگذاری انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        code = 0
        ' Resetting the source to zero makes a repeat paste stop at the first guard until another
        ' row is copied. Resetting code has no effect beyond this call, because it is a local.
        codeestekhdamcopy = 0

    End Sub


    ''' <summary>
    ''' This handler is empty; the paste takes its target from DataGridView1.CurrentRow, not from
    ''' cell-content clicks.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
