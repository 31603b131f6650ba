' Copies a local accounting database's chart of accounts, vouchers and budget tables to a central
' SQL Server database, putting the unit codes from the first complete shercat row into most of the
' sent rows. The single method opens its own connection to the central server and deletes that
' unit's central rows, mostly limited to a fixed set of years. It then reads the matching local
' rows through objDbfunctions.FunQryErsal and writes them back, either with SqlBulkCopy or, for
' vouchers when Ersal is True, row by row with parameterized delete-and-insert commands. Each year
' is sent as the first four characters of the local sal_mali payan value instead of the local year
' code, so central tables link by that prefix. Steps run in a fixed order: Coding, sanad1, sanad2,
' the budget tables, sal_mali, then ErsalKol2FensaroHogogSh, the shercat ErsalSanad flag and an ok
' message; most failures return at once, and anything already deleted or written stays on the
' server.
Option Compare Text

Imports System.Data.SqlClient
Imports Fensaro.ClsFunction
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Data.Sql
Imports System.Data.SqlTypes
Imports System.Runtime.InteropServices

Partial Public Class Frm_vorod
    Inherits Form

    ''' <summary>
    ''' Needs Ersal and CentralServer set before the call: Ersal picks the voucher mode at each of
    ''' its four tests and CentralServer names the server to connect to. Local reads and local flag
    ''' updates go through objDbfunctions, while central deletes and writes go through the
    ''' connection opened below.
    ''' </summary>
    Public Sub ErsalKol2FensaroSh()
        Try

            Dim dt_sherkat As New DataTable
            Dim code_a As String = ""
            Dim code_sh As String = ""
            Dim code_dy As String = ""
            ' Sent as CodeB or code_b in place of each local row's own value in every select that
            ' uses it, so those central rows all carry this one padded value. codeDA plays the
            ' same part for CodeDa and code_da.
            Dim codeB As String = "0         "
            Dim codeDA As String = "0         "


            ' Only the first shercat row by id with all three codes filled is used. Its code_a,
            ' code_sh and code_dy identify this unit on the central server, both in the delete
            ' filters and as the codes written into sent rows. If no such row exists, the method
            ' leaves before connecting and shows no message.
            dt_sherkat = objDbfunctions.FunQry_Sys(" select code_a,code_sh,code_dy from shercat   where code_dy<>'' and code_sh<>'' and code_a<>''  order by id ", DataType.DataTable)
            If dt_sherkat.Rows.Count < 1 Then
                Exit Sub
            End If

            ' Columns are read by position, so the select above must keep the order code_a,
            ' code_sh, code_dy.
            code_a = dt_sherkat.Rows(0)(0).ToString
            code_sh = dt_sherkat.Rows(0)(1).ToString
            code_dy = dt_sherkat.Rows(0)(2).ToString
            Dim cn As New SqlConnection
            ' Every central delete, insert and bulk copy below shares this one connection to a
            ' fixed database on the server named by CentralServer.
            cn.ConnectionString = "server=" & CentralServer & " ; database=CalriRoRADSh ;user id =<user> ; password=<password> "

            ' A failed open is swallowed here and caught by the state test that follows, so an
            ' unreachable server ends the method before anything local or central changes, and
            ' without the final message.
            Try
                cn.Open()
            Catch ex As Exception

            End Try

            If cn.State = ConnectionState.Closed Then Return
            Dim dt_max_id As New DataTable
            Dim dt_Sharekat_forErsal As New DataTable
            Dim order_id As String = ""

            ' The select has no FROM clause, so it returns a single row of literal values. Its
            ' code_a and code_sh, trimmed, become the local filters in the Coding read and in the
            ' Ersal=False voucher reads. An empty result ends the method before any central
            ' delete.
            dt_Sharekat_forErsal = objDbfunctions.FunQryErsal(" select  '0         ' as  code_a,'0         ' as  code_sh ,'0         ' as  code_b ,'0         ' as  code_da  ,'0         ' as  code_dy      ", DataType.DataTable)
            If dt_Sharekat_forErsal.Rows.Count < 1 Then
                Exit Sub
            End If

            Dim DeletQrysanad1_2 As String = ""
            Dim whereErsal As String = ""
            Dim where1401 As String = ""

            ' Appended only to the Coding read and the Ersal=False voucher reads, this limits
            ' those local rows to one code_dy value. The Ersal=True voucher reads and all budget
            ' reads carry no such filter.
            where1401 = " and code_dy ='0         '   "

            ' Ersal chooses the mode. When False, remote vouchers of the year set are deleted in
            ' bulk here and all local ones are copied in again. When True, remote vouchers stay,
            ' and only local vouchers with ErsalFensaro=0 are replaced one by one further down.
            ' Coding is deleted and re-sent in both modes.
            If Ersal = False Then
                ' Salmali is compared as text. For example, '1402' passes >='1401' and '1400'
                ' fails it, so the three tests together keep 1399, 1400 and every value that sorts
                ' at or above '1401'. Central Salmali holds the four-character payan prefix sent
                ' below, which is why these deletes test literals rather than local year codes.
                DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from sanad1  where (Salmali='1399' or Salmali>='1401' or Salmali='1400') and    code_a=@code_a and code_sh=@code_sh and code_dy=@code_dy  "
                DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from sanad2  where  (Salmali='1399' or Salmali>='1401' or Salmali='1400')  and   code_a=@code_a and code_sh=@code_sh and code_dy=@code_dy  "
            End If
            ' Coding names its columns CodeA, CodeSh and CodeDy but is bound to the same three
            ' parameters as the voucher deletes.
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from Coding  where   (Salmali='1399' or Salmali>='1401' or Salmali='1400')  and  codeA=@code_a and CodeSh=@code_sh and CodeDy=@code_dy  "

            If DeletQrysanad1_2 <> "" Then


                Dim cmd1 As SqlCommand
                ' All deletes go as one batch in one command. If it fails, the Return comes before
                ' Coding is sent and skips the final flag update and message.
                cmd1 = New SqlCommand(DeletQrysanad1_2, cn)
                cmd1.CommandTimeout = 10000000
                cmd1.Parameters.AddWithValue("@code_a", code_a)
                cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    Return
                End Try

            Else

                Return
            End If


            'ersale coding
            Dim dt_Ersal As New DataTable
            Dim QryCoding As String = ""

            ' The correlated top(1) lookup turns each local year code into the first four
            ' characters of its sal_mali payan, read under the row's own unit codes. The IN test
            ' keeps only rows whose year falls in the year set, so every selected row has at least
            ' one sal_mali row for that lookup. Groups with code_g '7' or '8' are left out here
            ' and in every level below.
            QryCoding = QryCoding & " select '" & code_a & "' as CodeA,  '" & code_sh & "'  as CodeSh, '" & codeB & "'  as  CodeB,  '" & codeDA & "'  as CodeDa,  '" & code_dy & "'  as CodeDy,(select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as  Salmali, code_g as CodeG,'0' as  CodeK,'0' as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_g as  Name,'0' as  Sath  from goroh_hasab  as a where code_g<>'8' and code_g<>'7'   and salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )   and  code_a='" & dt_Sharekat_forErsal.Rows(0)("code_a").ToString.Trim & "' and code_sh='" & dt_Sharekat_forErsal.Rows(0)("code_sh").ToString.Trim & "'  " & order_id & where1401
            ' The five selects each take one level of the account tree. goroh_hasab gives groups
            ' with CodeK through CodeT2 set to '0', kol_hasab adds CodeK, moein_hasab CodeM,
            ' tafsili_hasab CodeT1 and tafsili_hasab2 CodeT2, and each level supplies its own name
            ' column as Name.
            QryCoding = QryCoding & " union select '" & code_a & "' as CodeA,  '" & code_sh & "'  as CodeSh, '" & codeB & "'  as  CodeB,  '" & codeDA & "'  as CodeDa,  '" & code_dy & "'  as CodeDy,(select top(1) substring(payan, 1, 4)   from sal_mali  where  code=b.salmali and  code_a=b.code_a and code_sh=b.code_sh and code_b=b.code_b and code_da=b.code_da and  code_dy=b.code_dy ) as  Salmali, code_g as CodeG,code_k  CodeK,'0' as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_k as  Name,'0' as  Sath  from kol_hasab  as b where code_g<>'8' and code_g<>'7'    and salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=b.code_a and code_sh=b.code_sh and code_b=b.code_b and code_da=b.code_da and  code_dy=b.code_dy )  and  code_a='" & dt_Sharekat_forErsal.Rows(0)("code_a").ToString.Trim & "' and code_sh='" & dt_Sharekat_forErsal.Rows(0)("code_sh").ToString.Trim & "'   " & order_id & where1401
            ' For example, a moein_hasab row with code_g 2, code_k 3 and code_m 4 is sent as CodeG
            ' 2, CodeK 3, CodeM 4, CodeT1 '0', CodeT2 '0', with Sath '0' and the central unit
            ' codes.
            QryCoding = QryCoding & " union select '" & code_a & "' as CodeA,  '" & code_sh & "'  as CodeSh, '" & codeB & "'  as  CodeB,  '" & codeDA & "'  as CodeDa,  '" & code_dy & "'  as CodeDy,(select top(1) substring(payan, 1, 4)   from sal_mali  where  code=c.salmali and  code_a=c.code_a and code_sh=c.code_sh and code_b=c.code_b and code_da=c.code_da and  code_dy=c.code_dy ) as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_m as  Name,'0' as  Sath  from moein_hasab  as c where code_g<>'8' and code_g<>'7'    and salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=c.code_a and code_sh=c.code_sh and code_b=c.code_b and code_da=c.code_da and  code_dy=c.code_dy )  and  code_a='" & dt_Sharekat_forErsal.Rows(0)("code_a").ToString.Trim & "' and code_sh='" & dt_Sharekat_forErsal.Rows(0)("code_sh").ToString.Trim & "'   " & order_id & where1401
            QryCoding = QryCoding & " union select '" & code_a & "' as CodeA,  '" & code_sh & "'  as CodeSh, '" & codeB & "'  as  CodeB,  '" & codeDA & "'  as CodeDa,  '" & code_dy & "'  as CodeDy,(select top(1) substring(payan, 1, 4)   from sal_mali  where  code=d.salmali and  code_a=d.code_a and code_sh=d.code_sh and code_b=d.code_b and code_da=d.code_da and  code_dy=d.code_dy ) as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,code_t as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_t as  Name,'0' as  Sath  from tafsili_hasab  as d where code_g<>'8' and code_g<>'7'    and salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=d.code_a and code_sh=d.code_sh and code_b=d.code_b and code_da=d.code_da and  code_dy=d.code_dy )  and  code_a='" & dt_Sharekat_forErsal.Rows(0)("code_a").ToString.Trim & "' and code_sh='" & dt_Sharekat_forErsal.Rows(0)("code_sh").ToString.Trim & "'   " & order_id & where1401
            ' UNION, not UNION ALL, so two levels that produce identical rows are sent once. All
            ' five selects list their columns in the same order, which the positional bulk copy
            ' below depends on.
            QryCoding = QryCoding & " union select '" & code_a & "' as CodeA,  '" & code_sh & "'  as CodeSh, '" & codeB & "'  as  CodeB,  '" & codeDA & "'  as CodeDa,  '" & code_dy & "'  as CodeDy,(select top(1) substring(payan, 1, 4)   from sal_mali  where  code=e.salmali and  code_a=e.code_a and code_sh=e.code_sh and code_b=e.code_b and code_da=e.code_da and  code_dy=e.code_dy ) as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,code_t as  CodeT1,code_t2 as  CodeT2, code_h as CodeH,name_t2 as  Name,'0' as  Sath  from tafsili_hasab2  as e where code_g<>'8' and code_g<>'7'    and salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=e.code_a and code_sh=e.code_sh and code_b=e.code_b and code_da=e.code_da and  code_dy=e.code_dy )  and  code_a='" & dt_Sharekat_forErsal.Rows(0)("code_a").ToString.Trim & "' and code_sh='" & dt_Sharekat_forErsal.Rows(0)("code_sh").ToString.Trim & "'   " & order_id & where1401

            ' The SqlBulkCopy below sets no column mappings, so it maps source to destination
            ' columns by ordinal position. The select's column order therefore has to match
            ' dbo.Coding, and the same holds for every bulk copy in this method.
            dt_Ersal = objDbfunctions.FunQryErsal(QryCoding, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.Coding"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        ' A Coding failure returns here, before either voucher step runs.
                        Return
                    Finally
                    End Try

                End Using

            End If



            'ersale sanad1

            If Ersal = False Then
                ' Each header row takes the central unit codes in code_a through code_dy in place
                ' of the local ones, and the payan prefix as salmali. Its column order must match
                ' dbo.sanad1 for the positional bulk copy.
                dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali,code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy ,DateSabt,Code_SSazman,ErsalOmraniSaman,ErsalFensaro,EditeSanad,Code_sAsli from sanad1  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) and    code_a='" & dt_Sharekat_forErsal.Rows(0)("code_a").ToString.Trim & "' and code_sh='" & dt_Sharekat_forErsal.Rows(0)("code_sh").ToString.Trim & "'  " & where1401 & order_id & whereErsal, DataType.DataTable)
            Else
                ' Unlike the other branch, this read has no code_a, code_sh or code_dy filter.
                ' Every local voucher of the year set with ErsalFensaro=0 is taken.
                dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali,code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy ,DateSabt,Code_SSazman,ErsalOmraniSaman,ErsalFensaro,EditeSanad,Code_sAsli from sanad1  as a where  ErsalFensaro=0   and    salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id & whereErsal, DataType.DataTable)
            End If
            ' th_sanad indexes rows in both per-row loops below, and each For starts it again from
            ' 0.
            Dim th_sanad As Integer = 0
            ' In Ersal True mode, an empty read means every year-set header already has a nonzero
            ' ErsalFensaro, so no header is resent.
            If dt_Ersal.Rows.Count > 0 Then
                If Ersal = True Then
                    ' Each header is replaced on the central server by deleting any row with the
                    ' same salmali, code_s and unit codes, then inserting the local one in the
                    ' same command. Sending a header again therefore never leaves two copies.
                    For th_sanad = 0 To dt_Ersal.Rows.Count - 1
                        DeletQrysanad1_2 = " delete from  sanad1 where salmali=@k_salmali and  code_s=@k_code_s  and  code_a=@code_a and  code_sh=@code_sh and  code_b=@code_b and  code_da=@code_da and  code_dy=@code_dy "
                        DeletQrysanad1_2 = DeletQrysanad1_2 & "insert into sanad1 ( salmali, code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, code_a, code_sh, code_b, code_da, code_dy, DateSabt, Code_SSazman, ErsalOmraniSaman, ErsalFensaro,  EditeSanad) values ( " _
                                                     & "@salmali , @code_s , @date_s , @sharh , @taraz , @sabt_m , @sabt_g , @sum_bad , @sum_bas , @ekhtalaf , @id , @noe , @code_sal , " _
                                                     & "@code_a , @code_sh , @code_b , @code_da , @code_dy , " _
                                                     & "@DateSabt , @Code_SSazman , @ErsalOmraniSaman , @ErsalFensaro , @EditeSanad ) "

                        Dim cmd2 As SqlCommand
                        cmd2 = New SqlCommand(DeletQrysanad1_2, cn)
                        cmd2.CommandTimeout = 10000000
                        ' The key values are trimmed and the inserted values are not, so the
                        ' delete matches on the trimmed number and year while the new row keeps
                        ' the text as read.
                        cmd2.Parameters.AddWithValue("@k_salmali", dt_Ersal.Rows(th_sanad)("salmali").ToString.Trim)
                        cmd2.Parameters.AddWithValue("@k_code_s", dt_Ersal.Rows(th_sanad)("code_s").ToString.Trim)
                        ' Each name in this list is bound from the column of the same name. A
                        ' column is written only when it appears both in this list and in the
                        ' insert text above. Every value is bound as the string ToString returns,
                        ' leaving the server to convert it to the column type.
                        For Each NameSotoon As String In New String() {"salmali", "code_s", "date_s", "sharh", "taraz", "sabt_m", "sabt_g", "sum_bad", "sum_bas", "ekhtalaf", "id", "noe", "code_sal", "DateSabt", "Code_SSazman", "ErsalOmraniSaman", "ErsalFensaro", "EditeSanad"}
                            cmd2.Parameters.AddWithValue("@" & NameSotoon, dt_Ersal.Rows(th_sanad)(NameSotoon).ToString)
                        Next
                        ' The unit codes are bound from the shercat values and the padded zeros,
                        ' the same values the read already put into the row.
                        cmd2.Parameters.AddWithValue("@code_a", code_a)
                        cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd2.Parameters.AddWithValue("@code_b", codeB)
                        cmd2.Parameters.AddWithValue("@code_da", codeDA)
                        cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                        ' Each row's command runs on its own, so rows written before a failing one
                        ' stay on the server. The Return then skips sanad2, the budget tables and
                        ' the final flag update.
                        Try
                            cmd2.ExecuteNonQuery()
                        Catch ex As Exception
                            Return
                        End Try

                    Next
                Else

                    Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                        Bulk.BulkCopyTimeout = 1000000
                        Bulk.DestinationTableName = "dbo.sanad1"
                        Try
                            Bulk.WriteToServer(dt_Ersal)

                        Catch ex As Exception
                            If Me.Visible = True Then
                            End If

                            ' On failure the jump skips sanad2, so the local ErsalFensaro flags
                            ' and shercat ErsalSanad are not set, and the run continues with the
                            ' budget tables. Leaving the Using block through GoTo still disposes
                            ' the copier.
                            GoTo ErsalBudget
                        Finally
                        End Try

                    End Using
                End If
            Else

                ' With no header rows to send, no articles are read either: control goes straight
                ' to the budget step and no header is marked.
                GoTo ErsalBudget
            End If

            'ersale sanad2
            If Ersal = False Then
                ' Articles get the same substitution as headers: central unit codes replace the
                ' local ones and salmali becomes the payan prefix. The column order must follow
                ' dbo.sanad2.
                dt_Ersal = objDbfunctions.FunQryErsal("select  (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali,code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd,  code_md, code_td, vagh, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d  from sanad2  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) and    code_a='" & dt_Sharekat_forErsal.Rows(0)("code_a").ToString.Trim & "' and code_sh='" & dt_Sharekat_forErsal.Rows(0)("code_sh").ToString.Trim & "'  " & where1401 & order_id & whereErsal, DataType.DataTable)
            Else
                ' Takes only articles whose voucher header still has ErsalFensaro=0. The headers
                ' are marked inside the loop below, after this read, so the join still sees them
                ' as unsent; marking them first would leave this query empty.
                dt_Ersal = objDbfunctions.FunQryErsal("select  (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali,a.code_s, a.r, a.code_h, a.code_g, a.code_k, a.code_m, a.code_t, a.code_mh, a.sharh_articl, a.mab_bad, a.mab_bas, a.code_h_m, a.name_h_m, a.sh_atf, a.noe_atf, a.shomare, a.dae_ch, a.code_hd, a.code_gd, a.code_kd,  a.code_md, a.code_td, a.vagh, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy, a.chek, a.sh_fish, a.code_t2d, a.code_t2, a.code_goroh, a.code_zirgoroh, a.code_goroh_d, a.code_zirgoroh_d  from    sanad2 AS a INNER JOIN sanad1 ON a.salmali = sanad1.salmali AND a.code_s = sanad1.code_s AND a.code_a = sanad1.code_a AND a.code_sh = sanad1.code_sh AND a.code_b = sanad1.code_b AND    a.code_da = sanad1.code_da AND a.code_dy = sanad1.code_dy where    sanad1.ErsalFensaro=0   and    a.salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & order_id & whereErsal, DataType.DataTable)
            End If
            If dt_Ersal.Rows.Count > 0 Then
                If Ersal = True Then
                    For th_sanad = 0 To dt_Ersal.Rows.Count - 1
                        ' An article is keyed by its row number r together with its voucher's
                        ' salmali and code_s and the unit codes. The delete and the insert share
                        ' one command, so a resent article replaces its earlier central copy.
                        DeletQrysanad1_2 = " delete from  sanad2 where   r=@k_r   and  salmali=@k_salmali and  code_s=@k_code_s  and  code_a=@code_a and  code_sh=@code_sh and  code_b=@code_b and  code_da=@code_da and  code_dy=@code_dy "
                        DeletQrysanad1_2 = DeletQrysanad1_2 & "insert into sanad2 ( salmali, code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, code_md, code_td,   vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d) values ( " _
                                                     & "@salmali , @code_s , @r , @code_h , @code_g , @code_k , @code_m , @code_t , @code_mh , @sharh_articl , @mab_bad , @mab_bas , @code_h_m , @name_h_m , @sh_atf , @noe_atf , " _
                                                     & "@shomare , @dae_ch , @code_hd , @code_gd , @code_kd , @code_md , @code_td , @vagh , " _
                                                     & "@code_a , @code_sh , @code_b , @code_da , @code_dy , " _
                                                     & "@chek , @sh_fish , @code_t2d , @code_t2 , @code_goroh , @code_zirgoroh , @code_goroh_d , @code_zirgoroh_d ) "

                        Dim cmd3 As SqlCommand
                        cmd3 = New SqlCommand(DeletQrysanad1_2, cn)
                        cmd3.CommandTimeout = 10000000
                        ' The three key values are trimmed, in the same way the header keys are
                        ' bound above.
                        cmd3.Parameters.AddWithValue("@k_r", dt_Ersal.Rows(th_sanad)("r").ToString.Trim)
                        cmd3.Parameters.AddWithValue("@k_salmali", dt_Ersal.Rows(th_sanad)("salmali").ToString.Trim)
                        cmd3.Parameters.AddWithValue("@k_code_s", dt_Ersal.Rows(th_sanad)("code_s").ToString.Trim)
                        ' code_a through code_dy are left out of this list on purpose; they are
                        ' bound just below from the shercat codes and padded zeros, as in the
                        ' header loop.
                        For Each NameSotoon As String In New String() {"salmali", "code_s", "r", "code_h", "code_g", "code_k", "code_m", "code_t", "code_mh", "sharh_articl", "mab_bad", "mab_bas", "code_h_m", "name_h_m", "sh_atf", "noe_atf", "shomare", "dae_ch", "code_hd", "code_gd", "code_kd", "code_md", "code_td", "vagh", "chek", "sh_fish", "code_t2d", "code_t2", "code_goroh", "code_zirgoroh", "code_goroh_d", "code_zirgoroh_d"}
                            cmd3.Parameters.AddWithValue("@" & NameSotoon, dt_Ersal.Rows(th_sanad)(NameSotoon).ToString)
                        Next
                        cmd3.Parameters.AddWithValue("@code_a", code_a)
                        cmd3.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd3.Parameters.AddWithValue("@code_b", codeB)
                        cmd3.Parameters.AddWithValue("@code_da", codeDA)
                        cmd3.Parameters.AddWithValue("@code_dy", code_dy)
                        Try
                            cmd3.ExecuteNonQuery()

                            ' Marks the local header once per inserted article, so a voucher with
                            ' several articles is updated several times. The sent row carries the
                            ' central codes, so the header is found by its code_s and the year whose
                            ' payan prefix was sent, each row's year read under its own codes; a
                            ' voucher of the same number and year in another local unit, which the
                            ' read above sent too, is marked with it. A header with no articles never
                            ' appears in the join above and stays at 0.
                            objDbfunctions.FunQryErsal("update  sanad1   set ErsalFensaro=1   where salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & dt_Ersal.Rows(th_sanad)("salmali").ToString.Trim & "' and  code_a=sanad1.code_a and code_sh=sanad1.code_sh and code_b=sanad1.code_b and code_da=sanad1.code_da and  code_dy=sanad1.code_dy ) and  code_s='" & dt_Ersal.Rows(th_sanad)("code_s").ToString.Trim & "' " & order_id & whereErsal, DataType.DataTable)
                        Catch ex As Exception
                            ' A failed article returns before its header is marked, so that header
                            ' keeps ErsalFensaro 0 and its articles are read again on the next
                            ' Ersal True run.
                            Return
                        End Try

                    Next
                Else

                    Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                        Bulk.BulkCopyTimeout = 1000000
                        Bulk.DestinationTableName = "dbo.sanad2"
                        Try
                            Bulk.WriteToServer(dt_Ersal)
                            ' Runs only after the article bulk copy succeeds. The update filters
                            ' on the year set alone, with no code_s or unit codes, so every local
                            ' header in those years is marked 1.
                            objDbfunctions.FunQryErsal("update  sanad1   set ErsalFensaro=1   where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=sanad1.code_a and code_sh=sanad1.code_sh and code_b=sanad1.code_b and code_da=sanad1.code_da and  code_dy=sanad1.code_dy ) " & order_id & whereErsal, DataType.DataTable)
                            ' Has no WHERE clause, so ErsalSanad is set on every shercat row. The
                            ' same statement runs again after the outer Try.
                            objDbfunctions.FunQry_SysErsal(" update shercat  set      ErsalSanad =1 ", DataType.DataTable)
                        Catch ex As Exception
                            If Me.Visible = True Then
                            End If

                            ' A failed article bulk copy returns before both updates above, so
                            ' local headers keep their previous ErsalFensaro values and shercat
                            ' ErsalSanad is not set here.
                            Return
                        Finally
                        End Try

                    End Using
                End If
            End If

' Reached either by falling through after the voucher steps or by the GoTo jumps above. From here
' on, nothing depends on Ersal.
ErsalBudget:
            'ersal Budget
            DeletQrysanad1_2 = " delete from Budget_Omrani_Amaliat  where   (Salmali='1399' or Salmali>='1401' or Salmali='1400')  and code_a=@code_a and code_sha=@code_sh   and code_dy=@code_dy  "
            ' Both Budget_Omrani tables keep the unit code in code_sha, so in these two deletes
            ' @code_sh is compared with that column rather than code_sh.
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from Budget_Omrani_Vahed  where   (Salmali='1399' or Salmali>='1401' or Salmali='1400')  and code_a=@code_a and code_sha=@code_sh    and code_dy=@code_dy   "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from  budje_masaref  where   (Salmali='1399' or Salmali>='1401' or Salmali='1400')  and code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy  "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from budje_pishnahadi_hazinejariE  where   (Salmali='1399' or Salmali>='1401' or Salmali='1400')  and code_a=@code_a and code_sh=@code_sh    and code_dy=@code_dy   "
            ' budje_date is cleared by code_a and code_sh only, so this unit's central rows go for
            ' every year and every code_dy. Only year-set rows are sent back below.
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from budje_date  where  code_a=@code_a and code_sh=@code_sh   "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from budje_pishnahadi_daramad  where  (Salmali='1399' or Salmali>='1401'  or Salmali='1400') and code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy    "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from budje_pishnahadi_hazinejari  where  (Salmali='1399' or Salmali>='1401' or Salmali='1400') and code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy    "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from budje_pishnahadi_hazineomrani  where  (Salmali='1399' or Salmali>='1401' or Salmali='1400') and code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy    "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from budje_pishnahadi_hazineomrani_amaliatproge  where (Salmali='1399' or Salmali>='1401' or Salmali='1400') and  code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy    "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from budje_pishnahadi_hazineomrani_manabetamin  where  (Salmali='1399' or Salmali>='1401' or Salmali='1400') and  code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy    "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from groh_vabaste  where  (Salmali='1399' or Salmali>='1401' or Salmali='1400') and code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy    "
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from zirgroh_vabaste  where  (Salmali='1399' or Salmali>='1401' or Salmali='1400') and code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy   "
            ' On the central side, sal_mali code holds the payan prefix written by the last step,
            ' so the same year-set tests apply to it. Deleting it in this batch pairs with
            ' resending it at the end.
            DeletQrysanad1_2 = DeletQrysanad1_2 & " delete from sal_mali  where (code='1399' or code>='1401' or code='1400') and  code_a=@code_a and code_sh=@code_sh   and code_dy=@code_dy    "


            If DeletQrysanad1_2 <> "" Then


                Dim cmd0 As SqlCommand
                ' The budget deletes again run as one batch. A failure returns before any budget
                ' table is sent, after the vouchers above may already have been written.
                cmd0 = New SqlCommand(DeletQrysanad1_2, cn)
                cmd0.CommandTimeout = 10000000
                cmd0.Parameters.AddWithValue("@code_a", code_a)
                cmd0.Parameters.AddWithValue("@code_sh", code_sh)
                cmd0.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    cmd0.ExecuteNonQuery()
                Catch ex As Exception
                    Return
                End Try

            Else

                Return
            End If

            'ersale Budget_Omrani_Amaliat
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_sh, sharh, code_a, code_sha, code_b, code_da, code_dy  from Budget_Omrani_Amaliat  as a  where  salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & order_id, DataType.DataTable)
            ' An empty read skips only this bulk copy, not the steps after it. A table with no
            ' year-set rows therefore stays empty on the central side after the delete.
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.Budget_Omrani_Amaliat"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale Budget_Omrani_Vahed
            dt_Ersal = objDbfunctions.FunQryErsal("select  (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_sh, sharh,'" & code_a & "' as  code_a, '" & code_sh & "' as code_sha,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy  from Budget_Omrani_Vahed  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.Budget_Omrani_Vahed "
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale budje_date
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy , date_pishnahadi, date_mosavab, date_motamem, date_motamem_p  from budje_date  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_date"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale budje_pishnahadi_daramad
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_g, code_k, code_m, code_t, code_t2, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari,  '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy , mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p  from budje_pishnahadi_daramad  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_pishnahadi_daramad"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale budje_pishnahadi_hazinejari
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_g, code_k, code_m, code_t, code_t2,  '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy , tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl,  tadad_pishnadi, mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p  from budje_pishnahadi_hazinejari  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_pishnahadi_hazinejari"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale budje_pishnahadi_hazinejariE
            dt_Ersal = objDbfunctions.FunQryErsal("select  (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_g, code_k, code_m, code_t, code_t2, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi,   mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p, DateSabt, code_gv, code_zv, code_m1, code_m2, code_m3  from budje_pishnahadi_hazinejariE  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_pishnahadi_hazinejariE"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale budje_masaref
            dt_Ersal = objDbfunctions.FunQryErsal("select Sharh, MabP, MabMs, MabMtP, MabMt, Id, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy, (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, darsadp, darsadmd, darsadmtp, darsadmt, MabPM, MabMsM, MabMtPM, MabMtM  from budje_masaref  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_masaref"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale budje_pishnahadi_hazineomrani
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_g, code_k, code_m, code_t, code_t2,  '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy , pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani,  pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani,   ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma,  mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address,   p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi, p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer, flag, pi_sabt, ms_sabt, mt_sabt,  p_mt_sabt, flag_mosavab, flag_p_motamem, flag_motamem  from budje_pishnahadi_hazineomrani  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_pishnahadi_hazineomrani"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using

            End If

            'ersale budje_pishnahadi_hazineomrani_amaliatproge
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_g, code_k, code_m, code_t, code_t2,  '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy , pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar,   ms_hazinevahed, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel  from budje_pishnahadi_hazineomrani_amaliatproge  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_pishnahadi_hazineomrani_amaliatproge"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale budje_pishnahadi_hazineomrani_manabetamin
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali, code_g, code_k, code_m, code_t, code_t2,  '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy , pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi,  mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi  from budje_pishnahadi_hazineomrani_manabetamin  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.budje_pishnahadi_hazineomrani_manabetamin"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale groh_vabaste
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as salmali ,code_m, name_m, sharh, gofl,  '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy   from groh_vabaste   as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.groh_vabaste"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale zirgroh_vabaste
            dt_Ersal = objDbfunctions.FunQryErsal("select (select top(1) substring(payan, 1, 4)   from sal_mali  where  code=a.salmali and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) as  salmali, code_m, name_m, sharh, gofl, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy , code_groh, DateSabt, Ersal, code_boje, code_m1, code_m2, code_m3, sath, adamchapgovahi  from zirgroh_vabaste  as a where   salmali in(select code   from sal_mali  where (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400') and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo.zirgroh_vabaste"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            'ersale sal_mali
            dt_Ersal = objDbfunctions.FunQryErsal("select substring(payan, 1, 4) as code  , name, shoro, payan, name_sal_gabl, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & codeB & "' as code_b, '" & codeDA & "' as code_da,'" & code_dy & "' as code_dy   from  sal_mali where  (substring(payan, 1, 4)>='1401' or  substring(payan, 1, 4)='1399'  or  substring(payan, 1, 4)='1400')  " & order_id, DataType.DataTable)
            If dt_Ersal.Rows.Count > 0 Then
                Using Bulk As SqlBulkCopy = New SqlBulkCopy(cn)
                    Bulk.BulkCopyTimeout = 1000000
                    Bulk.DestinationTableName = "dbo. sal_mali"
                    Try
                        Bulk.WriteToServer(dt_Ersal)

                    Catch ex As Exception
                        If Me.Visible = True Then
                        End If

                        Return
                    Finally
                    End Try

                End Using
            End If

            ' Runs only when no step above has returned. Runs that took the sanad1 GoTo paths
            ' still get here.
            ErsalKol2FensaroHogogSh()
        Catch ex As Exception

        End Try
        ' Placed after the Try block, so it runs on normal completion or after the outer Catch
        ' swallows an exception, but never after a Return. With no WHERE, it sets ErsalSanad on
        ' every shercat row.
        objDbfunctions.FunQry_SysErsal(" update shercat  set      ErsalSanad =1 ", DataType.DataTable)
        ' Appears the same way whether the run finished or an exception stopped it part way.
        MessageBox.Show("ok")

    End Sub


End Class
