' Copies one financial year of data for the dehyari rows marked sabt='1' from the local database
' to the central SQL Server database CalriRoRADKol, replacing whatever the central side already
' holds for the same units. ErsalKol2Fensaro first runs gate checks and asks for confirmation,
' then opens its own connection to Form_Main_mali_a1.CentralServer. It clears the matching central
' rows with one batched delete command, then reads local tables through objDbfunctions.FunQry and
' pushes each result with SqlBulkCopy. Order matters: every delete runs before any insert so that
' copies are not doubled, and local sanad1 rows are flagged as sent only after sanad2 has been
' written. A MyDetailSanad argument can narrow the run to one unit and one code_s, which also
' skips the budje_*, Budget_Omrani_* and p_* tables. Option Compare Text makes string comparisons
' in this file, such as code_a = "03", ignore case.
Option Compare Text
Imports Newtonsoft.Json
Imports System.Text
Imports System.Security.Cryptography

Partial Public Class Form_ٍErsal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the transfer finishes and False when a check or step stops it. Every
    ''' message box and the confirmation prompt depend on Me.Visible, so a hidden form runs the
    ''' whole transfer silently and the Boolean is the only outcome the caller sees. Passing a
    ''' MyDetailSanad with an empty code_dy sends all registered units. Passing one with a code_s
    ''' whose Val is above zero sends only that document's sanad rows plus the coding, group and
    ''' year tables.
    ''' </summary>
    Public Function ErsalKol2Fensaro(ByVal mysanad As Form_Main_mali_a1.MyDetailSanad) As Boolean
        ' The result starts as True, so any Exit Function below that does not Return a value
        ' reports success to the caller.
        ErsalKol2Fensaro = True

        Try

            Dim dt As New DataTable

            ' A shercat row with AdamersalSamaneDeh='1' blocks all sending: the function returns
            ' False at once and shows no message, even when the form is visible.
            dt = objDbfunctions.FunQry_sys("select AdamersalSamaneDeh  from shercat where AdamersalSamaneDeh='1'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ErsalKol2Fensaro = False
                Exit Function
            End If

            ' For code_a "03" the year must be at least 1395. A visible form shows the error and
            ' returns False. A hidden form reaches Exit Function with the True set at the start,
            ' so the caller sees success although nothing was sent.
            If set_data.code_a = "03" And set_data.salmali < 1395 Then
                If Me.Visible = True Then
                    Pmsgbox.ShowMessage(1, "ارسال اطلاعات برای سال مالی کوچکتر از 1395 امکان پذیر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return False
                End If
                Exit Function
            End If
            Dim direditnew As String
            ' Reads the second line of setting.ini in the set_data.buffer folder into direditnew
            ' through legacy file number 1. The first LineInput call only skips the first line.
            ' Any error here, such as a missing file, is swallowed and the transfer continues.
            Try
                Dim windir As String = Environ$("WinDir")
                FileOpen(1, set_data.buffer & "\setting.ini", OpenMode.Input, OpenAccess.Read)
                direditnew = LineInput(1)
                direditnew = LineInput(1)
                FileClose(1)
            Catch ex As Exception

            End Try
            Dim sqlConn As SqlClient.SqlConnection
            sqlConn = New SqlClient.SqlConnection
            ' All central deletes and bulk copies use this single connection. The local reads go
            ' through objDbfunctions, and the final transmission insert uses ClsFunction.setcon().
            sqlConn.ConnectionString = "server=" & Form_Main_mali_a1.CentralServer & " ; database=CalriRoRADKol ;user id =FensaroAll ; password=YOUR_PASSWORD "

            ' A failed Open is swallowed here, so the State check below is what actually detects
            ' an unreachable central server.
            Try
                sqlConn.Open()
            Catch ex As Exception
            End Try

            ' An unopened connection ends the run with False. Only a visible form shows the
            ' numbered error message first; both branches return the same result.
            If sqlConn.State = ConnectionState.Closed Then
                If Me.Visible = True Then
                    Pmsgbox.ShowMessage(1, "خطا شماره 1", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return False
                Else
                    Return False
                End If
            End If


            Dim dtc As New DataTable

            ' The confirmation is asked only when the form is visible. Answering No returns False
            ' before anything on the central server is touched.
            If Me.Visible = True Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات ارسال شوند ؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                    Return False
                End If
            End If

            Dim dth As New DataTable
            Dim filterdehyar As String = ""
            ' When code_dy is given, the five code columns of mysanad are appended as an extra AND
            ' condition to most local queries below, restricting them to that one unit. With an
            ' empty code_dy the filter stays empty and every registered unit is included.
            If mysanad.code_dy <> "" Then
                filterdehyar = " and   code_a='" & mysanad.code_a & "' and code_sh='" & mysanad.code_sh & "' and code_b='" & mysanad.code_b & "' and code_da='" & mysanad.code_da & "' and  code_dy='" & mysanad.code_dy & "' "
            End If
            ' Selects the registered units from the local dehyari table. These rows drive the
            ' per-unit deletes and supply the code_dy written to transmission at the end.
            dth = objDbfunctions.FunQry(" select * from dehyari where sabt='1'  " & filterdehyar, ClsFunction.DataType.DataTable)
            ' If no registered unit matches, the function returns False with no message and before
            ' any central change.
            If dth.Rows.Count < 1 Then
                Return False
            End If
            Dim q_del As String = ""
            Dim filtersanad1 As String = ""
            ' Val turns code_s into a number, and empty or non-numeric text gives 0. For example,
            ' code_s "12" adds code_s='12' to the sanad1 and sanad2 deletes and selects. An empty
            ' code_s leaves the filter empty and selects the whole year.
            If Val(mysanad.code_s) > 0 Then
                filtersanad1 = " and code_s='" & mysanad.code_s & "' "
            End If
            ' Builds one long T-SQL batch of DELETE statements, one group per registered unit, and
            ' sends it to the central server in a single ExecuteNonQuery. Each condition uses the
            ' trimmed codes of that dehyari row and the current set_data.salmali.
            For i As Integer = 0 To dth.Rows.Count - 1
                q_del = q_del & " delete from sanad1  where Salmali='" & set_data.salmali & "' and    code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  " & filtersanad1
                q_del = q_del & " delete from sanad2  where  Salmali='" & set_data.salmali & "' and  code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  " & filtersanad1

                ' Coding is cleared for the whole unit and year even when only one document is
                ' being sent, because the coding union below is always re-inserted in full.
                q_del = q_del & " delete from Coding  where   Salmali='" & set_data.salmali & "' and CodeA='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and CodeSh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and CodeB='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and CodeDa='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  CodeDy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "
                ' The budget and p_* tables are cleared only on a full run, where Val(code_s) is
                ' 0, matching the full-run-only inserts further down. budje_date, p_etlate_persnel
                ' and the three p_Ev_Ahkam tables are deleted by unit codes alone, with no year
                ' condition, so their central rows for every year of the unit are removed.
                If Val(mysanad.code_s) = 0 Then
                    q_del = q_del & " delete from Budget_Omrani_Amaliat  where   Salmali='" & set_data.salmali & "' and code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sha='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from Budget_Omrani_Vahed  where   Salmali='" & set_data.salmali & "' and code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sha='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "


                    q_del = q_del & " delete from budje_date  where  code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "


                    q_del = q_del & " delete from budje_pishnahadi_daramad  where  Salmali='" & set_data.salmali & "' and code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "
                    q_del = q_del & " delete from budje_pishnahadi_hazinejari  where  Salmali='" & set_data.salmali & "' and code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from budje_pishnahadi_hazineomrani  where  Salmali='" & set_data.salmali & "' and code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from budje_pishnahadi_hazineomrani_amaliatproge  where Salmali='" & set_data.salmali & "' and  code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from budje_pishnahadi_hazineomrani_manabetamin  where  Salmali='" & set_data.salmali & "' and  code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from p_etlate_persnel  where  code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from p_Ev_Ahkam_Hogog  where   code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from p_Ev_Ahkam_Moshakhasat  where   code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    q_del = q_del & " delete from p_Ev_Ahkam_Sayer  where    code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                    ' p_M_Mohasebe_Hogog is keyed by sal_jari rather than Salmali. Both this
                    ' delete and its later select use sal_jari with the same year value.
                    q_del = q_del & " delete from p_M_Mohasebe_Hogog  where  sal_jari='" & set_data.salmali & "' and  code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                End If

                ' groh_vabaste, zirgroh_vabaste and sal_mali are cleared on every run, including
                ' single-document runs, because they are re-inserted unconditionally below.
                q_del = q_del & " delete from groh_vabaste  where  Salmali='" & set_data.salmali & "' and code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "
                q_del = q_del & " delete from zirgroh_vabaste  where  Salmali='" & set_data.salmali & "' and code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "

                ' Central sal_mali rows are matched on code = salmali. The later insert writes the
                ' four-character year into code, so the delete and the insert refer to the same
                ' rows.
                q_del = q_del & " delete from sal_mali  where  code='" & set_data.salmali & "' and  code_a='" & dth.Rows(i).Item("code_a").ToString.Trim & "' and code_sh='" & dth.Rows(i).Item("code_sh").ToString.Trim & "' and code_b='" & dth.Rows(i).Item("code_b").ToString.Trim & "' and code_da='" & dth.Rows(i).Item("code_da").ToString.Trim & "' and  code_dy='" & dth.Rows(i).Item("code_dy").ToString.Trim & "'  "
            Next

            ' Any failure in the delete batch stops the run before any insert. From here on, each
            ' statement commits on its own, so a later failure returns False with the deletes and
            ' earlier copies already applied centrally.
            If q_del <> "" Then
                Dim mycommand = New SqlClient.SqlCommand(q_del, sqlConn)
                ' CommandTimeout is in seconds, so this value lets a large delete batch run
                ' without practical limit.
                mycommand.CommandTimeout = 10000000
                Try
                    mycommand.ExecuteNonQuery()
                Catch ex As Exception
                    If Me.Visible = True Then
                        Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    Return False
                End Try

            Else
                Return False
            End If


            Dim dt1 As New DataTable
            Dim q1 As String = ""

            ' Flattens five account levels into one Coding shape. Each level fills its own code
            ' column and writes '0' into the deeper columns: goroh_hasab sets only CodeG,
            ' kol_hasab adds CodeK, moein_hasab adds CodeM, tafsili_hasab adds CodeT1 and
            ' tafsili_hasab2 adds CodeT2. Name comes from the level's own name column, and Sath is
            ' always '0'. UNION also removes duplicate rows across the levels.
            q1 = q1 & " select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,'0' as  CodeK,'0' as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_g as  Name,'0' as  Sath  from goroh_hasab  as a where code_g<>'6' and code_g<>'7'   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & filterdehyar
            ' At this level and the deeper ones, code_g '6' is always excluded, while code_g '7'
            ' passes only with code_k '3'. For example, a row with code_g '7' and code_k '3' is
            ' sent, but code_g '7' with code_k '1' is not. The goroh_hasab part above excludes
            ' both '6' and '7' entirely.
            q1 = q1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k  CodeK,'0' as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_k as  Name,'0' as  Sath  from kol_hasab  as b where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=b.code_a and code_sh=b.code_sh and code_b=b.code_b and code_da=b.code_da and  code_dy=b.code_dy )  " & filterdehyar
            ' The salmali IN subquery keeps local rows whose year code belongs to a sal_mali row
            ' of the same unit whose payan begins with the four-character set_data.salmali. The
            ' selected Salmali column then replaces the local code with that four-character value.
            q1 = q1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_m as  Name,'0' as  Sath  from moein_hasab  as c where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=c.code_a and code_sh=c.code_sh and code_b=c.code_b and code_da=c.code_da and  code_dy=c.code_dy )  " & filterdehyar
            q1 = q1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,code_t as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_t as  Name,'0' as  Sath  from tafsili_hasab  as d where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=d.code_a and code_sh=d.code_sh and code_b=d.code_b and code_da=d.code_da and  code_dy=d.code_dy )  " & filterdehyar
            q1 = q1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,code_t as  CodeT1,code_t2 as  CodeT2, code_h as CodeH,name_t2 as  Name,'0' as  Sath  from tafsili_hasab2  as e where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=e.code_a and code_sh=e.code_sh and code_b=e.code_b and code_da=e.code_da and  code_dy=e.code_dy )  " & filterdehyar
            ' The query runs on the local database through objDbfunctions and returns a DataTable
            ' that is written unchanged to the central server.
            dt1 = objDbfunctions.FunQry(q1, ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                ' No column mappings are set, so SqlBulkCopy maps source columns to destination
                ' columns by position. The column order in each select must therefore match the
                ' central table's column order. A reordered or added column would land in the
                ' wrong field or make WriteToServer fail.
                Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                    With bulkCopy
                        ' BulkCopyTimeout is in seconds; the same large value is used for every
                        ' table copy below.
                        .BulkCopyTimeout = 1000000
                        .DestinationTableName = "dbo.Coding"

                        Try
                            .WriteToServer(dt1)
                        Catch ex As Exception
                            If Me.Visible = True Then
                                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                            Return False
                        End Try

                    End With
                End Using
            End If

            ' The budget tables are copied only on a full run, pairing with the full-run-only
            ' deletes above.
            If Val(mysanad.code_s) = 0 Then
                ' Same year re-labelling as the coding query: the first column becomes the
                ' four-character salmali, and the rest are copied in the order the central table
                ' expects.
                dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_sh, sharh, code_a, code_sha, code_b, code_da, code_dy  from Budget_Omrani_Amaliat  as a " & " where  salmali in(select code " & "  from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.Budget_Omrani_Amaliat"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

                dt1 = objDbfunctions.FunQry("select  '" & set_data.salmali & "' as salmali, code_sh, sharh, code_a, code_sha, code_b, code_da, code_dy  from Budget_Omrani_Vahed  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.Budget_Omrani_Vahed "
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

                ' budje_date is selected for this year only, while its central delete above
                ' removed every year of the unit. On a full run this leaves only the current
                ' year's row for the unit centrally.
                dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_a, code_sh, code_b, code_da, code_dy, date_pishnahadi, date_mosavab, date_motamem, date_motamem_p  from budje_date  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.budje_date"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

                ' Long explicit column lists such as this one fix the positional order needed for
                ' the bulk copy. New columns must be added here in the same position they have in
                ' the central table.
                dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari, code_a, code_sh, code_b, code_da, code_dy, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p  from budje_pishnahadi_daramad  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.budje_pishnahadi_daramad"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If


                dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl,  tadad_pishnadi, mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p  from budje_pishnahadi_hazinejari  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.budje_pishnahadi_hazinejari"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

                ' The select text is built from several concatenated pieces. Each piece starts and
                ' ends with a space, so that column names do not merge when the pieces are joined.
                dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani, " & " pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani,  " & " ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma, " & " mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address,  " & " p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi, p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer, flag, pi_sabt, ms_sabt, mt_sabt, " & " p_mt_sabt, flag_mosavab, flag_p_motamem, flag_motamem  from budje_pishnahadi_hazineomrani  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.budje_pishnahadi_hazineomrani"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

                dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar,  " & " ms_hazinevahed, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel  from budje_pishnahadi_hazineomrani_amaliatproge  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.budje_pishnahadi_hazineomrani_amaliatproge"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

                dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi, " & " mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi  from budje_pishnahadi_hazineomrani_manabetamin  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar, ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.budje_pishnahadi_hazineomrani_manabetamin"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

            End If

            If MaxDate <> "" Then
            End If


            ' Document headers use filtersanad1 as well as filterdehyar, so a single-document run
            ' copies only the sanad1 row whose code_s matches. This pairs with the equally
            ' filtered delete.
            dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali,code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, code_a, code_sh, code_b, code_da, code_dy,DateSabt,Code_SSazman,ErsalOmraniSaman,ErsalFensaro,EditeSanad,Code_sAsli  from sanad1  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar & filtersanad1, ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                    With bulkCopy
                        .BulkCopyTimeout = 1000000
                        .DestinationTableName = "dbo.sanad1"
                        Try
                            .WriteToServer(dt1)
                        Catch ex As Exception
                            If Me.Visible = True Then
                                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                            Return False
                        End Try
                    End With
                End Using
            End If


            ' Document lines follow the same filters as sanad1, so the headers and lines sent in
            ' one run always come from the same set of documents.
            dt1 = objDbfunctions.FunQry("select  '" & set_data.salmali & "' as salmali,code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd, " & " code_md, code_td, vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d  from sanad2  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar & filtersanad1, ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                    With bulkCopy
                        .BulkCopyTimeout = 1000000
                        .DestinationTableName = "dbo.sanad2"

                        Try
                            .WriteToServer(dt1)
                            ' The ErsalFensaro=1 flag is set on the local sanad1 rows only after
                            ' sanad2 has been written. It is inside the same Try, so a failing
                            ' update also reports the run as failed. When no sanad2 rows are
                            ' found, this block is skipped and the flag stays unchanged.
                            objDbfunctions.FunQry("update  sanad1   set ErsalFensaro=1  where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=sanad1.code_a and code_sh=sanad1.code_sh and code_b=sanad1.code_b and code_da=sanad1.code_da and  code_dy=sanad1.code_dy ) " & filterdehyar & filtersanad1, ClsFunction.DataType.DataTable)
                        Catch ex As Exception
                            If Me.Visible = True Then
                                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                            Return False
                        End Try

                    End With
                End Using
            End If

            ' Linked groups and subgroups are copied on every run, matching their unconditional
            ' deletes.
            dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali ,code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, code_dy  from groh_vabaste   as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & filterdehyar, ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then ' >>> groh_vabaste
                Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                    With bulkCopy
                        .BulkCopyTimeout = 1000000
                        .DestinationTableName = "dbo.groh_vabaste"
                        Try
                            .WriteToServer(dt1)
                        Catch ex As Exception
                            If Me.Visible = True Then
                                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                            Return False
                        End Try
                    End With
                End Using
            End If

            dt1 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, code_dy, code_groh  from zirgroh_vabaste  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & filterdehyar, ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then ' >>> zirgroh_vabaste
                Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                    With bulkCopy
                        .BulkCopyTimeout = 1000000
                        .DestinationTableName = "dbo.zirgroh_vabaste"
                        Try
                            .WriteToServer(dt1)
                        Catch ex As Exception
                            If Me.Visible = True Then
                                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                            Return False
                        End Try

                    End With
                End Using
            End If

            ' The local sal_mali code is replaced by the first four characters of payan, so the
            ' central year row is keyed by the same value used in the Salmali columns of the other
            ' tables and in the sal_mali delete.
            dt1 = objDbfunctions.FunQry("select substring(payan, 1, 4) as code  , name, shoro, payan, name_sal_gabl, code_a, code_sh, code_b, code_da, code_dy from  sal_mali where  substring(payan, 1, 4)='" & set_data.salmali & "'  " & filterdehyar, ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then ' >>> sal_mali
                Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                    With bulkCopy
                        .BulkCopyTimeout = 1000000
                        .DestinationTableName = "dbo. sal_mali"
                        Try
                            .WriteToServer(dt1)
                        Catch ex As Exception
                            If Me.Visible = True Then
                                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                            Return False
                        End Try
                    End With
                End Using
            End If

            ' Writes one Ersal row per matching sal_mali row, carrying set_data.date_roze and the
            ' year. Ersal is never deleted above, so each run adds new rows instead of replacing
            ' old ones.
            dt1 = objDbfunctions.FunQry(" select code_a, code_sh, code_b, code_da, code_dy, '" & set_data.date_roze & "' as DateErsal,'" & set_data.salmali & "' as SalErsal  from sal_mali where  substring(payan, 1, 4)='" & set_data.salmali & "' " & "  " & filterdehyar, ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then '>>>Ersal
                Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                    With bulkCopy
                        .BulkCopyTimeout = 1000000
                        .DestinationTableName = "dbo.Ersal"
                        Try
                            .WriteToServer(dt1)
                        Catch ex As Exception
                            If Me.Visible = True Then
                                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                            Return False
                        End Try

                    End With
                End Using
            End If

            ' The p_* tables are copied only on a full run. Except for p_M_Mohasebe_Hogog, they
            ' are selected by set_data.code_a plus filterdehyar rather than by year, matching
            ' their delete, which has no year condition.
            If Val(mysanad.code_s) = 0 Then
                ' select * copies columns in the local table's order, so the bulk copy succeeds
                ' only while the local and central tables keep the same column layout.
                dt1 = objDbfunctions.FunQry(" select *  from p_etlate_persnel   where  code_a='" & set_data.code_a & "'    " & "  " & filterdehyar, ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then '>>> p_etlate_persnel
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.p_etlate_persnel"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try

                        End With
                    End Using
                End If

                dt1 = objDbfunctions.FunQry(" select *  from p_Ev_Ahkam_Hogog   where  code_a='" & set_data.code_a & "'   " & "  " & filterdehyar, ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then '>>p_Ev_Ahkam_Hogog
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.p_Ev_Ahkam_Hogog"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try

                        End With
                    End Using
                End If

                ' Unlike its neighbours, this table is read through an explicit column list, which
                ' fixes the order and set of columns sent to the central p_Ev_Ahkam_Moshakhasat.
                dt1 = objDbfunctions.FunQry(" select  code_p, sh_hokm, code_shogle, date_sodor, name_hokm, code_estakhdam, code_post, code_mahal_khadmat, code_markaz_hazine, date_estakhdam, noe_khadmat, date_ejra, date_atabar, sharh, flag, sabt, olaviat,  " & "  estekhdame_jadid, code_a, code_sh, code_b, code_da, code_dy, NoeKar, Sabege, Shagel, SabegeDehtar, TedadDeh  from p_Ev_Ahkam_Moshakhasat   where  code_a='" & set_data.code_a & "'    " & "  " & filterdehyar, ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then '>>p_Ev_Ahkam_Moshakhasat
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.p_Ev_Ahkam_Moshakhasat"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try
                        End With
                    End Using
                End If

                dt1 = objDbfunctions.FunQry(" select *  from p_Ev_Ahkam_Sayer  where  code_a='" & set_data.code_a & "'  " & "  " & filterdehyar, ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then '>>p_Ev_Ahkam_Sayer
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.p_Ev_Ahkam_Sayer"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try

                        End With
                    End Using
                End If


                ' Salary calculation rows are selected by sal_jari for the current year only,
                ' without a code_a condition, so filterdehyar alone limits them to a unit.
                dt1 = objDbfunctions.FunQry(" select *  from  p_M_Mohasebe_Hogog  where  sal_jari='" & set_data.salmali & "'  " & "  " & filterdehyar, ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then '>>> p_M_Mohasebe_Hogog
                    Using bulkCopy As New SqlClient.SqlBulkCopy(sqlConn)
                        With bulkCopy
                            .BulkCopyTimeout = 1000000
                            .DestinationTableName = "dbo.p_M_Mohasebe_Hogog"
                            Try
                                .WriteToServer(dt1)
                            Catch ex As Exception
                                If Me.Visible = True Then
                                    Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                End If
                                Return False
                            End Try

                        End With
                    End Using
                End If

            End If
            ' A transmission row is logged locally only after a full run; single-document runs
            ' leave no entry.
            If Val(mysanad.code_s) = 0 Then
                If Not c1.Checked Then
                    Dim mycommand As New SqlClient.SqlCommand
                    ' The log insert runs on the connection returned by ClsFunction.setcon(), not
                    ' on the central sqlConn. Unlike the queries above, it uses parameters.
                    mycommand.Connection = ClsFunction.setcon()
                    mycommand.CommandText = " insert into transmission ( Date,code_dy,SalErsal) values( @Date,@code_dy,@SalErsal)"
                    ' The send date is stored as the UTF-8 bytes of Encrypt1.EncryptText applied
                    ' to set_data.date_roze with key "a", so the Date column receives binary data,
                    ' not plain text.
                    mycommand.Parameters.AddWithValue("@Date", Encoding.UTF8.GetBytes(Encrypt1.EncryptText(set_data.date_roze, "a")))
                    ' Only the first registered unit's code_dy is logged. When several units were
                    ' sent in one run, the others get no transmission row of their own.
                    mycommand.Parameters.AddWithValue("@code_dy", dth.Rows(0).Item("code_dy").ToString.Trim)
                    mycommand.Parameters.AddWithValue("@SalErsal", CStr(set_data.salmali))
                    mycommand.ExecuteNonQuery()
                End If
                ' When c1 is checked, the literal 'K' is stored in place of a unit's code_dy, and
                ' no code_dy parameter is added.
                If c1.Checked Then
                    Dim mycommand As New SqlClient.SqlCommand
                    mycommand.Connection = ClsFunction.setcon()
                    mycommand.CommandText = " insert into transmission ( Date,code_dy,SalErsal)values( @Date,'K',@SalErsal)"
                    mycommand.Parameters.AddWithValue("@Date", Encoding.UTF8.GetBytes(Encrypt1.EncryptText(set_data.date_roze, "a")))
                    mycommand.Parameters.AddWithValue("@SalErsal", CStr(set_data.salmali))
                    mycommand.ExecuteNonQuery()
                End If

            End If

            ' Success is reported and dbshow() refreshes the form only when it is visible. In
            ' either case the function returns the True set at the start.
            If Me.Visible = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات با موفقیت ارسال شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dbshow()
            End If

        Catch ex As Exception
            ' Any unexpected exception ends the run with False, including one from a local query
            ' or the transmission insert. Central changes already made by earlier steps stay in
            ' place.
            If Me.Visible = True Then
                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            Return False
        End Try

    End Function

End Class
