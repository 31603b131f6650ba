Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds ledger entries for the construction debt and commitment programme in fiscal year 1401.
    ''' It writes eight first-level rows into tafsili_hasab and eight matching rows into
    ''' tafsili_hasab2, then sets the budget code of the 7-3-5-8 entry. All rows use the
    ''' organisation codes code_a, code_sh, code_b, code_da and code_dy from set_data. Rows are
    ''' written only when NoeMali is 3.
    ''' </summary>
    Sub setbodjedeh1401()
        ' The year test compares salmali, the fiscal year number, while every row written here
        ' stores id_salmali. Nothing here looks for rows that already exist before inserting.
        If set_narmafzar.NoeMali = 3 And set_data.salmali = 1401 Then
            ' code_h and code_boje are the same value, built as code_k, then code_m, then code_t
            ' padded to two digits, then 0. For example, k=3, m=1, t=3 gives 31030, and k=3, m=8,
            ' t=13 gives 38130. Rows added to this list should follow the same pattern.
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','1','3',N'طرح پرداخت دیون و تعهدات عمرانی','0','31030','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','31030')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','2','5',N'طرح پرداخت دیون و تعهدات عمرانی','0','32050','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','32050')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','3','7',N'طرح پرداخت دیون و تعهدات عمرانی','0','33070','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','33070')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','4','5',N'طرح پرداخت دیون و تعهدات عمرانی','0','34050','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','34050')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','5','8',N'طرح پرداخت دیون و تعهدات عمرانی','0','35080','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','35080')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','6','4',N'طرح پرداخت دیون و تعهدات عمرانی','0','36040','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','36040')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','7','7',N'طرح پرداخت دیون و تعهدات عمرانی','0','37070','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','37070')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','8','13',N'طرح پرداخت دیون و تعهدات عمرانی','0','38130','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','38130')", ClsFunction.DataType.DataTable)

            ' Each second-level row copies the g/k/m/t key of a first-level row above and adds
            ' code_t2 = 1. That 1 takes the place of the trailing 0 in the code, so 31030 becomes
            ' 31031 and 38130 becomes 38131.
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','1','3','1',N'پرداخت دیون و تعهدات عمرانی','0','31031','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','31031')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','2','5','1',N'پرداخت دیون و تعهدات عمرانی','0','32051','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','32051')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','3','7','1',N'پرداخت دیون و تعهدات عمرانی','0','33071','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','33071')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','4','5','1',N'پرداخت دیون و تعهدات عمرانی','0','34051','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','34051')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','5','8','1',N'پرداخت دیون و تعهدات عمرانی','0','35081','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','35081')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','6','4','1',N'پرداخت دیون و تعهدات عمرانی','0','36041','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','36041')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','7','7','1',N'پرداخت دیون و تعهدات عمرانی','0','37071','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','37071')", ClsFunction.DataType.DataTable)
            objDbfunctions.funQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(" & set_data.id_salmali & ",'7','3','8','13','1',N'پرداخت دیون و تعهدات عمرانی','0','38131','','0',N'بدون ماهیت','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "','38131')", ClsFunction.DataType.DataTable)

            ' This update matches every tafsili_hasab row with key 7-3-5-8 for the current
            ' organisation and id_salmali, not only the row inserted above. So an entry that
            ' already existed before this call also gets 35080 in code_h and code_boje. For the
            ' row inserted above it changes nothing, because that row already carries 35080.
            objDbfunctions.funQry(" update  tafsili_hasab set code_h ='35080' ,code_boje ='35080' where code_g=7 and code_k=3 and code_m=5 and code_t=8  and code_a=" & set_data.code_a & "   and code_b=" & set_data.code_b & "   and code_sh=" & set_data.code_sh & "   and code_da=" & set_data.code_da & "   and code_dy=" & set_data.code_dy & "   and salmali=" & set_data.id_salmali & "   ", ClsFunction.DataType.DataTable)

        End If
        If set_narmafzar.NoeMali = 1 And set_data.salmali = 1401 Then


        End If
    End Sub
End Class
