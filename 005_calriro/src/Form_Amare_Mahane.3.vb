' Fills a Crystal Reports document with ledger totals for account groups 7 and 8 over
' min_date..max_date, the matching budget totals, and the twelve largest group 8 items outside
' code_k 1, then shows it in Form_gozaresh. print_asli1 first redefines the Amar_project view. It
' then runs one aggregate query per report cell, each restricted to the fiscal year and
' organisation codes held in set_data, and copies each single value into a named report parameter.
' min_date, max_date, set_data and objDbfunctions come from outside this method, and every query
' reads them, so they must be set before it runs. An exception not caught by an inner Try ends the
' method with a message box and no report.
Imports Janus.Windows.GridEX
Imports clas_sanad_class

Partial Public Class Form_Amare_Mahane
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs its steps in a fixed order: view redefinition, ledger sums, budget sums, report
    ''' parameters, the top-twelve ranking, heading values, then display. Parameter numbers in the
    ''' report do not follow the DataTable numbers, so the mapping has to be read case by case
    ''' below.
    ''' </summary>
    Sub print_asli1()
        ' The outer Try covers the whole method. An exception from any step without its own Try
        ' skips everything after it, including the display, and only shows ex.Message.
        Try
        ' Redefines the database-wide Amar_project view before the ranking query below reads it.
        ' Document headers in sanad1 join their lines in sanad2show on salmali, code_s, code_dy
        ' and code_da. Those lines then join zirgroh_vabaste on the group, subgroup,
        ' code_m1..code_m3, fiscal year and organisation codes to pick up name_m and code_boje.
        ' Only code_g 8 lines with code_k other than 1 are kept. ALTER VIEW fails unless the view
        ' already exists. Because the view is shared, every other reader of Amar_project sees this
        ' definition afterwards.
        objDbfunctions.FunQry("ALTER VIEW [dbo].[Amar_project] AS SELECT     TOP (100) PERCENT sanad1.date_s,sanad2show.mab_bad, sanad2show.code_g, sanad2show.code_k, zirgroh_vabaste.name_m, zirgroh_vabaste.code_boje, sanad2show.mab_bas, zirgroh_vabaste.salmali, zirgroh_vabaste.code_a, zirgroh_vabaste.code_sh,                   zirgroh_vabaste.code_b, zirgroh_vabaste.code_da, zirgroh_vabaste.code_dy, sanad2show.code_goroh, sanad2show.code_zirgoroh, sanad2show.code_m1, sanad2show.code_m2, sanad2show.code_m3, sanad1.noe FROM        sanad1 INNER  JOIN               sanad2show ON  sanad1.code_dy = sanad2show.code_dy AND sanad1.code_da = sanad2show.code_da AND sanad1.code_s = sanad2show.code_s AND sanad1.salmali = sanad2show.salmali INNER   JOIN              zirgroh_vabaste ON sanad2show.code_m3 = zirgroh_vabaste.code_m3 AND sanad2show.code_m2 = zirgroh_vabaste.code_m2 AND sanad2show.code_m1 = zirgroh_vabaste.code_m1 AND sanad2show.code_goroh = zirgroh_vabaste.code_groh AND              sanad2show.code_zirgoroh = zirgroh_vabaste.code_m AND sanad2show.salmali = zirgroh_vabaste.salmali AND sanad2show.code_a = zirgroh_vabaste.code_a AND sanad2show.code_sh = zirgroh_vabaste.code_sh AND              sanad2show.code_b = zirgroh_vabaste.code_b AND sanad2show.code_da = zirgroh_vabaste.code_da AND sanad2show.code_dy = zirgroh_vabaste.code_dy WHERE      (sanad2show.code_g = 8) AND (sanad2show.code_k <> 1) ", DataType.DataTable)
        ' rpt1 receives every parameter set below and becomes the viewer's ReportSource at the
        ' end.
        Dim rpt1 As New amare_daramad_va_hazineye_mahaneh2
        ''''''''''''''''''''''''''''''''''''''cap sanad'''''''''''''''''''''''''''''''''''''''''''''
        Try


            ' Opens the shared connection only when it is Closed. An exception from Open is
            ' discarded here, so the method goes on to the queries either way.
            If set_data.con.State = ConnectionState.Closed Then
                set_data.con.Open()
            End If

        Catch ex As Exception
        End Try

        Dim asnad As New DataSetBodje

        ' wher2 is an optional SQL fragment that is appended after the fixed filters of a query.
        Dim wher2 As String
        wher2 = ""
        Try
            ' A date_s upper bound is added only when the TextBox1 text, passed through tabdil, is
            ' accepted by IsDate. The untransformed TextBox1 text, not the tabdil result, is what
            ' goes into the condition. Any exception during this check leaves wher2 empty.
            If IsDate(tabdil(TextBox1.Text.Trim)) = True Then
                wher2 = " and date_s<='" & TextBox1.Text.Trim & "' "
            End If
        Catch ex As Exception

        End Try


        ' Holds one DataTable per aggregate query. The numbers follow the query, not the report
        ' parameter: for example, dt11 feeds mab20 and dt27 feeds mab26.
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        Dim dt4 As New DataTable
        Dim dt5 As New DataTable
        Dim dt6 As New DataTable
        Dim dt7 As New DataTable
        Dim dt8 As New DataTable
        Dim dt9 As New DataTable

        Dim dt11 As New DataTable
        Dim dt12 As New DataTable
        Dim dt13 As New DataTable
        Dim dt14 As New DataTable
        Dim dt15 As New DataTable
        Dim dt16 As New DataTable



        Dim dt18 As New DataTable
        Dim dt19 As New DataTable
        Dim dt20 As New DataTable

        Dim dt21 As New DataTable


        Dim dt26 As New DataTable
        Dim dt27 As New DataTable
        Dim dt28 As New DataTable
        Dim dt29 As New DataTable
        Dim dt30 As New DataTable
        Dim dt31 As New DataTable
        Dim dt32 As New DataTable
        Dim dt33 As New DataTable
        Dim dt34 As New DataTable

        Dim dt35 As New DataTable
        Dim dt36 As New DataTable



        Dim dt39 As New DataTable
        Dim dt40 As New DataTable
        Dim dt41 As New DataTable
        Dim dt42 As New DataTable
        Dim dt43 As New DataTable
        Dim dt44 As New DataTable
        Dim dt45 As New DataTable
        Dim dt46 As New DataTable
        Dim dt47 As New DataTable
        Dim dt48 As New DataTable
        ' The condition is always True, so the block always runs; it only groups the aggregate
        ' queries.
        If True Then


            ' Group 7 ledger sums are taken as mab_bas minus mab_bad per line, so a line with
            ' mab_bas 500 and mab_bad 200 adds 300. Every ledger query skips documents whose noe
            ' is 1 or 2. It keeps date_s inside min_date..max_date inclusive and restricts sanad1
            ' to set_data's fiscal year and its five organisation codes. The code_g>0 test adds
            ' nothing once code_g='7' holds.
            dt1 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where  noe<>'1' and noe<>'2' and  code_g>0 and  code_g='7' and  code_k='1' and  code_m='1'  and   sanad1.salmali='" & set_data.id_salmali & "' and (date_s >='" & min_date & "' and date_s <='" & max_date & "') and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

            ' The query text is the same as dt1 except for the code_m literal, and the same holds
            ' through dt6. A change to the shared filters has to be repeated in every one of these
            ' strings to keep the cells consistent.
            dt2 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where  noe<>'1' and noe<>'2' and  code_g>0 and  code_g='7' and  code_k='1' and  code_m='2'  and   sanad1.salmali='" & set_data.id_salmali & "' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            dt3 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='3'  and   sanad1.salmali='" & set_data.id_salmali & "' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            dt4 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='4'  and   sanad1.salmali='" & set_data.id_salmali & "' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            ' dt5 and dt6 close the code_k 1 split. dt6 later has daramade_amal_tahsil_ghabli
            ' added before it becomes mab16.
            dt5 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='5'  and   sanad1.salmali='" & set_data.id_salmali & "' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            dt6 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  code_m='6'  and   sanad1.salmali='" & set_data.id_salmali & "' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            dt7 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='1' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and  sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ' Drops the code_m filter to total whole subgroups: dt8 takes all of code_k 2 and dt9
            ' all of code_k 3.
            dt8 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='2' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and  sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            dt9 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  code_k='3' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and  sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            ' Drops the code_k filter as well, so dt11 totals all of group 7. That includes the
            ' code_k 1, 2 and 3 lines and any other code_k present.
            dt11 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g>0 and  code_g='7' and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            ' Group 8 sums reverse the sign to mab_bad minus mab_bas, so a line with mab_bad 500
            ' and mab_bas 200 adds 300 here. dt12 to dt16 take code_k 1 with code_m 1 to 5, under
            ' the same noe, date and organisation filters as group 7.
            dt12 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='1' and  code_m='1'  and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            dt13 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='1' and  code_m='2'  and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)


            dt14 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='1' and  code_m='3'   and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            dt15 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='1' and  code_m='4'  and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

            dt16 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='1' and  code_m='5'  and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ' The names jump from dt16 to dt18 while code_m stays continuous: dt16 is code_m 5,
            ' dt18 is code_m 6 and dt19 is code_m 7.
            dt18 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='1' and  code_m='6'  and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            dt19 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='1' and  code_m='7'  and  (date_s >='" & min_date & "' and date_s <='" & max_date & "')   and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ' dt20 and dt21 total group 8 code_k 2 and code_k 3 with no code_m split, like dt8 and
            ' dt9 for group 7.
            dt20 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='2'  and     (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and  sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            dt21 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8' and  code_k='3'  and     (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and  sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ' dt26 totals every group 8 line in the range. That includes lines with no
            ' zirgroh_vabaste match, which the view-based ranking below cannot see.
            dt26 = objDbfunctions.FunQry("select sum(mab_bad-mab_bas)  FROM            sanad2show INNER JOIN   sanad1 ON sanad2show.salmali = sanad1.salmali AND sanad2show.code_s = sanad1.code_s AND sanad2show.code_dy = sanad1.code_dy AND sanad2show.code_da = sanad1.code_da  where   noe<>'1' and noe<>'2' and code_g='8'  and     (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and   sanad1.salmali='" & set_data.id_salmali & "' and   sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)

                Dim boje_mab_m, mab_moavab_m As String

                boje_mab_m = ""
                ' These are reusable SELECT fragments, each yielding one summed column. boje_mab_m
                ' is used for budje_pishnahadi_daramad and mab_moavab_m for
                ' budje_pishnahadi_hazinejari.
                boje_mab_m = "sum(mab_boje_m ) as mab_boje_m "
                mab_moavab_m = ""
                mab_moavab_m = " sum(mab_mosavab  ) as mab_mosavab "


                ' Clearing wher2 here means the budget queries below append nothing after their
                ' fixed filters. They cover the whole fiscal year whatever TextBox1 holds.
                wher2 = ""

                ' Budget side for group 7: dt27 to dt32 sum mab_boje_m for code_k 1 with code_m 1
                ' to 6, mirroring dt1 to dt6. Budget queries have no date_s or noe filter, only
                ' the fiscal year and the organisation codes.
                dt27 = objDbfunctions.FunQry("select " & boje_mab_m & "  from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt28 = objDbfunctions.FunQry("select  " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='2'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt29 = objDbfunctions.FunQry("select  " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='3'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt30 = objDbfunctions.FunQry("select  " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='4'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt31 = objDbfunctions.FunQry("select " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='5'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt32 = objDbfunctions.FunQry("select  " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and  code_m='6'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                ' dt33 drops code_m, giving all of code_k 1. It has no parameter of its own and is
                ' read only as part of the mab35 total.
                dt33 = objDbfunctions.FunQry("select  " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='1' and    salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                ' dt34 and dt35 take the code_k 2 and code_k 3 budget totals, mirroring dt8 and
                ' dt9 on the ledger side.
                dt34 = objDbfunctions.FunQry("select  " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='2' and    salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt35 = objDbfunctions.FunQry("select  " & boje_mab_m & "   from budje_pishnahadi_daramad where   code_g='7' and  code_k='3' and    salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                ' dt36 is the whole group 7 budget. Below, it only decides whether mab35 is
                ' computed; its own value is not read.
                dt36 = objDbfunctions.FunQry("select  " & boje_mab_m & "    from budje_pishnahadi_daramad where   code_g='7' and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)



                ' Budget side for group 8 from budje_pishnahadi_hazinejari, summing mab_mosavab.
                ' dt39 to dt45 cover code_k 1 with code_m 1 to 7, dt46 and dt47 cover code_k 2 and
                ' 3, and dt48 covers all of group 8.
                dt39 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='1' and  code_m='1'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt40 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='1' and  code_m='2'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt41 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='1' and  code_m='3'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt42 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='1' and  code_m='4'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt43 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='1' and  code_m='5'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt44 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='1' and  code_m='6'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt45 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='1' and  code_m='7'   and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt46 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='2'   and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt47 = objDbfunctions.FunQry("select " & mab_moavab_m & "    from budje_pishnahadi_hazinejari where   code_g='8' and  code_k='3'  and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)
                dt48 = objDbfunctions.FunQry("select " & mab_moavab_m & "      from budje_pishnahadi_hazinejari where   code_g='8' and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & wher2 & "", DataType.DataTable)

        End If

                ' Stays 0 for the whole method, so adding it to mab16 and mab20 leaves those
                ' values as the rounded sums.
                Dim daramade_amal_tahsil_ghabli As Decimal
                'view dar maghale in/out
                daramade_amal_tahsil_ghabli = 0

                Dim mab111 As New DataTable

                ' A SUM with no GROUP BY returns one row even when nothing matches, holding NULL.
                ' DBNull.ToString gives an empty string and Val of that is 0, so an empty period
                ' still reaches this branch and sets 0. Math.Round on Val's Double rounds halves
                ' to even: 1234.5 becomes 1234 and 1235.5 becomes 1236.
                If dt1.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab11", Math.Round(Val(dt1.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab11", 0)
                End If

                If dt2.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab12", Math.Round(Val(dt2.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab12", 0)
                End If
                ''''amansuzi
                If dt3.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab13", Math.Round(Val(dt3.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab13", 0)
                End If


                If dt4.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab14", Math.Round(Val(dt4.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab14", 0)
                End If


                If dt5.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab15", Math.Round(Val(dt5.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab15", 0)
                End If


                ' mab16 is the code_m 6 figure. In this branch daramade_amal_tahsil_ghabli is
                ' added after rounding, so mab16 is rounded dt6 plus 0.
                If dt6.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab16", Math.Round(Val(dt6.Rows(0).Item(0).ToString)) + daramade_amal_tahsil_ghabli)
                Else
                    rpt1.SetParameterValue("mab16", 0)
                End If



                ' dt8, the code_k 2 total, fills mab18. dt9, the code_k 3 total, fills mab19 just
                ' below.
                If dt8.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab18", Math.Round(Val(dt8.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab18", 0)
                End If


                If dt9.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab19", Math.Round(Val(dt9.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab19", 0)
                End If



                ' mab20 is the whole group 7 ledger total. It is taken from dt11's own query, not
                ' added up from the smaller cells, so it also counts any code_k outside 1 to 3.
                If dt11.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab20", Math.Round(Val(dt11.Rows(0).Item(0).ToString)) + daramade_amal_tahsil_ghabli)
                Else
                    rpt1.SetParameterValue("mab20", 0)
                End If



                If dt27.Rows.Count > 0 Then
                    ' Dividing by 1 leaves the value unchanged, so the budget cells are only
                    ' rounded. dt27 to dt32 fill mab26 to mab31, each parameter one number below
                    ' its table.
                    rpt1.SetParameterValue("mab26", Math.Round(Val(dt27.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab26", 0)

                End If


                If dt28.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab27", Math.Round(Val(dt28.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab27", 0)

                End If


                If dt29.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab28", Math.Round(Val(dt29.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab28", 0)

                End If
                If dt30.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab29", Math.Round(Val(dt30.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab29", 0)

                End If

                If dt31.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab30", Math.Round(Val(dt31.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab30", 0)

                End If

                If dt32.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab31", Math.Round(Val(dt32.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab31", 0)

                End If


                ' dt34 fills mab33 and dt35 fills mab34, so the code_k 2 and code_k 3 budget cells
                ' sit one number apart, like their DataTables.
                If dt34.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab33", Math.Round(Val(dt34.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab33", 0)

                End If


                If dt35.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab34", Math.Round(Val(dt35.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab34", 0)

                End If

                ' The gate tests dt36, but the value is the sum of dt33, dt34 and dt35, each
                ' rounded before adding. For example, 1200.4, 300.6 and 0 give 1200 + 301 + 0 =
                ' 1501, where rounding the raw sum 1501.0 would give the same here but can differ
                ' by one per term in other cases.
                If dt36.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab35", Math.Round(Val(dt33.Rows(0).Item(0).ToString) / 1) + Math.Round(Val(dt34.Rows(0).Item(0).ToString) / 1) + Math.Round(Val(dt35.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab35", 0)
                End If

                ' Group 8 ledger figures go to the low-numbered parameters. dt12 to dt16 fill mab1
                ' to mab5, and dt18 and dt19 fill mab6 and mab7.
                If dt12.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab1", Math.Round(Val(dt12.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab1", 0)
                End If


                If dt13.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab2", Math.Round(Val(dt13.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab2", 0)
                End If


                If dt14.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab3", Math.Round(Val(dt14.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab3", 0)

                End If


                If dt15.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab4", Math.Round(Val(dt15.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab4", 0)
                End If


                If dt16.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab5", Math.Round(Val(dt16.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab5", 0)
                End If


                If dt18.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab6", Math.Round(Val(dt18.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab6", 0)
                End If


                If dt19.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab7", Math.Round(Val(dt19.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab7", 0)
                End If


                ' dt20 (code_k 2) fills mab8 and dt21 (code_k 3) fills mab9.
                If dt20.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab8", Math.Round(Val(dt20.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab8", 0)
                End If


                If dt21.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab9", Math.Round(Val(dt21.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab9", 0)
                End If


                ' mab10 is the whole group 8 ledger total from dt26, counted with the reversed
                ' sign described at dt12.
                If dt26.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab10", Math.Round(Val(dt26.Rows(0).Item(0).ToString)))
                Else
                    rpt1.SetParameterValue("mab10", 0)
                End If

                '''''''''''''''''''''moavabe 8
                If dt39.Rows.Count > 0 Then
                    ' Group 8 budget cells keep their numbers, dt39 filling mab39 through dt48
                    ' filling mab48. As with the other budget cells, the division by 1 changes
                    ' nothing.
                    rpt1.SetParameterValue("mab39", Math.Round(Val(dt39.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab39", 0)
                End If


                If dt40.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab40", Math.Round(Val(dt40.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab40", 0)

                End If

                If dt41.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab41", Math.Round(Val(dt41.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab41", 0)

                End If


                If dt42.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab42", Math.Round(Val(dt42.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab42", 0)

                End If


                If dt43.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab43", Math.Round(Val(dt43.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab43", 0)

                End If

                If dt44.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab44", Math.Round(Val(dt44.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab44", 0)

                End If


                If dt45.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab45", Math.Round(Val(dt45.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab45", 0)

                End If


                If dt46.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab46", Math.Round(Val(dt46.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab46", 0)

                End If


                If dt47.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab47", Math.Round(Val(dt47.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab47", 0)

                End If


                If dt48.Rows.Count > 0 Then
                    rpt1.SetParameterValue("mab48", Math.Round(Val(dt48.Rows(0).Item(0).ToString) / 1))
                Else
                    rpt1.SetParameterValue("mab48", 0)

                End If

            ''''''''' tozih shahrdari

            Dim jam_dd As String
            ' jam_dd starts as "1", so jamiat is 1 when shercat returns no row. Otherwise the
            ' trimmed sh_sabt of the first row is used.
            jam_dd = "1"

            Dim pat As New DataTable
            ' Uses FunQry_sys rather than FunQry, and only the first row of shercat is read,
            ' whatever its order.
            pat = objDbfunctions.FunQry_sys(" select sh_sabt from shercat  ", DataType.DataTable)
            If pat.Rows.Count > 0 Then

                jam_dd = pat.Rows(0).Item(0).ToString.Trim
            End If

            ' Val reads only leading numeric characters: "12500 x" gives 12500, and text with no
            ' leading number gives 0.
            rpt1.SetParameterValue("jamiat", Val(jam_dd))

            'pm1
            Try
                ' Each moa_p stays empty. A ranking slot beyond the rows returned therefore gets
                ' an empty name alongside amount 0.
                Dim moa_p1, moa_p2, moa_p3, moa_p4, moa_p5, moa_p6, moa_p7, moa_p8, moa_p9, moa_p10, moa_p11, moa_p12 As String

                moa_p1 = ""
                moa_p2 = ""
                moa_p3 = ""
                moa_p4 = ""
                moa_p5 = ""
                moa_p6 = ""
                moa_p7 = ""
                moa_p8 = ""
                moa_p9 = ""
                moa_p10 = ""
                moa_p11 = ""
                moa_p12 = ""


                ' Any exception inside this Try is discarded and the method continues. That
                ' includes a failure of the ranking query or of the view it reads, and any pm or p
                ' parameter not yet assigned stays unset.
                Dim dtmoa As New DataTable

                ' Ranks group 8 spending outside code_k 1 by code_boje and name_m, largest total
                ' first, over the same date range and noe filter as the ledger sums. It reads
                ' Amar_project, so it relies on the ALTER VIEW at the top having run. Lines
                ' without a zirgroh_vabaste match are absent from the view and never appear here.
                ' Equal totals have no defined order between them.
                dtmoa = objDbfunctions.FunQry("select  sum(mab_bad-mab_bas)as mab,name_m,code_boje from Amar_project where   noe<>'1'  and     (date_s >='" & min_date & "' and date_s <='" & max_date & "')  and noe<>'2' and code_g='8'  and code_k<>'1' and  salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  group by code_boje,name_m order by mab desc ", DataType.DataTable)


                ' Row i (counting from 0) fills pm(i+1) with its rounded amount from column 0 and
                ' p(i+1) with its name_m from column 1. For example, a third row of 45000.5 under
                ' some name sets pm3 to 45000 and p3 to that trimmed name.
                If dtmoa.Rows.Count > 0 Then
                    rpt1.SetParameterValue("pm1", Math.Round(Val(dtmoa.Rows(0).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p1", Trim(dtmoa.Rows(0).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm1", 0)
                    rpt1.SetParameterValue("p1", moa_p1)


                End If

                ' Each slot checks Rows.Count against its own index, so with 5 rows pm1 to pm5 get
                ' values and pm6 to pm12 get 0 with empty names.
                If dtmoa.Rows.Count > 1 Then
                    rpt1.SetParameterValue("pm2", Math.Round(Val(dtmoa.Rows(1).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p2", Trim(dtmoa.Rows(1).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm2", 0)
                    rpt1.SetParameterValue("p2", moa_p2)


                End If

                If dtmoa.Rows.Count > 2 Then
                    rpt1.SetParameterValue("pm3", Math.Round(Val(dtmoa.Rows(2).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p3", Trim(dtmoa.Rows(2).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm3", 0)
                    rpt1.SetParameterValue("p3", moa_p3)


                End If

                If dtmoa.Rows.Count > 3 Then
                    rpt1.SetParameterValue("pm4", Math.Round(Val(dtmoa.Rows(3).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p4", Trim(dtmoa.Rows(3).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm4", 0)
                    rpt1.SetParameterValue("p4", moa_p4)


                End If


                If dtmoa.Rows.Count > 4 Then
                    rpt1.SetParameterValue("pm5", Math.Round(Val(dtmoa.Rows(4).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p5", Trim(dtmoa.Rows(4).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm5", 0)
                    rpt1.SetParameterValue("p5", moa_p5)


                End If

                If dtmoa.Rows.Count > 5 Then
                    rpt1.SetParameterValue("pm6", Math.Round(Val(dtmoa.Rows(5).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p6", Trim(dtmoa.Rows(5).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm6", 0)
                    rpt1.SetParameterValue("p6", moa_p6)


                End If

                If dtmoa.Rows.Count > 6 Then
                    rpt1.SetParameterValue("pm7", Math.Round(Val(dtmoa.Rows(6).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p7", Trim(dtmoa.Rows(6).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm7", 0)
                    rpt1.SetParameterValue("p7", moa_p7)


                End If
                If dtmoa.Rows.Count > 7 Then
                    rpt1.SetParameterValue("pm8", Math.Round(Val(dtmoa.Rows(7).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p8", Trim(dtmoa.Rows(7).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm8", 0)
                    rpt1.SetParameterValue("p8", moa_p8)


                End If


                If dtmoa.Rows.Count > 8 Then
                    rpt1.SetParameterValue("pm9", Math.Round(Val(dtmoa.Rows(8).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p9", Trim(dtmoa.Rows(8).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm9", 0)
                    rpt1.SetParameterValue("p9", moa_p9)


                End If

                If dtmoa.Rows.Count > 9 Then
                    rpt1.SetParameterValue("pm10", Math.Round(Val(dtmoa.Rows(9).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p10", Trim(dtmoa.Rows(9).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm10", 0)
                    rpt1.SetParameterValue("p10", moa_p10)


                End If

                If dtmoa.Rows.Count > 10 Then
                    rpt1.SetParameterValue("pm11", Math.Round(Val(dtmoa.Rows(10).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p11", Trim(dtmoa.Rows(10).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("pm11", 0)
                    rpt1.SetParameterValue("p11", moa_p11)


                End If

                ' The twelfth slot is the last; rows past index 11 are not shown anywhere on the
                ' report.
                If dtmoa.Rows.Count > 11 Then
                    rpt1.SetParameterValue("pm12", Math.Round(Val(dtmoa.Rows(11).Item(0).ToString) / 1))
                    rpt1.SetParameterValue("p12", Trim(dtmoa.Rows(11).Item(1).ToString))

                Else
                    rpt1.SetParameterValue("p12", moa_p12)

                    rpt1.SetParameterValue("pm12", 0)

                End If
            Catch ex As Exception

            End Try

            'masaref
            Dim fa_1 As New DataTable
            If True Then


                fa_1 = objDbfunctions.FunQry(" select 0 as  aa ,sum(MabMs  )  from  budje_masaref   where Id>3 and Id<7 and   salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

            End If

            If fa_1.Rows.Count > 0 Then


            End If
            Dim dtt1 As New DataTable
            dtt1 = objDbfunctions.FunQry("select  0 as MabP,  0 as MabMs ,  0 as MabMtP , 0 as MabMt ,  sum(MabPM) as MabPM, 0 as MabMsM , 0 as MabMtPM ,  0 as MabMtM   from  budje_masaref  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and Id >'20'  ", DataType.DataTable)


            'eitibari

            Dim dt_mas_it As New DataTable
            date_s()


            Dim dt_sanad As DataTable
            ' Reads the start and end of the fiscal year from sal_mali by code and the
            ' organisation codes. If no row matches, Rows(0) below throws and the outer Catch
            ' shows the message instead of the report.
            dt_sanad = objDbfunctions.FunQry("SELECT shoro,payan FROM sal_mali where code='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

            ' chap_samat is True only for the duration of seting(rpt1). Code that checks it during
            ' that call sees True, and it reads False again once the call returns normally.
            chap_samat = True
            seting(rpt1)
            chap_samat = False
            ' tarikh is the first column of the sal_mali row, shoro, trimmed of surrounding
            ' spaces.
            Dim tarikh As String = Trim(dt_sanad.Rows(0).Item(0).ToString)

            ' The printed range uses the same min_date and max_date that bound every ledger sum.
            ' The budget figures beside them are not limited by these dates.
            rpt1.SetParameterValue("date_s_min", min_date)
            rpt1.SetParameterValue("date_s_max", max_date)

            rpt1.SetParameterValue("DateDarGozaresh", False)
            ' sal is the first four characters of shoro with trailing spaces removed. Mid counts
            ' from 1, so text that starts with a four-digit year yields just that year.
            rpt1.SetParameterValue("sal", RTrim(Mid(tarikh, 1, 4)))
            rpt1.SetParameterValue("tarikh", set_data.date_roze)
            rpt1.SetParameterValue("tarikh", set_data.date_roze)


            ' The heading name and ArgaBe come straight from shared state, so their values are
            ' whatever other code left there before this call.
            rpt1.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            rpt1.SetParameterValue("ArgaBe", ArgaBe)
            ' The report goes to Form_gozaresh's viewer. ShowDialog blocks until the viewer is
            ' closed, so print_asli1 returns only after that.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt1
            Form_gozaresh.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
