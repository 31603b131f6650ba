' Prepares the main form when it loads. It reopens the database connections and closes the form
' when no connection comes up. It carries the CodeDy '00' rows of Coding forward from one Salmali
' value to the next. It then rebuilds those rows for Salmali 1399 to 1402 from one .xls workbook
' per value, read from the current directory. For each workbook, five sheets are filtered to
' code_g 6 or 7 and turned into one batch of insert statements, which replaces that Salmali's '00'
' rows. Last, menu items are disabled from permission rows keyed by the logged-in user. Steps run
' strictly in this order, and several early exits skip everything after them.
Imports Fensaro
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar
Imports SelbeTo.fun
Imports System.Data.OleDb
Imports Application = Microsoft.Office.Interop.Excel.Application
Imports System.IO
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. It has three exits before the end: the connection check, the
    ''' GogareshJameMostagel flag and a missing User_set row. Each exit skips every step below it,
    ''' including the menu permission checks.
    ''' </summary>
    Private Sub Frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any error from Close is ignored, so a connection that was never opened or is already
        ' closed does not stop the load.
        Try
            con.Close()
        Catch ex As Exception

        End Try

        ' Same as above for the system connection. Both are closed first so that the check below
        ' sees a closed connection and reopens it.
        Try
            con_Sys.Close()
        Catch ex As Exception

        End Try



        ' setCon is tried only when con is closed, but the result is judged on set_data.con. The
        ' form stays open only if that connection is open after the attempt.
        If con.State = ConnectionState.Closed Then
            Try
                ' Errors from setCon are swallowed. Whether loading goes on depends only on the
                ' connection state read on the next line.
                Frm_vorod.setCon()

            Catch ex As Exception

            End Try
            If set_data.con.State = ConnectionState.Closed Then
                Me.Close()
                Exit Sub
            End If
        End If

        ' When this flag is True, loading ends here. dtIdDeh gets no columns, no Coding rows are
        ' copied or imported, and every menu item keeps its designer state because the permission
        ' checks below never run.
        If GogareshJameMostagel = True Then


            Exit Sub
        End If
        ' If dtIdDeh already has these columns, the first Add throws DuplicateNameException. The
        ' Catch then skips the remaining adds and leaves the table's columns unchanged.
        Try

            dtIdDeh.Columns.Add("Id", GetType(System.String))
            dtIdDeh.Columns.Add("code_a", GetType(System.String))
            dtIdDeh.Columns.Add("code_sh", GetType(System.String))
            dtIdDeh.Columns.Add("code_b", GetType(System.String))
            dtIdDeh.Columns.Add("code_da", GetType(System.String))
            dtIdDeh.Columns.Add("code_dy", GetType(System.String))
            ' The five Boolean columns follow the five string code columns. Sath is typed String
            ' here, while the Coding inserts below write Sath as a number from 0 to 4.
            dtIdDeh.Columns.Add("SabtOs", GetType(System.Boolean))
            dtIdDeh.Columns.Add("SabtSh", GetType(System.Boolean))
            dtIdDeh.Columns.Add("SabtBa", GetType(System.Boolean))
            dtIdDeh.Columns.Add("SabtDa", GetType(System.Boolean))
            dtIdDeh.Columns.Add("SabtDy", GetType(System.Boolean))
            dtIdDeh.Columns.Add("Sath", GetType(System.String))
        Catch ex As Exception

        End Try


        ' Copies every CodeDy '00' row of 1396 into 1397, changing only Salmali, when 1397 has no
        ' such rows yet. The three copies
        ' must stay in year order, since each one reads the year the previous one wrote.
        objDbfunctions.FunQry(" insert  into Coding  select  CodeA, CodeSh, CodeB, CodeDa, CodeDy,1397 Salmali, CodeG, CodeK, CodeM, CodeT1, CodeT2, CodeH, Name, Sath, Sabt FROM            Coding WHERE        (CodeDy = N'00') AND (Salmali = 1396) AND NOT EXISTS (SELECT 1 FROM Coding WHERE (CodeDy = N'00') AND (Salmali = 1397)) ", ClsFunction.DataType.DataTable)
        ' The NOT EXISTS guard is all-or-nothing. If the target Salmali already has even one
        ' CodeDy '00' row, nothing is copied, so a partly filled target is never topped up.
        ' Running the load again is therefore a no-op for every target that is already filled.
        objDbfunctions.FunQry(" insert  into Coding  select  CodeA, CodeSh, CodeB, CodeDa, CodeDy,1398 Salmali, CodeG, CodeK, CodeM, CodeT1, CodeT2, CodeH, Name, Sath, Sabt FROM            Coding WHERE        (CodeDy = N'00') AND (Salmali = 1397) AND NOT EXISTS (SELECT 1 FROM Coding WHERE (CodeDy = N'00') AND (Salmali = 1398)) ", ClsFunction.DataType.DataTable)


        ' Environment.CurrentDirectory is the process working directory, which can differ from the
        ' executable's folder depending on how the program was started. The workbooks 1399.xls to
        ' 1402.xls are looked up only in this folder.
        Dim path As String = System.Environment.CurrentDirectory

        objDbfunctions.FunQry(" insert  into Coding  select  CodeA, CodeSh, CodeB, CodeDa, CodeDy,1399 Salmali, CodeG, CodeK, CodeM, CodeT1, CodeT2, CodeH, Name, Sath, Sabt FROM            Coding WHERE        (CodeDy = N'00') AND (Salmali = 1398) AND NOT EXISTS (SELECT 1 FROM Coding WHERE (CodeDy = N'00') AND (Salmali = 1399)) ", ClsFunction.DataType.DataTable)


        ' One Try covers all four workbook imports. Each year is committed by its own delete and
        ' insert, so years finished before a failure keep their new rows. The Catch is empty, so
        ' loading then continues with the permission checks below.
        Try
        ' ACE opens the .xls workbook. HDR=YES takes the first row of each sheet as column names,
        ' which the code relies on (code_g, name_t2 and the others). IMEX=1 reads mixed-type
        ' columns as text. A missing file or sheet makes Fill throw, and the rest of the import
        ' is skipped, so no later year is loaded.
        Dim connexcel As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & path & "\1399.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
        ' This table is reused for 1400, 1401 and 1402 after Rows.Clear. Its columns from this
        ' first Fill stay in place, and later Fills match their columns to them by name.
        Dim dtTafsili2 As DataTable = New DataTable()
        Dim cmdTafsili2 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab2$]", connexcel)
        cmdTafsili2.Fill(dtTafsili2)
        ' Collects one insert statement per qualifying row from all five sheets of the current
        ' workbook. The whole text is then sent in a single FunQry call. An empty string after the
        ' five loops means no sheet had a row with code_g 6 or 7.
        Dim SQlCodeTafsili2 As String = ""


        If dtTafsili2.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili2.Rows.Count - 1

                ' Val reads the leading number in the text. For example, "07" and "7.0" both give
                ' 7, while an empty cell or a text value gives 0 and the row is skipped. Only rows
                ' whose code_g evaluates to exactly 6 or 7 are imported, in every sheet and every
                ' year.
                If Val(dtTafsili2.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili2.Rows(i)("code_g").ToString()) = 6 Then

                    ' Sheet tafsili_hasab2 gives Sath 4, the only level that fills all five of
                    ' CodeG, CodeK, CodeM, CodeT1 and CodeT2. Each code goes through Val and is
                    ' written back as a quoted string, so leading zeros are lost: code_k "012"
                    ' becomes '12'. CodeA to CodeDa are fixed, space-padded literals, and CodeDy
                    ' is '00' on every inserted row. The name is trimmed and each single quote is
                    ' doubled, so a'b becomes 'a''b' and the SQL string literal stays closed.
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1399 Salmali, '" & Val(dtTafsili2.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili2.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili2.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili2.Rows(i)("code_t").ToString()) & "' as CodeT1, '" & Val(dtTafsili2.Rows(i)("code_t2").ToString()) & "' as CodeT2, '" & Val(dtTafsili2.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili2.Rows(i)("name_t2").ToString()).Replace("'", "''") & "' as Name, 4 as Sath, 1 as Sabt  "

                End If
            Next
        End If


        ' Second sheet of the same workbook, added to the same batch string, so its rows follow
        ' the tafsili_hasab2 rows in the batch.
        Dim dtTafsili As DataTable = New DataTable()
        Dim cmdTafsili As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab$]", connexcel)
        cmdTafsili.Fill(dtTafsili)
        If dtTafsili.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili.Rows.Count - 1
                If Val(dtTafsili.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili.Rows(i)("code_g").ToString()) = 6 Then
                    ' Sath 3 rows fill codes down to CodeT1 and set CodeT2 to '0'. Like level 4,
                    ' CodeH comes from code_boje and the name comes from name_t.
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1399 Salmali, '" & Val(dtTafsili.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili.Rows(i)("code_t").ToString()) & "' as CodeT1, '0' as CodeT2, '" & Val(dtTafsili.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili.Rows(i)("name_t").ToString()).Replace("'", "''") & "' as Name, 3 as Sath, 1 as Sabt    "
                End If

            Next
        End If

        ' The moein_hasab sheet goes through the same filter and is appended to the same batch.
        Dim dtmoein_hasab As DataTable = New DataTable()
        Dim cmdmoein_hasab As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [moein_hasab$]", connexcel)
        cmdmoein_hasab.Fill(dtmoein_hasab)
        If dtmoein_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtmoein_hasab.Rows.Count - 1

                If Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    ' Sath 2 rows keep CodeG, CodeK and CodeM and zero both CodeT columns. From
                    ' this level down, CodeH is read from code_h instead of code_boje. The name
                    ' comes from name_m.
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1399 Salmali, '" & Val(dtmoein_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtmoein_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtmoein_hasab.Rows(i)("code_m").ToString()) & "' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtmoein_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtmoein_hasab.Rows(i)("name_m").ToString()).Replace("'", "''") & "' as Name, 2 as Sath, 1 as Sabt    "
                End If
            Next
        End If


        ' The kol_hasab sheet is read from the same workbook connection string as the sheets
        ' above.
        Dim dtkol_hasab As DataTable = New DataTable()
        Dim cmdkol_hasab As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [kol_hasab$]", connexcel)
        cmdkol_hasab.Fill(dtkol_hasab)
        If dtkol_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtkol_hasab.Rows.Count - 1

                If Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    ' Sath 1 rows keep only CodeG and CodeK and write '0' for CodeM, CodeT1 and
                    ' CodeT2. The name comes from name_k.
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1399 Salmali, '" & Val(dtkol_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtkol_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtkol_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtkol_hasab.Rows(i)("name_k").ToString()).Replace("'", "''") & "' as Name, 1 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' The last sheet per workbook. Each level zeroes one more code column than the level above
        ' it.
        Dim dtgoroh_hasab As DataTable = New DataTable()
        Dim cmdgoroh_hasab As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [goroh_hasab$]", connexcel)
        cmdgoroh_hasab.Fill(dtgoroh_hasab)

        If dtgoroh_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtgoroh_hasab.Rows.Count - 1

                If Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    ' Sath 0 rows carry only CodeG and CodeH, with every other code set to '0'.
                    ' For example, a goroh_hasab row with code_g 7 and code_h 3 becomes CodeG '7',
                    ' CodeK '0', CodeM '0', CodeT1 '0', CodeT2 '0', CodeH '3'.
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1399 Salmali, '" & Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '0' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtgoroh_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtgoroh_hasab.Rows(i)("name_g").ToString()).Replace("'", "''") & "' as Name, 0 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        If SQlCodeTafsili2 <> "" Then
            ' The delete has no CodeG filter. It removes every CodeDy '00' row of this Salmali,
            ' including rows with other CodeG values that the copy may have brought over, and none
            ' of those are inserted again.
            objDbfunctions.FunQry("delete from  Coding where CodeDy='00' and Salmali='1399'  ", ClsFunction.DataType.DataTable)
            ' Runs the whole accumulated batch of inserts as one call, after the delete above.
            objDbfunctions.FunQry(SQlCodeTafsili2, ClsFunction.DataType.DataTable)
        End If


        ' Points the same connection string at the 1400 workbook. Every sheet and column name
        ' below must match the 1399 workbook, and rows are written with Salmali 1400.
        connexcel = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & path & "\1400.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
        ' Fill adds rows to whatever the table already holds. Without this Clear, the 1399 rows
        ' would be inserted again under Salmali 1400.
        dtTafsili2.Rows.Clear()
        Dim cmdTafsili2_1400 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab2$]", connexcel)
        cmdTafsili2_1400.Fill(dtTafsili2)
        SQlCodeTafsili2 = ""
        If dtTafsili2.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili2.Rows.Count - 1

                If Val(dtTafsili2.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili2.Rows(i)("code_g").ToString()) = 6 Then


                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1400 Salmali, '" & Val(dtTafsili2.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili2.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili2.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili2.Rows(i)("code_t").ToString()) & "' as CodeT1, '" & Val(dtTafsili2.Rows(i)("code_t2").ToString()) & "' as CodeT2, '" & Val(dtTafsili2.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili2.Rows(i)("name_t2").ToString()).Replace("'", "''") & "' as Name, 4 as Sath, 1 as Sabt  "
                End If
            Next
        End If

        ' Cleared for the same reason as dtTafsili2: Fill adds to the rows left from 1399.
        dtTafsili.Rows.Clear()

        Dim cmdTafsili_1400 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab$]", connexcel)
        cmdTafsili_1400.Fill(dtTafsili)
        If dtTafsili.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili.Rows.Count - 1
                If Val(dtTafsili.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1400 Salmali, '" & Val(dtTafsili.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili.Rows(i)("code_t").ToString()) & "' as CodeT1, '0' as CodeT2, '" & Val(dtTafsili.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili.Rows(i)("name_t").ToString()).Replace("'", "''") & "' as Name, 3 as Sath, 1 as Sabt    "

                End If
            Next
        End If

        ' The 1399 rows are removed before the 1400 Fill, so only this workbook's moein_hasab rows
        ' reach the batch.
        dtmoein_hasab.Rows.Clear()
        Dim cmdmoein_hasab_1400 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [moein_hasab$]", connexcel)
        cmdmoein_hasab_1400.Fill(dtmoein_hasab)
        If dtmoein_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtmoein_hasab.Rows.Count - 1

                If Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1400 Salmali, '" & Val(dtmoein_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtmoein_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtmoein_hasab.Rows(i)("code_m").ToString()) & "' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtmoein_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtmoein_hasab.Rows(i)("name_m").ToString()).Replace("'", "''") & "' as Name, 2 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' The same clear-then-fill step for kol_hasab.
        dtkol_hasab.Rows.Clear()
        Dim cmdkol_hasab_1400 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [kol_hasab$]", connexcel)
        cmdkol_hasab_1400.Fill(dtkol_hasab)
        If dtkol_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtkol_hasab.Rows.Count - 1

                If Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1400 Salmali, '" & Val(dtkol_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtkol_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtkol_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtkol_hasab.Rows(i)("name_k").ToString()).Replace("'", "''") & "' as Name, 1 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' Last clear for 1400. After the goroh_hasab pass, the batch holds all qualifying 1400
        ' rows from the five sheets.
        dtgoroh_hasab.Rows.Clear()
        Dim cmdgoroh_hasab_1400 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [goroh_hasab$]", connexcel)
        cmdgoroh_hasab_1400.Fill(dtgoroh_hasab)

        If dtgoroh_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtgoroh_hasab.Rows.Count - 1

                If Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1400 Salmali, '" & Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '0' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtgoroh_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtgoroh_hasab.Rows(i)("name_g").ToString()).Replace("'", "''") & "' as Name, 0 as Sath, 1 as Sabt    "
                End If
            Next
        End If


        ' The same rule as for 1399: an empty batch leaves the Salmali 1400 rows untouched, and a
        ' non-empty batch first deletes every '00' row of 1400.
        If SQlCodeTafsili2 <> "" Then
            objDbfunctions.FunQry("delete from  Coding where CodeDy='00' and Salmali='1400'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(SQlCodeTafsili2, ClsFunction.DataType.DataTable)
        End If

        connexcel = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & path & "\1401.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
        ' Clears the 1400 rows so they are not written again under Salmali 1401.
        dtTafsili2.Rows.Clear()
        Dim cmdTafsili2_1401 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab2$]", connexcel)
        cmdTafsili2_1401.Fill(dtTafsili2)
        SQlCodeTafsili2 = ""
        If dtTafsili2.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili2.Rows.Count - 1

                If Val(dtTafsili2.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili2.Rows(i)("code_g").ToString()) = 6 Then


                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1401 Salmali, '" & Val(dtTafsili2.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili2.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili2.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili2.Rows(i)("code_t").ToString()) & "' as CodeT1, '" & Val(dtTafsili2.Rows(i)("code_t2").ToString()) & "' as CodeT2, '" & Val(dtTafsili2.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili2.Rows(i)("name_t2").ToString()).Replace("'", "''") & "' as Name, 4 as Sath, 1 as Sabt  "
                End If
            Next
        End If

        ' Each of the five tables is cleared before its Fill, for every workbook after the first.
        dtTafsili.Rows.Clear()

        Dim cmdTafsili_1401 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab$]", connexcel)
        cmdTafsili_1401.Fill(dtTafsili)
        If dtTafsili.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili.Rows.Count - 1
                If Val(dtTafsili.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1401 Salmali, '" & Val(dtTafsili.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili.Rows(i)("code_t").ToString()) & "' as CodeT1, '0' as CodeT2, '" & Val(dtTafsili.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili.Rows(i)("name_t").ToString()).Replace("'", "''") & "' as Name, 3 as Sath, 1 as Sabt    "

                End If
            Next
        End If

        ' Same clear for moein_hasab, reused from the 1399 pass.
        dtmoein_hasab.Rows.Clear()
        Dim cmdmoein_hasab_1401 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [moein_hasab$]", connexcel)
        cmdmoein_hasab_1401.Fill(dtmoein_hasab)
        If dtmoein_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtmoein_hasab.Rows.Count - 1

                If Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 6 Then

                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1401 Salmali, '" & Val(dtmoein_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtmoein_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtmoein_hasab.Rows(i)("code_m").ToString()) & "' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtmoein_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtmoein_hasab.Rows(i)("name_m").ToString()).Replace("'", "''") & "' as Name, 2 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' Same clear for kol_hasab before reading the 1401 sheet.
        dtkol_hasab.Rows.Clear()
        Dim cmdkol_hasab_1401 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [kol_hasab$]", connexcel)
        cmdkol_hasab_1401.Fill(dtkol_hasab)
        If dtkol_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtkol_hasab.Rows.Count - 1

                If Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1401 Salmali, '" & Val(dtkol_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtkol_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtkol_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtkol_hasab.Rows(i)("name_k").ToString()).Replace("'", "''") & "' as Name, 1 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' Same clear for goroh_hasab before the last 1401 sheet.
        dtgoroh_hasab.Rows.Clear()
        Dim cmdgoroh_hasab_1401 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [goroh_hasab$]", connexcel)
        cmdgoroh_hasab_1401.Fill(dtgoroh_hasab)

        If dtgoroh_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtgoroh_hasab.Rows.Count - 1

                If Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1401 Salmali, '" & Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '0' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtgoroh_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtgoroh_hasab.Rows(i)("name_g").ToString()).Replace("'", "''") & "' as Name, 0 as Sath, 1 as Sabt    "
                End If
            Next
        End If


        ' Delete and batch for Salmali 1401, skipped when no row in the 1401 workbook has code_g 6
        ' or 7.
        If SQlCodeTafsili2 <> "" Then
            objDbfunctions.FunQry("delete from  Coding where CodeDy='00' and Salmali='1401'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(SQlCodeTafsili2, ClsFunction.DataType.DataTable)
        End If

        ' Fourth and last workbook, read with the same sheet and column layout, with rows written
        ' as Salmali 1402.
        connexcel = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & path & "\1402.xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
        ' Clear before the Fill, as for the earlier years, so the 1401 rows are not reused.
        dtTafsili2.Rows.Clear()
        Dim cmdTafsili2_1402 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab2$]", connexcel)
        cmdTafsili2_1402.Fill(dtTafsili2)
        ' The batch restarts empty for Salmali 1402.
        SQlCodeTafsili2 = ""
        If dtTafsili2.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili2.Rows.Count - 1

                If Val(dtTafsili2.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili2.Rows(i)("code_g").ToString()) = 6 Then


                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1402 Salmali, '" & Val(dtTafsili2.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili2.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili2.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili2.Rows(i)("code_t").ToString()) & "' as CodeT1, '" & Val(dtTafsili2.Rows(i)("code_t2").ToString()) & "' as CodeT2, '" & Val(dtTafsili2.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili2.Rows(i)("name_t2").ToString()).Replace("'", "''") & "' as Name, 4 as Sath, 1 as Sabt  "
                End If
            Next
        End If

        ' Clears the 1401 tafsili_hasab rows before the 1402 Fill.
        dtTafsili.Rows.Clear()

        Dim cmdTafsili_1402 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab$]", connexcel)
        cmdTafsili_1402.Fill(dtTafsili)
        If dtTafsili.Rows.Count > 0 Then
            For i As Integer = 0 To dtTafsili.Rows.Count - 1
                If Val(dtTafsili.Rows(i)("code_g").ToString()) = 7 Or Val(dtTafsili.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1402 Salmali, '" & Val(dtTafsili.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtTafsili.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtTafsili.Rows(i)("code_m").ToString()) & "' as CodeM, '" & Val(dtTafsili.Rows(i)("code_t").ToString()) & "' as CodeT1, '0' as CodeT2, '" & Val(dtTafsili.Rows(i)("code_boje").ToString()) & "' as CodeH, '" & Trim(dtTafsili.Rows(i)("name_t").ToString()).Replace("'", "''") & "' as Name, 3 as Sath, 1 as Sabt    "

                End If
            Next
        End If

        ' Clears the 1401 moein_hasab rows before the 1402 Fill.
        dtmoein_hasab.Rows.Clear()
        Dim cmdmoein_hasab_1402 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [moein_hasab$]", connexcel)
        cmdmoein_hasab_1402.Fill(dtmoein_hasab)
        If dtmoein_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtmoein_hasab.Rows.Count - 1

                If Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtmoein_hasab.Rows(i)("code_g").ToString()) = 6 Then

                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1402 Salmali, '" & Val(dtmoein_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtmoein_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '" & Val(dtmoein_hasab.Rows(i)("code_m").ToString()) & "' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtmoein_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtmoein_hasab.Rows(i)("name_m").ToString()).Replace("'", "''") & "' as Name, 2 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' Clears the 1401 kol_hasab rows before the 1402 Fill.
        dtkol_hasab.Rows.Clear()
        Dim cmdkol_hasab_1402 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [kol_hasab$]", connexcel)
        cmdkol_hasab_1402.Fill(dtkol_hasab)
        If dtkol_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtkol_hasab.Rows.Count - 1

                If Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtkol_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1402 Salmali, '" & Val(dtkol_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '" & Val(dtkol_hasab.Rows(i)("code_k").ToString()) & "' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtkol_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtkol_hasab.Rows(i)("name_k").ToString()).Replace("'", "''") & "' as Name, 1 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' Clears the 1401 goroh_hasab rows before the last Fill of the import.
        dtgoroh_hasab.Rows.Clear()
        Dim cmdgoroh_hasab_1402 As OleDbDataAdapter = New OleDb.OleDbDataAdapter("Select * From [goroh_hasab$]", connexcel)
        cmdgoroh_hasab_1402.Fill(dtgoroh_hasab)

        If dtgoroh_hasab.Rows.Count > 0 Then
            For i As Integer = 0 To dtgoroh_hasab.Rows.Count - 1

                If Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 7 Or Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) = 6 Then
                    SQlCodeTafsili2 = SQlCodeTafsili2 & " insert  into Coding  select  '03        ' as CodeA, '02        ' as CodeSh, '02        ' as CodeB, '0001      ' as CodeDa, '00' as CodeDy,1402 Salmali, '" & Val(dtgoroh_hasab.Rows(i)("code_g").ToString()) & "' as  CodeG, '0' as CodeK, '0' as CodeM, '0' as CodeT1, '0' as CodeT2, '" & Val(dtgoroh_hasab.Rows(i)("code_h").ToString()) & "' as CodeH, '" & Trim(dtgoroh_hasab.Rows(i)("name_g").ToString()).Replace("'", "''") & "' as Name, 0 as Sath, 1 as Sabt    "
                End If
            Next
        End If

        ' Final replace step of the import. The Catch below ends the import, and the permission
        ' checks run whether or not any year succeeded.
        If SQlCodeTafsili2 <> "" Then
            objDbfunctions.FunQry("delete from  Coding where CodeDy='00' and Salmali='1402'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(SQlCodeTafsili2, ClsFunction.DataType.DataTable)
        End If

        Catch ex As Exception

        End Try

        ' Permission rows are read through the _Sys query function. The user_Id value has its
        ' single quotes doubled before it goes into the SQL text.
        Dim dtsal = New DataTable
        dtsal = objDbfunctions.FunQrychekad_Sys(" SELECT *  FROM vorod_tajmi where code='" & Replace(user_Id, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dtsal.Rows.Count > 0 Then
            ' Columns are read by position 3, 4 and 5 of SELECT *, so these checks depend on the
            ' column order of vorod_tajmi. Each check can only disable an item, never enable one.
            ' If no row matches, all three items keep their designer state.
            If dtsal.Rows(0)(3) = False Then گزارشاتتجمیعیToolStripMenuItem.Enabled = False
            If dtsal.Rows(0)(4) = False Then انتخابسالمالیToolStripMenuItem1.Enabled = False
            If dtsal.Rows(0)(5) = False Then لیستارسالهاToolStripMenuItem1.Enabled = False
        End If


        set_data.date_roze = Fensaro.set_data.date_roze

        ' id_salmali is set to 1 on every load. This happens before the User_set check, so the
        ' value is set even when that lookup finds no row and the handler exits.
        id_salmali = 1
        Dim dt = New DataTable
        ' The user code comes from Val of the login form's t1 text: "12ab" gives 12, and
        ' non-numeric text gives 0. Nine columns are selected, but only poshtiban, bazyabi and
        ' tagirramz are read below.
        dt = objDbfunctions.FunQry_Sys(" SELECT  shercat,poshtiban,bazyabi,goflshabakae,karbaran,tagirramz,malishardari,hogog_dastmozd,dabirkhane  FROM  User_set where code='" & Val(CType(Frm_vorod.t1, System.Windows.Forms.TextBox).Text) & "'", ClsFunction.DataType.DataTable)
        ' With no matching User_set row, the handler ends here, and the three menu items below
        ' keep their designer state.
        If dt.Rows.Count < 1 Then
            Exit Sub
        End If
        If dt.Rows(0)("poshtiban") = False Then ToolStripMenuItem9.Enabled = False
        If dt.Rows(0)("bazyabi") = False Then ToolStripMenuItem10.Enabled = False
        If dt.Rows(0)("tagirramz") = False Then ToolStripMenuItem4.Enabled = False

    End Sub

End Class
