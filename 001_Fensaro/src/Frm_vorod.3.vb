' Copies one company's personnel, education, insurance, decree and salary rows from the local
' database to a central SQL Server. The company codes come from the first qualifying shercat row.
' The method then opens the central connection and deletes that company's remote rows in one
' batch. After that it re-reads each local table and bulk-inserts it, with the codes written into
' every row. All eleven copies share the form-level dt field and the one open connection, and they
' run in a fixed order with no transaction around them.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Frm_vorod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every copy step reuses this field: each local select overwrites it before its bulk insert.
    ''' After a complete run it holds the rows read for p_M_Mohasebe_Moavage.
    ''' </summary>
    Dim dt As DataTable

    ''' <summary>
    ''' Replaces one company's personnel, insurance, education, decree and salary rows on the
    ''' central server with the local rows. An exception before the remote deletes ends the method
    ''' silently; one after them is passed on to the caller.
    ''' </summary>
    Public Sub ErsalKol2FensaroHogogSh()

        ' Turns True only after the remote deletes have run, and the outer Catch uses it to choose
        ' between ending quietly and rethrowing.
        Dim delDone As Boolean = False
        Try

            Dim dt_select_sal As New DataTable
            Dim code_a As String = ""
            Dim code_sh As String = ""
            Dim code_dy As String = ""

            ' This zero padded with nine spaces is written as code_b and code_da on every copied
            ' row; the delete filters never use these two columns.
            Dim code_b As String = "0         "
            Dim code_da As String = "0         "

            ' Only the first row by id is used, and the where clause skips rows with any of the
            ' three codes empty. With no such row the method exits before it touches the central
            ' server.
            dt_select_sal = objDbfunctions.FunQry_Sys(" select code_a,code_sh,code_dy from shercat   where code_dy<>'' and code_sh<>'' and code_a<>''  order by id ", ClsFunction.DataType.DataTable)
            If dt_select_sal.Rows.Count < 1 Then Exit Sub
            ' Doubling single quotes lets the codes sit inside the quoted literals of every delete
            ' and select below; a value ab'c becomes ab''c, which SQL Server reads back as ab'c.
            code_a = dt_select_sal.Rows(0)(0).ToString.Replace("'", "''")
            code_sh = dt_select_sal.Rows(0)(1).ToString.Replace("'", "''")
            code_dy = dt_select_sal.Rows(0)(2).ToString.Replace("'", "''")

            ' The Using block closes the connection on every exit path, including each Exit Sub
            ' and each rethrown exception.
            Using c_Secretariat As New SqlConnection
            c_Secretariat.ConnectionString = "server=" & CentralServer & " ; database=CalriRoRADSh ;user id =YOUR_USER ; password=YOUR_PASSWORD "
            ' A failed Open is swallowed here and caught by the state check that follows, so an
            ' unreachable server ends the method without an error.
            Try
                c_Secretariat.Open()
            Catch ex As Exception
            End Try

            If c_Secretariat.State = ConnectionState.Closed Then Exit Sub
            ' Runs through objDbfunctions.FunQryErsal, not the central connection, before any
            ' remote change. An exception from it reaches the outer Catch while delDone is still
            ' False, so it is not reported.
            objDbfunctions.FunQryErsal(" ALTER  TABLE  sanad1  ADD   ErsalOmraniSaman    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)


            Dim dt_session As New DataTable
            Dim dt_date As New DataTable
            ' Appended to every local select below; since it stays empty, each select is limited
            ' only by its own conditions.
            Dim where As String = ""


            ' Only the row count of this constant query is used: an empty result stops the method
            ' before any remote delete.
            dt_date = objDbfunctions.FunQryErsal(" select  '0         ' as  code_a,'0         ' as  code_sh ,'0         ' as  code_b ,'0         ' as  code_da  ,'0         ' as  code_dy      ", ClsFunction.DataType.DataTable)
            If dt_date.Rows.Count < 1 Then Exit Sub
            Dim del As String = ""
            ' The eleven deletes are joined into one batch and sent as one command. Each is
            ' limited to this company's code_a, code_sh and code_dy, so remote rows of other
            ' companies stay untouched.
            del = del & " delete from p_etlate_persnel  where  code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete from p_Ev_Ahkam_Hogog  where    code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete from p_Ev_Ahkam_Moshakhasat  where    code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete from p_Ev_Ahkam_Sayer  where     code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            ' The two salary tables are cleared only for years after 1397, the same years their
            ' local selects pick. For example, rows with sal_jari 1398 are deleted and resent,
            ' while 1396 rows stay on the server as they are.
            del = del & " delete from p_M_Mohasebe_Hogog  where  (sal_jari>'1397')  and    code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete from p_M_Mohasebe_Moavage  where  (sal_moaser>'1397')  and    code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete from p_ep_bime_sarbarg  where   code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete from p_ep_bime_Ejtemai  where   code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete from p_ep_bime_darmani  where   code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete  from p_ep_tahsilat   where   code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "
            del = del & " delete  from p_Ep_sayer   where   code_a='" & code_a & "' and code_sh='" & code_sh & "'   and code_dy='" & code_dy & "'  "

            If del <> "" Then
                Dim cmddel As New SqlCommand(del, c_Secretariat)
                ' This timeout and each BulkCopyTimeout are in seconds; 10000000 seconds is over
                ' 115 days, so large deletes are in effect never cut off.
                cmddel.CommandTimeout = 10000000
                Try
                    cmddel.ExecuteNonQuery()
                    ' A failure here takes the Exit Sub with delDone still False, so it is not
                    ' reported. Statements in the batch that ran before the failing one are not
                    ' rolled back by this code.
                    delDone = True
                Catch ex As Exception
                    Exit Sub
                End Try
            Else
                Exit Sub
            End If


            ' Local rows are picked by code_a='0' and get the company codes as literal columns, so
            ' the remote copy carries the real keys. SqlBulkCopy without ColumnMappings matches
            ' columns by position, so the order of this select list must match the column order of
            ' dbo.p_ep_tahsilat on the central server; the same holds for every select below.
            dt = objDbfunctions.FunQryErsal(" select code_p, code_tahsil, code_madrak, balatarin, code_reshte, tarikh_akhz, code_keshvar, code_ostan, code_shahr, name_mahale_tahsil, tozihat, sabt, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy   from p_ep_tahsilat   where  code_a='0'      " & where & "", ClsFunction.DataType.DataTable)
            ' A local table with no rows skips the insert, which leaves the company with no rows
            ' in that remote table after the delete.
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_ep_tahsilat"
                    ' A failed write is passed on, so later tables are not copied. This
                    ' company's rows in that remote table stay deleted until the next successful
                    ' run.
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then

                        End If
                        ' Throw keeps the original stack trace; the outer Catch then finds delDone
                        ' True and throws it on to the caller.
                        Throw

                    End Try
                End Using
            End If


            ' Copied second; a failure here leaves the education rows already resent but this
            ' table and every later one empty for the company on the server.
            dt = objDbfunctions.FunQryErsal(" select code_p, vazhiet_nazam, date_az, date_kh, alate_moafiat, din, mazhab, meliat, code_keshvar, sh_govahiname, sh_pasport, sabt, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy   from p_Ep_sayer   where  code_a='0'      " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_Ep_sayer"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then

                        End If
                        Throw

                    End Try
                End Using
            End If

            ' The select spans two string lines joined with & _. The company codes sit before
            ' DateG_fal, UserName and Pas, and the position-based copy depends on that placement.
            dt = objDbfunctions.FunQryErsal(" select code_p, name_p, family_p, name_padar, code_keshvar_sodor, code_ostan_sodor, code_shahr_sodor, code_keshvar_tavalod, code_ostan_tavalod, code_shahr_tavalod, jansiat, sh_shanasname, sh_seryal_a, sh_seryal_b, " & _
         "         code_mali, tarikh_tavalod, tarikh_sodor, pic, bakhsh_sodor, tahol, g_fal, sabt, flag, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy , DateG_fal, UserName, Pas  from p_etlate_persnel   where  code_a='0'      " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_etlate_persnel"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If

            ' Id is read locally and sent in the last position like any other value, with no
            ' KeepIdentity option set on this copy.
            dt = objDbfunctions.FunQryErsal(" select code_p, noe_bime, name_bime, tarikh_bime_shode, shomare_daftarche, sabt, mafiat_takmili, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy , Id  from p_ep_bime_sarbarg   where  code_a='0'      " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_ep_bime_sarbarg"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If
            ' The three insurance tables are copied header, social, medical, each with its own
            ' bulk copy, so a failure in the medical one leaves the header and social rows already
            ' on the server.
            dt = objDbfunctions.FunQryErsal(" select  code_p, tarikh_ejra, sahme_karfarma, sahme_bikari, sahme_bime_shode, sabt, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy , Cosahme_karfarma, Cosahme_bikari, Cosahme_bime_shode, TedadFarzand  from p_ep_bime_Ejtemai   where  code_a='0'      " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_ep_bime_Ejtemai"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If

            dt = objDbfunctions.FunQryErsal(" select  code_p, tarikh_ejra, tabai1, tabai2, tabai3, moafiat_janbazi, vaziat_bime_shode, sabt, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy , NoeMafiyatKarfarma, NoeMafiyatKarmand  from p_ep_bime_darmani   where  code_a='0'      " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_ep_bime_darmani"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If
            dt = objDbfunctions.FunQryErsal(" select code_p, sh_hokm, name_mazaya, mablag, date_ejra, olaviat, sabt, flag, code_estekhdam, code_makhfi, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy   from p_Ev_Ahkam_Hogog   where  code_a='0'     " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_Ev_Ahkam_Hogog"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If

            ' This is the widest select here; adding or moving a column in it, or in the remote
            ' table, shifts every ordinal match after that point.
            dt = objDbfunctions.FunQryErsal(" select  code_p, sh_hokm, code_shogle, date_sodor, name_hokm, code_estakhdam, code_post, code_mahal_khadmat, code_markaz_hazine, date_estakhdam, noe_khadmat, date_ejra, date_atabar, sharh, flag, sabt, olaviat,    estekhdame_jadid, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy , NoeKar, Sabege, Shagel, SabegeDehtar, TedadDeh  from p_Ev_Ahkam_Moshakhasat   where  code_a='0'      " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_Ev_Ahkam_Moshakhasat"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If

            ' Three string lines joined with & _ build this select; the ordinal mapping relies on
            ' the company codes staying between mafiatomr and Pasandaz.
            dt = objDbfunctions.FunQryErsal(" select   code_p, sh_hokm, shomare_parvande, code_gorohe_maliati, code_taminejtemai, shomare_bimetaminejtemai, code_bimedarmani, shomare_bimedarmani, code_bimebazneshastagi, shomare_bimebazneshastagi, " & _
      "      code_bimedana, shomare_bimedana, code_bimealborz, shomare_bimealborz, sabt, flag, chek_taminejtemai, chek_bimedarmani, chek_bimebazneshastagi, chek_darayi, chek_takmili, mafiattakmili, chek_omr, mafiatomr, " & _
      "       '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy , Pasandaz  from p_Ev_Ahkam_Sayer  where  code_a='0'    " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_Ev_Ahkam_Sayer"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If


            ' Unlike the other tables, there is no code_a filter here, so every local salary row
            ' with sal_jari after 1397 is sent. If the remote id is an identity column,
            ' SqlBulkCopy without KeepIdentity gives the rows new values.
            dt = objDbfunctions.FunQryErsal(" select  code_estakhdam, sal_jari, mah_jari, code_p, olaviat, noe_amalkar, name_amalkar, magdar, noe, id, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy   from  p_M_Mohasebe_Hogog  where  sal_jari>1397    " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_M_Mohasebe_Hogog"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If
            ' Like the table above, this one is read without a code_a filter, here by sal_moaser,
            ' the same column its remote delete limits on; every selected row gets this company's
            ' codes.
            dt = objDbfunctions.FunQryErsal(" select code_estakhdam, sal_jari, mah_jari, code_p, olaviat, noe_amalkar, name_amalkar, magdar, noe, sal_moaser, mah_moaser, id, '" & code_a & "' as  code_a, '" & code_sh & "' as code_sh,'" & code_b & "' as code_b, '" & code_da & "' as code_da,'" & code_dy & "' as code_dy   from  p_M_Mohasebe_Moavage  where  sal_moaser>1397    " & where & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Using bulkCopy As New SqlBulkCopy(c_Secretariat)
                    bulkCopy.BulkCopyTimeout = 1000000
                    bulkCopy.DestinationTableName =
                        "dbo.p_M_Mohasebe_Moavage"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy.WriteToServer(dt)
                    Catch ex As Exception
                        ' Handle exception.
                        If Visible = True Then
                        End If
                        Throw

                    End Try
                End Using
            End If

            End Using
        Catch ex As Exception
            ' Before the deletes nothing remote has changed, so ending quietly leaves the server
            ' as it was. After them the error is rethrown, because the company's remote data may
            ' now be partly missing.
            If delDone Then Throw
        End Try
    End Sub


End Class
