' Sends accounting vouchers from the local sanad1 and sanad2 tables to a remote HTTP service as
' JSON, asks that service to remove them, and keeps local flags in step with each reply. Each
' remote exchange first posts credentials to an auth PostToken endpoint on SamaneHost, then passes
' the returned Data value to SendRequestHed on each document call, so the token request has to
' come first. Document sends go to port 8091 and removals to port 8092. Each reply is read as
' MyDetail2 and acted on only when IsSuccess is true. The shared TestSabt field carries a run's
' outcome to the ok/Error message, while database markers (EditeSanad, ErsalOmraniSaman,
' SanadDeleteSazman rows) record what has been handled so later runs skip it.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Text
Imports Newtonsoft.Json

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one remote document per voucher from the sanad2 lines of groups 6 and 7, posts it,
    ''' then records the returned id locally; a non-empty mysanad.code_dy limits the work to that
    ''' one voucher.
    ''' </summary>
    Public Sub ersalsamanekeshvarEdite(ByVal mysanad As MyDetailSanad)
        Exit Sub
        Try
            If IsConnectionAvailable() = False Then Exit Sub
            If NoeMali <> 3 Then Exit Sub

            Dim payaneMah As New DataTable
            ' Any shercat row with AdamersalSamaneDeh='1' stops the send before any voucher data
            ' is read.
            payaneMah = objDbfunctions.FunQry_sys("select AdamersalSamaneDeh  from shercat where AdamersalSamaneDeh='1'  ", ClsFunction.DataType.DataTable)
            If payaneMah.Rows.Count > 0 Then Exit Sub

            Dim cghKAlaj As String = ""
            If mysanad.code_dy <> "" Then
                ' Narrows the line query to a single voucher keyed by salmali, code_s, code_dy and
                ' code_da; single quotes are doubled so the values stay inside their SQL literals.
                cghKAlaj = " and sanad1.salmali='" & Replace(mysanad.salmali, "'", "''") & "' and sanad1.code_s='" & Replace(mysanad.code_s, "'", "''") & "' and sanad1.code_dy='" & Replace(mysanad.code_dy, "'", "''") & "' and sanad1.code_da='" & Replace(mysanad.code_da, "'", "''") & "' "
            ElseIf mysanad.salmali <> "" Then
                ' Without a code_dy, a non-empty salmali only sets Set_data.salmali, which is
                ' later compared with 1300; CInt throws on non-numeric text and the outer Catch
                ' ends the call.
                Set_data.salmali = CInt(mysanad.salmali)

            End If
            Dim dtsanad As New DataTable
            ' Reads lines of vouchers with sabt_m=1, noe neither '1' nor '2' (null allowed), a
            ' non-zero Code_SSazman and EditeSanad='1', for code_g 6 or 7. For code_g 7 with
            ' code_k 3, code_h is looked up in tafsili_hasab on the matching keys. The ORDER BY
            ' keeps each voucher's lines adjacent, which the grouping loop below depends on.
            dtsanad = objDbfunctions.FunQry(" SELECT  sanad1.ErsalOmraniSaman,sanad1.salmali, sanad1.code_a,sanad1.code_sh,sanad1.code_b,sanad1.code_da,sanad1.code_dy,   sanad1.code_s,sanad1.date_s,sanad1.sharh,case when sanad2.code_g=7 and sanad2.code_k=3 then (select code_h from tafsili_hasab   where sanad2.code_dy=code_dy and sanad2.code_da=code_da and sanad2.code_b=code_b and sanad2.salmali=salmali and sanad2.code_g=code_g  and sanad2.code_k=code_k  and sanad2.code_m=code_m and sanad2.code_t=code_t) else sanad2.code_h end as code_h ,sanad2.sharh_articl,sanad2.mab_bad,sanad2.mab_bas,sanad1.Code_SSazman   FROM           sanad1 INNER JOIN sanad2 ON sanad1.salmali =sanad2.salmali AND sanad1.code_s =sanad2.code_s AND sanad1.code_dy =sanad2.code_dy   AND sanad1.code_b =sanad2.code_b AND sanad1.code_da =sanad2.code_da where sanad1.sabt_m=1     and (sanad1.noe <>'1'   or  sanad1.noe  is null)   and (sanad1.noe <>'2'   or  sanad1.noe  is null)  and  sanad1.Code_SSazman<>0  and  EditeSanad='1'  and  (sanad2.code_g=7 or sanad2.code_g=6)  " & cghKAlaj & "   order by sanad1.code_da,sanad1.code_dy ,sanad1.salmali,sanad1.code_s,sanad2.r   ", ClsFunction.DataType.DataTable)
            Dim dtdelete As New DataTable


            ' Nothing is sent when no lines match or when Set_data.salmali is below 1300.
            If dtsanad.Rows.Count < 1 Or Val(Set_data.salmali) < 1300 Then Exit Sub



            Dim mydetailjson As New MyDetail
            mydetailjson.Username = "YOUR_USERNAME"
            mydetailjson.Password = "YOUR_PASSWORD"
            Dim JSONData As String = JsonConvert.SerializeObject(mydetailjson)  ' The input JSON string to the task


            Dim postBody As Byte() = Encoding.UTF8.GetBytes(JSONData)

            ' We need to create and send the URI as a request
            Dim requestUriadd As New System.Uri("http://" & SamaneHost & ":8091/api/auth/PostToken")


            Dim requestJson As String = SendRequest(requestUriadd, postBody, "application/json", "POST")


            Dim resaltGetToken As New MyDetail2

            ' The token reply must report IsSuccess before any document call; its Data is the
            ' token handed to SendRequestHed.
            resaltGetToken = JsonConvert.DeserializeObject(Of MyDetail2)(requestJson)
            If resaltGetToken.IsSuccess = True Then

                If dtdelete.Rows.Count > 0 Then

                    For i As Integer = 0 To dtdelete.Rows.Count - 1




                        Try

                            'رفع سند پیش نویسی

                            Dim requestUriaddateSanad As New System.Uri("http://" & SamaneHost & ":8091/api/Financial/PostRemoveDoc?orgdocId=" & dtdelete.Rows(i)("Code_SSazman").ToString & "")
                            Dim JSONDataAddsanad As String = ""


                            Dim postBodyaddSanad As Byte() = Encoding.UTF8.GetBytes(JSONDataAddsanad)
                            Dim requestJsonSanad As String = SendRequestHed(requestUriaddateSanad, postBodyaddSanad, "application/json", "POST", resaltGetToken.Data)

                            Dim resaltPostSanad As New MyDetail2

                            resaltPostSanad = JsonConvert.DeserializeObject(Of MyDetail2)(requestJsonSanad)
                            If resaltPostSanad.IsSuccess = True Then

                                objDbfunctions.FunQry("update sanad1delete set ersal='1' where  code_a='" & Trim(dtdelete.Rows(i)("code_a").ToString) & "'  and code_sh='" & Trim(dtdelete.Rows(i)("code_sh").ToString) & "' and code_b='" & Trim(dtdelete.Rows(i)("code_b").ToString) & "' and code_da='" & Trim(dtdelete.Rows(i)("code_da").ToString) & "' and code_dy='" & Trim(dtdelete.Rows(i)("code_dy").ToString) & "'  and code_s='" & Val(dtdelete.Rows(i)("code_s").ToString) & "'  and salmali='" & Val(dtdelete.Rows(i)("salmali").ToString) & "'  and Code_SSazman='" & Val(dtdelete.Rows(i)("Code_SSazman").ToString) & "'  ", ClsFunction.DataType.DataTable)
                                TestSabt = True

                            End If
                        Catch ex As Exception

                        End Try
                    Next


                End If

                If dtsanad.Rows.Count > 0 Then
                    Dim Li As New List(Of MyDetail4)

                    ' Each row adds one detail line to Li, but the document is built and posted
                    ' only on the last row of a voucher, so at that point Li holds all of that
                    ' voucher's lines.
                    For i As Integer = 0 To dtsanad.Rows.Count - 1
                        Dim listsanad As New MyDetail4
                        Dim detalesanad As New MyDetail5


                        listsanad.HeadLineCode = Val(dtsanad.Rows(i)("code_h").ToString)
                        listsanad.Debtor = Val(dtsanad.Rows(i)("mab_bad").ToString)
                        listsanad.Creditor = Val(dtsanad.Rows(i)("mab_bas").ToString)
                        listsanad.Description = Trim(dtsanad.Rows(i)("sharh_articl").ToString)

                        Li.Add(listsanad)


                        If i <> dtsanad.Rows.Count - 1 Then

                            ' A group ends when the next row differs in salmali, code_s or
                            ' code_dy, or at the final row. Example: rows 0 and 1 share all three
                            ' keys and row 2 does not. Row 0 jumps to ingoto with one line in Li,
                            ' row 1 posts a document with two lines, and row 2 starts a new group.
                            If Val(dtsanad.Rows(i)("salmali").ToString) <> Val(dtsanad.Rows(i + 1)("salmali").ToString) Or Val(dtsanad.Rows(i)("code_s").ToString) <> Val(dtsanad.Rows(i + 1)("code_s").ToString) Or Val(dtsanad.Rows(i)("code_dy").ToString) <> Val(dtsanad.Rows(i + 1)("code_dy").ToString) Then
                            Else
                                GoTo ingoto
                            End If
                        End If


                        Try

                            ' == start 97 01 06 fix 
                            Dim selectsalmali As String = Set_data.salmali

                            Dim dt_saldefault As New DataTable

                            ' Takes the first four characters of sal_mali.shoro for this voucher's
                            ' year and location keys; when a row is found, that value replaces
                            ' Set_data.salmali as the FinancialYear sent.
                            dt_saldefault = objDbfunctions.FunQry("SELECT        SUBSTRING(shoro, 1, 4) AS Expr1  FROM            sal_mali   where code='" & Trim(dtsanad.Rows(i)("salmali").ToString) & "'  and code_a='" & Trim(dtsanad.Rows(i)("code_a").ToString) & "'  and code_sh='" & Trim(dtsanad.Rows(i)("code_sh").ToString) & "' and code_b='" & Trim(dtsanad.Rows(i)("code_b").ToString) & "' and code_da='" & Trim(dtsanad.Rows(i)("code_da").ToString) & "' and code_dy='" & Trim(dtsanad.Rows(i)("code_dy").ToString) & "' ", ClsFunction.DataType.DataTable)

                            If dt_saldefault.Rows.Count > 0 Then
                                selectsalmali = Val(dt_saldefault.Rows(0)(0).ToString)
                            End If

                            ' A year below 1300 drops the whole group, and Li is emptied so its
                            ' lines do not carry into the next voucher.
                            If Val(selectsalmali) < 1300 Then
                                Li.Clear()

                                GoTo ingoto

                            End If

                            ' ==end 97 01 06 fix 

                            detalesanad.VillageCode = Trim(dtsanad.Rows(i)("code_a").ToString) & Trim(dtsanad.Rows(i)("code_sh").ToString) & Trim(dtsanad.Rows(i)("code_b").ToString) & Trim(dtsanad.Rows(i)("code_da").ToString) & Trim(dtsanad.Rows(i)("code_dy").ToString).Substring(Microsoft.VisualBasic.Len(Trim(dtsanad.Rows(i)("code_dy").ToString)) - 6, 6)

                            ' VillageCode, set just above, joins trimmed code_a, code_sh, code_b
                            ' and code_da with the last six characters of code_dy; for example,
                            ' code_dy '12345678' gives '345678'. A code_dy shorter than six
                            ' characters makes Substring throw, and the Catch drops the group.
                            ' ParentDocId uses ErsalOmraniSaman when it is positive and otherwise
                            ' Code_SSazman, which the query keeps non-zero.
                            If Val(Trim(dtsanad.Rows(i)("ErsalOmraniSaman").ToString)) > 0 Then
                                detalesanad.ParentDocId = CInt(Trim(dtsanad.Rows(i)("ErsalOmraniSaman").ToString))
                            Else
                                detalesanad.ParentDocId = CInt(Trim(dtsanad.Rows(i)("Code_SSazman").ToString))
                            End If


                            detalesanad.FinancialYear = selectsalmali.ToString
                            ' date_s goes through tabdil and CDate three times, once each for
                            ' year, month and day, which are joined with hyphens; month and day
                            ' pass through set_mah first.
                            detalesanad.DocDate = CDate(tabdil(Trim(dtsanad.Rows(i)("date_s").ToString))).Year.ToString & "-" & Miritor.ClsFunction.set_mah(CDate(tabdil(Trim(dtsanad.Rows(i)("date_s").ToString))).Month).ToString & "-" & Miritor.ClsFunction.set_mah(CDate(tabdil(Trim(dtsanad.Rows(i)("date_s").ToString))).Day).ToString

                            detalesanad.Description = Trim(dtsanad.Rows(i)("sharh").ToString)

                            ' DocDetails holds a reference to Li, not a copy, so serialization has
                            ' to happen before the Li.Clear calls below.
                            detalesanad.DocDetails = Li

                            Dim JSONDataAdd As String = JsonConvert.SerializeObject(detalesanad)  ' The input JSON string to the task


                            Dim postBodyadd As Byte() = Encoding.UTF8.GetBytes(JSONDataAdd)

                            ' We need to create and send the URI as a request
                            Dim requestUriaddateadd As New System.Uri("http://" & SamaneHost & ":8091/api/Financial/PostAddDoc")

                            Dim requestJsonadd As String = SendRequestHed(requestUriaddateadd, postBodyadd, "application/json", "POST", resaltGetToken.Data)

                            Dim resaltPostadd As New MyDetail2

                            resaltPostadd = JsonConvert.DeserializeObject(Of MyDetail2)(requestJsonadd)
                            ' Local rows are updated only when the service reports success; a
                            ' failed post leaves EditeSanad='1', so the voucher matches the line
                            ' query again on the next run.
                            If resaltPostadd.IsSuccess = True Then

                                'sabt dar client baray in ke payan eslah sanad
                                If Val(Trim(dtsanad.Rows(i)("ErsalOmraniSaman").ToString)) > 0 Then
                                    ' When the voucher already has a remote id, that id is first
                                    ' moved into Code_SSazman, then the next update stores the new
                                    ' id from resaltPostadd.Data in ErsalOmraniSaman. Example:
                                    ' ErsalOmraniSaman 40 and reply Data 57 leave Code_SSazman 40
                                    ' and ErsalOmraniSaman 57.
                                    objDbfunctions.FunQry("update sanad1 set EditeSanad='0', Code_SSazman='" & Trim(dtsanad.Rows(i)("ErsalOmraniSaman").ToString) & "'   where  code_a='" & Trim(dtsanad.Rows(i)("code_a").ToString) & "'  and code_sh='" & Trim(dtsanad.Rows(i)("code_sh").ToString) & "' and code_b='" & Trim(dtsanad.Rows(i)("code_b").ToString) & "' and code_da='" & Trim(dtsanad.Rows(i)("code_da").ToString) & "' and code_dy='" & Trim(dtsanad.Rows(i)("code_dy").ToString) & "'  and code_s='" & Val(dtsanad.Rows(i)("code_s").ToString) & "'  and salmali='" & Val(dtsanad.Rows(i)("salmali").ToString) & "'  ", ClsFunction.DataType.DataTable)
                                    objDbfunctions.FunQry("update sanad1 set EditeSanad='0',ErsalOmraniSaman='" & Val(resaltPostadd.Data) & "'   where  code_a='" & Trim(dtsanad.Rows(i)("code_a").ToString) & "'  and code_sh='" & Trim(dtsanad.Rows(i)("code_sh").ToString) & "' and code_b='" & Trim(dtsanad.Rows(i)("code_b").ToString) & "' and code_da='" & Trim(dtsanad.Rows(i)("code_da").ToString) & "' and code_dy='" & Trim(dtsanad.Rows(i)("code_dy").ToString) & "'  and code_s='" & Val(dtsanad.Rows(i)("code_s").ToString) & "'  and salmali='" & Val(dtsanad.Rows(i)("salmali").ToString) & "'  ", ClsFunction.DataType.DataTable)
                                Else
                                    ' A first send only stores the returned id; in both branches
                                    ' EditeSanad becomes '0', which keeps the voucher out of the
                                    ' EditeSanad='1' query afterwards.
                                    objDbfunctions.FunQry("update sanad1 set EditeSanad='0',ErsalOmraniSaman='" & Val(resaltPostadd.Data) & "'   where  code_a='" & Trim(dtsanad.Rows(i)("code_a").ToString) & "'  and code_sh='" & Trim(dtsanad.Rows(i)("code_sh").ToString) & "' and code_b='" & Trim(dtsanad.Rows(i)("code_b").ToString) & "' and code_da='" & Trim(dtsanad.Rows(i)("code_da").ToString) & "' and code_dy='" & Trim(dtsanad.Rows(i)("code_dy").ToString) & "'  and code_s='" & Val(dtsanad.Rows(i)("code_s").ToString) & "'  and salmali='" & Val(dtsanad.Rows(i)("salmali").ToString) & "'  ", ClsFunction.DataType.DataTable)
                                End If
                                TestSabt = True

                            End If


                            ' Li is emptied after each posted group, whether or not the post
                            ' succeeded, so the next voucher starts with no lines; the Catch does
                            ' the same when building or sending throws.
                            Li.Clear()

                        Catch ex As Exception
                            Li.Clear()

                        End Try
ingoto:
                    Next

                End If


            End If


        Catch ex As Exception

        End Try
    End Sub

    Public Sub DeleseSanad(ByVal meshow As Boolean)
        Try
            Exit Sub

        Catch ex As Exception

        End Try


        ' With meshow true, the TestSabt value left by an earlier run chooses between an ok box
        ' and an Error box; with meshow false, a false flag returns quietly and a true one runs a
        ' shercat lookup whose result is not kept.
        If meshow = True Then
            If TestSabt = False Then
                MessageBox.Show("Error")
            Else
                MessageBox.Show("ok")
            End If
        Else
            If TestSabt = False Then Exit Sub

            objDbfunctions.FunQry_sys("select DeleteSanadSazman  from shercat where DeleteSanadSazman='1'  ", ClsFunction.DataType.DataTable)

        End If

    End Sub

    ''' <summary>
    ''' Asks the remote service to remove each voucher that has a remote id and is not yet listed in
    ''' SanadDeleteSazman, logs each success there, and reports the combined result in a message
    ''' box.
    ''' </summary>
    Public Sub DeleseSanadFensaro(ByVal mysanad As MyDetailSanad)
        ' meshow is fixed at True here, so the error boxes below and the final ok/Error box are
        ' shown to the user.
        Dim meshow As Boolean = True
        Try


            ' TestSabt is reset so that a result left by earlier code cannot appear as ok; it
            ' stays False if the token request fails.
            TestSabt = False
            ' The run continues when NoeMali is 3 or the form is hidden; a visible form with
            ' another NoeMali returns silently.
            If NoeMali <> 3 And Me.Visible = True Then Exit Sub
            If IsConnectionAvailable() = False Then
                If meshow Then
                    Pmsgbox.ShowMessage(1, "ارتباط با اينترنت داده برقرار نمي باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

                ' Exit Sub inside the Try leaves the method, so the final ok/Error box is not
                ' shown in this case, nor when no rows are found.
                Exit Sub
            End If


            Dim cghKAlaj As String = ""
            If mysanad.code_dy <> "" Then
                ' Unlike the send filter, this one omits code_s, so every voucher of that year for
                ' the code_dy and code_da pair is selected.
                cghKAlaj = " and sanad1.salmali='" & Replace(mysanad.salmali, "'", "''") & "'  and sanad1.code_dy='" & Replace(mysanad.code_dy, "'", "''") & "' and sanad1.code_da='" & Replace(mysanad.code_da, "'", "''") & "' "
            End If
            Dim dtSanadDelete As New DataTable
            ' The first half takes vouchers with a positive Code_SSazman and the second those with
            ' a positive ErsalOmraniSaman renamed to Code_SSazman, so a voucher holding both ids
            ' yields two rows. Each half drops a voucher once SanadDeleteSazman has a row with its
            ' Code_sAsli under the same keys and id, which is what limits each removal to one
            ' request.
            dtSanadDelete = objDbfunctions.FunQryFensaro(" SELECT        salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, Code_SSazman,Code_sAsli,EditeSanad  FROM            sanad1  where Code_SSazman>0  and Code_sAsli not in(select Code_sAsli  from SanadDeleteSazman where code_a=sanad1.code_a and code_sh=sanad1.code_sh and code_b=sanad1.code_b and Code_SSazman=sanad1.Code_SSazman  and code_da=sanad1.code_da and code_dy=sanad1.code_dy and salmali=sanad1.salmali) " & cghKAlaj & "   union all  SELECT        salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, ErsalOmraniSaman as Code_SSazman,Code_sAsli,EditeSanad  FROM            sanad1  where ErsalOmraniSaman>0   and Code_sAsli not in(select Code_sAsli  from SanadDeleteSazman where code_a=sanad1.code_a and code_sh=sanad1.code_sh and code_b=sanad1.code_b and Code_SSazman=sanad1.ErsalOmraniSaman  and code_da=sanad1.code_da and code_dy=sanad1.code_dy and salmali=sanad1.salmali)  " & cghKAlaj & " ", ClsFunction.DataType.DataTable)

            If dtSanadDelete.Rows.Count < 1 Then

                If meshow Then
                    Pmsgbox.ShowMessage(1, "اطلاعات نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

                Exit Sub
            End If


            Dim mydetailjson As New MyDetail
            mydetailjson.Username = "YOUR_USERNAME"
            mydetailjson.Password = "YOUR_PASSWORD"
            Dim JSONData As String = JsonConvert.SerializeObject(mydetailjson)  ' The input JSON string to the task

            Dim postBody As Byte() = Encoding.UTF8.GetBytes(JSONData)

            ' We need to create and send the URI as a request
            Dim requestUrigetToken As New System.Uri("http://" & SamaneHost & ":8092/api/Auth/PostToken")

            ' The token comes from the endpoint on port 8092, not the 8091 one used for sending,
            ' and its Data is passed with each removal.
            Dim requestJsonGetToken As String = SendRequest(requestUrigetToken, postBody, "application/json", "POST")
            Dim resaltGetToken As New MyDetail2

            resaltGetToken = JsonConvert.DeserializeObject(Of MyDetail2)(requestJsonGetToken)
            If resaltGetToken.IsSuccess = True Then
                If dtSanadDelete.Rows.Count > 0 Then

                    For i As Integer = 0 To dtSanadDelete.Rows.Count - 1
                        Try


                            ' orgdocId carries the row's remote id in the query string; the body
                            ' is an empty UTF-8 string.
                            Dim requestUriDelete As New System.Uri("http://" & SamaneHost & ":8092/api/Financial/PostRemoveDoc?orgdocId=" & dtSanadDelete.Rows(i)("Code_SSazman").ToString & "")
                            Dim JSONDataDelete As String = ""


                            Dim postBodyDelete As Byte() = Encoding.UTF8.GetBytes(JSONDataDelete)
                            Dim requestJsonDelete As String = SendRequestHed(requestUriDelete, postBodyDelete, "application/json", "POST", resaltGetToken.Data)

                            Dim resaltPostDelete As New MyDetail2

                            resaltPostDelete = JsonConvert.DeserializeObject(Of MyDetail2)(requestJsonDelete)
                            If resaltPostDelete.IsSuccess = True Then
                                ' Recording the removal in SanadDeleteSazman, along with the
                                ' Code_sAsli and EditeSanad values read, is what excludes this row
                                ' from the next query.
                                objDbfunctions.FunQryFensaro("insert into  SanadDeleteSazman select '" & Trim(dtSanadDelete.Rows(i)("salmali").ToString) & "' as  salmali,'" & Trim(dtSanadDelete.Rows(i)("code_s").ToString) & "' as  code_s,'" & Trim(dtSanadDelete.Rows(i)("code_a").ToString) & "' as  code_a,'" & Trim(dtSanadDelete.Rows(i)("code_sh").ToString) & "' as  code_sh,'" & Trim(dtSanadDelete.Rows(i)("code_b").ToString) & "' as  code_b,'" & Trim(dtSanadDelete.Rows(i)("code_da").ToString) & "' as  code_da,'" & Trim(dtSanadDelete.Rows(i)("code_dy").ToString) & "' as  code_dy,'" & Trim(dtSanadDelete.Rows(i)("Code_SSazman").ToString) & "'  as  Code_SSazman, '" & Trim(dtSanadDelete.Rows(i)("Code_sAsli").ToString) & "' as Code_sAsli, '" & Trim(dtSanadDelete.Rows(i)("EditeSanad").ToString) & "' as EditeSanad   ", ClsFunction.DataType.DataTable)
                                ' TestSabt ends True only if every row succeeds. Example with
                                ' three rows: success at 0 sets True, failure at 1 sets False, and
                                ' success at 2 gives False OrElse False, which is False. The i = 0
                                ' test lets the first row start the chain.
                                TestSabt = (i = 0 OrElse TestSabt)
                            Else
                                TestSabt = False

                            End If


                        Catch ex As Exception
                            ' An exception on one row marks the run as failed, but the loop goes
                            ' on to the next row.
                            TestSabt = False

                        End Try


                    Next
                End If
            End If


        Catch ex As Exception

        End Try

        ' Reached after the loop or after an error swallowed by the outer Catch; TestSabt chooses
        ' between the ok box and the Error box.
        If meshow Then
            If TestSabt = False Then
                MessageBox.Show("Error")
            Else
                MessageBox.Show("ok")
            End If
        Else
            If TestSabt = False Then Exit Sub
            objDbfunctions.FunQry_sys("select DeleteSanadSazman  from shercat where DeleteSanadSazman='1'  ", ClsFunction.DataType.DataTable)

        End If

    End Sub

End Class
