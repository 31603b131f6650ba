' Sends one fiscal year's accounting, budget and payroll data for one unit or for all units to a
' central SQL Server database, replacing what the central database already holds for those units.
' ErsalKol2 first checks the unit code and the year, then opens a connection to
' Form_Main_mali_a1.CentralServer and asks for confirmation. It reads the units marked sabt='1' in
' dehyari and sends one batch of deletes for them to the central tables. It then reads each
' table's rows through objDbfunctions.FunQry, writes them to the central database with
' SqlBulkCopy, and records the send in a transmission table. Option Compare Text makes the
' comparisons on set_data.code_a below case-insensitive, and checkbox c1 chooses between the
' current unit only and every registered unit.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_ٍErsal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the transfer in a fixed order: gate checks, central connection, confirmation, unit
    ''' list, deletes, bulk copies, then the transmission record. On every failure path a message is
    ''' shown only when the form is visible, and then the method returns, so a hidden form runs
    ''' without any prompt. No transaction spans these steps. If a copy fails, the deletes and the
    ''' earlier copies already applied on the central database stay as they are.
    ''' </summary>
    Public Sub ErsalKol2()
        Try
            ' Only unit codes 03, 19, 26, 08, 20 and 29 may send; any other code returns at once,
            ' with an error message only on a visible form. This list is exactly the union of the
            ' codes handled when the connection string is chosen below, so every code that gets
            ' past this check also gets a connection string.
            If set_data.code_a <> "03" And set_data.code_a <> "19" And set_data.code_a <> "26" And set_data.code_a <> "08" And set_data.code_a <> "20" And set_data.code_a <> "29" Then
                If Me.Visible = True Then
                    Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return
                Else
                    Return
                End If
            End If

            ' Code 03 has an extra floor on the fiscal year: with set_data.salmali at 1394 the
            ' method stops, and at 1395 or later it continues. The Return sits outside the
            ' visibility test, so a hidden form stops here too, only without the message.
            If set_data.code_a = "03" And set_data.salmali < 1395 Then
                If Me.Visible = True Then
                    Pmsgbox.ShowMessage(1, "ارسال اطلاعات برای سال مالی کوچکتر از 1395 امکان پذیر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                Return
            End If

            Dim Record1 As String
            Dim CP1 As String

            Try
                ' Reads the Windows directory and the first two lines of setting.ini in the
                ' set_data.buffer folder. The second LineInput overwrites the first, so Record1
                ' ends up holding line two. Any failure here, such as a missing file or file
                ' number 1 already being open, is swallowed and the transfer carries on.
                CP1 = Environ("WinDir")
                FileOpen(1, set_data.buffer & "\setting.ini", OpenMode.Input, OpenAccess.Read)
                Record1 = LineInput(1)
                Record1 = LineInput(1)
                FileClose(1)
            Catch ex As Exception
            End Try

            ' The connection string depends on the unit code: codes 03 and 19 share one login, and
            ' codes 29, 26, 08 and 20 share another. All of them target the CalriRoRAD database on
            ' the central server. This connection is the destination for the delete batch and for
            ' every bulk copy below.
            Dim objConnection As New SqlClient.SqlConnection
            If set_data.code_a = "03" Then
                objConnection.ConnectionString = "server=" & Form_Main_mali_a1.CentralServer & " ; database=CalriRoRAD ;user id =sa ; password=<password> "
            End If
            If set_data.code_a = "19" Then
                objConnection.ConnectionString = "server=" & Form_Main_mali_a1.CentralServer & " ; database=CalriRoRAD ;user id =sa ; password=<password> "
            End If

            If set_data.code_a = "29" Or set_data.code_a = "26" Or set_data.code_a = "08" Or set_data.code_a = "20" Then
                objConnection.ConnectionString = "server=" & Form_Main_mali_a1.CentralServer & " ; database=CalriRoRAD ;user id =fensaro ; password= "
            End If


            ' An exception from Open is swallowed here. The state check that follows turns it into
            ' an error message and an exit, so no later step runs on a closed connection.
            Try
                objConnection.Open()
            Catch ex As Exception
            End Try

            ' Reaching this point with a closed connection means Open failed; the method returns
            ' whether or not the form is visible.
            If objConnection.State = ConnectionState.Closed Then
                If Me.Visible = True Then
                    Pmsgbox.ShowMessage(1, "خطا شماره 1", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else

                End If
                Return
            End If
            Dim dt As New DataTable
            ' The confirmation is asked only on a visible form. Answering No returns before
            ' anything is read or deleted, while a hidden form goes straight on to the transfer.
            If Me.Visible = True Then
                If (Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات ارسال شوند ؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No) Then Return
            Else
            End If


            Dim dt1 As New DataTable

            ' whr is either empty or a fragment that begins with ' and ', so it can be appended to
            ' any WHERE clause below. With c1 unchecked it pins code_a, code_sh, code_b, code_da
            ' and code_dy to the current unit in set_data. For example, code_a 03 and code_dy 5
            ' appear as code_a='03' and code_dy='5' among the five conditions. With c1 checked it
            ' stays empty, so no unit filter is added anywhere it is used.
            Dim whr As String
            whr = ""
            If c1.Checked = False Then whr = " and  " & _
                 " code_a='" & set_data.code_a & "' and" & _
                  " code_sh='" & set_data.code_sh & "' and" & _
                   " code_b='" & set_data.code_b & "' and" & _
                    " code_da='" & set_data.code_da & "' and " & _
                   " code_dy='" & set_data.code_dy & "' "

            ' dt1 is the list of units to send: rows of dehyari with sabt='1', narrowed by whr to
            ' the current unit when c1 is unchecked. An empty result returns silently, even on a
            ' visible form, before any central data is touched.
            dt1 = objDbfunctions.FunQry(" select * from dehyari where sabt='1'  " & whr, ClsFunction.DataType.DataTable)

            If dt1.Rows.Count < 1 Then
                Return
            End If

            ' The deletes for all units in dt1 are concatenated into the single string st and sent
            ' as one command further down. For each unit, the five key columns come from that dt1
            ' row, trimmed, and the year comes from set_data.salmali. That year is the same value
            ' the copies below write into the year columns, so a re-send replaces the rows instead
            ' of adding to them.
            Dim st As String
            st = ""
            For i As Integer = 0 To dt1.Rows.Count - 1
                ' Substring(1) removes only one of the literal's two leading spaces, so the
                ' fragment still starts with a space and joins correctly after the preceding
                ' 'and'.
                st = st & " delete from sanad1  where Salmali='" & set_data.salmali & "' and   " & _
                "  code_a='".Substring(1) & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                ' The voucher tables sanad1 and sanad2 are cleared for the unit and year here, and
                ' both are copied back later in the same header-then-lines order.
                st = st & " delete from sanad2  where  Salmali='" & set_data.salmali & "' and " & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                 " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from Coding  where   Salmali='" & set_data.salmali & "' and" & _
                  " CodeA='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                 " CodeSh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                   " CodeB='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " CodeDa='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " CodeDy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                ' Budget_Omrani_Amaliat and Budget_Omrani_Vahed store the unit's code_sh value in
                ' the column code_sha, so their deletes match code_sha against the dt1 row's
                ' code_sh.
                st = st & " delete from Budget_Omrani_Amaliat  where   Salmali='" & set_data.salmali & "' and" & _
                " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                   " code_sha='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                   " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                   " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                    " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "


                st = st & " delete from Budget_Omrani_Vahed  where   Salmali='" & set_data.salmali & "' and" & _
                         " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                   " code_sha='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                   " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                   " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                    " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "


                ' The budje_date delete has no year condition, so it removes the unit's rows for
                ' every year. The copy further down sends back only the rows of the selected year.
                st = st & " delete from budje_date  where " & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                   " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                   " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from budje_pishnahadi_daramad  where  Salmali='" & set_data.salmali & "' and" & _
                   " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                   " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                   " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                    " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                    " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from budje_pishnahadi_hazinejari  where  Salmali='" & set_data.salmali & "' and" & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                   " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                   " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from budje_pishnahadi_hazineomrani  where  Salmali='" & set_data.salmali & "' and" & _
                     " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                   " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                    " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                   " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from budje_pishnahadi_hazineomrani_amaliatproge  where Salmali='" & set_data.salmali & "' and " & _
                    " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                    " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                      " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                     " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                     " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from budje_pishnahadi_hazineomrani_manabetamin  where  Salmali='" & set_data.salmali & "' and " & _
                   " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                   " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                   " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                   " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                   " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "


                st = st & " delete from groh_vabaste  where  Salmali='" & set_data.salmali & "' and" & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from zirgroh_vabaste  where  Salmali='" & set_data.salmali & "' and" & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                ' sal_mali holds the year in its code column, which is matched here against
                ' set_data.salmali. The sal_mali copy below writes that same value into code, so
                ' the delete and the copy stay in step.
                st = st & " delete from sal_mali  where  code='" & set_data.salmali & "' and " & _
              " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
              " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
              " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
              " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
              " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                ' The four personnel tables p_etlate_persnel, p_Ev_Ahkam_Hogog,
                ' p_Ev_Ahkam_Moshakhasat and p_Ev_Ahkam_Sayer are deleted by unit only, with no
                ' year condition, so all of the unit's rows in them are removed.
                st = st & " delete from p_etlate_persnel  where " & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from p_Ev_Ahkam_Hogog  where  " & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from p_Ev_Ahkam_Moshakhasat  where  " & _
                  " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                  " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                  " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                  " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                  " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                st = st & " delete from p_Ev_Ahkam_Sayer  where   " & _
                 " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                 " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                 " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                 " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                 " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "

                ' p_M_Mohasebe_Hogog is limited to the year through sal_jari rather than a Salmali
                ' column; its copy below filters on the same column.
                st = st & " delete from p_M_Mohasebe_Hogog  where  sal_jari='" & set_data.salmali & "' and " & _
                      " code_a='" & dt1.Rows(i).Item("code_a").ToString().Trim & "' and" & _
                      " code_sh='" & dt1.Rows(i).Item("code_sh").ToString().Trim & "' and" & _
                      " code_b='" & dt1.Rows(i).Item("code_b").ToString().Trim & "' and" & _
                      " code_da='" & dt1.Rows(i).Item("code_da").ToString().Trim & "' and " & _
                      " code_dy='" & dt1.Rows(i).Item("code_dy").ToString().Trim & "'  "
            Next

            ' The whole delete batch runs as one command, with a very large timeout in seconds. If
            ' it throws, the method returns before any copy and shows a message on a visible form.
            ' Statements that finished before the error are not rolled back, because no
            ' transaction is used.
            If st <> "" Then
                Dim SqlCo1 As SqlClient.SqlCommand
                SqlCo1 = New SqlCommand(st, objConnection)
                SqlCo1.CommandTimeout = 10000000

                Try
                    SqlCo1.ExecuteNonQuery()
                Catch ex As Exception
                    If Me.Visible = True Then
                        Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    Exit Sub
                End Try
            Else
                Return
            End If


            ' dt2 is reused for every source table in turn. The first query builds the central
            ' Coding rows as a union of the five account levels: goroh_hasab, kol_hasab,
            ' moein_hasab, tafsili_hasab and tafsili_hasab2. Each level fills the codes it has and
            ' writes '0' for the deeper ones, so a kol_hasab row gets '0' in CodeM, CodeT1 and
            ' CodeT2. Sath is always '0', and Salmali is the selected year.
            Dim dt2 As New DataTable
            Dim st1 As String
            st1 = ""
            ' Each branch keeps only rows whose salmali is the code of a sal_mali period of the
            ' same unit whose payan begins with the selected year; with set_data.salmali 1396, a
            ' period whose payan starts with 1396 qualifies. whr comes after the subquery's
            ' closing parenthesis, so it filters the outer account table, not sal_mali.
            st1 = st1 & " select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,'0' as  CodeK,'0' as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_g as  Name,'0' as  Sath  from goroh_hasab  as a where code_g<>'6' and code_g<>'7'   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & whr
            ' Group code 6 is excluded at every level. Group code 7 is excluded entirely at the
            ' group level and, at the lower levels, kept only when code_k is 3. So a moein_hasab
            ' row with code_g 7 and code_k 3 is sent, while one with code_k 1 is not. UNION also
            ' drops rows that are identical across branches.
            st1 = st1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k  CodeK,'0' as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_k as  Name,'0' as  Sath  from kol_hasab  as b where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=b.code_a and code_sh=b.code_sh and code_b=b.code_b and code_da=b.code_da and  code_dy=b.code_dy )  " & whr
            st1 = st1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,'0' as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_m as  Name,'0' as  Sath  from moein_hasab  as c where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=c.code_a and code_sh=c.code_sh and code_b=c.code_b and code_da=c.code_da and  code_dy=c.code_dy )  " & whr
            st1 = st1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,code_t as  CodeT1,'0' as  CodeT2, code_h as CodeH,name_t as  Name,'0' as  Sath  from tafsili_hasab  as d where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=d.code_a and code_sh=d.code_sh and code_b=d.code_b and code_da=d.code_da and  code_dy=d.code_dy )  " & whr
            st1 = st1 & " union select code_a as CodeA, code_sh as CodeSh,code_b as  CodeB, code_da as CodeDa, code_dy as CodeDy,'" & set_data.salmali & "' as  Salmali, code_g as CodeG,code_k as  CodeK,code_m as  CodeM,code_t as  CodeT1,code_t2 as  CodeT2, code_h as CodeH,name_t2 as  Name,'0' as  Sath  from tafsili_hasab2  as e where code_g<>'6' and (code_g<>'7' or  (code_g='7' and code_k='3'))   and salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=e.code_a and code_sh=e.code_sh and code_b=e.code_b and code_da=e.code_da and  code_dy=e.code_dy )  " & whr


            ' Source rows come through objDbfunctions.FunQry, not through objConnection, and are
            ' written to dbo.Coding on the central connection. No column mappings are set, so
            ' SqlBulkCopy matches columns by position: the select order must follow the central
            ' Coding table's column order, and the aliases do not steer the mapping.
            dt2 = objDbfunctions.FunQry(st1, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                ' Every copy block below follows this pattern. An empty source is skipped.
                ' Otherwise the rows are bulk-copied with a very large timeout in seconds. On
                ' failure, a message is shown if the form is visible and the method exits, so
                ' later tables are not sent and earlier ones stay on the server.
                Using bulkCopy1 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy1.BulkCopyTimeout = 1000000
                    bulkCopy1.DestinationTableName = "dbo.Coding"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy1.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Budget_Omrani_Amaliat rows for the selected year are read with their year replaced
            ' by set_data.salmali, then copied. The budget, voucher and group tables that follow
            ' use the same year subquery and the same year replacement.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_sh, sharh, code_a, code_sha, code_b, code_da, code_dy  from Budget_Omrani_Amaliat  as a  where  salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy1 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy1.BulkCopyTimeout = 1000000
                    bulkCopy1.DestinationTableName = "dbo.Budget_Omrani_Amaliat"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy1.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Budget_Omrani_Vahed is read with the same column list and order as
            ' Budget_Omrani_Amaliat, since both copies rely on positional mapping to their central
            ' tables.
            dt2 = objDbfunctions.FunQry("select  '" & set_data.salmali & "' as salmali, code_sh, sharh, code_a, code_sha, code_b, code_da, code_dy  from Budget_Omrani_Vahed  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy1 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy1.BulkCopyTimeout = 1000000
                    bulkCopy1.DestinationTableName = "dbo.Budget_Omrani_Vahed "
                    Try
                        ' Write from the source to the destination.
                        bulkCopy1.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' budje_date rows for the selected year are sent with salmali set to that year.
            ' Because the earlier delete removed every year of the unit from the central table,
            ' the central table afterwards holds only this year's dates for the unit.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_a, code_sh, code_b, code_da, code_dy, date_pishnahadi, date_mosavab, date_motamem, date_motamem_p  from budje_date  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.budje_date"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' The proposed-revenue table is copied with an explicit column list. A column added to
            ' the central table is filled only once it is also added here at the matching
            ' position.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari, code_a, code_sh, code_b, code_da, code_dy, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p  from budje_pishnahadi_daramad  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.budje_pishnahadi_daramad"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Current-expenditure rows use the same year filter. Their long column list is
            ' positional, so its order must match the central budje_pishnahadi_hazinejari table
            ' column for column.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl,  tadad_pishnadi, mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p  from budje_pishnahadi_hazinejari  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.budje_pishnahadi_hazinejari"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' This development-expenditure column list repeats the same fields for four stages,
            ' with prefixes pi, ms, mt and p_mt, followed by flag columns. All of it maps to the
            ' central table by position, so reordering any field here shifts every value after it.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_salshoro, pi_salpayan, pi_modateejra, pi_olaviat, pi_address, pi_karfarma, pi_paymani, pi_amani,  pi_garardadi, pi_sayer, pi_moamalati, pi_tamalok, pi_ejrayi, pi_jadid, pi_nimasakhte, pi_mostamer, ms_salshoro, ms_salpayan, ms_modateejra, ms_olaviat, ms_address, ms_karfarma, ms_paymani,   ms_amani, ms_garardadi, ms_sayer, ms_moamalati, ms_tamalok, ms_ejrayi, ms_jadid, ms_nimasakhte, ms_mostamer, mt_salshoro, mt_salpayan, mt_modateejra, mt_olaviat, mt_address, mt_karfarma,  mt_paymani, mt_amani, mt_garardadi, mt_sayer, mt_moamalati, mt_tamalok, mt_ejrayi, mt_jadid, mt_nimasakhte, mt_mostamer, p_mt_salshoro, p_mt_salpayan, p_mt_modateejra, p_mt_olaviat, p_mt_address,   p_mt_karfarma, p_mt_paymani, p_mt_amani, p_mt_garardadi, p_mt_sayer, p_mt_moamalati, p_mt_tamalok, p_mt_ejrayi, p_mt_jadid, p_mt_nimasakhte, p_mt_mostamer, flag, pi_sabt, ms_sabt, mt_sabt,  p_mt_sabt, flag_mosavab, flag_p_motamem, flag_motamem  from budje_pishnahadi_hazineomrani  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.budje_pishnahadi_hazineomrani"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' The operations detail for development expenditure is read with the same year filter
            ' and the same four-stage column layout, and is copied to its central table by
            ' position.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar,   ms_hazinevahed, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel  from budje_pishnahadi_hazineomrani_amaliatproge  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & whr, ClsFunction.DataType.DataTable)

            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.budje_pishnahadi_hazineomrani_amaliatproge"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Funding-source rows for development expenditure come next; they also depend on the
            ' central column order matching this list.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, pi_manbae_tamin, pi_etabar_pishnahadi, ms_manbae_tamin, ms_etabar_pishnahadi,  mt_manbae_tamin, mt_etabar_pishnahadi, p_mt_manbae_tamin, p_mt_etabar_pishnahadi  from budje_pishnahadi_hazineomrani_manabetamin  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)

            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.budje_pishnahadi_hazineomrani_manabetamin"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            Dim MaxDate As String
            MaxDate = ""
            If MaxDate <> "" Then
            End If

            ' Voucher headers in sanad1 are copied before their lines in sanad2. Both were cleared
            ' for the unit and year by the delete batch, so once both copies succeed, the central
            ' year holds the local rows that pass the filter.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali,code_s, date_s, sharh, taraz, sabt_m, sabt_g, sum_bad, sum_bas, ekhtalaf, id, noe, code_sal, code_a, code_sh, code_b, code_da, code_dy  from sanad1  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.sanad1"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Voucher lines carry many account codes, including the paired code_*d columns, and
            ' are matched to the central sanad2 columns purely by order.
            dt2 = objDbfunctions.FunQry("select  '" & set_data.salmali & "' as salmali,code_s, r, code_h, code_g, code_k, code_m, code_t, code_mh, sharh_articl, mab_bad, mab_bas, code_h_m, name_h_m, sh_atf, noe_atf, shomare, dae_ch, code_hd, code_gd, code_kd,  code_md, code_td, vagh, code_a, code_sh, code_b, code_da, code_dy, chek, sh_fish, code_t2d, code_t2, code_goroh, code_zirgoroh, code_goroh_d, code_zirgoroh_d  from sanad2  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.sanad2"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If


            ' Dependent groups are copied before their subgroups in zirgroh_vabaste, and both have
            ' the year rewritten to set_data.salmali.
            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali ,code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, code_dy  from groh_vabaste   as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy ) " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.groh_vabaste"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            dt2 = objDbfunctions.FunQry("select '" & set_data.salmali & "' as salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, code_dy, code_groh  from zirgroh_vabaste  as a where   salmali in(select code   from sal_mali  where substring(payan, 1, 4)='" & set_data.salmali & "' and  code_a=a.code_a and code_sh=a.code_sh and code_b=a.code_b and code_da=a.code_da and  code_dy=a.code_dy )  " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.zirgroh_vabaste"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If


            ' sal_mali periods whose payan begins with the selected year are sent with code
            ' rewritten to that year. For example, a local period whose payan starts with 1396 is
            ' stored centrally with code 1396, which matches the code that the earlier delete
            ' used.
            dt2 = objDbfunctions.FunQry("select substring(payan, 1, 4) as code  , name, shoro, payan, name_sal_gabl, code_a, code_sh, code_b, code_da, code_dy from  sal_mali where  substring(payan, 1, 4)='" & set_data.salmali & "'  " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo. sal_mali"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If


            ' Ersal gets one row per matching sal_mali row, holding the unit keys,
            ' set_data.date_roze as the send date, and the year. No delete of Ersal appears in
            ' this method, so each send adds new rows.
            dt2 = objDbfunctions.FunQry(" select code_a, code_sh, code_b, code_da, code_dy, '" & set_data.date_roze & "' as DateErsal,'" & set_data.salmali & "' as SalErsal  from sal_mali where  substring(payan, 1, 4)='" & set_data.salmali & "'   " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.Ersal"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' The personnel tables are copied with select *, so their local and central column
            ' orders must agree. They are filtered by set_data.code_a plus whr. With c1 checked,
            ' this sends every unit under the current code_a, while the deletes covered every unit
            ' in dt1.
            dt2 = objDbfunctions.FunQry(" select *  from p_etlate_persnel   where  code_a='" & set_data.code_a & "'      " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.p_etlate_persnel"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Salary-rule rows follow the same code_a and whr filter as the previous table and
            ' depend on the same column-order match.
            dt2 = objDbfunctions.FunQry(" select *  from p_Ev_Ahkam_Hogog   where  code_a='" & set_data.code_a & "'     " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.p_Ev_Ahkam_Hogog"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Unlike the other personnel tables, p_Ev_Ahkam_Moshakhasat is read with an explicit
            ' column list, so the central table's columns must follow this order.
            dt2 = objDbfunctions.FunQry(" select  code_p, sh_hokm, code_shogle, date_sodor, name_hokm, code_estakhdam, code_post, code_mahal_khadmat, code_markaz_hazine, date_estakhdam, noe_khadmat, date_ejra, date_atabar, sharh, flag, sabt, olaviat, " & _
                   "   estekhdame_jadid, code_a, code_sh, code_b, code_da, code_dy, NoeKar, Sabege, Shagel, SabegeDehtar, TedadDeh  from p_Ev_Ahkam_Moshakhasat   where  code_a='" & set_data.code_a & "'      " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.p_Ev_Ahkam_Moshakhasat"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Other-rule rows use select * again, with the same code_a and whr filter.
            dt2 = objDbfunctions.FunQry(" select *  from p_Ev_Ahkam_Sayer  where  code_a='" & set_data.code_a & "'    " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.p_Ev_Ahkam_Sayer"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Salary calculations are filtered by sal_jari for the selected year and not by
            ' code_a. With c1 checked, every unit's rows for that year are read, whatever their
            ' code_a.
            dt2 = objDbfunctions.FunQry(" select *  from  p_M_Mohasebe_Hogog  where  sal_jari='" & set_data.salmali & "'    " & whr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Using bulkCopy2 As SqlBulkCopy = New SqlBulkCopy(objConnection)
                    bulkCopy2.BulkCopyTimeout = 1000000
                    bulkCopy2.DestinationTableName = "dbo.p_M_Mohasebe_Hogog"
                    Try
                        ' Write from the source to the destination.
                        bulkCopy2.WriteToServer(dt2)

                    Catch ex As Exception
                        If Me.Visible = True Then
                            Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Else

                        End If
                        Exit Sub
                    Finally
                    End Try
                End Using
            End If

            ' Records the send through a connection from ClsFunction.setcon rather than
            ' objConnection. The date goes through Encrypt1.EncryptText with key "a" and is stored
            ' as UTF-8 bytes. For a single-unit send, code_dy is taken from the first row of dt1,
            ' which the early return guarantees exists.
            If c1.Checked = False Then
                Dim comm As New SqlClient.SqlCommand()
                comm.Connection = ClsFunction.setcon()
                comm.CommandText = " insert into transmission ( Date,code_dy,SalErsal) values( @Date,@code_dy,@SalErsal)"
                comm.Parameters.AddWithValue("@Date", System.Text.Encoding.UTF8.GetBytes(Encrypt1.EncryptText(set_data.date_roze, "a")))
                comm.Parameters.AddWithValue("@code_dy", dt1.Rows(0).Item("code_dy").ToString().Trim)
                comm.Parameters.AddWithValue("@SalErsal", CStr(set_data.salmali))
                comm.ExecuteNonQuery()
            End If

            ' When all units were sent, the literal K is stored in place of a unit's code_dy, so
            ' the record marks a send of every unit.
            If c1.Checked = True Then
                Dim comm As New SqlClient.SqlCommand()
                comm.Connection = ClsFunction.setcon()
                comm.CommandText = " insert into transmission ( Date,code_dy,SalErsal)values( @Date,'" & "K" & "',@SalErsal)"
                comm.Parameters.AddWithValue("@Date", System.Text.Encoding.UTF8.GetBytes(Encrypt1.EncryptText(set_data.date_roze, "a")))
                comm.Parameters.AddWithValue("@SalErsal", CStr(set_data.salmali))
                comm.ExecuteNonQuery()
            End If

            ' The success message and the dbshow call happen only on a visible form; a hidden run
            ' ends without either.
            If Me.Visible = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات با موفقیت ارسال شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dbshow()
            Else
            End If
        Catch ex As Exception
            ' Any exception not caught by an inner block ends here, such as a failing FunQry call
            ' or a failing transmission insert. On a visible form it shows the generic failure
            ' message.
            If Me.Visible = True Then
                Pmsgbox.ShowMessage(1, "ارسال انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub
End Class
