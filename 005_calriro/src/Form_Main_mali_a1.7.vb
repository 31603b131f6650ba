' Year-specific setup for the budget and chart-of-accounts tables of the organisation that
' set_data names (code_a, code_sh, code_b, code_da, code_dy) for the open fiscal year, which is
' stored in the tables by set_data.id_salmali. The three data routines act only when
' set_narmafzar.NoeMali and set_data.salmali match the type and year they are written for; for any
' other pair they do nothing. The two rebuild routines run one parameterised batch each and are
' kept to a single run by a flag column in Soft_Version. SetTanzimatMali only sets the
' CodeGDaramad and CodeGHazine fields from NoeMali.
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For NoeMali 3 in 1401, this adds the same account title under group 7, code_k 3 for each
    ''' code_m from 1 to 8, each with its own code_t, and one code_t2 sub-account under each; then
    ''' it sets the code_m 5 account's codes again.
    ''' </summary>
    Sub setbodjedeh1401()
        If set_narmafzar.NoeMali = 3 And set_data.salmali = 1401 Then
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','1','3',N'طرح پرداخت دیون و تعهدات عمرانی','0','31030','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','31030')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','2','5',N'طرح پرداخت دیون و تعهدات عمرانی','0','32050','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','32050')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','3','7',N'طرح پرداخت دیون و تعهدات عمرانی','0','33070','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','33070')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','4','5',N'طرح پرداخت دیون و تعهدات عمرانی','0','34050','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','34050')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','5','8',N'طرح پرداخت دیون و تعهدات عمرانی','0','35080','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','35080')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','6','4',N'طرح پرداخت دیون و تعهدات عمرانی','0','36040','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','36040')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','7','7',N'طرح پرداخت دیون و تعهدات عمرانی','0','37070','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','37070')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','8','13',N'طرح پرداخت دیون و تعهدات عمرانی','0','38130','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','38130')", ClsFunction.DataType.DataTable)

            ' Sub-accounts in tafsili_hasab2 repeat the parent keys with code_t2 1; their code_h
            ' is the parent's with the last digit 1, e.g. 31030 becomes 31031.
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','1','3','1',N'پرداخت دیون و تعهدات عمرانی','0','31031','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','31031')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','2','5','1',N'پرداخت دیون و تعهدات عمرانی','0','32051','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','32051')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','3','7','1',N'پرداخت دیون و تعهدات عمرانی','0','33071','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','33071')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','4','5','1',N'پرداخت دیون و تعهدات عمرانی','0','34051','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','34051')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','5','8','1',N'پرداخت دیون و تعهدات عمرانی','0','35081','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','35081')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','6','4','1',N'پرداخت دیون و تعهدات عمرانی','0','36041','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','36041')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','7','7','1',N'پرداخت دیون و تعهدات عمرانی','0','37071','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','37071')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','8','13','1',N'پرداخت دیون و تعهدات عمرانی','0','38131','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','38131')", ClsFunction.DataType.DataTable)

            objDbfunctions.funQry(" update  tafsili_hasab set code_h ='35080' ,code_boje ='35080' where code_g=7 and code_k=3 and code_m=5 and code_t=8  and code_a='" & set_data.code_a & "'   and code_b='" & set_data.code_b & "'   and code_sh='" & set_data.code_sh & "'   and code_da='" & set_data.code_da & "'   and code_dy='" & set_data.code_dy & "'   and salmali=" & set_data.id_salmali & "   ", ClsFunction.DataType.DataTable)

        End If
        If set_narmafzar.NoeMali = 1 And set_data.salmali = 1401 Then


        End If
    End Sub

    ''' <summary>
    ''' City budgets (NoeMali 1) of 1400: while Soft_Version.EditeBodje is 0, rebuilds this year's
    ''' current-expense lines (budje_pishnahadi_hazinejari) of the organisation as the sums of their
    ''' dependent-group lines in budje_pishnahadi_hazinejariE, as the 1402-on rebuild in
    ''' Form_Budget_Pishnahadi_Daramad99 does, then sets EditeBodje to 1. A year with no such lines is
    ''' left as it is.
    ''' </summary>
    Sub setbodjeshahrdari1400()
        If set_narmafzar.NoeMali <> 1 Or set_data.salmali <> 1400 Then Exit Sub
        ' Any row of Soft_Version with EditeBodje 1 counts, so a single flagged row is enough to
        ' stop the rebuild.
        Dim dt As DataTable = objDbfunctions.FunQry("select count(*) from Soft_Version where EditeBodje=1", ClsFunction.DataType.DataTable)
        ' An empty result or a count of 0 lets the rebuild go ahead.
        If dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)(0).ToString) > 0 Then Exit Sub
        ' vahed is one WHERE fragment used three times in the batch below, so the existence test,
        ' the delete and the insert all cover the same organisation and year and share one set of
        ' parameters.
        Dim vahed As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' The update of Soft_Version lies after the END, so it runs even when no
        ' budje_pishnahadi_hazinejariE rows exist, and that year is then never rebuilt. It has no
        ' WHERE and flags every Soft_Version row. The insert names no columns, so its select list
        ' must follow the column order of budje_pishnahadi_hazinejari; DateSabt is written as ''
        ' and Mab1 and Mab2 as 0. Example: two E rows with equal keys through code_t2 and
        ' mab_pishnadi 100 and 250 become one row with 350.
        cmd.CommandText = "if exists (select salmali from budje_pishnahadi_hazinejariE where " & vahed & ") begin " &
            " delete budje_pishnahadi_hazinejari where " & vahed & "; " &
            " insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi,      sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2  FROM            budje_pishnahadi_hazinejariE where " & vahed &
            "  group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ; end " &
            " update Soft_Version set EditeBodje=1 "
        ' Val turns id_salmali into a number for the salmali comparison; a null code is sent as an
        ' empty string, so it matches only rows whose code is ''.
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' Runs the existence test, delete, insert and flag update in one round trip as a single
        ' batch.
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' City budgets (NoeMali 1) of 1401: while Soft_Version.EditeBodje1401 is 0, rebuilds this year's
    ''' current-expense lines (budje_pishnahadi_hazinejari) of the organisation as the sums of their
    ''' dependent-group lines in budje_pishnahadi_hazinejariE, as the 1402-on rebuild in
    ''' Form_Budget_Pishnahadi_Daramad99 does, then sets EditeBodje1401 to 1. A year with no such lines is
    ''' left as it is.
    ''' </summary>
    Sub setbodjeshahrdari1401()
        ' Same steps as setbodjeshahrdari1400, but for 1401 with its own flag column, so the two
        ' years are rebuilt independently of each other.
        If set_narmafzar.NoeMali <> 1 Or set_data.salmali <> 1401 Then Exit Sub
        ' Only EditeBodje1401 is checked, so a flag set for 1400 does not stop this rebuild.
        Dim dt As DataTable = objDbfunctions.FunQry("select count(*) from Soft_Version where EditeBodje1401=1", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)(0).ToString) > 0 Then Exit Sub
        Dim vahed As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' As in the 1400 batch, EditeBodje1401 is set on every Soft_Version row whether or not E
        ' rows existed, and the select list must keep the table's column order.
        cmd.CommandText = "if exists (select salmali from budje_pishnahadi_hazinejariE where " & vahed & ") begin " &
            " delete budje_pishnahadi_hazinejari where " & vahed & "; " &
            " insert into budje_pishnahadi_hazinejari select salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,sum( tadad_g_salmagabl) as tadad_g_salmagabl, sum(mab_g_salmagabl) as mab_g_salmagabl,sum( tadad_mosavab_salgab) as tadad_mosavab_salgab, sum(mab_mosavab_salgabl)as mab_mosavab_salgabl, sum(tadad_pishnadi)as tadad_pishnadi,      sum(    mab_pishnadi)as mab_pishnadi, sum(tadad_mosavab) as tadad_mosavab, sum(mab_mosavab) as mab_mosavab, sum(tadad_motamem) as tadad_motamem,sum( mab_motamem)as mab_motamem, sum(tadad_motamem_p)as tadad_motamem_p,sum( mab_motamem_p) as mab_motamem_p, '' as DateSabt,0 as Mab1 ,0 as Mab2  FROM            budje_pishnahadi_hazinejariE where " & vahed &
            "  group by salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy ; end " &
            " update Soft_Version set EditeBodje1401=1 "
        ' Null codes become empty strings here too, matching only rows with '' in that column.
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' The existence test, delete, insert and flag update all go to the server in this one
        ' call.
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Settings that follow the chosen accounting type: the revenue and expense groups of the
    ''' budget (6 and 7 for villages, NoeMali 3; 7 and 8 otherwise), as the budget views use them.
    ''' </summary>
    Sub SetTanzimatMali()
        ' Only NoeMali 3 selects groups 6 and 7; every other value, including 0 when no type is
        ' set, gets 7 and 8.
        If set_narmafzar.NoeMali = 3 Then
            CodeGDaramad = 6
            CodeGHazine = 7
        Else
            CodeGDaramad = 7
            CodeGHazine = 8
        End If
    End Sub
End Class
