' Fills the form's summary text boxes with revenue and expense totals for the unit and year held
' in set_data, then derives balances from them. set_jammablag first deletes rows whose code_g is 0
' from three budget tables. It then runs one of four query blocks, chosen by noe_form, that sum a
' matching family of amount columns from budje_pishnahadi_daramad, budje_pishnahadi_hazinejari and
' budje_masaref. Percentage splits of the budje_masaref amounts are added to the code_k=1 and
' code_k<>1 expense sums. The closing arithmetic reads back TextBoxX3, X6, X7 and X10, so those
' must be filled first. Option Compare Text makes the noe_form comparisons case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.Ribbon
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Janus.Data
Imports Janus.Windows.GridEX
Imports Janus.Windows.Common
Imports Newtonsoft
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits Form

    ''' <summary>
    ''' Runs in three phases: a cleanup of code_g=0 rows, a mode-specific block that fills
    ''' TextBoxX3, X4, X6, X7 and X10 from the database, and shared arithmetic that fills X1, X2,
    ''' X5, X8 and X9. The four mode checks are separate If blocks, not ElseIf. If noe_form matches
    ''' none of them, the boxes keep their earlier contents and the closing lines recompute from
    ''' those.
    ''' </summary>
    Private Sub set_jammablag()

        ' These deletes have no code_a, code_sh, code_b, code_da, code_dy or salmali filter, so
        ' they clear code_g=0 rows for every unit and year in the three tables. Because they run
        ' before any sum, the later queries that omit a code_g condition still see only rows with
        ' a nonzero code_g.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari " + _
                             " where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad " + _
                             " where code_g=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin " + _
                             " where code_g=0", ClsFunction.DataType.DataTable)

        ' dt is reused for every single-value query, and each result is read before the next
        ' assignment replaces it. In the Mosavab, Motamem and Motamem_p blocks, the code_k=1
        ' result stays in dt while the budje_masaref query runs into a separate table, and it is
        ' read afterwards.
        Dim dt As New DataTable
        Dim pi_m As Double
        ' dt_md_t and dt_mt_t hold the budje_masaref split row in different modes. pi_mt and pi_m
        ' carry the two split values used only in the Budget_Motamem_p block.
        Dim dt_md_t As DataTable, dt_mt_t As DataTable, pi_mt As Double



        ' Budget_Pishnahadi is the only mode whose daramad and code_k<>1 hazinejari queries also
        ' require code_g>0. The other modes rely on the earlier delete for that condition.
        If Me.noe_form = "Budget_Pishnahadi" Then

            ' Total of mab_boje_p for the selected unit and year. Filter values are concatenated
            ' straight into the SQL text, and salmali is compared as a number here through Val.
            dt = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and " _
                       + " code_a='" + set_data.code_a + _
            "'  and code_sh='" + set_data.code_sh + _
             "' and code_b='" + set_data.code_b + _
             "' and code_da='" + set_data.code_da + _
             "' and code_dy='" + set_data.code_dy + "' and " + _
                                         "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            ' An aggregate without GROUP BY returns one row even when nothing matches, with its
            ' sum NULL. If that cell holds DBNull, ToString gives an empty string and Val turns it
            ' into 0, so the box shows 0 and the empty-string branch is reached only when no row
            ' comes back at all.
            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If
            dt_mt_t = New DataTable
            'گرفتن دریافتی های مصرفی تفضیلی

            Dim mpy_d As Double, mdy_d As Double
            ' Zeroing these means a missing split row adds nothing to the expense totals below.
            mpy_d = 0 : mdy_d = 0

            ' Each amount column is split by its own percentage into an "h" share,
            ' amount*percent/100, and a "d" share, amount*(100-percent)/100, with each sum rounded
            ' to whole units. For example, MabP=1000 and darsadp=30 give MabPh=300 and MabPd=700.
            ' Rows qualify when Id is 4, 5, 6 or -2. Salmali is matched as a quoted string here,
            ' unlike in the other tables.
            dt_mt_t = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh " + _
                                                        ",round(sum(MabMs*darsadmd)/100,0) as MabMsh " + _
                                                         ",round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh" + _
                                                          ",round(sum(MabMt*darsadmt)/100,0) as MabMth" + _
                                                        ",  round(sum(MabP*(100-darsadp))/100,0) as MabPd " + _
                                                        ",round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd " + _
                                                         ",round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd" + _
                                                          ",round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " + _
                                                         "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and  " + _
                                                         " salmali='" + set_data.id_salmali.ToString + "' and  " + _
                                                         " code_a='" + set_data.code_a + _
                                                         "'  and code_sh='" + set_data.code_sh + _
                                                          "' and code_b='" + set_data.code_b + _
                                                          "' and code_da='" + set_data.code_da + _
                                                          "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            ' This mode uses only the MabP pair. The other modes pick MabMs, MabMt or MabMtP from
            ' the same eight columns.
            If dt_mt_t.Rows.Count > 0 Then
                mpy_d = Val(dt_mt_t.Rows(0).Item("MabPh").ToString)
                mdy_d = Val(dt_mt_t.Rows(0).Item("MabPd").ToString)

            End If


            ' Sum of mab_pishnadi for code_k=1 rows, with no code_g condition. The MabP "h" share
            ' is added to it when TextBoxX7 is filled.
            dt = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari " _
                               + " where    code_k=1 and " + _
                                            " code_a='" + set_data.code_a + _
                                                "'  and code_sh='" + set_data.code_sh + _
                                                 "' and code_b='" + set_data.code_b + _
                                                 "' and code_da='" + set_data.code_da + _
                                                 "' and code_dy='" + set_data.code_dy + "' and " + _
                                                             "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            ' For example, a code_k=1 sum of 5000 and mpy_d=300 give TextBoxX7=5300. The Else
            ' branch still shows the split share alone.
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0)(0).ToString) + mpy_d
            Else
                TextBoxX7.Text = mpy_d
            End If

            ' Weights each revenue row by its sahm_jari percentage before summing. Mab_boje_p=2000
            ' with sahm_jari=40 contributes 800, and the total is rounded to whole units.
            ' TextBoxX6 is the revenue portion that the closing lines set against TextBoxX7 and
            ' TextBoxX3.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and " _
                         + " code_a='" + set_data.code_a + _
          "'  and code_sh='" + set_data.code_sh + _
           "' and code_b='" + set_data.code_b + _
           "' and code_da='" + set_data.code_da + _
           "' and code_dy='" + set_data.code_dy + "' and " + _
                                       "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)


            ' Same null handling as TextBoxX3: a DBNull sum shows as 0.
            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If

            ' Expense rows outside code_k=1 get the "d" share of MabP added. The same figure goes
            ' to both TextBoxX10 and TextBoxX4, and only TextBoxX10 takes part in the later
            ' arithmetic.
            dt = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_k<>1" + _
                                        " and  code_g>0 and  code_a='" + set_data.code_a + _
                                                        "'  and code_sh='" + set_data.code_sh + _
                                                       "' and code_b='" + set_data.code_b + _
                                                       "' and code_da='" + set_data.code_da + _
                                                       "' and code_dy='" + set_data.code_dy + "' and " + _
                                                                   "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)


            ' For example, a sum of 4000 and mdy_d=700 put 4700 in both boxes.
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0)(0).ToString) + mdy_d
                TextBoxX4.Text = Val(dt.Rows(0)(0).ToString) + mdy_d

            Else
                TextBoxX10.Text = mdy_d
                TextBoxX4.Text = mdy_d

            End If
        End If

        ' Same structure as the Budget_Pishnahadi block, using the _m columns (mab_boje_m,
        ' mab_mosavab, sahm_jari_m) and the MabMs split. None of its queries test code_g.
        If Me.noe_form = "Budget_Mosavab" Then

            ' Total of mab_boje_m for the unit and year, shown in TextBoxX3.
            dt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where code_a='" + set_data.code_a + _
                             "'  and code_sh='" + set_data.code_sh + _
              "' and code_b='" + set_data.code_b + _
              "' and code_da='" + set_data.code_da + _
              "' and code_dy='" + set_data.code_dy + "' and " + _
                                          "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)


            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If

            ' Sum of mab_mosavab for code_k=1. The result stays in dt until it is read after the
            ' split query below.
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k=1 and " + _
                                       "code_a='" + set_data.code_a + _
                                       "'  and code_sh='" + set_data.code_sh + _
                                        "' and code_b='" + set_data.code_b + _
                                        "' and code_da='" + set_data.code_da + _
                                        "' and code_dy='" + set_data.code_dy + "' and " + _
                                                    "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            dt_md_t = New DataTable
            'گرفتن دریافتی های مصرفی تفضیلی

            Dim md_m As Double, mp_m As Double
            ' Despite its name, md_m receives the MabMs "h" share (MabMsh), which is added to the
            ' code_k=1 total. mp_m receives the "d" share, which is added to the code_k<>1 total.
            md_m = 0 : mp_m = 0
            ' Same split query as in the other modes; this block reads only the two MabMs columns
            ' from it.
            dt_md_t = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh " + _
                                                               ",round(sum(MabMs*darsadmd)/100,0) as MabMsh " + _
                                                                ",round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh" + _
                                                                 ",round(sum(MabMt*darsadmt)/100,0) as MabMth" + _
                                                               ",  round(sum(MabP*(100-darsadp))/100,0) as MabPd " + _
                                                               ",round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd " + _
                                                                ",round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd" + _
                                                                 ",round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " + _
                                                                "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and  " + _
                                                                " salmali='" + set_data.id_salmali.ToString + "' and  " + _
                                                                " code_a='" + set_data.code_a + _
                                                                "'  and code_sh='" + set_data.code_sh + _
                                                                 "' and code_b='" + set_data.code_b + _
                                                                 "' and code_da='" + set_data.code_da + _
                                                                 "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            ' With no row returned, both shares stay 0 from the initialisation above.
            If dt_md_t.Rows.Count > 0 Then
                md_m = Val(dt_md_t.Rows(0).Item("MabMsh").ToString)
                mp_m = Val(dt_md_t.Rows(0).Item("MabMsd").ToString)

            End If


            ' dt still holds the code_k=1 mab_mosavab sum here, because the split result went into
            ' dt_md_t.
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0)(0).ToString) + md_m
            Else
                TextBoxX7.Text = md_m
            End If

            ' Revenue weighted by sahm_jari_m, rounded to whole units, giving TextBoxX6 for this
            ' mode.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad where code_a='" + set_data.code_a + _
              "'  and code_sh='" + set_data.code_sh + _
               "' and code_b='" + set_data.code_b + _
               "' and code_da='" + set_data.code_da + _
               "' and code_dy='" + set_data.code_dy + "' and " + _
                                           "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)


            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If

            ' Approved expenses outside code_k=1; the MabMs "d" share is added before the total is
            ' written to TextBoxX10 and TextBoxX4.
            dt = objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_k<>1 and " + _
                                       "code_a='" + set_data.code_a + _
                                       "'  and code_sh='" + set_data.code_sh + _
                                        "' and code_b='" + set_data.code_b + _
                                        "' and code_da='" + set_data.code_da + _
                                        "' and code_dy='" + set_data.code_dy + "' and " + _
                                                    "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            ' For example, a sum of 3000 and mp_m=250 put 3250 in both boxes.
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0)(0).ToString) + mp_m
                TextBoxX4.Text = Val(dt.Rows(0)(0).ToString) + mp_m
            Else
                TextBoxX10.Text = mp_m
                TextBoxX4.Text = mp_m
            End If

        End If

        ' Uses the motamem columns (mab_boje_motamem, mab_motamem, sahm_jarie_motamem) and the
        ' MabMt split pair.
        If Me.noe_form = "Budget_Motamem" Then

            ' Total of mab_boje_motamem for the unit and year, shown in TextBoxX3.
            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" + set_data.code_a + _
                              "'  and code_sh='" + set_data.code_sh + _
               "' and code_b='" + set_data.code_b + _
               "' and code_da='" + set_data.code_da + _
               "' and code_dy='" + set_data.code_dy + "' and " + _
                                           "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX3.Text = ""
            End If

            ' Sum of mab_motamem for code_k=1, held in dt until the MabMt "h" share is added
            ' below.
            dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k=1 and " + _
                                       "code_a='" + set_data.code_a + _
                                       "'  and code_sh='" + set_data.code_sh + _
                                        "' and code_b='" + set_data.code_b + _
                                        "' and code_da='" + set_data.code_da + _
                                        "' and code_dy='" + set_data.code_dy + "' and " + _
                                                    "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            dt_md_t = New DataTable
            'گرفتن دریافتی های مصرفی تفضیلی
            dt_md_t = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh " + _
                                                           ",round(sum(MabMs*darsadmd)/100,0) as MabMsh " + _
                                                            ",round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh" + _
                                                             ",round(sum(MabMt*darsadmt)/100,0) as MabMth" + _
                                                           ",  round(sum(MabP*(100-darsadp))/100,0) as MabPd " + _
                                                           ",round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd " + _
                                                            ",round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd" + _
                                                             ",round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " + _
                                                            "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and  " + _
                                                            " salmali='" + set_data.id_salmali.ToString + "' and  " + _
                                                            " code_a='" + set_data.code_a + _
                                                            "'  and code_sh='" + set_data.code_sh + _
                                                             "' and code_b='" + set_data.code_b + _
                                                             "' and code_da='" + set_data.code_da + _
                                                             "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            ' mo_h takes MabMth and goes into TextBoxX7. mo_d takes MabMtd and goes into
            ' TextBoxX10 and TextBoxX4.
            Dim mo_h As Double, mo_d As Double
            mo_h = 0 : mo_d = 0

            ' Only the result of this query is read into mo_h and mo_d.
            dt_md_t = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh " + _
                                                           ",round(sum(MabMs*darsadmd)/100,0) as MabMsh " + _
                                                            ",round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh" + _
                                                             ",round(sum(MabMt*darsadmt)/100,0) as MabMth" + _
                                                           ",  round(sum(MabP*(100-darsadp))/100,0) as MabPd " + _
                                                           ",round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd " + _
                                                            ",round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd" + _
                                                             ",round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " + _
                                                            "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and  " + _
                                                            " salmali='" + set_data.id_salmali.ToString + "' and  " + _
                                                            " code_a='" + set_data.code_a + _
                                                            "'  and code_sh='" + set_data.code_sh + _
                                                             "' and code_b='" + set_data.code_b + _
                                                             "' and code_da='" + set_data.code_da + _
                                                             "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            ' Both shares stay 0 if no row comes back.
            If dt_md_t.Rows.Count > 0 Then
                mo_h = Val(dt_md_t.Rows(0).Item("MabMth").ToString)
                mo_d = Val(dt_md_t.Rows(0).Item("MabMtd").ToString)

            End If


            ' dt still holds the code_k=1 mab_motamem sum, because both split queries wrote to
            ' dt_md_t.
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0)(0).ToString) + mo_h
            Else
                TextBoxX7.Text = mo_h
            End If

            ' Revenue weighted by sahm_jarie_motamem and rounded. The column is spelled
            ' sahm_jarie_motamem here, not sahm_jari, and the SQL text must keep that spelling.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem*sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" + set_data.code_a + _
              "'  and code_sh='" + set_data.code_sh + _
               "' and code_b='" + set_data.code_b + _
               "' and code_da='" + set_data.code_da + _
               "' and code_dy='" + set_data.code_dy + "' and " + _
                                    "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)


            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX6.Text = ""
            End If

            ' Expenses outside code_k=1, with the MabMt "d" share added afterwards.
            dt = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_k<>1 and " + _
                                       "code_a='" + set_data.code_a + _
                                       "'  and code_sh='" + set_data.code_sh + _
                                        "' and code_b='" + set_data.code_b + _
                                        "' and code_da='" + set_data.code_da + _
                                        "' and code_dy='" + set_data.code_dy + "' and " + _
                                                    "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            ' The same value is written to both boxes, as in the other modes.
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0)(0).ToString) + mo_d
                TextBoxX4.Text = Val(dt.Rows(0)(0).ToString) + mo_d
            Else
                TextBoxX10.Text = mo_d
                TextBoxX4.Text = mo_d
            End If

        End If

        ' Under Option Compare Text this test also matches "Budget_Motamem_P". It cannot match
        ' plain "Budget_Motamem", so at most one of the two motamem blocks runs.
        If Me.noe_form = "Budget_Motamem_p" Then

            ' Total of mab_boje_motamem_p for the unit and year, shown in TextBoxX3.
            dt = objDbfunctions.FunQry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where  " + _
                              " code_a='" + set_data.code_a + _
                                "'  and code_sh='" + set_data.code_sh + _
              "' and code_b='" + set_data.code_b + _
              "' and code_da='" + set_data.code_da + _
              "' and code_dy='" + set_data.code_dy + "' and " + _
                                          "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX3.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX3.Text = ""

            End If

            ' Sum of mab_motamem_p for code_k=1, kept in dt for use after the split query.
            dt = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k=1 and " + _
                                       " code_a='" + set_data.code_a + _
                                       "'  and code_sh='" + set_data.code_sh + _
                                        "' and code_b='" + set_data.code_b + _
                                        "' and code_da='" + set_data.code_da + _
                                        "' and code_dy='" + set_data.code_dy + "' and " + _
                                                    "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            dt_mt_t = New DataTable
            'گرفتن دریافتی های مصرفی تفضیلی
            dt_mt_t = objDbfunctions.FunQry(" select sum(MabMtP),sum(MabMt) from  budje_masaref   where " + _
                                               "((Id>3 and Id<7) or Id=-2) and  " + _
                                             " salmali='" + set_data.id_salmali.ToString + "' and  " + _
                                             " code_a='" + set_data.code_a + _
                                             "'  and code_sh='" + set_data.code_sh + _
                                              "' and code_b='" + set_data.code_b + _
                                              "' and code_da='" + set_data.code_da + _
                                              "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            ' pi_mt and pi_m are reset here so a missing split row adds 0.
            pi_mt = 0 : pi_m = 0
            ' The values read below come from this query. This mode takes the MabMtP pair: MabMtPh
            ' is added to the code_k=1 total and MabMtPd to the rest.
            dt_mt_t = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh " + _
                                                        ",round(sum(MabMs*darsadmd)/100,0) as MabMsh " + _
                                                         ",round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh" + _
                                                          ",round(sum(MabMt*darsadmt)/100,0) as MabMth" + _
                                                        ",  round(sum(MabP*(100-darsadp))/100,0) as MabPd " + _
                                                        ",round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd " + _
                                                         ",round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd" + _
                                                          ",round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd " + _
                                                         "   from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and  " + _
                                                         " salmali='" + set_data.id_salmali.ToString + "' and  " + _
                                                         " code_a='" + set_data.code_a + _
                                                         "'  and code_sh='" + set_data.code_sh + _
                                                          "' and code_b='" + set_data.code_b + _
                                                          "' and code_da='" + set_data.code_da + _
                                                          "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            ' With MabMtP=800 and darsadmtp=25, pi_mt is 200 and pi_m is 600.
            If dt_mt_t.Rows.Count > 0 Then
                pi_mt = Val(dt_mt_t.Rows(0).Item("MabMtPh").ToString)
                pi_m = Val(dt_mt_t.Rows(0).Item("MabMtPd").ToString)

            End If


            ' dt still holds the code_k=1 mab_motamem_p sum at this point.
            If dt.Rows.Count > 0 Then
                TextBoxX7.Text = Val(dt.Rows(0)(0).ToString) + pi_mt
            Else
                TextBoxX7.Text = pi_mt
            End If

            ' Revenue weighted by sahm_jarie_motamem_p and rounded to whole units, giving
            ' TextBoxX6.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_motamem_P*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where code_a='" + set_data.code_a + _
              "'  and code_sh='" + set_data.code_sh + _
               "' and code_b='" + set_data.code_b + _
               "' and code_da='" + set_data.code_da + _
               "' and code_dy='" + set_data.code_dy + "' and " + _
                                        "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                TextBoxX6.Text = Val(dt.Rows(0)(0).ToString)
            Else
                TextBoxX6.Text = ""

            End If

            ' Expenses outside code_k=1 for this mode; the MabMtP "d" share is added to form
            ' TextBoxX10 and TextBoxX4.
            dt = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k<>1 and " + _
                                       " code_a='" + set_data.code_a + _
                                       "'  and code_sh='" + set_data.code_sh + _
                                        "' and code_b='" + set_data.code_b + _
                                        "' and code_da='" + set_data.code_da + _
                                        "' and code_dy='" + set_data.code_dy + "' and " + _
                                                    "salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

            ' The same sum is read twice so both boxes hold identical values.
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Val(dt.Rows(0)(0).ToString) + pi_m
                TextBoxX4.Text = Val(dt.Rows(0)(0).ToString) + pi_m
            Else
                TextBoxX10.Text = pi_m
                TextBoxX4.Text = pi_m
            End If

        End If

        ' Commas are stripped because Val stops at the first character it cannot read as part of a
        ' number, so "1,000" would become 1. An empty box reads as 0. TextBoxX9 is total revenue
        ' minus its weighted portion, for example 1000-400=600.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        ' TextBoxX5 is the weighted revenue minus the code_k=1 expense total, for example
        ' 400-250=150.
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        ' Reads TextBoxX9 back from the line above, so these lines must stay in this order. With
        ' X9=600 and X10=300, TextBoxX8 is 300.
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))
        ' TextBoxX1 is the sum of both expense totals, for example 250+300=550.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        ' Depends on TextBoxX1 having been set on the line above. With X3=1000 and X1=550,
        ' TextBoxX2 is 450.
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))

    End Sub

End Class
