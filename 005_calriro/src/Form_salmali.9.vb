' Handles the pick of a fiscal year from a row of DataGridView1. The pick either goes back to an
' open Form_entakhab_shand_a1, or it becomes the session's year. In the second case the method
' writes the year into set_data, sets the figure unit and redefines the two budget display views
' for the NoeMali mode and year. It then refreshes year-dependent settings, may flag
' ertabat_zirgroh_vabaste rows from a spreadsheet, records a FrmFlag row and opens the main form
' that fits the program type. The steps communicate only through shared state (set_data,
' set_narmafzar, TagsimArgam, ArgaBe, sal99), so their order matters. Option Compare Text makes
' string tests such as NoeBarname = "Dehyari" ignore case.
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports System.Threading.Thread

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole selection in one pass and returns nothing. It leaves early when the Dehyari
    ''' form guard trips, when no row is selected, or on the Form_entakhab_shand_a1 hand-back. It
    ''' also leaves early once a year is applied with NoeMali other than 3. With an empty grid,
    ''' everything up to the final dispatch is skipped, and the set_data year values stay as they
    ''' were.
    ''' </summary>
    Private Sub entakhab()
        ' The Try/Catch makes the Bravara guard best-effort. If reading NoeBarname or frmShow
        ' throws, the error is dropped and selection continues as if the guard passed.
        Try
            ' In Dehyari mode the year cannot change while Bravara reports a form as shown. The
            ' user gets an error box and nothing in set_data or the database is touched.
            If set_data.NoeBarname = "Dehyari" And Bravara.ClsFunction.frmShow = True Then  '''''''''baraye  function esteghlal
                Pmsgbox.ShowMessage(1, "بعلت باز بودن فرم ، انتخاب سال مالی امکان پذیر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch ex1 As Exception
        End Try
        ' Every state change below needs a current row, so it is nested under this row-count test.
        If DataGridView1.Rows.Count > 0 Then
            Try
                ' A current cell that exists but is not selected is rejected. If CurrentCell is
                ' Nothing, reading Selected throws, and the Catch below shows the same message.
                ' Both cases end the method before any state changes.
                If Not (DataGridView1.CurrentCell.Selected) Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Exit Sub
                End If
            Catch ex2 As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Runs while set_data.id_salmali and the unit codes still hold the previously active
            ' year, because id_salmali is overwritten further down. The delete therefore removes
            ' this user's 'FormMali' flag row for the old year, and the insert near the end adds
            ' one for the new year. If the same year is picked again, its row is deleted here
            ' first, so this method does not pile up duplicates.
            If Form_entakhab_shand_a1.Visible = False Then
                objDbfunctions.FunQry_sys(" delete from  FrmFlag where  CodeKarbar='" & set_data.code & "' and  FrmName='FormMali' and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'  and  code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If

            ' When Form_entakhab_shand_a1 is open, the pick only fills that form and returns. The
            ' session year, the display units and the views stay as they were, and the FrmFlag row
            ' is left as it was on this path.
            If Form_entakhab_shand_a1.Visible = True Then
                ' Column 0 supplies the year id exactly as on the main path, minus trailing
                ' spaces.
                Form_entakhab_shand_a1.id_salmali = RTrim(DataGridView1.CurrentRow.Cells(0).Value)
                ' Tsal gets only the first four characters of the trimmed column 2 text. For
                ' example, a cell reading 1401/01/01 gives 1401, and a cell shorter than four
                ' characters is copied whole.
                Form_entakhab_shand_a1.Tsal.Text = Mid(Trim(DataGridView1.CurrentRow.Cells(2).Value), 1, 4)
                ' Closing here skips the set_data updates, the unit lookup, the view changes and
                ' the FrmFlag insert. This path also skips the final dispatch because of the Exit
                ' Sub.
                Me.Close()
                Exit Sub
            End If
            ' The label is built from column 1 with the Persian "fiscal year :" prefix. Other
            ' forms show it, and the Dehyari branch at the end builds the same text again for
            ' Bravara.
            set_data.NameSalmali = "سال مالی :" & RTrim(DataGridView1.CurrentRow.Cells(1).Value)
            ' From here on, every query that filters on salmali uses this new id. This includes
            ' the unit lookup, the FrmFlag insert and the spreadsheet updates.
            set_data.id_salmali = RTrim(DataGridView1.CurrentRow.Cells(0).Value)
            '''''baraye shekl delete
            If set_narmafzar.NoeMali <> 3 And (Fensaro.set_narmafzar.SystemKh Or Fensaro.set_narmafzar.SystemKh7) Then
                Dim dt2 As New DataTable

                '''''''''''enteghal salmali sandookdar
                ''''''''''''''''barae montaghel kardane salmali code khazane noveshte shod

                dt2 = objDbfunctions.FunQry("select name_m from moein_hasab  where   name_m=N'دریافت و پرداخت خزانه' and code_g=1 and code_k=51  and   salmali='" & set_data.id_salmali & "'    and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0' ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count < 1 Then
                    Dim dt3 As New DataTable
                    dt3 = objDbfunctions.FunQry("select max(code_m)  from  moein_hasab  where   code_g=1 and code_k=51  and   salmali='" & set_data.id_salmali & "'    and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0' ", ClsFunction.DataType.DataTable)
                    Dim code As Integer
                    code = 0
                    Try
                        code = Val(dt3.Rows(0).Item(0).ToString) + 1
                    Catch ex As Exception

                    End Try
                    ''''''''''''code_m' dar tabe ba'd pas az add kardan automatic mohasabe mishavad

                End If

            End If
            ' Called after id_salmali is replaced, so any set_data value it reads already reflects
            ' the newly chosen year.
            Form_Main_mali_a1.SetTanzimatMali()
            ''''''''''check kardan agar noe arghamerake ekhtiari nadasht yek bar sal 1399 estefade shavad
            Dim dt_A As New DataTable
            ' Reads the chosen year's figure-unit setting from sal_mali, keyed by year id and all
            ' five unit codes of the session.
            dt_A = objDbfunctions.FunQry(" select TabileArgamBeMelion from sal_mali where code='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' With no matching sal_mali row, TagsimArgam and ArgaBe keep whatever values they held
            ' before this pick.
            If dt_A.Rows.Count > 0 Then
                ' Maps the setting to a factor and its matching label: 0 gives 1000 with the
                ' thousand-rial label, 1 gives 1000000 with the million-rial label, and 2 gives 1
                ' with the plain-rial label. A NULL column becomes an empty string, Val of that is
                ' 0, so it takes the thousand-rial case. Any other value, such as 3, matches no
                ' test and leaves the previous pair in place.
                If Val(dt_A.Rows(0).Item(0).ToString) = 0 Then
                    TagsimArgam = 1000
                    ArgaBe = "(ارقام به هزار ریال)"
                End If
                If Val(dt_A.Rows(0).Item(0).ToString) = 1 Then
                    TagsimArgam = 1000000
                    ArgaBe = "(ارقام به میلیون ریال)"
                End If
                If Val(dt_A.Rows(0).Item(0).ToString) = 2 Then
                    TagsimArgam = 1
                    ArgaBe = "(ارقام به ریال)"
                End If
            End If
            ' Runs after id_salmali is set and before set_data.salmali is reassigned on the next
            ' line. Any use it makes of salmali therefore sees the previous value.
            set_data.SetHesabAsnadHogogi() 'baraye   salmali 1396
            ' The numeric year comes from column 3, not column 2 as on the hand-back path. It
            ' takes the first four characters of the trimmed text: a cell reading 1400/12/29 gives
            ' 1400. Non-numeric text gives 0, which counts as earlier than 1399 and 1402 in every
            ' test below.
            set_data.salmali = Val(Mid(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString), 1, 4))
            ' Picks the definitions of budje_pishnahadi_daramad_show and
            ' budje_pishnahadi_hazinejari_show. NoeMali other than 3 uses code_g 7 for revenue and
            ' 8 for expense, with one filter shape before 1399 and another from 1399 on. NoeMali 3
            ' uses code_g 6 and 7, and for 1402 and later it replaces them with CodeGDaramad and
            ' CodeGHazine. Each ALTER VIEW changes the database objects themselves, so every later
            ' reader of these views sees the last definition.
            If set_narmafzar.NoeMali <> 3 Then
                ' Before 1399 the revenue view keeps only serch_hasab rows at the deepest level,
                ' where code_t2 > 0. The RIGHT OUTER JOIN on salmali, the five account codes and
                ' the five unit codes keeps every such account row even without a
                ' budje_pishnahadi_daramad row; those rows show NULL in the budget columns.
                ' sum_mab_p_v_g is the sum of two of the budget columns.
                If set_data.salmali < 1399 Then
                    ''''''C_daramad
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                    ' The matching expense view before 1399 takes code_g 8 rows with code_k 1 or 2
                    ' and code_t2 > 0. It exposes code_h_t2 under the name code_h and a constant
                    ' '0' as g_fahal. Rows with no budget row stay in the view because of the
                    ' RIGHT OUTER JOIN.
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
                Else
                    ''''''C_daramad
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                    ' From 1399, both views also include shallower account levels and fill name_t2
                    ' and the code column from the level that is present. In the revenue view
                    ' above, code_k 1 still needs code_t2 > 0, but code_k above 1 takes rows with
                    ' code_t2 = 0 and code_t > 0, labelled with name_t and code_ht. In this
                    ' expense view, code_k 1 needs code_t2 > 0, code_k 2 needs code_t > 0 and
                    ' code_k 3 needs code_m > 0, with the name falling back from t2 to t to m.
                    ' Example: revenue code_k 2, code_t 5, code_t2 0 shows here but is excluded
                    ' before 1399.
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
                End If
            Else
                ''''''C_daramad
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
                ' For NoeMali 3 from 1402, the views get the same level-fallback filters used from
                ' 1399 in the other modes. The code_g comes from CodeGDaramad and CodeGHazine,
                ' pasted into the SQL text. For 1402 both pairs of ALTERs run, and this second
                ' pair is what stays. For 1401 the code_g 6 and 7 pair stays.
                If set_narmafzar.NoeMali = 3 And set_data.salmali >= 1402 Then
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '" & CodeGDaramad & "') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '" & CodeGHazine & "') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
                End If
            End If

            '//////////////////set_code_bank
            set_data.set_code_bank()
            ' The next three calls run between the two rounds of view definitions. Each runs after
            ' id_salmali and salmali hold the new year.
            Form_Main_mali_a1.setbodjeshahrdari1400()
            Form_Main_mali_a1.setbodjeshahrdari1401()


            ' The grid row must still be current after these calls, because the final Dehyari
            ' dispatch reads it again.
            Form_Main_mali_a1.setbodjedeh1401()
            ' Repeats the view selection from above with the same conditions. The definitions in
            ' place after this point are therefore the ones chosen by NoeMali and year, whatever
            ' the three calls above did to the views in between.
            If set_narmafzar.NoeMali <> 3 Then
                If set_data.salmali < 1399 Then
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
                Else
                    ''''''C_daramad
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
                End If
            Else
                ''''''C_daramad
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
                ' Same override as in the first round: for NoeMali 3 from 1402, the CodeGDaramad
                ' and CodeGHazine versions are the final definitions.
                If set_narmafzar.NoeMali = 3 And set_data.salmali >= 1402 Then
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '" & CodeGDaramad & "') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '" & CodeGHazine & "') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
                End If
            End If

            ' Cleared before SetHesab99Deh runs.
            sal99 = False
            set_data.SetHesab99Deh()
            ' Cleared again after the call, so from here sal99 depends only on the two tests
            ' below, whatever that call left in it.
            sal99 = False
            ' True from 1399 for NoeMali 1, or for NoeMali 0 when SystemB is set. Example: NoeMali
            ' 0, SystemB False and year 1400 leave sal99 False.
            If set_data.salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True)) Then
                sal99 = True
            End If
            ' NoeMali 3 gets the flag only from 1402. For example, 1401 leaves it False, while
            ' 1402 sets it.
            If set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3 Then
                sal99 = True
            End If
            'baraye arghamission sal 99
            Try
                ' Spreadsheet import runs only when set_data.code equals 110, in the same
                ' NoeMali/SystemB modes as sal99, and for years after 1398. Since salmali holds a
                ' whole-number Val result here, after 1398 means 1399 and later.
                If set_data.code = 110 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True)) And set_data.salmali > 1398 Then
                    Dim sttr As String
                    ' The workbook path is set_data.buffer, then \Sha, then the first four
                    ' characters of TextBoxX3.Text, then .xls; for example, text beginning 1400
                    ' opens Sha1400.xls. HDR=YES makes the first sheet row the column names that
                    ' the loop reads (zv, m1, m2, gv, code_g and the rest). IMEX=1 asks the ACE
                    ' provider to read mixed-type columns as text, which Val then converts.
                    sttr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\Sha" & Mid(TextBoxX3.Text, 1, 4) & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                    Dim dtExcel As New DataTable
                    ' Only the sheet named TV is read. The Catch at the end of this block swallows
                    ' any failure, such as a missing file, a missing provider, a missing sheet or
                    ' an unknown column name. Updates already made before a failure stay, and the
                    ' remaining rows are skipped.
                    Dim dataadapter As New OleDbDataAdapter("Select * From [TV$]", sttr)
                    dataadapter.Fill(dtExcel)
                    ' An empty sheet runs no updates and leaves ertabat_zirgroh_vabaste as it is.
                    If dtExcel.Rows.Count > 0 Then
                        For j As Integer = 0 To dtExcel.Rows.Count - 1
                            ' Each sheet row can flag up to three levels. zv > 0 flags the
                            ' sub-group row whose code_m1 and code_m2 are 0. m1 > 0 flags the
                            ' row with that code_m1 and code_m2 = 0. m2 > 0 flags the exact
                            ' code_m1 and code_m2 row. For example, zv 3, m1 2 and m2 0 flag two
                            ' rows. An empty cell converts to 0 and flags nothing at that level.
                            If Val(dtExcel.Rows(j).Item("zv").ToString) > 0 Then
                                ' Every code in the WHERE clause goes through Val, so blank cells
                                ' become 0. The update only sets ertabat to '1' and never clears
                                ' it, so importing the same sheet twice gives the same result.
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where salmali='" & set_data.id_salmali & "'  and   code_g='" & Val(dtExcel.Rows(j).Item("code_g").ToString) & "'  and  code_k='" & Val(dtExcel.Rows(j).Item("code_k").ToString) & "'  and  code_m='" & Val(dtExcel.Rows(j).Item("code_m").ToString) & "'  and  code_t='" & Val(dtExcel.Rows(j).Item("code_t").ToString) & "'  and  code_t2='" & Val(dtExcel.Rows(j).Item("code_t2").ToString) & "'  and  code_groh='" & Val(dtExcel.Rows(j).Item("gv").ToString) & "'  and code_zirgroh='" & Val(dtExcel.Rows(j).Item("zv").ToString) & "' and code_m1=0  and code_m2=0 ", ClsFunction.DataType.DataTable)
                            End If
                            If Val(dtExcel.Rows(j).Item("m1").ToString) > 0 Then
                                ' The zv value read from the sheet still limits code_zirgroh here.
                                ' A row with m1 set and zv blank therefore targets code_zirgroh 0.
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where salmali='" & set_data.id_salmali & "'  and   code_g='" & Val(dtExcel.Rows(j).Item("code_g").ToString) & "'  and  code_k='" & Val(dtExcel.Rows(j).Item("code_k").ToString) & "'  and  code_m='" & Val(dtExcel.Rows(j).Item("code_m").ToString) & "'  and  code_t='" & Val(dtExcel.Rows(j).Item("code_t").ToString) & "'  and  code_t2='" & Val(dtExcel.Rows(j).Item("code_t2").ToString) & "'  and  code_groh='" & Val(dtExcel.Rows(j).Item("gv").ToString) & "'  and code_zirgroh='" & Val(dtExcel.Rows(j).Item("zv").ToString) & "' and code_m1='" & Val(dtExcel.Rows(j).Item("m1").ToString) & "'  and code_m2=0 ", ClsFunction.DataType.DataTable)
                            End If
                            If Val(dtExcel.Rows(j).Item("m2").ToString) > 0 Then
                                ' The m2 update also takes code_m1 from the sheet. If m1 is blank,
                                ' it matches code_m1 = 0; for example, m1 empty and m2 4 flag the
                                ' row with code_m1 0 and code_m2 4.
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where salmali='" & set_data.id_salmali & "'  and   code_g='" & Val(dtExcel.Rows(j).Item("code_g").ToString) & "'  and  code_k='" & Val(dtExcel.Rows(j).Item("code_k").ToString) & "'  and  code_m='" & Val(dtExcel.Rows(j).Item("code_m").ToString) & "'  and  code_t='" & Val(dtExcel.Rows(j).Item("code_t").ToString) & "'  and  code_t2='" & Val(dtExcel.Rows(j).Item("code_t2").ToString) & "'  and  code_groh='" & Val(dtExcel.Rows(j).Item("gv").ToString) & "'  and code_zirgroh='" & Val(dtExcel.Rows(j).Item("zv").ToString) & "' and code_m1='" & Val(dtExcel.Rows(j).Item("m1").ToString) & "'  and code_m2='" & Val(dtExcel.Rows(j).Item("m2").ToString) & "'  ", ClsFunction.DataType.DataTable)
                            End If
                        Next
                    End If
                End If

            Catch ex As Exception

            End Try

            ' Records this user's 'FormMali' flag row for the newly chosen year and the session's
            ' unit codes, with code fixed at '0'. It pairs with the delete before the hand-back
            ' check, which removed the flag for the previous year.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','FormMali','0','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
            ''''''''''''''''''''''''''''''''''''''''''''''vorod_modiriyat_namoone_amanii
            Try
                Dim dt As New DataTable
                ' Reads this user's d_s_kh setting from vorod to decide whether
                ' Form_Tanzimat1.db_m_show runs.
                dt = objDbfunctions.FunQry("select d_s_kh from vorod where code='" & set_data.code & "'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ' With no vorod row the call is skipped. A NULL d_s_kh fails the comparison
                    ' with True, and the Catch skips the call without an error box.
                    If dt.Rows(0).Item(0) = True Then
                        Form_Tanzimat1.db_m_show()
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Outside NoeMali 3 the form closes and the method returns here, so the final dispatch
            ' never runs for these modes when the grid has rows.
            If set_narmafzar.NoeMali <> 3 Then
                Me.Close()
                Exit Sub
            End If
            '''''''''''''baraye tanzim budjeh
            Try
                ' In NoeMali 3 the form is hidden rather than closed. Its grid row stays readable
                ' for the Dehyari dispatch below.
                Me.Visible = False

                ' Closes the form held in set_data.SFrm_Tarif_Deh_a. Any error from that call, or
                ' from hiding this form, is ignored, and the method continues to the dispatch.
                set_data.SFrm_Tarif_Deh_a.Close()
            Catch ex As Exception

            End Try
        End If

        '''''''''''''' baraye bargozari an chand form

        If Form_Main_mali_a1.Visible = True Or set_narmafzar.NoeMali <> 3 Or set_data.NoeDeh = 1 Then
        ElseIf Form_Main_mali_a1.Visible = False And set_data.NoeBarname <> "Dehyari" Then
            ' Outside Dehyari, with NoeMali 3 and NoeDeh not 1, the main financial form opens
            ' modally. This method does not return until that form closes.
            Form_Main_mali_a1.ShowDialog()
        ElseIf set_data.NoeBarname = "Dehyari" Then
            ' Errors here, such as a missing current row or a failure inside Bravara, are
            ' swallowed, and then no Bravara form is shown.
            Try
                ' Hands the same year id and label that set_data received over to the Bravara
                ' side, read again from the current grid row.
                Bravara.ClsFunction.IdSalmali = RTrim(DataGridView1.CurrentRow.Cells(0).Value)
                Bravara.ClsFunction.NameSalmali = "سال مالی :" & RTrim(DataGridView1.CurrentRow.Cells(1).Value)
                ' Opens the Bravara main form modally only if it is not already visible, so a
                ' second pick while it is open does not open it again.
                If Bravara.Classfrm.SForm_main1.Visible = False Then
                    Bravara.Classfrm.SForm_main1.ShowDialog()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
