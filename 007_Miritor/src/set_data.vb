' Resets the account codes (code_g, code_k, code_m, code_t, code_t2) on the benefit and obligation
' definition tables and on their per-employment-type tables. The mapping it uses depends on the
' starting year of the current fiscal year. The year is read from p_sal_mali. For 1401 and later,
' the codes come row by row from the hogogm and hogogt sheets of an Excel workbook in the buffer
' folder. For 1399–1400 and for older years, they come from fixed UPDATE statements built in code.
' Every change goes through objDbfunctions.FunQry as a batch of space-separated UPDATEs: the
' workbook paths send one batch per sheet, and the fixed paths send one batch at the end.
Imports System.Drawing.Printing
Imports Janus.Windows.GridEX
Imports Janus.Windows.EditControls
Partial Public Class set_data

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads shared state that must be set before the
    ''' call: id_salmali, the five code_* keys, buffer and name_shercat. It writes to the database
    ''' directly.
    ''' </summary>
    Public Shared Sub setcodingavamelDeh()
        ' Receives the fiscal-year lookup; only its first cell is used, to derive the year.
        Dim dtmabna As New DataTable
        Dim SQL As String
        ' Stays 0 when no fiscal-year row matches. Because 0 is below 1399, an unmatched lookup
        ' still applies the oldest fixed mapping rather than doing nothing.
        Dim sal As Integer = 0
        ' Selects the first four characters of shoro for the fiscal-year row matching id_salmali
        ' and the five code_* keys. The text keys have their apostrophes doubled so a quote inside
        ' a key cannot end the SQL literal. Example: a shoro beginning "1403" yields "1403".
        dtmabna = objDbfunctions.FunQry("SELECT        SUBSTRING(shoro, 1, 4) AS Expr1 " & _
                                      " FROM            p_sal_mali   " & _
                                      " where   code='" & id_salmali & "' " & _
                                      " and code_a='" & Replace(code_a, "'", "''") & "' " & _
                                      " and code_sh='" & Replace(code_sh, "'", "''") & "'" & _
                                      " and code_b='" & Replace(code_b, "'", "''") & "'" & _
                                      " and code_da='" & Replace(code_da, "'", "''") & "'" & _
                                      " and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' Only the first matching row is read; any further matches are ignored.
        If dtmabna.Rows.Count > 0 Then

            ' Val reads only leading digits, so "1403" becomes 1403. Text that does not start with
            ' a digit becomes 0, which also selects the oldest mapping.
            sal = Val(dtmabna.Rows(0).Item(0).ToString)
        End If
        ' SQL gathers statements only in the fixed-code branches. The workbook branches send their
        ' own batches and leave SQL empty, so the final execution step is skipped for them.
        SQL = ""

        ' The branches are tested in this order and cover disjoint ranges: 1402 and later read
        ' their own workbook, 1401 reads the 1402 workbook, and 1399–1400 use fixed statements.
        ' The separate sal < 1399 test further down covers everything older, including 0. Exactly
        ' one mapping is therefore applied per call.
        If sal >= 1402 Then
            ' Any failure is caught here and its message is shown to the user. This covers a missing workbook
            ' or sheet or a missing ACE provider (an update batch that fails is kept in FunQry's
            ' strerr and throws nothing), and whatever ran before the failure stays applied.
            Try
                ' Holds the hogogm sheet rows, which drive the two benefit tables.
                Dim dthm As New DataTable
                ' Holds the hogogt sheet rows, which drive the two obligation tables.
                Dim dtht As New DataTable
                Dim connetionString As String
                Dim adapter, adapter2 As OleDb.OleDbDataAdapter
                ' The workbook file is named after the year, so sal 1403 opens buffer\1403.xls,
                ' and a new year needs its workbook placed in buffer first. HDR=YES treats the
                ' first sheet row as headers, not data. IMEX=1 reads mixed-type columns as text,
                ' which is why every cell goes through ToString and then Val.
                connetionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & buffer & "\" & sal.ToString() & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                ' The trailing $ addresses the whole worksheet. If the sheet is missing, Fill
                ' throws and the obligation sheet below is never read.
                adapter = New OleDb.OleDbDataAdapter("Select * From [hogogm$]  ", connetionString)
                adapter.Fill(dthm)
                ' An empty sheet sends no statement, and the benefit codes keep their current
                ' values.
                If dthm.Rows.Count > 0 Then
                    ' Accumulates two UPDATE statements per sheet row, joined only by spaces, and
                    ' sends them as one batch after the loop.
                    Dim sq As String = ""
                    For index = 0 To dthm.Rows.Count - 1
                        ' Cells are read by position, not by header name. Column 0 is the benefit
                        ' name and column 1 the employment type. Columns 7 to 11 supply code_g,
                        ' code_k, code_m, code_t and code_t2 in that order. A blank or non-numeric
                        ' code cell is written as 0 by Val. The name is trimmed and its quotes are
                        ' doubled, and the N prefix sends it as Unicode text so non-Latin names
                        ' compare correctly.
                        sq = sq & " update   p_av_moarefi_mazaya  set code_g=" & Val(dthm.Rows(index).Item(7).ToString) & " ,code_k=" & Val(dthm.Rows(index).Item(8).ToString) & "" & _
                    ",code_m=" & Val(dthm.Rows(index).Item(9).ToString) & " ,code_t=" & Val(dthm.Rows(index).Item(10).ToString) & " ,code_t2=" & Val(dthm.Rows(index).Item(11).ToString) & " where   name_mazaya =N'" & Replace(Trim(dthm.Rows(index).Item(0).ToString), "'", "''") & "'"
                        ' Writes the same five codes to the per-type table, narrowed by
                        ' code_estekhdam from column 1. The previous statement matches by name
                        ' alone, so several sheet rows with one name but different types all
                        ' rewrite the same definition row, and the last one wins. Example: rows
                        ' (A, type 1, code_t2 1) then (A, type 2, code_t2 2) leave the definition
                        ' for A at code_t2 2.
                        sq = sq & " update   p_mazaya_estekhdam_hesab  set code_g=" & Val(dthm.Rows(index).Item(7).ToString) & " ,code_k=" & Val(dthm.Rows(index).Item(8).ToString) & " " & _
                      ",code_m=" & Val(dthm.Rows(index).Item(9).ToString) & " ,code_t=" & Val(dthm.Rows(index).Item(10).ToString) & " ,code_t2=" & Val(dthm.Rows(index).Item(11).ToString) & " where  code_estekhdam=" & Val(dthm.Rows(index).Item(1).ToString) & " and name_mazaya =N'" & Replace(Trim(dthm.Rows(index).Item(0).ToString), "'", "''") & "'"
                    Next
                    ' A name or type absent from the tables matches no row. That statement then
                    ' changes nothing and raises no error, since this code only updates and never
                    ' inserts.
                    objDbfunctions.FunQry(sq, ClsFunction.DataType.DataTable)
                End If
                ' Read whether or not the benefit sheet had rows, using the same connection string
                ' and the same column layout.
                adapter2 = New OleDb.OleDbDataAdapter("Select * From [hogogt$]  ", connetionString)
                adapter2.Fill(dtht)
                ' An empty obligation sheet leaves both obligation tables unchanged.
                If dtht.Rows.Count > 0 Then
                    Dim sq As String = ""
                    ' Column 0 is the obligation name and column 1 the employment type. Columns
                    ' 7–11 become the five codes: they go to p_av_moarefi_taahodat by name and to
                    ' p_taahodat_estekhdam_hesab by type and name.
                    For index = 0 To dtht.Rows.Count - 1
                        sq = sq & " update   p_av_moarefi_taahodat  set code_g=" & Val(dtht.Rows(index).Item(7).ToString) & " ,code_k=" & Val(dtht.Rows(index).Item(8).ToString) & "" & _
                    ",code_m=" & Val(dtht.Rows(index).Item(9).ToString) & " ,code_t=" & Val(dtht.Rows(index).Item(10).ToString) & " ,code_t2=" & Val(dtht.Rows(index).Item(11).ToString) & " where   name_taahodat =N'" & Replace(Trim(dtht.Rows(index).Item(0).ToString), "'", "''") & "'"
                        ' As on the benefit side, several sheet rows sharing a name all update the
                        ' same definition row, and the last such row's codes remain.
                        sq = sq & " update   p_taahodat_estekhdam_hesab  set code_g=" & Val(dtht.Rows(index).Item(7).ToString) & " ,code_k=" & Val(dtht.Rows(index).Item(8).ToString) & " " & _
                      ",code_m=" & Val(dtht.Rows(index).Item(9).ToString) & " ,code_t=" & Val(dtht.Rows(index).Item(10).ToString) & " ,code_t2=" & Val(dtht.Rows(index).Item(11).ToString) & " where  code_estekhdam=" & Val(dtht.Rows(index).Item(1).ToString) & " and name_taahodat =N'" & Replace(Trim(dtht.Rows(index).Item(0).ToString), "'", "''") & "'"
                    Next
                    ' One batch covers every obligation row of the sheet.
                    objDbfunctions.FunQry(sq, ClsFunction.DataType.DataTable)
                End If
            Catch ex As Exception
                ' The message box is the only report; execution then continues past the If chain
                ' to the final SQL check, which finds SQL empty.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        ElseIf sal = 1401 Then
            ' Year 1401 has no workbook named after it; its codes are taken from the 1402 workbook
            ' instead.
            Try

                Dim dthm, dtht As New DataTable
                Dim connetionString As String
                ' The path is fixed to 1402.xls rather than built from sal. This branch therefore
                ' fails, with the message shown below, if that file is absent from buffer.
                connetionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & buffer & "\1402.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                Dim adapter1, adapter2 As OleDb.OleDbDataAdapter
                ' Same benefit sheet name as in the later-year branch; only the code columns
                ' differ.
                adapter1 = New OleDb.OleDbDataAdapter("Select * From [hogogm$]  ", connetionString)
                adapter1.Fill(dthm)
                If dthm.Rows.Count > 0 Then
                    Dim SQL1 As String = ""
                    For index = 0 To dthm.Rows.Count - 1
                        ' Here columns 2 to 6 give code_g, code_k, code_m, code_t and code_t2,
                        ' while the later-year branch reads columns 7 to 11. So for 1402.xls,
                        ' columns 2–6 serve year 1401 and columns 7–11 serve year 1402. The name
                        ' and type still come from columns 0 and 1.
                        SQL1 = SQL1 & " update   p_av_moarefi_mazaya  set code_g=" & Val(dthm.Rows(index).Item(2).ToString) & " ,code_k=" & Val(dthm.Rows(index).Item(3).ToString) & "" & _
                    ",code_m=" & Val(dthm.Rows(index).Item(4).ToString) & " ,code_t=" & Val(dthm.Rows(index).Item(5).ToString) & " ,code_t2=" & Val(dthm.Rows(index).Item(6).ToString) & " where   name_mazaya =N'" & Replace(Trim(dthm.Rows(index).Item(0).ToString), "'", "''") & "'"

                        ' Per-type update with the same column 2–6 codes, filtered by column 1 as
                        ' the type. Repeated names resolve as in the later-year branch: the last
                        ' row wins on the definition table.
                        SQL1 = SQL1 & " update   p_mazaya_estekhdam_hesab  set code_g=" & Val(dthm.Rows(index).Item(2).ToString) & " ,code_k=" & Val(dthm.Rows(index).Item(3).ToString) & " " & _
                      ",code_m=" & Val(dthm.Rows(index).Item(4).ToString) & " ,code_t=" & Val(dthm.Rows(index).Item(5).ToString) & " ,code_t2=" & Val(dthm.Rows(index).Item(6).ToString) & " where  code_estekhdam=" & Val(dthm.Rows(index).Item(1).ToString) & " and name_mazaya =N'" & Replace(Trim(dthm.Rows(index).Item(0).ToString), "'", "''") & "'"
                    Next
                    ' Sent as one batch. If it fails, per the comment above, the obligation sheet
                    ' is still read next.
                    objDbfunctions.FunQry(SQL1, ClsFunction.DataType.DataTable)
                End If

                ' The obligation sheet of the same 1402 workbook, read after the benefit batch.
                adapter2 = New OleDb.OleDbDataAdapter("Select * From [hogogt$]  ", connetionString)
                adapter2.Fill(dtht)
                If dtht.Rows.Count > 0 Then
                    Dim sq As String = ""
                    For index = 0 To dtht.Rows.Count - 1
                        ' Obligation codes are also taken from columns 2–6 here, matching the
                        ' benefit side of this branch.
                        sq = sq & " update   p_av_moarefi_taahodat  set code_g=" & Val(dtht.Rows(index).Item(2).ToString) & " ,code_k=" & Val(dtht.Rows(index).Item(3).ToString) & "" & _
                    ",code_m=" & Val(dtht.Rows(index).Item(4).ToString) & " ,code_t=" & Val(dtht.Rows(index).Item(5).ToString) & " ,code_t2=" & Val(dtht.Rows(index).Item(6).ToString) & " where   name_taahodat =N'" & Replace(Trim(dtht.Rows(index).Item(0).ToString), "'", "''") & "'"
                        ' Per-type obligation update keyed by column 1 and the trimmed,
                        ' quote-doubled name.
                        sq = sq & " update   p_taahodat_estekhdam_hesab  set code_g=" & Val(dtht.Rows(index).Item(2).ToString) & " ,code_k=" & Val(dtht.Rows(index).Item(3).ToString) & " " & _
                       ",code_m=" & Val(dtht.Rows(index).Item(4).ToString) & " ,code_t=" & Val(dtht.Rows(index).Item(5).ToString) & " ,code_t2=" & Val(dtht.Rows(index).Item(6).ToString) & " where  code_estekhdam=" & Val(dtht.Rows(index).Item(1).ToString) & " and name_taahodat =N'" & Replace(Trim(dtht.Rows(index).Item(0).ToString), "'", "''") & "'"
                    Next
                    objDbfunctions.FunQry(sq, ClsFunction.DataType.DataTable)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try

        ElseIf sal >= 1399 Then
            dtmabna = objDbfunctions.FunQry("select code_g from p_av_moarefi_mazaya  where  code_g=7 and  code_k=1 and   code_m=1 and   code_t=1 and   code_t2=1 and   code_v1=8 and   code_v2=5 and   code_m1=3 and   code_m2=28 ", ClsFunction.DataType.DataTable)
            ' Reached only for 1399 and 1400, because the branches above take 1401 and later.
            ' Definition rows are matched by name alone, so these codes apply whatever the
            ' employment type; the per-type table is handled by the statements that follow.
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7 where   name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where   name_mazaya =N'افزایش سنواتی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=4 ,code_t=4 ,code_t2=2 where   name_mazaya =N'پایان کار'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=9 where   name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حق ماموریت بیشتر از 50 کیلومتر'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حقوق پایه'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حقوق مبنا'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=19 where   name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where   name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where   name_mazaya =N'فوق العاده کارایی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=16 where   name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=17 where   name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=14 where   name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=15 where   name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where   name_mazaya =N'هزینه سفر'"
            ' Per-type rows are listed explicitly for each type that should change. Any
            ' name-and-type pair not listed keeps its current codes.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7 where  code_estekhdam=1 and name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7 where  code_estekhdam=2 and name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7 where  code_estekhdam=3 and name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7 where  code_estekhdam=4 and name_mazaya =N'اضافه کاری'"
            ' For this name, code_t2 tracks the employment type: types 1, 2 and 3 get 1, 2 and 3,
            ' and type 4 is set just below.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'افزایش سنواتی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=2 where  code_estekhdam=2 and name_mazaya =N'افزایش سنواتی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3 where  code_estekhdam=3 and name_mazaya =N'افزایش سنواتی'"
            ' Inside this branch sal < 1400 means exactly 1399. So type 4 gets code_t2 4 for 1399
            ' and 5 for 1400.
            If sal < 1400 Then
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=4 where  code_estekhdam=4 and name_mazaya =N'افزایش سنواتی'"
            Else
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=5  where  code_estekhdam=4 and name_mazaya =N'افزایش سنواتی'"
            End If
            ' Appended after the default, so it runs later in the same batch and overwrites it.
            ' For 1399 and this exact name_shercat value, type 4 ends at code_t2 3 instead of 4.
            ' For 1400 the test fails and type 4 keeps 5.
            If Fensaro.set_data.name_shercat = "بخشداری کاغذ کنان" And sal < 1400 Then
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3 where  code_estekhdam=4 and name_mazaya =N'افزایش سنواتی'"
            End If

            ' This name is listed only for types 1 and 3, with code_t2 2 and 1. Types 2 and 4 are
            ' left as they are.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=4 ,code_t=4 ,code_t2=2 where  code_estekhdam=1 and name_mazaya =N'پایان کار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=4 ,code_t=4 ,code_t2=1 where  code_estekhdam=3 and name_mazaya =N'پایان کار'"
            ' Same codes for all four types here. Unlike the base-pay names, code_t2 does not vary
            ' with the type.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=9 where  code_estekhdam=1 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=9 where  code_estekhdam=2 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=9 where  code_estekhdam=3 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=9 where  code_estekhdam=4 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=2 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=3 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=4 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'حق ماموریت بیشتر از 50 کیلومتر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=3 and name_mazaya =N'حق ماموریت بیشتر از 50 کیلومتر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'حق ماموریت کمتر از 50 کیلومتر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=3 and name_mazaya =N'حق ماموریت کمتر از 50 کیلومتر'"
            ' Same three-plus-one pattern as above: code_t2 1–3 for types 1–3, with type 4 chosen
            ' by year below.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'حقوق پایه'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=2 where  code_estekhdam=2 and name_mazaya =N'حقوق پایه'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3 where  code_estekhdam=3 and name_mazaya =N'حقوق پایه'"
            If sal < 1400 Then
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=4 where  code_estekhdam=4 and name_mazaya =N'حقوق پایه'"
            Else
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=5 where  code_estekhdam=4 and name_mazaya =N'حقوق پایه'"
            End If
            ' Overrides type 4 to code_t2 3 for 1399 under the same single name_shercat value,
            ' again by running after the default.
            If Fensaro.set_data.name_shercat = "بخشداری کاغذ کنان" And sal < 1400 Then
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3 where  code_estekhdam=4 and name_mazaya =N'حقوق پایه'"
            End If
            ' For 1399 and a second name_shercat value, all four rows of this name are rewritten
            ' with code_t 2 instead of 1, and code_t2 1–4 matching the type. These statements come
            ' after the defaults in the batch, so they replace them.
            If Fensaro.set_data.name_shercat = "بخشداری تبریز رضوی" And sal < 1400 Then
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'حقوق پایه'"
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=2 where  code_estekhdam=2 and name_mazaya =N'حقوق پایه'"
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=3 where  code_estekhdam=3 and name_mazaya =N'حقوق پایه'"
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=4 where  code_estekhdam=4 and name_mazaya =N'حقوق پایه'"
            End If

            ' Repeats the base-pay pattern for this name: types 1–3 get code_t2 1–3, and type 4
            ' depends on the year.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'حقوق مبنا'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=2 where  code_estekhdam=2 and name_mazaya =N'حقوق مبنا'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3 where  code_estekhdam=3 and name_mazaya =N'حقوق مبنا'"
            If sal < 1400 Then
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=4 where  code_estekhdam=4 and name_mazaya =N'حقوق مبنا'"
            Else
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=5 where  code_estekhdam=4 and name_mazaya =N'حقوق مبنا'"
            End If
            ' Same late override as for the two names above, limited to 1399 and the first
            ' name_shercat value.
            If Fensaro.set_data.name_shercat = "بخشداری کاغذ کنان" And sal < 1400 Then
                SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3 where  code_estekhdam=4 and name_mazaya =N'حقوق مبنا'"
            End If

            ' From here on, each name gets identical codes for every type listed.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=19 where  code_estekhdam=1 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=19 where  code_estekhdam=2 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=19 where  code_estekhdam=3 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=19 where  code_estekhdam=4 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=1 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=2 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=3 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=4 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=1 and name_mazaya =N'فوق العاده مدرک تحصیلی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=2 and name_mazaya =N'فوق العاده مدرک تحصیلی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=3 and name_mazaya =N'فوق العاده مدرک تحصیلی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where  code_estekhdam=4 and name_mazaya =N'فوق العاده مدرک تحصیلی'"
            ' Only types 1 and 3 are listed for this name, with code_t2 1 and 3. The definition
            ' row above uses code_t2 5.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'فوق العاده کارایی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=3 where  code_estekhdam=3 and name_mazaya =N'فوق العاده کارایی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=16 where  code_estekhdam=1 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=16 where  code_estekhdam=2 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=16 where  code_estekhdam=3 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=16 where  code_estekhdam=4 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=17 where  code_estekhdam=1 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=17 where  code_estekhdam=2 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=17 where  code_estekhdam=3 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=17 where  code_estekhdam=4 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=14 where  code_estekhdam=1 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=14 where  code_estekhdam=2 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=14 where  code_estekhdam=3 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=14 where  code_estekhdam=4 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=15 where  code_estekhdam=1 and name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=15 where  code_estekhdam=2 and name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=15 where  code_estekhdam=3 and name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=15 where  code_estekhdam=4 and name_mazaya =N'مزایای سرپرستی'"
            ' Types 1 and 3 only, both with code_m 2, code_t 1 and code_t2 1.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=1 and name_mazaya =N'هزینه سفر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where  code_estekhdam=3 and name_mazaya =N'هزینه سفر'"

            ' Moves obligation rows from 7/1/1/2/6 to 7/1/1/2/9 where code_v1 is 0, and also sets
            ' code_v1, code_v2, code_m1 and code_m2 to 0. Rows with any other code_v1 are left as
            ' they are. The pre-1399 block does the reverse move from 9 to 6, so running the
            ' method for one range and then the other moves these rows back.
            SQL = SQL & " update  p_taahodat_estekhdam_hesab  set code_g=7, code_k=1, code_m=1, code_t=2, code_t2=9, code_v1=0, code_v2=0, code_m1=0, code_m2=0   where  code_v1='0'   and  code_g=7 and  code_k=1 and  code_m=1 and  code_t=2 and  code_t2=6"
            ' The same move on the obligation definition table, so it stays in step with the
            ' per-type table.
            SQL = SQL & " update  p_av_moarefi_taahodat  set code_g=7, code_k=1, code_m=1, code_t=2, code_t2=9, code_v1=0, code_v2=0, code_m1=0, code_m2=0   where  code_v1='0'   and  code_g=7 and  code_k=1 and  code_m=1 and  code_t=2 and  code_t2=6"

        End If


        ' A separate If rather than ElseIf, but its range is disjoint from the branches above, so
        ' only one set of fixed statements is ever collected. It also catches sal 0 from a missing
        ' or non-numeric fiscal-year row.
        If sal < 1399 Then
            ' Older mapping. Several names get different code_t2 values from the 1399–1400 list:
            ' for example, this one gets 5 instead of 7, and the bonus-type name below gets 8
            ' instead of 19.
            SQL = SQL & " update    p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5 where   name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where   name_mazaya =N'افزایش سنواتی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=4 ,code_t=4 ,code_t2=2 where   name_mazaya =N'پایان کار'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1 where   name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حق ماموریت بیشتر از 50 کیلومتر'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حقوق پایه'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1 where   name_mazaya =N'حقوق مبنا'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=8 where   name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1 where   name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1 where   name_mazaya =N'فوق العاده کارایی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7 where   name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7 where   name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1 where   name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1 where   name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_av_moarefi_mazaya  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1 where   name_mazaya =N'هزینه سفر'"
            ' In this mapping, many names give the per-type rows a code_t2 equal to the employment
            ' type. For example, type 3 gets 3 and type 4 gets 4. Types missing from the list keep
            ' their codes.
            SQL = SQL & " update    p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5  where   code_estekhdam=1 and name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5  where   code_estekhdam=2 and name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5  where   code_estekhdam=3 and name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=5  where   code_estekhdam=4 and name_mazaya =N'اضافه کاری'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'افزایش سنواتی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=2  where   code_estekhdam=2 and name_mazaya =N'افزایش سنواتی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'افزایش سنواتی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=4  where   code_estekhdam=4 and name_mazaya =N'افزایش سنواتی'"
            ' Types 1 and 3 only, and both get code_t2 2 here, whereas the 1399–1400 mapping gives
            ' type 3 code_t2 1.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=4 ,code_t=4 ,code_t2=2  where   code_estekhdam=1 and name_mazaya =N'پایان کار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=4 ,code_t=4 ,code_t2=2  where   code_estekhdam=3 and name_mazaya =N'پایان کار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=2  where   code_estekhdam=2 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=4  where   code_estekhdam=4 and name_mazaya =N'پس انداز'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=2 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=3 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=4 and name_mazaya =N'حق ماموریت'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'حق ماموریت بیشتر از 50 کیلومتر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=3 and name_mazaya =N'حق ماموریت بیشتر از 50 کیلومتر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'حق ماموریت کمتر از 50 کیلومتر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=3 and name_mazaya =N'حق ماموریت کمتر از 50 کیلومتر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'حقوق پایه'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=2  where   code_estekhdam=2 and name_mazaya =N'حقوق پایه'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'حقوق پایه'"
            ' Type 4 gets code_t 2 while types 1–3 get code_t 1. These are literal values, not
            ' derived from the type.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=4  where   code_estekhdam=4 and name_mazaya =N'حقوق پایه'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'حقوق مبنا'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=2  where   code_estekhdam=2 and name_mazaya =N'حقوق مبنا'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'حقوق مبنا'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=1 ,code_t2=4  where   code_estekhdam=4 and name_mazaya =N'حقوق مبنا'"
            ' All four types share code_t2 8 for this name, matching its definition row above.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=8  where   code_estekhdam=1 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=8  where   code_estekhdam=2 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=8  where   code_estekhdam=3 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=8  where   code_estekhdam=4 and name_mazaya =N'عیدی و پاداش'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=2  where   code_estekhdam=2 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=4  where   code_estekhdam=4 and name_mazaya =N'فوق العاده شغل'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'فوق العاده کارایی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'فوق العاده کارایی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=1 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=2 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=3 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=4 and name_mazaya =N'کمک هزینه خوار وبار'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=1 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=2 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=3 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=7  where   code_estekhdam=4 and name_mazaya =N'کمک هزینه عائله مندی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=2  where   code_estekhdam=2 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=4  where   code_estekhdam=4 and name_mazaya =N'کمک هزینه مسکن'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=2  where   code_estekhdam=2 and name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=3  where   code_estekhdam=3 and name_mazaya =N'مزایای سرپرستی'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=1 ,code_t=2 ,code_t2=4  where   code_estekhdam=4 and name_mazaya =N'مزایای سرپرستی'"
            ' Types 1 and 3 only; types 2 and 4 are not touched by either fixed mapping for this
            ' name.
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=1 and name_mazaya =N'هزینه سفر'"
            SQL = SQL & " update   p_mazaya_estekhdam_hesab  set code_g=7 ,code_k=1 ,code_m=2 ,code_t=1 ,code_t2=1  where   code_estekhdam=3 and name_mazaya =N'هزینه سفر'"
            ' Reverses the move made for 1399–1400: per-type obligation rows at code_t2 9 with
            ' code_v1 0 go back to 6, with the four code_v/code_m columns set to 0.
            SQL = SQL & " update  p_taahodat_estekhdam_hesab  set code_g=7, code_k=1, code_m=1, code_t=2, code_t2=6, code_v1=0, code_v2=0, code_m1=0, code_m2=0   where  code_v1='0'   and  code_g=7 and  code_k=1 and  code_m=1 and  code_t=2 and  code_t2=9"
            ' The same reverse move on the obligation definition table, keeping both tables
            ' aligned.
            SQL = SQL & " update  p_av_moarefi_taahodat  set code_g=7, code_k=1, code_m=1, code_t=2, code_t2=6, code_v1=0, code_v2=0, code_m1=0, code_m2=0   where  code_v1='0'   and  code_g=7 and  code_k=1 and  code_m=1 and  code_t=2 and  code_t2=9"

        End If
        ' SQL is empty only on the workbook paths, which have already sent their own batches. The
        ' fixed paths send all their statements in one call, in the order they were appended, so a
        ' later override beats an earlier default.
        If SQL <> "" Then
            ' The returned table is not used, and this call sits outside any Try block.
            objDbfunctions.FunQry(SQL, ClsFunction.DataType.DataTable)
        End If
    End Sub

End Class
