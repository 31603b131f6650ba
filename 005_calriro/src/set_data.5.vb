' Reworks budget data for one organisation, picked out everywhere by the shared code_a, code_sh,
' code_b, code_da and code_dy values; salmali is compared as a year number, while id_salmali is
' what the SQL filters on. SetHesab99Deh handles year 1399 when NoeMali is 3. It parks the group-6
' lines of budje_pishnahadi_daramad and the group-7 lines of budje_pishnahadi_hazinejari under
' groups 66 and 77. It then moves chosen sub-codes back under 6 or 7 with new numbers, deletes
' others and returns the rest. Finally it realigns both tables with tafsili_hasab2.
' Updatedarsad99daramadNew copies share values from a workbook into the revenue lines, and
' SetHesabAsnadHogogi fills empty detail-2 codes in p_ep_hasab.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Janus.Data
Imports Janus.Windows.GridEX

Partial Public Class set_data

    Public Shared Sub SetHesab99Deh()
        ' Year 1399 or later with NoeMali 1 is handed to SetHesab99SH, and nothing below runs for
        ' it.
        If salmali >= 1399 And set_narmafzar.NoeMali = 1 Then
            Call SetHesab99SH()
            Exit Sub
        End If


        ' With no name_dy loaded there is no organisation to work on, so the routine stops before
        ' any query.
        If name_dy = "" Then Exit Sub

        ' Past this guard only salmali 1399 with NoeMali 3 remains; every other year or mode
        ' leaves the data untouched.
        If Not (salmali = 1399 And set_narmafzar.NoeMali = 3) Then
            Exit Sub
        End If


        Dim dt_23, dt_500 As New DataTable
        Dim dt_hasab99Deh, dt_chek_23900211, dt_chek_21200713, dt_tafsil_99DEh As DataTable

        Dim ii As Integer

        ' Reads back the dehyari row of the chosen codes that has sabt=1. When no such row exists
        ' the loop below has zero passes, so neither the recoding nor the alignment with
        ' tafsili_hasab2 happens.
        dt_500 = objDbFunctions.FunQry(" select code_a ,code_sh,code_b,code_da,code_dy from dehyari where sabt=1 " _
                & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' The body never reads row ii; it works only with the shared codes. The row count
        ' therefore decides how many times the same work is run.
        For ii = 0 To dt_500.Rows.Count - 1


            ' Looks for group 6 in goroh_hasab for this year and organisation; an empty result is
            ' one of the triggers for the recoding below.
            dt_hasab99Deh = objDbFunctions.FunQry(" select code_g from  goroh_hasab where  code_g=6   " _
          & " and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
          & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            ' Looks for any group-6 detail account of this year and organisation in
            ' tafsili_hasab2; an empty result also triggers the recoding.
            dt_tafsil_99DEh = objDbFunctions.FunQry(" select code_g from  tafsili_hasab2 where  code_g=6   " _
                        & " and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                        & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            ' Looks for the detail account 6-1-1-3-1 (code_g-code_k-code_m-code_t-code_t2); its
            ' presence is the third trigger, since this code is one the revenue recoding below
            ' deletes.
            dt_chek_23900211 = objDbFunctions.FunQry(" select code_a from  tafsili_hasab2 where  code_g=6 and code_k=1 and code_m=1 and code_t=3 and code_t2=1  " _
            & " and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
            & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)


            ' VB Or does not short-circuit, but all three tables are already filled here. The
            ' recoding runs when 6-1-1-3-1 is still present, or when group 6 is missing from
            ' either table.
            If dt_chek_23900211.Rows.Count > 0 Or dt_hasab99Deh.Rows.Count < 1 Or dt_tafsil_99DEh.Rows.Count < 1 Then

                If salmali = 1399 And set_narmafzar.NoeMali = 3 Then
                    Try
                        ' InsertCoding runs first and inside the same Try, so an exception from it
                        ' skips the whole revenue recoding and leaves budje_pishnahadi_daramad as
                        ' it was.
                        Form_salmali.InsertCoding(CStr(salmali), False, id_salmali)


                        If set_narmafzar.NoeMali = 3 Then


                            Dim cmd_sh1_daramad As New SqlCommand
                            cmd_sh1_daramad.Connection = ClsFunction.setcon()
                            ' Parks every group-6 revenue line of this organisation and year under
                            ' group 66. Each later update reads only from 66 and writes to 6, so a
                            ' line already moved can never be matched and moved a second time.
                            cmd_sh1_daramad.CommandText = " update budje_pishnahadi_daramad set code_g = 66 where code_g = 6  " _
                                                         & "and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                        & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            cmd_sh1_daramad.CommandType = CommandType.Text
                            cmd_sh1_daramad.ExecuteNonQuery()

                            Dim cmd_sh1_daramadp1 As New SqlCommand
                            cmd_sh1_daramadp1.Connection = ClsFunction.setcon()
                            ' Drops five group-66 codes outright instead of mapping them: 1-1-3-1,
                            ' 1-1-3-2, 1-6-3-1, 1-6-3-2 and 1-7-3-2 (k-m-t-t2). They are not
                            ' returned to group 6 at the end.
                            cmd_sh1_daramadp1.CommandText = " delete from budje_pishnahadi_daramad where ((code_g = 66 and code_k = 1 and code_m = 1 and code_t = 3 and  code_t2 = 1) " _
                               & "or (code_g = 66 and code_k = 1 and code_m = 1 and code_t = 3 and  code_t2 = 2) or (code_g = 66 and code_k = 1 and code_m = 6 and code_t = 3 and  code_t2 = 1)" _
                               & "or (code_g = 66 and code_k = 1 and code_m = 6 and code_t = 3 and  code_t2 = 2)or (code_g = 66 and code_k = 1 and code_m = 7 and code_t = 3 and  code_t2 = 2)" _
                               & ")  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            cmd_sh1_daramadp1.CommandType = CommandType.Text
                            cmd_sh1_daramadp1.ExecuteNonQuery()

                            Dim cmd_sh1_daramadp2 As New SqlCommand
                            cmd_sh1_daramadp2.Connection = ClsFunction.setcon()
                            ' Remaps one old code to a new one: 66-1-2-1-4 becomes 6-1-3-1-7. The
                            ' next update reuses 1-2-1-4 as a target, and that is only possible
                            ' because the source rows have already left group 66.
                            cmd_sh1_daramadp2.CommandText = " update budje_pishnahadi_daramad set code_g = 6 , code_k = 1 ,code_m = 3 , code_t = 1 ,  code_t2 = 7 where code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 4  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_daramadp2.CommandType = CommandType.Text
                            cmd_sh1_daramadp2.ExecuteNonQuery()

                            Dim cmd_sh1_daramadp3 As New SqlCommand
                            cmd_sh1_daramadp3.Connection = ClsFunction.setcon()
                            ' Old 1-2-1-5 becomes 1-2-1-4, the code freed by the previous step.
                            ' Sources sit under 66 and targets under 6, so these updates can run
                            ' in any order without one catching another's output.
                            cmd_sh1_daramadp3.CommandText = " update budje_pishnahadi_daramad set code_g = 6 , code_k = 1 , code_m = 2 , code_t = 1 ,  code_t2 = 4 where code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 5  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_daramadp3.CommandType = CommandType.Text
                            cmd_sh1_daramadp3.ExecuteNonQuery()

                            Dim cmd_sh1_daramadp4 As New SqlCommand
                            cmd_sh1_daramadp4.Connection = ClsFunction.setcon()
                            ' Old 1-2-1-6 becomes 1-3-1-9. A parked line that already had 1-3-1-9
                            ' is removed by the delete after the mappings, so only the moved line
                            ' keeps that code.
                            cmd_sh1_daramadp4.CommandText = " update budje_pishnahadi_daramad set code_g = 6 , code_k = 1 , code_m = 3 , code_t = 1 ,  code_t2 = 9 where code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 6  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                             & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_daramadp4.CommandType = CommandType.Text
                            cmd_sh1_daramadp4.ExecuteNonQuery()

                            Dim cmd_sh1_daramadp5 As New SqlCommand
                            cmd_sh1_daramadp5.Connection = ClsFunction.setcon()
                            ' Old 1-2-1-7 becomes 1-3-1-10; as with 1-3-1-9, a parked line that
                            ' already had this code is removed afterwards.
                            cmd_sh1_daramadp5.CommandText = " update budje_pishnahadi_daramad set code_g = 6 , code_k = 1 , code_m = 3 , code_t = 1 ,  code_t2 = 10 where code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 7  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                             & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_daramadp5.CommandType = CommandType.Text
                            cmd_sh1_daramadp5.ExecuteNonQuery()

                            Dim cmd_sh1_daramadp6 As New SqlCommand
                            cmd_sh1_daramadp6.Connection = ClsFunction.setcon()
                            ' Old 1-3-1-7 becomes 1-1-2-15. Without the parking under 66, this
                            ' update would also catch the line written as 6-1-3-1-7 two steps
                            ' earlier and move it a second time.
                            cmd_sh1_daramadp6.CommandText = " update budje_pishnahadi_daramad set code_g = 6 , code_k = 1 , code_m = 1 , code_t = 2 ,  code_t2 = 15 where code_g = 66 and code_k = 1 and code_m = 3 and code_t = 1 and  code_t2 = 7  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                             & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_daramadp6.CommandType = CommandType.Text
                            cmd_sh1_daramadp6.ExecuteNonQuery()

                            Dim cmd_sh1_daramadp7 As New SqlCommand
                            cmd_sh1_daramadp7.Connection = ClsFunction.setcon()
                            ' Covers the mapped-from codes plus the target codes 1-3-1-9, 1-3-1-10
                            ' and 1-1-2-15. Parked lines that already held a target code are
                            ' deleted here, so the final return to group 6 cannot create a second
                            ' line with the same code.
                            cmd_sh1_daramadp7.CommandText = " delete from budje_pishnahadi_daramad where ((code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 4) or (code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 5) or (code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 6) or (code_g = 66 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 7) or (code_g = 66 and code_k = 1 and code_m = 3 and code_t = 1 and  code_t2 = 7)or (code_g = 66 and code_k = 1 and code_m = 3 and code_t = 1 and  code_t2 = 9)or (code_g = 66 and code_k = 1 and code_m = 3 and code_t = 1 and  code_t2 = 10) or (code_g = 66 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 15))  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                             & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_daramadp7.CommandType = CommandType.Text
                            cmd_sh1_daramadp7.CommandType = CommandType.Text
                            cmd_sh1_daramadp7.CommandType = CommandType.Text
                            cmd_sh1_daramadp7.CommandType = CommandType.Text
                            cmd_sh1_daramadp7.ExecuteNonQuery()

                            Dim cmd_sh1_daramad1 As New SqlCommand
                            cmd_sh1_daramad1.Connection = ClsFunction.setcon()
                            ' Returns every group-66 line still left, meaning the codes that were
                            ' neither mapped nor deleted, to group 6 unchanged.
                            cmd_sh1_daramad1.CommandText = " update budje_pishnahadi_daramad set code_g = 6 where code_g = 66   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                        & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            cmd_sh1_daramad1.CommandType = CommandType.Text
                            cmd_sh1_daramad1.ExecuteNonQuery()

                        End If

                    Catch ex As Exception
                        ' On any failure in the revenue block, the exception message is shown and
                        ' the statements after the failing one are skipped. Lines already moved to
                        ' 66 stay there until the cleanup at the end of the loop.
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End Try

                    ' The expense recoding has its own Try, so it still runs when the revenue
                    ' block failed.
                    Try

                        If set_narmafzar.NoeMali = 3 Then


                            Dim cmd_sh1_hazinejari As New SqlCommand
                            cmd_sh1_hazinejari.Connection = ClsFunction.setcon()
                            ' Parks the group-7 expense lines under 77, for the same reason as the
                            ' revenue side: targets under 7 can never be picked up again as
                            ' sources.
                            cmd_sh1_hazinejari.CommandText = " update budje_pishnahadi_hazinejari set code_g = 77 where code_g = 7  " _
                                                         & "and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                        & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            cmd_sh1_hazinejari.CommandType = CommandType.Text
                            cmd_sh1_hazinejari.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejariP1 As New SqlCommand
                            cmd_sh1_hazinejariP1.Connection = ClsFunction.setcon()
                            ' Runs before the mappings. 1-1-2-10, 1-2-1-3, 1-2-1-4 and 1-2-1-6 are
                            ' targets of later updates, so old lines with these codes are removed
                            ' before moved lines take them over. 1-2-1-11 and 1-4-5-7 are simply
                            ' dropped.
                            cmd_sh1_hazinejariP1.CommandText = " delete from budje_pishnahadi_hazinejari where ((code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 10) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 3) or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 4)" _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 6)" _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 11)" _
                               & "or (code_g = 77 and code_k = 1 and code_m = 4 and code_t = 5 and  code_t2 = 7)" _
                               & " )  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            cmd_sh1_hazinejariP1.CommandType = CommandType.Text
                            cmd_sh1_hazinejariP1.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejarip2 As New SqlCommand
                            cmd_sh1_hazinejarip2.Connection = ClsFunction.setcon()
                            ' Starts a shift of the 1-1-2 codes down by one: 11 to 10, then 12 to
                            ' 11 and so on up to 17 to 16. For example, a line parked as
                            ' 77-1-1-2-14 ends as 7-1-1-2-13. No line ends with t2 17.
                            cmd_sh1_hazinejarip2.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 1 , code_t = 2 ,  code_t2 = 10 where code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 11  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejarip2.CommandType = CommandType.Text
                            cmd_sh1_hazinejarip2.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejaripp3 As New SqlCommand
                            cmd_sh1_hazinejaripp3.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejaripp3.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 1 , code_t = 2 ,  code_t2 = 11 where code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 12  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejaripp3.CommandType = CommandType.Text
                            cmd_sh1_hazinejaripp3.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejaripp4 As New SqlCommand
                            cmd_sh1_hazinejaripp4.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejaripp4.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 1 , code_t = 2 ,  code_t2 = 12 where code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 13  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                             & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejaripp4.CommandType = CommandType.Text
                            cmd_sh1_hazinejaripp4.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejaripp5 As New SqlCommand
                            cmd_sh1_hazinejaripp5.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejaripp5.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 1 , code_t = 2 ,  code_t2 = 13 where code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 14  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejaripp5.CommandType = CommandType.Text
                            cmd_sh1_hazinejaripp5.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejaripp6 As New SqlCommand
                            cmd_sh1_hazinejaripp6.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejaripp6.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 1 , code_t = 2 ,  code_t2 = 14 where code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 15  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                            & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejaripp6.CommandType = CommandType.Text
                            cmd_sh1_hazinejaripp6.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejaripp7 As New SqlCommand
                            cmd_sh1_hazinejaripp7.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejaripp7.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 1 , code_t = 2 ,  code_t2 = 15 where code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 16  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                            & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejaripp7.CommandType = CommandType.Text
                            cmd_sh1_hazinejaripp7.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejaripp8 As New SqlCommand
                            cmd_sh1_hazinejaripp8.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejaripp8.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 1 , code_t = 2 ,  code_t2 = 16 where code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 17  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                            & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejaripp8.CommandType = CommandType.Text
                            cmd_sh1_hazinejaripp8.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejarip As New SqlCommand
                            cmd_sh1_hazinejarip.Connection = ClsFunction.setcon()
                            ' 1-2-1-1 becomes 1-2-1-2 here, and the next update moves the old
                            ' 1-2-1-2 on to 1-2-1-3. Both read only group 77, so the line written
                            ' here is not moved again.
                            cmd_sh1_hazinejarip.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 2 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 1  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejarip.CommandType = CommandType.Text
                            cmd_sh1_hazinejarip.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari1 As New SqlCommand
                            cmd_sh1_hazinejari1.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari1.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 3 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 2  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                    & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari1.CommandType = CommandType.Text
                            cmd_sh1_hazinejari1.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari2 As New SqlCommand
                            cmd_sh1_hazinejari2.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari2.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 4 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 5  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                    & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari2.CommandType = CommandType.Text
                            cmd_sh1_hazinejari2.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari3 As New SqlCommand
                            cmd_sh1_hazinejari3.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari3.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 5 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 7  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                    & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari3.CommandType = CommandType.Text
                            cmd_sh1_hazinejari3.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari4 As New SqlCommand
                            cmd_sh1_hazinejari4.Connection = ClsFunction.setcon()
                            ' Old 1-2-1-8 moves to another branch, code_t 3 with t2 21, rather
                            ' than to a neighbouring code. The old 1-2-1-12 takes its place as
                            ' 1-2-1-8 further down.
                            cmd_sh1_hazinejari4.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 3 ,  code_t2 = 21 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 8  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                    & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari4.CommandType = CommandType.Text
                            cmd_sh1_hazinejari4.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari5 As New SqlCommand
                            cmd_sh1_hazinejari5.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari5.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 6 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 9  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari5.CommandType = CommandType.Text
                            cmd_sh1_hazinejari5.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari6 As New SqlCommand
                            cmd_sh1_hazinejari6.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari6.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 7 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 10  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari6.CommandType = CommandType.Text
                            cmd_sh1_hazinejari6.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari7 As New SqlCommand
                            cmd_sh1_hazinejari7.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari7.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 8 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 12  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                                & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari7.CommandType = CommandType.Text
                            cmd_sh1_hazinejari7.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari8 As New SqlCommand
                            cmd_sh1_hazinejari8.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari8.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 9 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 13  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                               & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari8.CommandType = CommandType.Text
                            cmd_sh1_hazinejari8.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari9 As New SqlCommand
                            cmd_sh1_hazinejari9.Connection = ClsFunction.setcon()
                            cmd_sh1_hazinejari9.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 , code_k = 1 ,code_m = 2 , code_t = 1 ,  code_t2 = 10 where code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 14  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                               & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari9.CommandType = CommandType.Text
                            cmd_sh1_hazinejari9.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari10 As New SqlCommand
                            cmd_sh1_hazinejari10.Connection = ClsFunction.setcon()
                            ' Removes group-77 rows that still carry any of the mapped-from codes
                            ' before the remaining group-77 rows go back to 7, so none of these
                            ' old codes can reappear under group 7.
                            cmd_sh1_hazinejari10.CommandText = " delete from budje_pishnahadi_hazinejari where ((code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 11) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 12) or (code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 13) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 14) or (code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 15)" _
                               & "or (code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 16 )or (code_g = 77 and code_k = 1 and code_m = 1 and code_t = 2 and  code_t2 = 17) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 1) or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 2) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 5) or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 7) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 8) or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 9) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 10) or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 12) " _
                               & "or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 13) or (code_g = 77 and code_k = 1 and code_m = 2 and code_t = 1 and  code_t2 = 14) " _
                               & " )  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            cmd_sh1_hazinejari10.CommandType = CommandType.Text
                            cmd_sh1_hazinejari10.ExecuteNonQuery()

                            Dim cmd_sh1_hazinejari11 As New SqlCommand
                            cmd_sh1_hazinejari11.Connection = ClsFunction.setcon()
                            ' Everything still under 77 returns to group 7 with its code
                            ' unchanged.
                            cmd_sh1_hazinejari11.CommandText = " update budje_pishnahadi_hazinejari set code_g = 7 where code_g = 77  and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                              & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            cmd_sh1_hazinejari11.CommandType = CommandType.Text
                            cmd_sh1_hazinejari11.ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        ' As on the revenue side, the message is shown and the rest of the expense
                        ' block is skipped; rows already parked under 77 are removed later by the
                        ' cleanup of codes other than 7.
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End Try

                End If
            End If
            ' Runs on every pass, whether or not the recoding ran. Checks that the detail account
            ' 6-1-3-1-11 exists for this year and organisation.
            dt_chek_21200713 = objDbFunctions.FunQry(" select code_a from  tafsili_hasab2 where  code_g=6 and code_k=1 and code_m=3 and code_t=1 and code_t2=11   " _
   & "and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
   & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt_chek_21200713.Rows.Count < 1 Then

                ' Adds the missing 6-1-3-1-11 detail account, with fixed name text and 3190 as
                ' code_h and code_boje. This has to happen before the insert below, so that a zero
                ' revenue line is also created for it.
                objDbFunctions.FunQry("insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values('" & id_salmali & "','6','1','3','1','11',N'سایر موارد',N'0',N'3190',N'',N'0',N'بدون ماهيت',N'" & code_a & "',N'" & code_sh & "',N'" & code_b & "',N'" & code_da & "',N'" & code_dy & "',N'3190','')", ClsFunction.DataType.DataTable)


            End If


            ' Deletes revenue lines whose group is not 6, including any left under 66 after a
            ' failure. It also deletes lines whose code_t2 has no tafsili_hasab2 row with the same
            ' g, k, m, t, t2, code_dy and salmali. The statement has no organisation filter.
            objDbFunctions.FunQry("delete from   budje_pishnahadi_daramad  WHERE    code_g<>6    or  (code_t2 NOT IN     (SELECT        code_t2  FROM            tafsili_hasab2    WHERE  " _
                                      & "      (budje_pishnahadi_daramad.code_g = code_g) AND (budje_pishnahadi_daramad.code_k = code_k) AND (budje_pishnahadi_daramad.code_m = code_m) AND (budje_pishnahadi_daramad.code_t = code_t) AND (budje_pishnahadi_daramad.code_t2 = code_t2) AND (budje_pishnahadi_daramad.code_dy = code_dy) AND (budje_pishnahadi_daramad.salmali = salmali)))", ClsFunction.DataType.DataTable)

            ' Same cleanup for expense lines, keeping only group 7 lines that still have a
            ' matching detail account.
            objDbFunctions.FunQry("delete from   budje_pishnahadi_hazinejari  WHERE    code_g<>7  or   (code_t2 NOT IN     (SELECT        code_t2  FROM            tafsili_hasab2    WHERE  " _
                                      & "      (budje_pishnahadi_hazinejari.code_g = code_g) AND (budje_pishnahadi_hazinejari.code_k = code_k) AND (budje_pishnahadi_hazinejari.code_m = code_m) AND (budje_pishnahadi_hazinejari.code_t = code_t) AND (budje_pishnahadi_hazinejari.code_t2 = code_t2) AND (budje_pishnahadi_hazinejari.code_dy = code_dy) AND (budje_pishnahadi_hazinejari.salmali = salmali)))", ClsFunction.DataType.DataTable)
            ' For every group-6 detail account of this year and organisation that has no revenue
            ' line yet, inserts one with zero amounts and empty DateSabt. There is no column list,
            ' so the selected values must follow the table's column order.
            objDbFunctions.FunQry("insert into budje_pishnahadi_daramad  SELECT        salmali, code_g, code_k, code_m, code_t, code_t2,0 as mab_p_v_g_dore_gabl, 0 asmab_p_b_m_dore_gabl,0 as mab_p_v_g_sa_mabna_baravord,0 as mab_p_v_g_noh_mabna_baravord,0 as mab_boje_p, 0 assahm_jari, code_a, code_sh, code_b,    code_da, code_dy, 0 as mab_boje_m,0 as  sahm_jari_m, 0 as mab_boje_motamem,0 as  sahm_jarie_motamem,0 as  mab_boje_motamem_p,0 as  sahm_jarie_motamem_p, '' as DateSabt,0  MR5 FROM              tafsili_hasab2 as a    where  code_g=6 and  code_t2 not in(select code_t2 from budje_pishnahadi_daramad  as b where a.code_dy=code_dy and a.code_da=code_da and a.code_g=code_g and a.code_k=code_k  and a.code_m=code_m and  a.code_t=code_t and a.code_t2=code_t2 and  a.salmali=salmali )   and   salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh _
                                  & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        Next ii
    End Sub
    ''' <summary>
    ''' Gives the village revenue budget lines (group 6) of fiscal year idsalmali the shares of the
    ''' coding workbook of year sal (buffer\&lt;sal&gt;.xls, sheet tafsili_hasab2, column Darsad),
    ''' the same values InsertCoding stores for a new year. Form_salmali calls it after it copied
    ''' the previous year's lines, whose shares are the old ones. An unreadable workbook changes
    ''' nothing.
    ''' </summary>
    Public Shared Sub Updatedarsad99daramadNew(ByVal idsalmali As Integer, ByVal sal As Integer)
        ' Stays empty if the workbook cannot be read; the Catch then returns before any update.
        Dim dt As New DataTable
        Try
            ' With HDR=YES the first sheet row gives the column names used below; IMEX=1 reads
            ' mixed-type columns as text, which is why every cell goes through ToString and Val.
            Dim da As New OleDbDataAdapter("Select * From [tafsili_hasab2$]", "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & buffer & "\" & sal & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'")
            da.Fill(dt)
        Catch ex As Exception
            Exit Sub
        End Try
        ' A workbook without the Darsad column is ignored as a whole.
        If Not dt.Columns.Contains("Darsad") Then Exit Sub
        For Each r As DataRow In dt.Rows
            ' Val reads the leading number of the text and gives 0 for blank or non-numeric cells.
            ' Rows with an empty or non-6 code_g are skipped; "6" and "06" both pass.
            If Val(r("code_g").ToString) <> 6 Then Continue For
            ' Writes the same value into all four share columns of the matching line. Only the
            ' current organisation's line with this year and code is hit; a workbook row with no
            ' such line changes nothing.
            Dim cmd As New SqlCommand("update budje_pishnahadi_daramad set sahm_jari=@darsad, sahm_jari_m=@darsad, sahm_jarie_motamem_p=@darsad, sahm_jarie_motamem=@darsad " & _
                                      " where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
            ' Trim then Val turns " 12.5" into 12.5; a blank Darsad cell gives 0, so it sets the
            ' shares to zero rather than leaving them as they were.
            cmd.Parameters.AddWithValue("@darsad", Val(Trim(r("Darsad").ToString)))
            cmd.Parameters.AddWithValue("@salmali", idsalmali)
            cmd.Parameters.AddWithValue("@g", 6)
            ' Codes are converted with Val as well, so a cell "01" matches code_k 1.
            cmd.Parameters.AddWithValue("@k", Val(r("code_k").ToString))
            cmd.Parameters.AddWithValue("@m", Val(r("code_m").ToString))
            cmd.Parameters.AddWithValue("@t", Val(r("code_t").ToString))
            cmd.Parameters.AddWithValue("@t2", Val(r("code_t2").ToString))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            ' Errors are swallowed row by row, so one failing update does not stop the remaining
            ' rows.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Checks the accounts the payroll vouchers of the chosen organisation post to (p_ep_hasab:
    ''' the salary-payable account *hp and the advance account *alalhasabh) against the chart of
    ''' the chosen fiscal year, and fills the missing detail-2 code of a link (code_t2hp /
    ''' code_t2alalhasabh NULL, as links written before detail-2 accounts existed hold them) with 0,
    ''' so the voucher join on hasab_kol finds the account. Runs when a year is chosen and, for
    ''' user 110, at start.
    ''' </summary>
    Public Shared Sub SetHesabAsnadHogogi()
        ' Without code_a no organisation is chosen and nothing is updated.
        If code_a Is Nothing Then Exit Sub
        ' Two statements in one batch, one per link column. Each fills only links that have a
        ' group code (code_ghp / code_galalhasabh not null), so a link with no account at all
        ' keeps NULL.
        Dim cmd As New SqlCommand("update p_ep_hasab set code_t2hp=0 where code_t2hp is null and code_ghp is not null and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy; " & _
                                  "update p_ep_hasab set code_t2alalhasabh=0 where code_t2alalhasabh is null and code_galalhasabh is not null and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", code_a)
        ' If() puts an empty string in place of Nothing, so each parameter gets a value even when
        ' that code is not set.
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        ' Any database error is ignored, and the caller cannot tell whether the links were
        ' updated.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

End Class
