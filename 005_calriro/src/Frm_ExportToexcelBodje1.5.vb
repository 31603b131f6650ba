' For each record in dehyari whose sabt is '1', the code asks once for a folder and builds one
' Excel workbook per record, with one row per budget account and a summed ledger amount for it.
' Inside the loop, the shared set_data codes point at the current record, because every query
' reads its filters from them. That record's year id is then found in sal_mali. The checked option
' among R9–R12 picks the account list and the way amounts are summed. The sheet is saved under the
' record's name. set_data's own codes and year id are saved before the loop and put back after it,
' and one message reports the outcome for the whole run.
Option Compare Text

Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Microsoft.Office.Interop
Imports System.Math

Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method runs on the UI thread and blocks it. It starts a separate Excel instance for each
    ''' exported record in turn, and that instance is closed before the next record begins.
    ''' </summary>
    Private Sub R_9A()
        '*********************************************************************
        FolderBrowserDialog1.SelectedPath = ""
        ' IsSaved changes only inside the save Catch. A cancelled dialog, an empty record list, or
        ' records that are all skipped still reach the success message at the end.
        Dim IsSaved As Boolean = True
        Dim dt As New DataTable
        ' Column positions matter below: columns 0–4 are copied into set_data, and column 5 is the
        ' name used for the file name.
        dt = objDbfunctions.FunQry("SELECT         code_a, code_sh, code_b, code_da, code_dy,name_dy  FROM            dehyari  WHERE       (sabt = '1') ")

        If dt.Rows.Count > 0 Then
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' The current set_data codes and year id are copied here because the loop
                ' overwrites them for each record. They are restored after the loop so the rest of
                ' the program sees its previous selection again.
                Dim code_a2 As String = set_data.code_a
                Dim code_sh2 As String = set_data.code_sh
                Dim code_b2 As String = set_data.code_b
                Dim code_da2 As String = set_data.code_da
                Dim code_dy2 As String = set_data.code_dy
                Dim id_salmali As String = set_data.id_salmali

                For k As Integer = 0 To dt.Rows.Count - 1
                    If 1 = 1 Then

                        ' The set_data fields are overwritten for each record. Every query in the
                        ' rest of the loop body builds its filter from them.
                        set_data.code_a = Trim(dt.Rows(k)(0).ToString)
                        set_data.code_sh = Trim(dt.Rows(k)(1).ToString)
                        set_data.code_b = Trim(dt.Rows(k)(2).ToString)
                        set_data.code_da = Trim(dt.Rows(k)(3).ToString)
                        set_data.code_dy = Trim(dt.Rows(k)(4).ToString)

                        Dim sal_mali As New DataTable

                        ' The year row is matched on shoro equal to salmali followed by "/01/01".
                        ' For example, a salmali of 1398 looks for '1398/01/01' with this record's
                        ' five codes.
                        sal_mali = objDbfunctions.FunQry("select code from  sal_mali   where shoro='" & set_data.salmali & "/01/01' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'")

                        ' When no year row matches, this village is skipped.
                        If sal_mali.Rows.Count > 0 Then
                            ' Val keeps only the leading number, so the sal_mali code becomes the
                            ' year id that filters the account and document queries below.
                            set_data.id_salmali = Val(sal_mali.Rows(0)(0).ToString)
                        Else
                            GoTo AA
                        End If

                        ' dtTafsili_hasab2 starts as an empty table. If none of R9–R12 is checked,
                        ' the account loop runs zero times, Dtsss stays empty, and the record is
                        ' skipped at the Dtsss check.
                        Dim dtTafsili_hasab2 As New DataTable, dtSanad_Group1_2, dtSanad_Group2_2, dtSanad_Group3_2, dtSanad_Group0_2 As DataTable
                        Dim Str As String

                        If R11.Checked = True Then 'عمران

                            Str = ""
                            ' For year 1396 only, the account whose code_h is 35070 is left out of
                            ' the R11 account list.
                            If set_data.salmali = 1396 Then
                                Str = " and code_h<>'35070'"
                            End If

                            ' For years before 1397, the R11 list is first taken from any 1397
                            ' year of the same code_da and code_dy. For example, a 1395 export
                            ' uses the 1397 chart if one exists, and only falls back to its own
                            ' year id at next2's preceding query when that finds nothing.
                            If set_data.salmali < 1397 Then
                                dtTafsili_hasab2 = objDbfunctions.FunQry("select code_h,name_t as name_t2,code_g,code_k,code_m,code_t,'0' as code_t2 from tafsili_hasab where  salmali in ( select code from sal_mali where  substring(shoro,1,4)=1397  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )   and  (code_g='" & CodeGHazine & "' and code_k=3  )   " & Str & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t")
                                If dtTafsili_hasab2.Rows.Count >= 1 Then
                                    GoTo next2
                                End If

                            End If

                            ' R11 reads tafsili_hasab rather than tafsili_hasab2 and returns a
                            ' constant '0' as code_t2. Its seven columns therefore have the same
                            ' order as the other branches, which the index-based reads below rely
                            ' on.
                            dtTafsili_hasab2 = objDbfunctions.FunQry("select code_h,name_t as name_t2,code_g,code_k,code_m,code_t,'0' as code_t2 from tafsili_hasab where  salmali=" & Trim(set_data.id_salmali) & "   " & Str & "   and (code_g='" & CodeGHazine & "' and code_k=3 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t")
next2:
                        End If
                        ' R9 and R10 take accounts from tafsili_hasab2 under the group
                        ' CodeGHazine, with code_k 1 for R9 and 2 for R10, sorted down to code_t2.
                        If R9.Checked = True Then 'اداري

                            If set_narmafzar.NoeMali = 3 Then
                                dtTafsili_hasab2 = objDbfunctions.FunQry("select code_h, name_t2,code_g,code_k,code_m,code_t, code_t2 from tafsili_hasab2 where    salmali=" & Trim(set_data.id_salmali) & "   and (code_g='" & CodeGHazine & "' and code_k=1 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2")
                            Else
                                dtTafsili_hasab2 = objDbfunctions.FunQry("select code_h, name_t2,code_g,code_k,code_m,code_t, code_t2 from tafsili_hasab2 where  salmali=" & Trim(set_data.id_salmali) & "   and (code_g='" & CodeGHazine & "' and code_k=1 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2")
                            End If
                        End If

                        If R10.Checked = True Then 'خدمات
                            dtTafsili_hasab2 = objDbfunctions.FunQry("select code_h, name_t2,code_g,code_k,code_m,code_t, code_t2 from tafsili_hasab2 where  salmali=" & Trim(set_data.id_salmali) & "   and (code_g='" & CodeGHazine & "' and code_k=2 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2")
                        End If

                        ' R12 takes every account under CodeGDaramad with no code_k filter. It
                        ' first checks whether this year id belongs to a sal_mali row of this
                        ' record whose shoro year is after 1394.
                        If R12.Checked = True Then 'درآمد

                            Dim SalmaliDateDaramad As New DataTable
                            SalmaliDateDaramad = objDbfunctions.FunQry("select * from sal_mali where code='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and substring (shoro,1,4)>1394 ")

                            If SalmaliDateDaramad.Rows.Count > 0 Then
                                ' The NOT IN subquery matches only when the row itself is account
                                ' 6-1-2-2-2 of this record and year. That one account is dropped
                                ' from the list, and all other accounts of the group stay.
                                dtTafsili_hasab2 = objDbfunctions.FunQry("select code_h, name_t2,code_g,code_k,code_m,code_t, code_t2 from tafsili_hasab2 as a where  salmali=" & Trim(set_data.id_salmali) & "   and (code_g='" & CodeGDaramad & "'  )   and code_g not in(select code_g from tafsili_hasab2 where  a.salmali=salmali and a.code_g=code_g and a.code_k=code_k and a.code_m=code_m and a.code_t=code_t and a.code_t2=code_t2 and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=6 and code_k=1 and code_m=2 and code_t=2 and code_t2=2 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_g,code_k,code_m,code_t,code_t2")
                            Else
                                ' For years up to 1394, or when the year row is not found, the
                                ' full CodeGDaramad list is used with no account removed.
                                dtTafsili_hasab2 = objDbfunctions.FunQry("select code_h, name_t2,code_g,code_k,code_m,code_t, code_t2 from tafsili_hasab2 where  salmali=" & Trim(set_data.id_salmali) & "   and (code_g='" & CodeGDaramad & "'  ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2")
                            End If

                        End If

                        If dtTafsili_hasab2.Rows.Count < 0 Then
                            GoTo AA
                        End If

                        ' Dtsss has six string columns, in the same order as the six sheet
                        ' columns: code, title, then four amounts. Only the fourth column (Omrani)
                        ' is ever assigned a computed value. MosavabeH, Estekhdami and O8 stay 0.
                        Dim Dtsss As New DataTable
                        dtSanad_Group1_2 = New DataTable
                        dtSanad_Group2_2 = New DataTable
                        dtSanad_Group3_2 = New DataTable
                        dtSanad_Group0_2 = New DataTable
                        Dtsss.Columns.Add("A1", GetType(String))
                        Dtsss.Columns.Add("A2", GetType(String))
                        Dtsss.Columns.Add("A3", GetType(String))
                        Dtsss.Columns.Add("A4", GetType(String))
                        Dtsss.Columns.Add("A5", GetType(String))
                        Dtsss.Columns.Add("A6", GetType(String))

                        Dim MosavabeH As Double = 0
                        Dim Estekhdami As Double = 0
                        Dim Omrani As Double = 0
                        Dim O8 As Double = 0
                        Dim Str2 As String

                        ' R12 subtracts the mab_bad sum from the mab_bas sum, and the other
                        ' options do the reverse. For mab_bas 500 and mab_bad 200, R12 yields 300
                        ' and the others yield -300. The negative figure is written as 0 below,
                        ' because only positive sums are kept.
                        If R12.Checked = True Then
                            Str2 = "sum(mab_bas)-sum(mab_bad)"
                        Else
                            Str2 = "sum(mab_bad)-sum(mab_bas)"
                        End If
                        For i As Double = 0 To dtTafsili_hasab2.Rows.Count - 1

                            If R11.Checked = True Then 'عمران

                                ' R11 sums sanad2 lines at four levels (code_g to code_t, without
                                ' code_t2) for this record and year. Documents whose code_s
                                ' appears in sanad1 with noe 1 or 2 are excluded.
                                dtSanad_Group2_2 = objDbfunctions.FunQry("select " & Str2 & " from sanad2  where  code_s not in(select code_s from sanad1 where salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (noe='1' or noe='2'))  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='" & Val(dtTafsili_hasab2.Rows(i)("code_g").ToString) & "' and code_k='" & Val(dtTafsili_hasab2.Rows(i)("code_k").ToString) & "' and code_m='" & Val(dtTafsili_hasab2.Rows(i)("code_m").ToString) & "'  and code_t='" & Val(dtTafsili_hasab2.Rows(i)("code_t").ToString) & "'  ")


                            Else
                                If R12.Checked = True Then 'درآمد

                                    ' A single revenue account is replaced by a special sum when
                                    ' MazadInBodje is set. Which account depends on the year and
                                    ' on NoeMali. When NoeMali is 3, it is 6-1-7-3-1 for years
                                    ' after 1398 and 6-1-6-3-1 for earlier years. Otherwise it is
                                    ' 7-1-6-2-10 for years after 1398 and 7-1-7-3-1 for earlier
                                    ' years. The parts are read by column index 2–6, that is
                                    ' code_g to code_t2.
                                    If MazadInBodje And (((set_data.salmali > 1398) And set_narmafzar.NoeMali = 3 And (Val(dtTafsili_hasab2.Rows(i)(2).ToString) = 6 And Val(dtTafsili_hasab2.Rows(i)(3).ToString) = 1 And Val(dtTafsili_hasab2.Rows(i)(4).ToString) = 7 And Val(dtTafsili_hasab2.Rows(i)(5).ToString) = 3 And Val(dtTafsili_hasab2.Rows(i)(6).ToString) = 1)) Or ((set_data.salmali < 1399) And set_narmafzar.NoeMali = 3 And (Val(dtTafsili_hasab2.Rows(i)(2).ToString) = 6 And Val(dtTafsili_hasab2.Rows(i)(3).ToString) = 1 And Val(dtTafsili_hasab2.Rows(i)(4).ToString) = 6 And Val(dtTafsili_hasab2.Rows(i)(5).ToString) = 3 And Val(dtTafsili_hasab2.Rows(i)(6).ToString) = 1)) Or ((set_data.salmali < 1399) And set_narmafzar.NoeMali <> 3 And (Val(dtTafsili_hasab2.Rows(i)(2).ToString) = 7 And Val(dtTafsili_hasab2.Rows(i)(3).ToString) = 1 And Val(dtTafsili_hasab2.Rows(i)(4).ToString) = 7 And Val(dtTafsili_hasab2.Rows(i)(5).ToString) = 3 And Val(dtTafsili_hasab2.Rows(i)(6).ToString) = 1)) Or ((set_data.salmali > 1398) And set_narmafzar.NoeMali <> 3 And (Val(dtTafsili_hasab2.Rows(i)(2).ToString) = 7 And Val(dtTafsili_hasab2.Rows(i)(3).ToString) = 1 And Val(dtTafsili_hasab2.Rows(i)(4).ToString) = 6 And Val(dtTafsili_hasab2.Rows(i)(5).ToString) = 2 And Val(dtTafsili_hasab2.Rows(i)(6).ToString) = 10))) Then

                                        ' With MazadInBodjeM, the sum covers sanad lines of
                                        ' account 5-10 whose noe is neither 1 nor 2. Otherwise it
                                        ' covers sanad2 lines of 5-10 from opening documents,
                                        ' matched by noe_atf in either of two spellings or by
                                        ' code_s = 1. Both use mab_bas minus mab_bad, whatever
                                        ' Str2 holds.
                                        If MazadInBodjeM = True Then
                                            dtSanad_Group2_2 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from  sanad where noe <> '2'  and noe <> '1'    and  code_g='5' and code_k='10' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ")
                                        Else
                                            dtSanad_Group2_2 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad2 where(noe_atf=N'سند افتتاحیه' or noe_atf=N'سند افتتاحيه'  or code_s=1)and code_g='5' and code_k='10' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ")
                                        End If

                                    Else
                                        ' Other revenue accounts are summed at all five levels,
                                        ' including code_t2, with the same sanad1 noe 1/2
                                        ' exclusion as R11.
                                        dtSanad_Group2_2 = objDbfunctions.FunQry("select " & Str2 & " from sanad2  where    code_s not in(select code_s from sanad1 where salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (noe='1' or noe='2'))  and    salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='" & Val(dtTafsili_hasab2.Rows(i)("code_g").ToString) & "' and code_k='" & Val(dtTafsili_hasab2.Rows(i)("code_k").ToString) & "' and code_m='" & Val(dtTafsili_hasab2.Rows(i)("code_m").ToString) & "'  and code_t='" & Val(dtTafsili_hasab2.Rows(i)("code_t").ToString) & "'  and code_t2='" & Val(dtTafsili_hasab2.Rows(i)("code_t2").ToString) & "'  ")
                                    End If
                                Else

                                    ' R9 and R10 accounts use the same five-level sum as ordinary
                                    ' revenue accounts, but with the opposite sign from Str2.
                                    dtSanad_Group2_2 = objDbfunctions.FunQry("select " & Str2 & " from sanad2  where    code_s not in(select code_s from sanad1 where salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (noe='1' or noe='2'))  and    salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='" & Val(dtTafsili_hasab2.Rows(i)("code_g").ToString) & "' and code_k='" & Val(dtTafsili_hasab2.Rows(i)("code_k").ToString) & "' and code_m='" & Val(dtTafsili_hasab2.Rows(i)("code_m").ToString) & "'  and code_t='" & Val(dtTafsili_hasab2.Rows(i)("code_t").ToString) & "'  and code_t2='" & Val(dtTafsili_hasab2.Rows(i)("code_t2").ToString) & "'  ")

                                End If

                            End If

                            ' An aggregate without GROUP BY returns one row even when nothing
                            ' matches. Its null value reads as 0 through Val, so a missing sum
                            ' resets Omrani to 0 instead of keeping the previous account's figure.
                            If dtSanad_Group2_2.Rows.Count > 0 Then

                                Try
                                    ' Only a positive sum jumps to ss4 to be scaled. Zero or
                                    ' negative sums set Omrani to 0 and jump past the scaling to
                                    ' ee.
                                    If Val(dtSanad_Group2_2.Rows(0)(0).ToString) > 0 Then GoTo ss4

                                    Omrani = 0

                                Catch ex As Exception
                                End Try
                                GoTo ee
ss4:
                                ' The sum is divided by tagsim, multiplied by zarb, and rounded to
                                ' a whole number, with halves rounded away from zero. For example,
                                ' 1,234,500 with tagsim 1000 and zarb 1 gives 1234.5, which
                                ' becomes 1235.
                                Omrani = Math.Round(Val(dtSanad_Group2_2.Rows(0)(0).ToString) / tagsim * zarb, 0, MidpointRounding.AwayFromZero)

                            End If

ee:
                            ' Each account gives exactly one row, zero amounts included: code_h,
                            ' the title column, then 0, Omrani, 0, 0.
                            Dtsss.Rows.Add(Trim(dtTafsili_hasab2.Rows(i)(0).ToString), Trim(dtTafsili_hasab2.Rows(i)(1).ToString), MosavabeH, Omrani, Estekhdami, O8)

                        Next
                        ' A record with no account rows is skipped before Excel is started or the
                        ' culture changes, so no file is written for it.
                        If Dtsss.Rows.Count < 1 Then
                            GoTo AA
                        End If

                        ' The thread culture is switched to en-US only while Excel is being
                        ' automated. It is restored after the workbook is closed, so nothing after
                        ' the export runs under it.
                        Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
                        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                        ' A new Excel instance is created for each record and quit at the end of
                        ' the iteration. UserControl set to True hands its lifetime to the user
                        ' rather than to the automation reference.
                        Dim myExcel As Excel.Application = New Excel.Application
                        myExcel.UserControl = True

                        myExcel.Workbooks.Add()

                        With myExcel.Sheets(1)
                            ' Row 1 holds fixed field names and row 2 holds the Persian captions
                            ' with sal appended, so account data starts on row 3.
                            .cells(1, 1) = "BgtCode_Level3"
                            .cells(1, 2) = "BgtTitle_Level3"
                            .cells(1, 3) = "MosavabeSale"
                            .cells(1, 4) = "AmalkardeSale"
                            .cells(1, 5) = "KasriVosouli"
                            .cells(1, 6) = "EzafiVosouli"
                            .cells(2, 1) = "کد جزء"
                            .cells(2, 2) = "عنوان جزء"
                            .cells(2, 3) = "مصوب " & sal.ToString
                            .cells(2, 4) = "عملکرد(تفریغ بودجه) " & sal.ToString
                            .cells(2, 5) = "کسری وصولی"
                            .cells(2, 6) = "اضافی وصولی"

                            ' Sheet row irow maps to Dtsss row irow - 3. For example, five
                            ' accounts fill sheet rows 3 to 7.
                            For irow As Double = 3 To Dtsss.Rows.Count + 2
                                For jcol As Integer = 0 To Dtsss.Columns.Count - 1
                                    If jcol < 2 Then
                                        ' When NoeMali is 3 and the year is before 1399, the title
                                        ' column is replaced by the set_data lookup that matches
                                        ' the option, keyed by the trimmed code_h. In every other
                                        ' case the title from the account table is written as it
                                        ' is.
                                        If jcol = 1 And set_narmafzar.NoeMali = 3 And (R9.Checked = True Or R10.Checked = True) And set_data.salmali < 1399 Then
                                            .cells(irow, jcol + 1) = set_data.NameHazineEdari(Dtsss.Rows(irow - 3)(0).ToString.Trim)
                                        ElseIf jcol = 1 And set_narmafzar.NoeMali = 3 And R11.Checked = True And set_data.salmali < 1399 Then
                                            .cells(irow, jcol + 1) = set_data.NameHazineOmrani(Dtsss.Rows(irow - 3)(0).ToString.Trim)
                                        ElseIf jcol = 1 And set_narmafzar.NoeMali = 3 And R12.Checked = True And set_data.salmali < 1399 Then
                                            .cells(irow, jcol + 1) = set_data.NameDaramad(Dtsss.Rows(irow - 3)(0).ToString.Trim)
                                        Else
                                            .cells(irow, jcol + 1) = Dtsss.Rows(irow - 3)(jcol)
                                        End If
                                    Else
                                        ' Columns 3–6 are parsed with Val and written as numbers.
                                        ' Math.Round without a mode rounds halves to even, but
                                        ' Omrani already arrives whole.
                                        .cells(irow, jcol + 1) = Math.Round(Val(Dtsss.Rows(irow - 3)(jcol).ToString))
                                    End If
                                Next
                            Next
                        End With
                        myExcel.Columns.AutoFit()
                        myExcel.Rows.AutoFit()

                        ' The file-name suffix follows the checked option. If several are checked,
                        ' the last matching line wins.
                        Dim R_Name As String = ""
                        If R9.Checked = True Then R_Name = " - عملکرد بودجه خدمات اداري سال "
                        If R10.Checked = True Then R_Name = " - عملکرد بودجه خدمات " & NoeShahr & " سال "
                        If R11.Checked = True Then R_Name = " - عملکرد بودجه عمران " & NoeShahr & " سال "
                        If R12.Checked = True Then R_Name = " - عملکرد بودجه درآمد " & NoeShahr & " سال "
                        Try

                            ' A path longer than 3 characters gets a trailing backslash, so
                            ' "D:\Out" becomes "D:\Out\". A drive root such as "C:\" already ends
                            ' in one. No backslash is added when the path already ends in one, and
                            ' the changed path carries over to later villages.
                            If Len(FolderBrowserDialog1.SelectedPath) > 3 Then
                                If Not FolderBrowserDialog1.SelectedPath.EndsWith("\") Then FolderBrowserDialog1.SelectedPath = FolderBrowserDialog1.SelectedPath & "\"
                            End If

                            ' The file name is the record's name from column 5, then R_Name, then
                            ' sal, then ".xlsx". In the name, the word in the first Replace (with
                            ' its space) is removed wherever it occurs, and slashes and
                            ' backslashes are stripped. For example, "X/Y" becomes "XY" so it
                            ' cannot form a subfolder.
                            myExcel.ActiveWorkbook.SaveAs(FolderBrowserDialog1.SelectedPath & Trim(dt.Rows(k)(5).ToString).Replace("دهیاری ", "").Replace("/", "").Replace("\", "") & R_Name & sal.ToString & ".xlsx")
                        Catch ex As Exception

                            ' Any save error turns IsSaved False.
                            IsSaved = False

                        End Try

                        ' The workbook is closed without saving again whether or not SaveAs
                        ' succeeded. Excel is then quit, and its reference is dropped and
                        ' collected so this instance can end before the next record starts
                        ' another.
                        myExcel.ActiveWorkbook.Close(False)
                        myExcel.Quit()
                        myExcel = Nothing
                        GC.Collect()
                        ' The culture is restored only on this path. Records that skip to AA jump
                        ' there before it was changed.
                        System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

' AA is the shared skip target for a record with no year row or no account rows. Control continues
' with the next record.
AA:
                    End If
                Next
                ' The caller's codes and year id are put back only when the dialog was confirmed,
                ' because only that path overwrote them.
                set_data.code_a = code_a2
                set_data.code_sh = code_sh2
                set_data.code_b = code_b2
                set_data.code_da = code_da2
                set_data.code_dy = code_dy2
                set_data.id_salmali = id_salmali

            End If
        End If

        ' One message covers the whole run. A single failed save reports failure even if other
        ' files were written.
        If IsSaved = False Then
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        End If

        '*********************************************************************
    End Sub

End Class
