' Imports account-code rows from Excel workbooks in set_data.buffer into SQL Server tables, scoped
' to one salmali id, the code_a, code_sh, code_b and code_da values in scope, and a code_dy value.
' It reads the goroh_hasab sheet first and stops before touching the database if nothing was read.
' Otherwise it deletes the code_g 6 slice of goroh_hasab, kol_hasab, moein_hasab, tafsili_hasab
' and tafsili_hasab2, plus the matching zirgroh_vabaste and Etebarat_hesab rows, and reloads them
' sheet by sheet from the same workbook. It then renames some code_g 9 moein_hasab entries, adds
' groh_vabaste rows and realigns sanad2 with code_hasab. Last, depending on code_dy and code_dya,
' it merges rows from a second .xlsx workbook one key at a time. Every per-row insert discards its
' own exception, so a partial import raises no error.
Option Compare Text
Imports System.Data.OleDb
Imports calriro.ClsFunction
Imports Janus.Windows.GridEX.GridEX
Imports Janus.Windows.GridEX
Imports bravara.accwebserviceSoapClient
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sal is appended to every workbook file name, and Noe only to the first workbook's name.
    ''' idsalmai is the salmali filter and value for all deletes and inserts. code_dya is the
    ''' code_dy the code_g 6 rows are written under. The order matters: the guard read, then the
    ''' deletes, then the zirgroh_vabaste copy, then the per-sheet reloads, then the renames that
    ''' look up rows the reload just wrote.
    ''' </summary>
    Public Sub InsertCodingKh7(ByVal sal As String, ByVal sabt As Boolean, ByVal idsalmai As Integer, ByVal Noe As String, ByVal code_dya As String)
        Dim sqlstr As String = ""
        ' With set_data.buffer "C:\d", Noe "X" and sal "05", the source is C:\d\ShaKhX05.xls. It
        ' is read as an Excel 97-2003 workbook. HDR=YES takes the first row of each sheet as
        ' column names, which the later tbl.Rows(i)!name lookups rely on. IMEX=1 lets mixed-type
        ' columns come back as text, which is why most numeric cells go through Val.
        Dim connectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + set_data.buffer + "\ShaKh" + Noe + "" + sal + ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
        ' This table does two jobs. It is the guard that decides whether anything is deleted, and
        ' later it is the source of the goroh_hasab inserts and the reused buffer for every later
        ' sheet of this workbook.
        Dim tblGoroh As New DataTable
        Try
            ' A missing file, a missing sheet or a provider error is swallowed here. tblGoroh then
            ' stays empty, so the guard below stops the method.
            Dim chk As New OleDbDataAdapter("Select * From [goroh_hasab$]    ", connectionString)
            chk.Fill(tblGoroh)
        Catch ex As Exception

        End Try
        ' The check runs before any delete is built, so a workbook that cannot be read leaves the
        ' existing rows untouched.
        If tblGoroh.Rows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدهای بودجه با شرکت نمونه افزار به شماره تماس 01200000000 تماس بگیرید", _
    "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
    MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Focus goes back to the input box and the method ends. Nothing has been changed in
            ' the database at this point.
            TextBoxX3.Focus()
            Exit Sub
        End If
        ' Each clause removes only the code_g 6 rows of this salmali,
        ' code_a/code_sh/code_b/code_da combination and code_dya. With idsalmai 3 and code_dya
        ' "1", the first clause ends in code_g=6 and salmali='3' ... and code_dy='1'. The
        ' statements are appended to one string with spaces between them, not semicolons.
        sqlstr &= " delete from  goroh_hasab where code_g=" & 6 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
        sqlstr &= " delete from  kol_hasab where code_g=" & 6 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
        sqlstr &= " delete from  moein_hasab where code_g=" & 6 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
        sqlstr &= " delete from  tafsili_hasab where code_g=" & 6 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
        sqlstr &= " delete from  tafsili_hasab2 where code_g=" & 6 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
        ' zirgroh_vabaste is scoped by code_groh 28 rather than code_g. The copy after this batch
        ' writes its fresh rows under that same group.
        sqlstr &= " delete from  zirgroh_vabaste where code_groh=" & 28 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
        ' Etebarat_hesab has no code_g filter, so every row of the scope is cleared. The Etebar
        ' sheet then repopulates them in bulk.
        sqlstr &= " delete from    Etebarat_hesab where salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
        ' All seven deletes go to FunQry as one batch. The insert that follows copies every
        ' code_groh 8 row stored under code_dy '0' into code_groh 28, with code_dy set to
        ' code_dya. Because the group 28 rows were just deleted, repeated runs do not pile up
        ' copies.
        objDbfunctions.FunQry(sqlstr, DataType.DataTable)
        'object کد بودجه هزينه
        objDbfunctions.FunQry("insert into zirgroh_vabaste  select  salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, '" & code_dya & "' as code_dy, 28 as code_groh, DateSabt, Ersal, code_boje, code_m1, code_m2, code_m3, sath, adamchapgovahi, sarfnazar, Darsadkhak,PrintOragM from zirgroh_vabaste  where code_groh=" & 8 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0'  ", DataType.DataTable)

        ' When code_dya is "1", every other zirgroh_vabaste group is also rebuilt from the code_dy
        ' '0' rows, which makes code_dy '1' a mirror of '0' for all groups.
        If code_dya = "1" Then
            ' Removes the code_dy '1' rows of every group except 28. Group 28 was already rebuilt
            ' above, so this excludes it to keep that copy.
            sqlstr = " delete from  zirgroh_vabaste where code_groh<>" & 28 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dya & "'  "
            objDbfunctions.FunQry(sqlstr, DataType.DataTable)
            ' Copies each non-28 group from code_dy '0', keeping its own code_groh. Group 28 in
            ' code_dy '0' is skipped, so the group 28 rows made above are not duplicated.
            objDbfunctions.FunQry("insert into zirgroh_vabaste  select  salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da, '" & code_dya & "' as code_dy,  code_groh, DateSabt, Ersal, code_boje, code_m1, code_m2, code_m3, sath, adamchapgovahi, sarfnazar, Darsadkhak,PrintOragM from zirgroh_vabaste  where code_groh<>" & 28 & "   and  salmali='" & idsalmai & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0'  ", DataType.DataTable)
        End If
        'object اعتبارات
        If True Then

            ' Holds the Etebar sheet, widened with constant scope columns, ready for bulk copy.
            Dim tblx As New DataTable
            ' The salmali and code_* columns are injected as literals so every copied row carries
            ' this method's scope. No column mappings are set on the bulk copy, so SqlBulkCopy
            ' matches columns by ordinal. The order of this select list must therefore follow the
            ' column order of Etebarat_hesab.
            Dim d As New OleDbDataAdapter("Select  '" & idsalmai & "' as salmali, taraf, g, k, m, t, t2, v, zv, m1, m2, m3, g_m, k_m, m_m, t_m, t2_m, v_m, vz_m, m1_m, m2_m, m3_m, form,'" & code_a & "' as  code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as code_b,'" & code_da & "' as  code_da, '" & code_dya & "' as code_dy From [Etebar$]    ", connectionString)
            ' A missing Etebar sheet is tolerated. tblx stays empty and the bulk copy is skipped,
            ' leaving Etebarat_hesab empty for this scope after the earlier delete.
            Try
                d.Fill(tblx)
            Catch ex As Exception

            End Try
            If tblx.Rows.Count > 0 Then
                ' The bulk copy runs on Fensaro.set_data.con, not on ClsFunction.setcon, which all
                ' the per-row inserts use.
                Using bulkCopy As New SqlClient.SqlBulkCopy(Fensaro.set_data.con)
                    ' A 600 second timeout and 1000-row batches let a large Etebar sheet go up in
                    ' several round trips without timing out.
                    bulkCopy.BulkCopyTimeout = 600
                    bulkCopy.DestinationTableName = "  Etebarat_hesab"
                    bulkCopy.BatchSize = 1000
                    bulkCopy.WriteToServer(tblx)
                End Using


            End If

            ' The goroh_hasab sheet, as read for the check before the deletes.
            Dim tbl As DataTable = tblGoroh
            ' One parameterised insert per sheet row. A row that fails to insert is skipped
            ' without stopping the loop.
            If tbl.Rows.Count > 0 Then
                For u As Integer = 0 To tbl.Rows.Count - 1
                    ' A fresh command is built for each row, so parameters never carry over
                    ' between rows.
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    ' The value list has eleven parameters. The insert takes its
                    ' code_a/code_sh/code_b/code_da from the scope values, not from the sheet, so
                    ' the sheet only supplies the group-level fields.
                    cmd_insert_office.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy,DateSabt)" _
                                                & "values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    ' Val parses the leading number of the cell text and yields 0 for an empty
                    ' cell. "6" gives 6, "6 " gives 6, and "" gives 0.
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(u)!code_g.ToString))
                    ' Trim drops padding around text cells before they are stored.
                    cmd_insert_office.Parameters.AddWithValue("@name_g", Trim(tbl.Rows(u)!name_g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", Trim(tbl.Rows(u)!sharh.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@noe_h", Trim(tbl.Rows(u)!noe_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(u)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dya)
                    ' Every row of one run gets the same DateSabt, taken from set_data.date_roze.
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    ' An exception here, such as a closed connection or a constraint error, is
                    ' discarded. That row is then simply absent after the earlier delete.
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            Else
                Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدهای بودجه با شرکت نمونه افزار به شماره تماس 01200000000 تماس بگیرید", _
    "خطا", MessageBoxButtons.OK, _
    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
    MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBoxX3.Focus()
                Exit Sub
            End If
            ' Only the rows are cleared; the columns read from goroh_hasab stay. Fill adds any new
            ' sheet columns by default, so tbl widens with each sheet, and a column name that an
            ' earlier sheet had but this one lacks reads as DBNull instead of throwing.
            tbl.Rows.Clear()
            ' The code_g 6 filter is applied by the Excel provider, so only the slice that was
            ' deleted is reinserted.
            Dim ba As New OleDbDataAdapter("Select * From [kol_hasab$]  where code_g=" & 6 & "   ", connectionString)
            ' Unlike the first read, this Fill has no catch. A missing kol_hasab sheet throws out
            ' of the method after the deletes and the goroh_hasab inserts have already run.
            ba.Fill(tbl)
            If tbl.Rows.Count > 0 Then
                For V As Integer = 0 To tbl.Rows.Count - 1
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)" _
                                                & "values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    ' code_boje is filled from the same code_h cell that also goes into code_h.
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", Trim(tbl.Rows(V)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    ' code_g and code_k are sent as the Double that Val returns. The server
                    ' converts them to the column types.
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(V)!code_g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(V)!code_k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_k", Trim(tbl.Rows(V)!name_k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@mahiat_h", Trim(tbl.Rows(V)!mahiat_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(V)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", Trim(tbl.Rows(V)!sharh.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dya)
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
            ' Rows are cleared again before the moein_hasab sheet fills the same widened table.
            tbl.Rows.Clear()
            Dim bb As New OleDbDataAdapter("Select * From [moein_hasab$]  where code_g=" & 6 & "   ", connectionString)
            ' This Fill has no catch either. A missing moein_hasab sheet aborts the method with
            ' the earlier levels already reloaded.
            bb.Fill(tbl)
            If tbl.Rows.Count > 0 Then
                For C As Integer = 0 To tbl.Rows.Count - 1
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(C)!code_g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(C)!code_k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(C)!code_m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_m", Trim(tbl.Rows(C)!name_m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", Trim(tbl.Rows(C)!maheat_h.ToString))
                    ' g_fahal goes in as the raw cell object, so an empty cell is sent as DBNull
                    ' and stored as NULL, not as 0.
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", tbl.Rows(C)!g_fahal)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(C)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", Trim(tbl.Rows(C)!sharh.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dya)
                    ' noe_vabaste is stored as text without trimming, unlike the name and code
                    ' fields.
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", tbl.Rows(C)!noe_vabaste.ToString)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", Trim(tbl.Rows(C)!code_boje.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next

            End If

            ' Same clear-then-fill reuse for the tafsili_hasab sheet.
            tbl.Rows.Clear()
            Dim bc As New OleDbDataAdapter("Select * From [tafsili_hasab$]  where code_g=" & 6 & "   ", connectionString)
            ' This Fill has no catch, so a missing sheet ends the method here.
            bc.Fill(tbl)
            If tbl.Rows.Count > 0 Then
                For n As Integer = 0 To tbl.Rows.Count - 1
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(n)!code_g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(n)!code_k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(n)!code_m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t", Val(tbl.Rows(n)!code_t.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_t", Trim(tbl.Rows(n)!name_t.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", Trim(tbl.Rows(n)!sharh.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", tbl.Rows(n)!g_fahal)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(n)!code_h.ToString))
                    ' m_h, like g_fahal, is passed through as the raw cell value, so blanks become
                    ' NULL.
                    cmd_insert_office.Parameters.AddWithValue("@m_h", tbl.Rows(n)!m_h)
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", Trim(tbl.Rows(n)!maheat_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dya)
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", tbl.Rows(n)!noe_vabaste.ToString)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", Trim(tbl.Rows(n)!code_boje.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    ' If the table has no NoeEtebar or NoeMasraf column at all, the row lookup
                    ' throws and the catch substitutes 0 for both fields. Columns kept from
                    ' earlier sheets also count here.
                    Try
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", tbl.Rows(n)!NoeEtebar.ToString)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", Trim(tbl.Rows(n)!NoeMasraf.ToString))
                    Catch ex As Exception
                        ' This fallback is reached only when the column name is unknown to tbl. A
                        ' present but empty cell takes the try path and stores an empty string.
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    End Try
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If

            ' The tafsili_hasab2 sheet reuses tbl, which now also has the tafsili_hasab columns.
            tbl.Rows.Clear()
            Dim bd As New OleDbDataAdapter("Select * From [tafsili_hasab2$]  where code_g=" & 6 & "   ", connectionString)
            ' This Fill has no catch, so a missing tafsili_hasab2 sheet throws from here.
            bd.Fill(tbl)
            If tbl.Rows.Count > 0 Then
                For A As Integer = 0 To tbl.Rows.Count - 1
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(A)!code_g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(A)!code_k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(A)!code_m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t", Val(tbl.Rows(A)!code_t.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t2", Val(tbl.Rows(A)!code_t2.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_t2", Trim(tbl.Rows(A)!name_t2.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", Trim(tbl.Rows(A)!sharh.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", tbl.Rows(A)!g_fahal)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(A)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@m_h", tbl.Rows(A)!m_h)
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", Trim(tbl.Rows(A)!maheat_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dya)
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", tbl.Rows(A)!noe_vabaste.ToString)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", Trim(tbl.Rows(A)!code_boje.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    ' tbl still carries the NoeEtebar and NoeMasraf columns if the tafsili_hasab
                    ' sheet had them. A tafsili_hasab2 sheet without them then yields empty
                    ' strings rather than the 0 fallback.
                    Try
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", tbl.Rows(A)!NoeEtebar.ToString)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", Trim(tbl.Rows(A)!NoeMasraf.ToString))
                    Catch ex As Exception
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    End Try
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
            ' The lookups below run only after the reload. Each one targets moein_hasab rows under
            ' code_g 9 with code_k 15 or 16 in this salmali and code_dya, not the code_g 6 slice.
            ' A match is renamed to a fixed replacement name.
            Dim comment_hesab As New DataTable
            ' Each lookup accepts two spellings of the same name, one with Arabic yeh and one with
            ' Persian yeh, so rows entered with either keyboard layout are found.
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where  code_g=" & 9 & " and code_k=" & 15 & " and (name_m=N'اسناد دريافتني نزد صندوق' or name_m=N'اسناد دریافتنی نزد صندوق' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            If comment_hesab.Rows.Count > 0 Then
                ' Only the first matching row's code_g, code_k and code_m are used. The update
                ' then renames every row with that key in this salmali and code_dya. If nothing
                ' matched, nothing changes.
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "حساب انتظامی اسناد سررسید نشده" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If
            ' The same lookup-then-rename pattern for a second code_k 15 entry name.
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where  code_g=" & 9 & " and code_k=" & 15 & " and (name_m=N'اسناد دريافتني نزد بانکها' or name_m=N'اسناد دریافتنی نزد بانکها' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            If comment_hesab.Rows.Count > 0 Then
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "حساب انتظامی اسناد در جریان وصول" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If
            ' The same lookup-then-rename pattern for a third code_k 15 entry name.
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where code_g=" & 9 & " and code_k=" & 15 & " and  (name_m=N'اسناد دريافتني برگشتي' or   name_m=N'اسناد دریافتنی برگشتی' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            If comment_hesab.Rows.Count > 0 Then
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "حساب انتظامی اسناد نکول شده" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If
            ' The same lookup-then-rename pattern for the fourth code_k 15 entry name.
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where  code_g=" & 9 & " and code_k=" & 15 & " and  (name_m=N'اسناد حقوقی'  or name_m=N'اسناد حقوقي' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            If comment_hesab.Rows.Count > 0 Then
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "حساب انتظامی اسناد حقوقی شده" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If

            '________________طرف حساب_________________________________++++++++++++++++++++++
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where  code_g=" & 9 & " and code_k=" & 16 & " and (name_m=N'طرف اسناد دريافتني نزد صندوق'  or name_m=N'طرف اسناد دریافتنی نزد صندوق' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            ' This block repeats the four renames under code_k 16, for the counterpart entries
            ' whose names start with an extra prefix word.
            If comment_hesab.Rows.Count > 0 Then
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "طرف حساب انتظامی اسناد سررسید نشده" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where   code_g=" & 9 & " and code_k=" & 16 & " and (name_m=N'طرف اسناد دريافتني نزد بانکها' or name_m=N'طرف اسناد دریافتنی نزد بانکها' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            ' The same lookup-then-rename pattern for the second code_k 16 entry.
            If comment_hesab.Rows.Count > 0 Then
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "طرف حساب انتظامی اسناد در جریان وصول" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where   code_g=" & 9 & " and code_k=" & 16 & " and (name_m=N'طرف اسناد دريافتني برگشتي' or name_m=N'طرف اسناد دریافتنی برگشتی' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            ' The same lookup-then-rename pattern for the third code_k 16 entry.
            If comment_hesab.Rows.Count > 0 Then
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "طرف حساب انتظامی اسناد نکول شده" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If
            comment_hesab = objDbfunctions.FunQry("select code_g,code_k,code_m from moein_hasab where   code_g=" & 9 & " and code_k=" & 16 & " and (name_m=N'طرف اسناد حقوقی' or name_m=N'طرف اسناد حقوقي' )  and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "'", DataType.DataTable)
            ' The same lookup-then-rename pattern for the last code_k 16 entry.
            If comment_hesab.Rows.Count > 0 Then
                objDbfunctions.FunQry("update moein_hasab set name_m=N'" & "طرف حساب انتظامی اسناد حقوقی شده" & "'  where  code_g='" & comment_hesab.Rows(0)(0).ToString.Trim & "' and   code_k='" & comment_hesab.Rows(0)(1).ToString.Trim & "' and   code_m='" & comment_hesab.Rows(0)(2).ToString.Trim & "' and  salmali='" & idsalmai & "' and  code_dy='" & code_dya & "' ", DataType.DataTable)
            End If

            ' The V0 sheet supplies groh_vabaste rows. Its gv and namev columns are added to tbl
            ' by the Fill.
            Dim d_moein_hasab As New OleDbDataAdapter("Select * From [V0$]", connectionString)
            ' Rows are cleared so that only V0 rows are looped over. This Fill has no catch, so a
            ' missing V0 sheet throws.
            tbl.Rows.Clear()
            d_moein_hasab.Fill(tbl)
            If tbl.Rows.Count > 0 Then


                ' No groh_vabaste rows are deleted beforehand. Running the method twice inserts
                ' the V0 rows again unless the table's own constraints reject them, in which case
                ' the catch skips them.
                For s As Integer = 0 To tbl.Rows.Count - 1
                    Dim cmd_insert_groh_vabaste As New SqlClient.SqlCommand
                    cmd_insert_groh_vabaste.Connection = ClsFunction.setcon
                    cmd_insert_groh_vabaste.CommandText = "insert into groh_vabaste(code_boje,salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,DateSabt)" _
                                                & "values(@code_boje,@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"


                    ' The same gv value is stored as both code_boje and code_m. A gv of "12"
                    ' writes 12 to both columns.
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@code_boje", Val(tbl.Rows(s)!gv.ToString))
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@code_m", Val(tbl.Rows(s)!gv.ToString))
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@name_m", Trim(tbl.Rows(s)!namev.ToString))
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@gofl", 0)
                    ' These four scope values come from set_data, while every other insert in the
                    ' method uses the code_a/code_sh/code_b/code_da in scope.
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@code_dy", code_dya)
                    cmd_insert_groh_vabaste.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_groh_vabaste.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next

            End If

            ' For sanad2 rows in this salmali with code_g 6, code_k 8 or 9, code_t2 0 and code_dy
            ' '1', code_t is reset to 0 when no code_hasab row shares their full key. The subquery
            ' returns either the row's own code_t2 or nothing, so NOT IN is true exactly when no
            ' row matches.
            objDbfunctions.FunQry("update  sanad2 set code_t =0 where code_t2 not in(select code_t2 from code_hasab  where sanad2.code_dy=code_dy and sanad2.salmali=salmali  and sanad2.code_g=code_g and sanad2.code_k=code_k and sanad2.code_m=code_m and sanad2.code_t=code_t and sanad2.code_t2=code_t2) and salmali=" & idsalmai & " and code_t2=0 and code_g=" & 6 & " and (code_k=" & 8 & " or code_k=" & 9 & " ) and code_dy='" & 1 & "'", 1)
            ' Copies code_h from code_hasab onto every code_g 6, code_dy '1' sanad2 row of this
            ' salmali that has a matching key. isnull keeps the existing code_h when nothing
            ' matches. More than one code_hasab row for a key makes the scalar subquery fail the
            ' whole update.
            objDbfunctions.FunQry("update  sanad2 set  code_h =isnull((select code_h from code_hasab  where sanad2.code_dy=code_dy and sanad2.salmali=salmali  and sanad2.code_g=code_g and sanad2.code_k=code_k and sanad2.code_m=code_m and sanad2.code_t=code_t and sanad2.code_t2=code_t2),sanad2.code_h ) where   code_g=" & 6 & " and code_dy='" & 1 & "' and salmali=" & idsalmai & "  ", 1)
        End If


        ' This branch tests the code_dy value in scope, not the code_dya parameter. When it is not
        ' "1", rows from the Sh workbook are merged under that code_dy.
        If code_dy <> "1" Then
            Dim tbl As New DataTable

            ' With buffer "C:\d" and sal "05", this reads C:\d\InsertCodingSh05.xlsx. Excel 12.0
            ' Xml is the .xlsx format, and the same header and mixed-type settings apply as for
            ' the first workbook.
            Dim connectionString2 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + set_data.buffer + "\InsertCodingSh" + "" + sal + ".xlsx; Extended Properties='Excel 12.0 Xml; IMEX=1; HDR=YES'"
            tbl.Rows.Clear()
            ' This sheet uses short column names (g, k, name_h, code_h) instead of the code_*
            ' names of the first workbook.
            Dim b As New OleDbDataAdapter("Select * From [kol_hasab$]", connectionString2)
            Try
                b.Fill(tbl)
            Catch

            End Try

            ' Each sheet row first deletes its own key and then inserts, so only the keys present
            ' in the sheet are replaced and all others stay. If a key appears twice, the second
            ' pass deletes the first insert, so the last row wins.
            If tbl.Rows.Count > 0 Then
                For u As Integer = 0 To tbl.Rows.Count - 1
                    ' The key for this level is code_dy, salmali, code_g and code_k. A row with g
                    ' "6" and k "8" under code_dy "2" removes exactly that one kol_hasab entry.
                    objDbfunctions.FunQry("delete from kol_hasab where code_dy='" & code_dy & "' and salmali =" & idsalmai & " and code_g=" & Val(tbl.Rows(u)!g.ToString) & " and code_k=" & Val(tbl.Rows(u)!k.ToString) & " ", DataType.DataTable)
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)" _
                                                & "values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", Trim(tbl.Rows(u)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(u)!g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(u)!k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_k", Trim(tbl.Rows(u)!name_h.ToString))
                    ' The sheet supplies no mahiat, so every merged row gets the same fixed text
                    ' and an empty sharh.
                    cmd_insert_office.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(u)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
            ' tbl is emptied and reused. Columns from kol_hasab remain and unused ones just read
            ' as DBNull.
            tbl.Rows.Clear()

            Dim bb As New OleDbDataAdapter("Select * From [moein_hasab$]", connectionString2)
            Try
                bb.Fill(tbl)
            Catch

            End Try
            If tbl.Rows.Count > 0 Then
                For C As Integer = 0 To tbl.Rows.Count - 1
                    ' At this level the key adds code_m, so g 6, k 8, m 2 replaces only that
                    ' moein_hasab entry.
                    objDbfunctions.FunQry("delete from moein_hasab where code_dy='" & code_dy & "' and salmali =" & idsalmai & " and code_g=" & Val(tbl.Rows(C)!g.ToString) & " and code_k=" & Val(tbl.Rows(C)!k.ToString) & "  and code_m=" & Val(tbl.Rows(C)!m.ToString) & " ", DataType.DataTable)
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(C)!g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(C)!k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(C)!m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_m", Trim(tbl.Rows(C)!name_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    ' g_fahal, noe_vabaste and code_boje get fixed defaults (0, 0 and empty),
                    ' because the sheet has no such columns.
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(C)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", "")
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next


            End If

            tbl.Rows.Clear()

            Dim bc As New OleDbDataAdapter("Select * From [tafsili_hasab$]", connectionString2)
            Try
                bc.Fill(tbl)
            Catch

            End Try
            If tbl.Rows.Count > 0 Then
                For n As Integer = 0 To tbl.Rows.Count - 1
                    ' The tafsili_hasab key extends to code_t. Each sheet row replaces one entry
                    ' with that full key.
                    objDbfunctions.FunQry("delete from tafsili_hasab where code_dy='" & code_dy & "' and salmali =" & idsalmai & " and code_g=" & Val(tbl.Rows(n)!g.ToString) & " and code_k=" & Val(tbl.Rows(n)!k.ToString) & "  and code_m=" & Val(tbl.Rows(n)!m.ToString) & "   and code_t=" & Val(tbl.Rows(n)!t.ToString) & " ", DataType.DataTable)

                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(n)!g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(n)!k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(n)!m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t", Val(tbl.Rows(n)!t.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_t", Trim(tbl.Rows(n)!name_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(n)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@m_h", 0)
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", "")
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        ' Both fields are always the literal 0 here. The sheet values are not
                        ' consulted at this level.
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    Catch ex As Exception
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    End Try
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If
            tbl.Rows.Clear()

            ' The last sheet of the Sh workbook, merged the same way one level deeper.
            Dim bd As New OleDbDataAdapter("Select * From [tafsili_hasab2$]", connectionString2)
            Try
                bd.Fill(tbl)
            Catch

            End Try
            If tbl.Rows.Count > 0 Then
                For A As Integer = 0 To tbl.Rows.Count - 1
                    ' The key is the full five-part code down to code_t2, together with code_dy
                    ' and salmali.
                    objDbfunctions.FunQry("delete from tafsili_hasab2 where code_dy='" & code_dy & "' and salmali =" & idsalmai & " and code_g=" & Val(tbl.Rows(A)!g.ToString) & " and code_k=" & Val(tbl.Rows(A)!k.ToString) & "  and code_m=" & Val(tbl.Rows(A)!m.ToString) & "   and code_t=" & Val(tbl.Rows(A)!t.ToString) & "   and code_t2=" & Val(tbl.Rows(A)!t2.ToString) & " ", DataType.DataTable)
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(A)!g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(A)!k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(A)!m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t", Val(tbl.Rows(A)!t.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t2", Val(tbl.Rows(A)!t2.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_t2", Trim(tbl.Rows(A)!name_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(A)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@m_h", 0)
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", "")
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    Catch ex As Exception
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    End Try
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next


            End If
        End If

        ' Runs independently of the branch above. When code_dya is "1", rows from the Kh workbook
        ' are merged under code_dy 1, after the code_g 6 reload has already written that code_dy.
        If code_dya = "1" Then
            Dim tbl As New DataTable

            ' With buffer "C:\d" and sal "05", this reads C:\d\InsertCodingKh05.xlsx. Noe is not
            ' part of this name, and there is no kol_hasab sheet at this level.
            Dim connectionString2 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + set_data.buffer + "\InsertCodingKh" + "" + sal + ".xlsx; Extended Properties='Excel 12.0 Xml; IMEX=1; HDR=YES'"
            tbl.Rows.Clear()
            Dim bb As New OleDbDataAdapter("Select * From [moein_hasab$]", connectionString2)
            Try
                bb.Fill(tbl)
            Catch

            End Try
            If tbl.Rows.Count > 0 Then
                For C As Integer = 0 To tbl.Rows.Count - 1
                    ' The delete is keyed on code_dya, and the insert below writes the literal
                    ' "1". Both are the same value inside this branch, so the key removed is the
                    ' key re-added.
                    objDbfunctions.FunQry("delete from moein_hasab where code_dy='" & code_dya & "' and salmali =" & idsalmai & " and code_g=" & Val(tbl.Rows(C)!g.ToString) & " and code_k=" & Val(tbl.Rows(C)!k.ToString) & "  and code_m=" & Val(tbl.Rows(C)!m.ToString) & "      ", DataType.DataTable)


                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(C)!g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(C)!k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(C)!m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_m", Trim(tbl.Rows(C)!name_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(C)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    ' The literal "1" equals code_dya here, since the branch only runs when
                    ' code_dya is "1".
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", "1")
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", "")
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next


            End If

            tbl.Rows.Clear()

            Dim bc As New OleDbDataAdapter("Select * From [tafsili_hasab$]", connectionString2)
            Try
                bc.Fill(tbl)
            Catch

            End Try
            If tbl.Rows.Count > 0 Then
                For B As Integer = 0 To tbl.Rows.Count - 1
                    ' The same per-key replace at the tafsili_hasab level: code_g, code_k, code_m
                    ' and code_t under code_dy 1.
                    objDbfunctions.FunQry("delete from tafsili_hasab where code_dy='" & code_dya & "' and salmali =" & idsalmai & " and code_g=" & Val(tbl.Rows(B)!g.ToString) & " and code_k=" & Val(tbl.Rows(B)!k.ToString) & "  and code_m=" & Val(tbl.Rows(B)!m.ToString) & "   and code_t=" & Val(tbl.Rows(B)!t.ToString) & "    ", DataType.DataTable)

                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(B)!g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(B)!k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(B)!m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t", Val(tbl.Rows(B)!t.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_t", Trim(tbl.Rows(B)!name_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(B)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@m_h", 0)
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    ' The literal "1" matches the code_dya used by the delete above.
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", "1")
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", "")
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    Catch ex As Exception
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    End Try
                    Try
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next

            End If
            tbl.Rows.Clear()

            Dim bd As New OleDbDataAdapter("Select * From [tafsili_hasab2$]", connectionString2)
            Try
                bd.Fill(tbl)
            Catch

            End Try
            If tbl.Rows.Count > 0 Then
                For A As Integer = 0 To tbl.Rows.Count - 1
                    ' The deepest level adds code_t2 to the key. Every other key in tafsili_hasab2
                    ' is left as it was.
                    objDbfunctions.FunQry("delete from tafsili_hasab2 where code_dy='" & code_dya & "' and salmali =" & idsalmai & " and code_g=" & Val(tbl.Rows(A)!g.ToString) & " and code_k=" & Val(tbl.Rows(A)!k.ToString) & "  and code_m=" & Val(tbl.Rows(A)!m.ToString) & "   and code_t=" & Val(tbl.Rows(A)!t.ToString) & "   and code_t2=" & Val(tbl.Rows(A)!t2.ToString) & " ", DataType.DataTable)
                    Dim cmd_insert_office As New SqlClient.SqlCommand
                    cmd_insert_office.Connection = ClsFunction.setcon
                    cmd_insert_office.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)" _
                                                & "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                    cmd_insert_office.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd_insert_office.Parameters.AddWithValue("@code_g", Val(tbl.Rows(A)!g.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_k", Val(tbl.Rows(A)!k.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_m", Val(tbl.Rows(A)!m.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t", Val(tbl.Rows(A)!t.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@code_t2", Val(tbl.Rows(A)!t2.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@name_t2", Trim(tbl.Rows(A)!name_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@sharh", "")
                    cmd_insert_office.Parameters.AddWithValue("@g_fahal", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_h", Trim(tbl.Rows(A)!code_h.ToString))
                    cmd_insert_office.Parameters.AddWithValue("@m_h", 0)
                    cmd_insert_office.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmd_insert_office.Parameters.AddWithValue("@code_a", code_a)
                    cmd_insert_office.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_insert_office.Parameters.AddWithValue("@code_b", code_b)
                    cmd_insert_office.Parameters.AddWithValue("@code_da", code_da)
                    cmd_insert_office.Parameters.AddWithValue("@code_dy", "1")
                    cmd_insert_office.Parameters.AddWithValue("@noe_vabaste", 0)
                    cmd_insert_office.Parameters.AddWithValue("@code_boje", "")
                    cmd_insert_office.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    Catch ex As Exception
                        cmd_insert_office.Parameters.AddWithValue("@NoeEtebar", 0)
                        cmd_insert_office.Parameters.AddWithValue("@NoeMasraf", 0)
                    End Try
                    Try
                        ' A failed insert is discarded here too. Its key stays deleted, because
                        ' the delete for that row has already run.
                        cmd_insert_office.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next


            End If
        End If

    End Sub

End Class
