' Imports a year's budget coding from Excel workbooks into SQL Server tables, then applies
' year-specific corrections to the codes it just imported. InsertCoding first deletes the target
' year's rows for some account groups. It then reads the account sheets (goroh_hasab down to
' tafsili_hasab2) and inserts them row by row, followed by the V0 to V4 sheets for the group and
' subgroup tables and the TV sheet for the account-to-subgroup link table. Each inserted row
' carries the year from TextBoxX1 and five organization keys, taken from set_data or from the
' form's own code_a to code_dy members. When TextBoxX3 starts with 1399, guarded deletes,
' renumbering updates and fixed inserts run afterwards.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the workbook named sal plus ".xls" from the set_data.buffer folder; sal only picks the
    ''' file, while the year written to the database always comes from TextBoxX1. The steps run in a
    ''' fixed order (delete, account sheets, V sheets, TV links, corrections), because the later
    ''' checks read rows written earlier in the same call. Nothing is returned: results are visible
    ''' only in the database and, for an empty goroh_hasab sheet, in a message box.
    ''' </summary>
    Private Sub InsertCoding(ByVal sal As String)
        ' Holds one text batch of DELETE statements built by whichever NoeMali branch below
        ' matches, and then runs in a single FunQry call.
        Dim sql As String
        ' NoeMali 3 clears code_g 6 and 7, and NoeMali 1, 2 or 5 clears 8 and 7. Each branch deletes
        ' from all five account tables, limited to the year and the set_data organization keys.
        ' The deletes run before the imports so that a second import for the same year replaces
        ' those groups instead of adding a copy beside the old rows. The year is Val of TextBoxX1:
        ' '1403' gives 1403, and '' gives 0, which matches no real year.
        If set_narmafzar.NoeMali = 3 Then
            ' The organization keys and the year are pasted into the statement as quoted text
            ' rather than passed as parameters. Each following line appends another DELETE after a
            ' space, so the whole string reaches the server as one batch of five statements.
            sql = " delete  from goroh_hasab where  (code_g='6' or code_g='7') and    salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from kol_hasab where  (code_g='6' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from moein_hasab where  (code_g='6' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from tafsili_hasab where  (code_g='6' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from tafsili_hasab2 where  (code_g='6' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If
        If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Or set_narmafzar.NoeMali = 2 Then
            ' This branch assigns sql with = rather than appending. Its condition (1, 2 or 5)
            ' cannot be true together with the NoeMali = 3 branch above, so at most one batch is
            ' built.
            sql = " delete  from goroh_hasab where  (code_g='8' or code_g='7') and    salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from kol_hasab where  (code_g='8' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from moein_hasab where  (code_g='8' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from tafsili_hasab where  (code_g='8' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sql = sql & " delete  from tafsili_hasab2 where  (code_g='8' or code_g='7') and      salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If

        ' Runs the delete batch before any sheet is opened. If the workbook below cannot be read,
        ' these deletions have still happened. The DataTable result of FunQry is not used here.
        objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)

        ' The ACE OLE DB provider reads the .xls file. "Excel 8.0" selects the older binary
        ' workbook format, HDR=YES takes the first sheet row as column names (so code reads
        ' columns such as "code_g" by name), and IMEX=1 makes the driver read mixed-type columns
        ' as text. That is why every numeric cell is passed through Val or Trim of ToString before
        ' use.
        Dim coonection As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\" & sal & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"

        ' DTT is reused for every sheet up to V4: each sheet's rows are cleared before the next
        ' Fill, but its columns stay. Fill then adds any new column names, so lookups by name keep
        ' working across sheets.
        Dim DTT As New DataTable
        ' A sheet is addressed as [name$]. If the sheet is missing, Fill throws, and this part of
        ' the method is not inside a Try, so the exception leaves InsertCoding after the deletes
        ' above have already run.
        Dim DT As New OleDbDataAdapter("Select * From [goroh_hasab$]", coonection)
        ' The adapter was given a connection string, so it opens its own OleDb connection for the
        ' Fill and closes it afterwards. No OleDb connection is held across sheets.
        DT.Fill(DTT)
        ' An empty goroh_hasab sheet is the only condition that stops the import. The later sheets
        ' are each skipped silently when empty.
        If DTT.Rows.Count > 0 Then
            For i = 0 To DTT.Rows.Count - 1
                ' A new SqlCommand is built for each row on the shared ClsFunction.setcon
                ' connection. Nothing here opens that connection, so it must already be open when
                ' InsertCoding is called. If it is closed, ExecuteNonQuery throws on every row and
                ' the empty Catch below hides it.
                Dim cmd = New System.Data.SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                ' AddWithValue infers the SQL type from the .NET value. Val returns a Double, so
                ' salmali and the code columns are sent as floating-point numbers and converted by
                ' the server to the column types.
                cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                ' Val reads the leading number of the cell text: "7" gives 7, "7 " gives 7, and an
                ' empty or DBNull cell gives 0. A row with a blank code_g is therefore inserted
                ' with code 0 rather than rejected.
                cmd.Parameters.AddWithValue("@code_g", Val(DTT.Rows(i)("code_g").ToString))
                ' DBNull.ToString yields an empty string, so blank text cells become "" after
                ' Trim, not NULL.
                cmd.Parameters.AddWithValue("@name_g", Trim(DTT.Rows(i)("name_g").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(DTT.Rows(i)("sharh").ToString))
                cmd.Parameters.AddWithValue("@noe_h", Trim(DTT.Rows(i)("noe_h").ToString))
                cmd.Parameters.AddWithValue("@code_h", Trim(DTT.Rows(i)("code_h").ToString))
                ' The account-table inserts take code_a to code_dy from the form's own members.
                ' The deletes above and the V-sheet inserts further down use set_data's members
                ' instead, so all of these must hold the same organization for a later re-import
                ' to find and replace these rows.
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                ' Any exception from this row, including a constraint violation or a type
                ' conversion error, is swallowed. That row is left out and the loop continues with
                ' the next one, and the caller gets no count of failures.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        Else
            ' Shows a right-aligned error dialog and leaves the method. No sheet after goroh_hasab
            ' is read, and the groups deleted at the top stay deleted for this year.
            Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدهای بودجه با شرکت نمونه افزار به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Puts focus on TextBoxX3 so the user can correct the input before retrying.
            TextBoxX3.Focus()
            Exit Sub
        End If


        ' Clears only the rows; the goroh_hasab columns remain in DTT, and adKol.Fill appends the
        ' kol_hasab columns it does not already have.
        DTT.Rows.Clear()
        ' The kol_hasab sheet is read through its own adapter. The If below simply skips the
        ' insert loop when the sheet has no rows.
        Dim adKol As New OleDbDataAdapter("Select * From [kol_hasab$]", coonection)
        adKol.Fill(DTT)
        If DTT.Rows.Count > 0 Then
            For i = 0 To DTT.Rows.Count - 1
                Dim cmd = New System.Data.SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                ' code_boje is filled from the sheet's code_h column, the same cell as @code_h
                ' below, so the two columns receive identical text for kol_hasab rows.
                cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("code_h").ToString))
                cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                ' code_g and code_k form the row's account key together with the year and
                ' organization. For example, cells "7" and "1" go in as 7 and 1.
                cmd.Parameters.AddWithValue("@code_g", Val(DTT.Rows(i)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(DTT.Rows(i)("code_k").ToString))
                cmd.Parameters.AddWithValue("@name_k", Trim(DTT.Rows(i)("name_k").ToString))
                cmd.Parameters.AddWithValue("@mahiat_h", Trim(DTT.Rows(i)("mahiat_h").ToString))
                cmd.Parameters.AddWithValue("@code_h", Trim(DTT.Rows(i)("code_h").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(DTT.Rows(i)("sharh").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                ' date_roze is written as the registration date. The same value is used for every
                ' row in this call.
                cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        DTT.Rows.Clear()
        ' Same pattern for moein_hasab, whose rows add the code_m level under code_g and code_k.
        Dim adMoein As New OleDbDataAdapter("Select * From [moein_hasab$]", coonection)
        adMoein.Fill(DTT)
        If DTT.Rows.Count > 0 Then
            For i = 0 To DTT.Rows.Count - 1
                Dim cmd = New System.Data.SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                ' The three code levels are converted with Val independently. A row "7","1",""
                ' becomes 7, 1, 0, so a missing level turns into a zero code rather than an error.
                cmd.Parameters.AddWithValue("@code_g", Val(DTT.Rows(i)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(DTT.Rows(i)("code_k").ToString))
                cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("code_m").ToString))
                cmd.Parameters.AddWithValue("@name_m", Trim(DTT.Rows(i)("name_m").ToString))
                cmd.Parameters.AddWithValue("@maheat_h", Trim(DTT.Rows(i)("maheat_h").ToString))
                ' g_fahal is passed as the raw cell object without ToString. A blank cell arrives
                ' as DBNull.Value, which AddWithValue sends as SQL NULL. A text cell arrives as a
                ' string, because of IMEX=1.
                cmd.Parameters.AddWithValue("@g_fahal", DTT.Rows(i)("g_fahal"))
                cmd.Parameters.AddWithValue("@code_h", Trim(DTT.Rows(i)("code_h").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(DTT.Rows(i)("sharh").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                ' noe_vabaste is converted to text but not trimmed, unlike the name and
                ' description columns, so surrounding spaces in the sheet cell reach the database.
                cmd.Parameters.AddWithValue("@noe_vabaste", DTT.Rows(i)("noe_vabaste").ToString)
                ' Here code_boje comes from the sheet's own code_boje column, whereas the
                ' kol_hasab import copied it from code_h.
                cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("code_boje").ToString))
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        DTT.Rows.Clear()
        ' tafsili_hasab adds the code_t level under code_m. Its column handling matches
        ' moein_hasab, plus m_h.
        Dim adTafsili As New OleDbDataAdapter("Select * From [tafsili_hasab$]", coonection)
        adTafsili.Fill(DTT)
        If DTT.Rows.Count > 0 Then
            For i = 0 To DTT.Rows.Count - 1
                Dim cmd = New System.Data.SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                cmd.Parameters.AddWithValue("@code_g", Val(DTT.Rows(i)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(DTT.Rows(i)("code_k").ToString))
                cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("code_m").ToString))
                ' code_t completes the four-part key g/k/m/t. For example, "7","1","6","2" becomes
                ' 7, 1, 6, 2.
                cmd.Parameters.AddWithValue("@code_t", Val(DTT.Rows(i)("code_t").ToString))
                cmd.Parameters.AddWithValue("@name_t", Trim(DTT.Rows(i)("name_t").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(DTT.Rows(i)("sharh").ToString))
                cmd.Parameters.AddWithValue("@g_fahal", DTT.Rows(i)("g_fahal"))
                cmd.Parameters.AddWithValue("@code_h", Trim(DTT.Rows(i)("code_h").ToString))
                ' m_h is also passed raw, so an empty cell becomes NULL and a filled one keeps
                ' whatever type the driver produced.
                cmd.Parameters.AddWithValue("@m_h", DTT.Rows(i)("m_h"))
                cmd.Parameters.AddWithValue("@maheat_h", Trim(DTT.Rows(i)("maheat_h").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                cmd.Parameters.AddWithValue("@noe_vabaste", DTT.Rows(i)("noe_vabaste").ToString)
                cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("code_boje").ToString))
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        DTT.Rows.Clear()
        ' tafsili_hasab2 adds a fifth level, code_t2. The TV sheet and the 1399 corrections
        ' further down match on these same five levels.
        Dim adTafsili2 As New OleDbDataAdapter("Select * From [tafsili_hasab2$]", coonection)
        adTafsili2.Fill(DTT)
        If DTT.Rows.Count > 0 Then
            For i = 0 To DTT.Rows.Count - 1
                Dim cmd = New System.Data.SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                cmd.Parameters.AddWithValue("@code_g", Val(DTT.Rows(i)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(DTT.Rows(i)("code_k").ToString))
                cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("code_m").ToString))
                cmd.Parameters.AddWithValue("@code_t", Val(DTT.Rows(i)("code_t").ToString))
                ' code_t2 is the last account level. The year-specific deletes later select rows
                ' by code_g=7, code_k=1, code_m=1 or 6, code_t=2 and a particular code_t2.
                cmd.Parameters.AddWithValue("@code_t2", Val(DTT.Rows(i)("code_t2").ToString))
                cmd.Parameters.AddWithValue("@name_t2", Trim(DTT.Rows(i)("name_t2").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(DTT.Rows(i)("sharh").ToString))
                cmd.Parameters.AddWithValue("@g_fahal", DTT.Rows(i)("g_fahal"))
                cmd.Parameters.AddWithValue("@code_h", Trim(DTT.Rows(i)("code_h").ToString))
                cmd.Parameters.AddWithValue("@m_h", DTT.Rows(i)("m_h"))
                cmd.Parameters.AddWithValue("@maheat_h", Trim(DTT.Rows(i)("maheat_h").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                cmd.Parameters.AddWithValue("@noe_vabaste", DTT.Rows(i)("noe_vabaste").ToString)
                cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("code_boje").ToString))
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If

        ' V0 feeds groh_vabaste, the top group level. The adapter is created before the rows are
        ' cleared, which only changes the order of two independent steps.
        Dim adV0 As New OleDbDataAdapter("Select * From [V0$]", coonection)
        DTT.Rows.Clear()
        adV0.Fill(DTT)
        ' v0Rows keeps how many rows the first V0 read returned. The second V0 pass inside the Try
        ' below uses it to decide whether to insert again.
        Dim v0Rows As Integer = DTT.Rows.Count
        If DTT.Rows.Count > 0 Then
            For i = 0 To DTT.Rows.Count - 1
                Dim cmd = New System.Data.SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = "insert into groh_vabaste(code_boje,salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                ' The V0 column gv supplies both code_boje and code_m, so a group's budget code
                ' and its number are equal. For example, gv "8" gives code_boje 8 and code_m 8.
                cmd.Parameters.AddWithValue("@code_boje", Val(DTT.Rows(i)("gv").ToString))
                cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("gv").ToString))
                cmd.Parameters.AddWithValue("@name_m", Trim(DTT.Rows(i)("namev").ToString))
                ' Description and the gofl flag are not read from the sheet. Each group is
                ' inserted with an empty description and gofl 0.
                cmd.Parameters.AddWithValue("@sharh", "")
                cmd.Parameters.AddWithValue("@gofl", 0)
                ' From here on the inserts use set_data's organization keys, the same ones the
                ' delete batch at the top filters on.
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        End If
        DTT.Rows.Clear()
        ' Everything from here to the matching Catch shares one empty handler. A missing sheet or
        ' a failing Fill, for example on V2, skips V2, V3, V4 and TV entirely and continues at the
        ' 1399 check, with no message.
        Try
            Dim adV0Again As New OleDbDataAdapter("Select * From [V0$]", coonection)
            DTT.Rows.Clear()
            adV0Again.Fill(DTT)
            ' The second read of V0 inserts only when the first read returned no rows and this
            ' read returns some. For example, if the first read gives 5 rows, v0Rows is 5 and
            ' nothing is inserted here. If both reads give 0, nothing is inserted either.
            If DTT.Rows.Count > 0 And v0Rows = 0 Then
                For i = 0 To DTT.Rows.Count - 1
                    Dim cmd = New System.Data.SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon
                    cmd.CommandText = "insert into groh_vabaste(code_boje,salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    cmd.Parameters.AddWithValue("@code_boje", Val(DTT.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@name_m", Trim(DTT.Rows(i)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If
            DTT.Rows.Clear()

            ' V1 to V4 all insert into zirgroh_vabaste, one sheet per depth. V1 rows set only
            ' code_m (from zv) and write 0 for code_m1, code_m2 and code_m3.
            Dim adV1 As New OleDbDataAdapter("Select * From [V1$]", coonection)
            adV1.Fill(DTT)
            If DTT.Rows.Count > 0 Then
                For i = 0 To DTT.Rows.Count - 1
                    Dim cmd = New System.Data.SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon
                    cmd.Connection = ClsFunction.setcon
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"
                    ' The codeb cell is kept as trimmed text rather than passed through Val, so it
                    ' keeps the characters shown in the sheet. The numeric level columns are
                    ' converted.
                    cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("codeb").ToString))
                    cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", 0)
                    cmd.Parameters.AddWithValue("@code_m2", 0)
                    cmd.Parameters.AddWithValue("@code_m3", 0)
                    cmd.Parameters.AddWithValue("@name_m", Trim(DTT.Rows(i)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' code_groh links the subgroup row to its parent group through the same gv
                    ' value that V0 used for groh_vabaste.code_m.
                    cmd.Parameters.AddWithValue("@code_groh", Val(DTT.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If
            DTT.Rows.Clear()

            ' V2 rows fill code_m1 from the m1 column and leave code_m2 and code_m3 at 0.
            Dim adV2 As New OleDbDataAdapter("Select * From [V2$]", coonection)
            adV2.Fill(DTT)
            If DTT.Rows.Count > 0 Then
                For i = 0 To DTT.Rows.Count - 1
                    Dim cmd = New System.Data.SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon
                    cmd.Connection = ClsFunction.setcon
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"
                    cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("codeb").ToString))
                    cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", Val(DTT.Rows(i)("m1").ToString))
                    cmd.Parameters.AddWithValue("@code_m2", 0)
                    cmd.Parameters.AddWithValue("@code_m3", 0)
                    cmd.Parameters.AddWithValue("@name_m", Trim(DTT.Rows(i)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@code_groh", Val(DTT.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If

            DTT.Rows.Clear()

            ' V3 rows fill code_m1 and code_m2, leaving code_m3 at 0.
            Dim adV3 As New OleDbDataAdapter("Select * From [V3$]", coonection)
            adV3.Fill(DTT)
            If DTT.Rows.Count > 0 Then
                For i = 0 To DTT.Rows.Count - 1
                    Dim cmd = New System.Data.SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon
                    cmd.Connection = ClsFunction.setcon
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"
                    cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("codeb").ToString))
                    cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", Val(DTT.Rows(i)("m1").ToString))
                    cmd.Parameters.AddWithValue("@code_m2", Val(DTT.Rows(i)("m2").ToString))
                    cmd.Parameters.AddWithValue("@code_m3", 0)
                    cmd.Parameters.AddWithValue("@name_m", Trim(DTT.Rows(i)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@code_groh", Val(DTT.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If
            DTT.Rows.Clear()

            ' V4 rows fill all three sub-levels. For example, a row with gv 8, zv 4, m1 2, m2 3,
            ' m3 1 is stored with code_groh 8, code_m 4, code_m1 2, code_m2 3, code_m3 1.
            Dim adV4 As New OleDbDataAdapter("Select * From [V4$]", coonection)
            adV4.Fill(DTT)
            If DTT.Rows.Count > 0 Then
                For i = 0 To DTT.Rows.Count - 1
                    Dim cmd = New System.Data.SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon
                    cmd.Connection = ClsFunction.setcon
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"
                    cmd.Parameters.AddWithValue("@code_boje", Trim(DTT.Rows(i)("codeb").ToString))
                    cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@code_m", Val(DTT.Rows(i)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", Val(DTT.Rows(i)("m1").ToString))
                    cmd.Parameters.AddWithValue("@code_m2", Val(DTT.Rows(i)("m2").ToString))
                    cmd.Parameters.AddWithValue("@code_m3", Val(DTT.Rows(i)("m3").ToString))
                    cmd.Parameters.AddWithValue("@name_m", Trim(DTT.Rows(i)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@code_groh", Val(DTT.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If

            ' The TV sheet is read into a separate DataTable, DTTT, so its columns do not merge
            ' with the many columns DTT has collected from earlier sheets.
            Dim DTTT As New DataTable
            Dim adTV As New OleDbDataAdapter("Select * From [TV$]", coonection)
            adTV.Fill(DTTT)
            If DTTT.Rows.Count > 0 Then
                ' Each TV row links one five-level account (code_g to code_t2) to a group and
                ' subgroup. It can produce up to three rows in ertabat_zirgroh_vabaste, one for
                ' each nonzero level among zv, m1 and m2.
                For i = 0 To DTTT.Rows.Count - 1

                    ' For zv > 0, a link at subgroup depth is inserted with code_m1 and code_m2 at
                    ' 0. A row with zv "0" or blank gets no subgroup-level link, but the m1 and m2
                    ' checks below still run on their own.
                    If Val(DTTT.Rows(i)("zv").ToString) > 0 Then
                        Dim cmd = New System.Data.SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon
                        cmd.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh,code_m1,code_m2, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_m1,@code_m2,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        ' salmali is sent here as trimmed text rather than as Val's number. A
                        ' TextBoxX1 of " 1403" sends "1403", but a value such as "1403a" is sent
                        ' as-is, whereas the inserts above would send 1403.
                        cmd.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd.Parameters.AddWithValue("@code_groh", Val(DTTT.Rows(i)("gv").ToString))
                        cmd.Parameters.AddWithValue("@code_zirgroh", Val(DTTT.Rows(i)("zv").ToString))
                        cmd.Parameters.AddWithValue("@code_m1", 0)
                        cmd.Parameters.AddWithValue("@code_m2", 0)
                        cmd.Parameters.AddWithValue("@code_g", Val(DTTT.Rows(i)("code_g").ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(DTTT.Rows(i)("code_k").ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(DTTT.Rows(i)("code_m").ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(DTTT.Rows(i)("code_t").ToString))
                        cmd.Parameters.AddWithValue("@code_t2", Val(DTTT.Rows(i)("code_t2").ToString))
                        ' Each link inserted from TV starts with ertabat "1". The Sha workbook
                        ' pass near the end also sets ertabat to '1' on matching links.
                        cmd.Parameters.AddWithValue("@ertabat", "1")
                        cmd.Parameters.AddWithValue("@code_h", Trim(DTTT.Rows(i)("code_h").ToString))
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' code_v takes the row's codeb text, the same column the V1 to V4 sheets
                        ' used for code_boje.
                        cmd.Parameters.AddWithValue("@code_v", Trim(DTTT.Rows(i)("codeb").ToString))
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    End If
                    ' The m1 check does not depend on zv. Worked case: gv 8, zv 4, m1 2, m2 3
                    ' gives three links, (8,4,0,0), (8,4,2,0) and (8,4,2,3), because each of the
                    ' three conditions is true.
                    If Val(DTTT.Rows(i)("m1").ToString) > 0 Then
                        Dim cmd = New System.Data.SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon
                        cmd.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh,code_m1,code_m2, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_m1,@code_m2,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        cmd.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd.Parameters.AddWithValue("@code_groh", Val(DTTT.Rows(i)("gv").ToString))
                        cmd.Parameters.AddWithValue("@code_zirgroh", Val(DTTT.Rows(i)("zv").ToString))
                        cmd.Parameters.AddWithValue("@code_m1", Val(DTTT.Rows(i)("m1").ToString))
                        cmd.Parameters.AddWithValue("@code_m2", 0)
                        cmd.Parameters.AddWithValue("@code_g", Val(DTTT.Rows(i)("code_g").ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(DTTT.Rows(i)("code_k").ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(DTTT.Rows(i)("code_m").ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(DTTT.Rows(i)("code_t").ToString))
                        cmd.Parameters.AddWithValue("@code_t2", Val(DTTT.Rows(i)("code_t2").ToString))
                        cmd.Parameters.AddWithValue("@ertabat", "1")
                        cmd.Parameters.AddWithValue("@code_h", Trim(DTTT.Rows(i)("code_h").ToString))
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd.Parameters.AddWithValue("@code_v", Trim(DTTT.Rows(i)("codeb").ToString))
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    End If

                    ' The deepest link copies both m1 and m2. If m2 > 0 but m1 is 0, the row is
                    ' stored with code_m1 0 and a nonzero code_m2.
                    If Val(DTTT.Rows(i)("m2").ToString) > 0 Then
                        Dim cmd = New System.Data.SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon
                        cmd.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh,code_m1,code_m2, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_m1,@code_m2,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        cmd.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd.Parameters.AddWithValue("@code_groh", Val(DTTT.Rows(i)("gv").ToString))
                        cmd.Parameters.AddWithValue("@code_zirgroh", Val(DTTT.Rows(i)("zv").ToString))
                        cmd.Parameters.AddWithValue("@code_m1", Val(DTTT.Rows(i)("m1").ToString))
                        cmd.Parameters.AddWithValue("@code_m2", Val(DTTT.Rows(i)("m2").ToString))
                        cmd.Parameters.AddWithValue("@code_g", Val(DTTT.Rows(i)("code_g").ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(DTTT.Rows(i)("code_k").ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(DTTT.Rows(i)("code_m").ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(DTTT.Rows(i)("code_t").ToString))
                        cmd.Parameters.AddWithValue("@code_t2", Val(DTTT.Rows(i)("code_t2").ToString))
                        cmd.Parameters.AddWithValue("@ertabat", "1")
                        cmd.Parameters.AddWithValue("@code_h", Trim(DTTT.Rows(i)("code_h").ToString))
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd.Parameters.AddWithValue("@code_v", Trim(DTTT.Rows(i)("codeb").ToString))
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    End If

                    ' Runs for each TV row, whatever its zv, m1 and m2 values, and marks the
                    ' matching tafsili_hasab2 account with noe_vabaste '1'. Here the year is
                    ' trimmed text with quotes doubled, and the organization keys come from the
                    ' form's members, matching how the tafsili_hasab2 rows were inserted.
                    objDbfunctions.FunQry("update  tafsili_hasab2 set noe_vabaste='1'   where  code_g='" & Val(DTTT.Rows(i)("code_g").ToString) & "'  and   code_k='" & Val(DTTT.Rows(i)("code_k").ToString) & "'  and   code_m='" & Val(DTTT.Rows(i)("code_m").ToString) & "'  and   code_t='" & Val(DTTT.Rows(i)("code_t").ToString) & "'  and   code_t2='" & Val(DTTT.Rows(i)("code_t2").ToString) & "'  and  salmali='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)


                Next
            End If

        Catch ex As Exception
        End Try

        ' The Then branch is empty, so all the code down to the final End If runs only when the
        ' first four characters of TextBoxX3 give 1399 through Val. Mid returns the whole text if
        ' it is shorter, and an empty box gives 0, which skips the block.
        If Val(Mid(TextBoxX3.Text, 1, 4)) <> 1399 Then
        Else
            Dim DT10 As New DataTable
            ' Probe: the block below runs only if tafsili_hasab2 holds the t2=9 account under
            ' 7/1/6/2 with code_h '160209' for this year and organization. After the update
            ' further down moves that row to '160208', this probe finds nothing, so a repeated
            ' import does not apply the block again.
            DT10 = objDbfunctions.FunQry(" select code_a from  tafsili_hasab2 where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=9  and code_h='160209'  and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If DT10.Rows.Count > 0 Then
                ' Checks whether the proposed-revenue table has a positive mab_boje_p for account
                ' 7/1/1/2/14 in this year and organization. Only when it has none are that
                ' account's rows removed.
                DT10 = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14    and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If DT10.Rows.Count < 1 Then
                    ' Removes the account from both budje_pishnahadi_daramad and tafsili_hasab2,
                    ' so neither table keeps a row for a budget line the other no longer has.
                    objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14   and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=14   and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                End If
                ' The same check-then-delete rule for account 7/1/1/2/16. It is independent of the
                ' 14 case, so either, both or neither may be removed.
                DT10 = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16    and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If DT10.Rows.Count < 1 Then
                    objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where  code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16   and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where   code_g=7 and code_k=1 and code_m=1 and code_t=2 and code_t2=16   and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                End If
                ' The third check, on account 7/1/6/2/8. When it has no positive amount, the rows
                ' are deleted and the two following accounts are renumbered to take over its code.
                DT10 = objDbfunctions.FunQry(" select mab_boje_p from  budje_pishnahadi_daramad where mab_boje_p>0 and  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8    and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If DT10.Rows.Count < 1 Then
                    objDbfunctions.FunQry(" delete   from  budje_pishnahadi_daramad where   code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8  and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" delete   from  tafsili_hasab2 where   code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=8   and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    ' The t2=9 row takes code_h and code_boje '160208' and a new name. The next
                    ' statement gives the t2=10 row '160209'. Both updates select by code_t2, not
                    ' by code_h, so they do not affect each other whichever runs first.
                    objDbfunctions.FunQry(" update   tafsili_hasab2 set code_h='160208',code_boje='160208',name_t2=N'جریمه حذف پارکینگ' where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=9   and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update   tafsili_hasab2 set code_h='160209',code_boje='160209' where  code_g=7 and code_k=1 and code_m=6 and code_t=2 and code_t2=10   and   salmali='" & Val(TextBoxX1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                End If

            End If
            ' The structural renumbering below applies only when NoeMali is 1, and, like the whole
            ' section, only in the 1399 branch.
            If set_narmafzar.NoeMali = 1 Then
                Dim DT11 As New DataTable
                ' Looks for the zirgroh_vabaste row that this block inserts first (code_boje
                ' '10402' under group 8). If it exists for this year and organization, the
                ' renumbering has already been done and everything down to the last insert is
                ' skipped.
                DT11 = objDbfunctions.FunQry("select code_boje from zirgroh_vabaste where code_boje='10402' and code_groh=8 and code_m=1 and code_m1=4 and code_m2=2  and  salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'  and  code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If DT11.Rows.Count < 1 Then
                    ' str collects several UPDATE statements into one batch per table and phase.
                    ' It is reset before each new batch.
                    Dim str As String = ""
                    str = ""
                    ' Phase one moves every listed group-8 subgroup from code_m 4 to a holding
                    ' value of 14. These updates filter only on code columns, not on salmali or
                    ' the organization keys, so matching rows of every year and organization in
                    ' the table change too.
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=7		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=8		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=8		and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=8		and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=22"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=4"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=5"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=6"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=7"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=8"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=1		and code_m2=9"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=2		and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=2		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=2		and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=2		and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=2	and code_m2=4"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=4	and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=4	and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=4	and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=3	and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=5	and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=5	and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=5	and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=5	and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=3	and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=4	and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=7	and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=7	and code_m2=4"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=6	and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=14  where code_groh=8	and code_m=4		and code_m1=7	and code_m2=3"

                    ' Phase one must finish before phase two. Mapping old codes straight to new
                    ' ones would collide: old (4,8,1) becomes (4,1,1), and the later update for
                    ' old (4,1,1) would then catch that already-moved row as well. Parking both
                    ' under 14 first keeps every old key distinct.
                    objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

                    str = ""
                    ' Phase two gives each parked row its final code_m, code_m1 and code_m2, plus
                    ' a matching code_boje and name. code_boje follows code_m, then two-digit m1,
                    ' then two-digit m2: (3,3,2) gives '30301'? No, (3,3,2) gives '30302' by that
                    ' rule, while this line writes '30301', so the text is set per line rather
                    ' than derived.
                    str = str & "   update  zirgroh_vabaste set  code_m=3,code_m1=3,code_m2=2,code_boje='30301',name_m=N'حمل و نقل و ترافیك'  where code_groh=8	and code_m=14		and code_m1=7		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=1,code_m2=1,code_boje='40101',name_m=N'طراحی و احداث خیابان'  where code_groh=8	and code_m=14		and code_m1=8		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=1,code_m2=2,code_boje='40102',name_m=N'طراحی و احداث بزرگراه'  where code_groh=8	and code_m=14		and code_m1=8		and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=1,code_m2=3,code_boje='40103',name_m=N'تعریض خیابان ها و معابر'  where code_groh=8	and code_m=14		and code_m1=8		and code_m2=3"
                    ' Worked example of the pattern: parked (14,1,21) becomes (4,2,21) with
                    ' code_boje '40221', which is 4, then 02, then 21.
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=21,code_boje='40221',name_m=N'برف روبی و شن‌ریزی معابر'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=22,code_boje='40222',name_m=N'نگهداری پل های عابر پیاده و مسیر های ویژه دوچرخه سواری '  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=22"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=1,code_boje='40201',name_m=N'لکه گیری، ترمیم و نگهداری آسفالت و ابنیه'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=2,code_boje='40202',name_m=N'نصب و ترمیم، سنگدال، جداول و رفوژها'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=3,code_boje='40203',name_m=N'طراحی و اصلاح هندسی معابر و تقاطع‌های موجود'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=4,code_boje='40204',name_m=N'زیرسازی و آسفالت معابر موجود'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=4"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=5,code_boje='40205',name_m=N'احداث مسیرهای ویژه دوچرخه'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=5"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=6,code_boje='40206',name_m=N'طراحی و احداث پل عابر پیاده'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=6"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=7,code_boje='40207',name_m=N'احداث و بهسازی پیاده‌روها'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=7"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=8,code_boje='40208',name_m=N'نرده‌گذاری در اطراف میادین و تقاطع‌ها و رفوژ معابر'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=8"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=2,code_m2=9,code_boje='40209',name_m=N'احداث زیرگذر عابر پیاده'  where code_groh=8	and code_m=14		and code_m1=1		and code_m2=9"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=3,code_m2=21,code_boje='40321',name_m=N'تعمیرات و نگهداری ایستگاهها و اتوبوس ها'  where code_groh=8	and code_m=14		and code_m1=2		and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=3,code_m2=1,code_boje='40301',name_m=N'احداث خطوط ویژه ،ایستگاهها و خرید اتوبوس'  where code_groh=8	and code_m=14		and code_m1=2		and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=3,code_m2=2,code_boje='40302',name_m=N'تعمیرات و بازسازی توقفگاههای اتوبوس'  where code_groh=8	and code_m=14		and code_m1=2		and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=3,code_m2=3,code_boje='40303',name_m=N'کمک به احداث و توسعه ترمینال های برون شهری'  where code_groh=8	and code_m=14		and code_m1=2		and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=3,code_m2=4,code_boje='40304',name_m=N'احداث و توسعه پایانه های شهری'  where code_groh=8	and code_m=14		and code_m1=2	and code_m2=4"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=5,code_m2=21,code_boje='40521',name_m=N'نگهداری پارکینگ ها'  where code_groh=8	and code_m=14		and code_m1=4	and code_m2=21"
                    ' The m1 4 / m2 2 row becomes (4,5,1). Old m2 values here are not shifted
                    ' uniformly: old (4,2) maps to new m2 1 and old (4,3) to new m2 2.
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=5,code_m2=1,code_boje='40501',name_m=N'تجهیز و ساماندهی پاركینگ‌های حاشیه‌ای خیابان'  where code_groh=8	and code_m=14		and code_m1=4	and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=5,code_m2=2,code_boje='40502',name_m=N'احداث و توسعه پاركینگ روباز'  where code_groh=8	and code_m=14		and code_m1=4	and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=5,code_m2=3,code_boje='40503',name_m=N'طرح'  where code_groh=8	and code_m=14		and code_m1=3	and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=6,code_m2=21,code_boje='40621',name_m=N'نگهداری و امور حمل و نقل ریلی'  where code_groh=8	and code_m=14		and code_m1=5	and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=6,code_m2=1,code_boje='40601',name_m=N'خرید ناوگان قطار شهری'  where code_groh=8	and code_m=14		and code_m1=5	and code_m2=3"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=6,code_m2=2,code_boje='40602',name_m=N'احداث خطوط قطار شهری '  where code_groh=8	and code_m=14		and code_m1=5	and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=6,code_m2=3,code_boje='40603',name_m=N'احداث ایستگاه های قطار شهری'  where code_groh=8	and code_m=14		and code_m1=5	and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=6,code_m2=22,code_boje='40622',name_m=N'خدمت ...................................'  where code_groh=8	and code_m=14		and code_m1=3	and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=7,code_m2=1,code_boje='40701',name_m=N'طرح'  where code_groh=8	and code_m=14		and code_m1=4	and code_m2=1"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=8,code_m2=2,code_boje='40802',name_m=N'احداث مراکز معاینه فنی خودروها و موتورسیكلت'  where code_groh=8	and code_m=14		and code_m1=7	and code_m2=2"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=8,code_m2=3,code_boje='40803',name_m=N'نصب تابلوهای راهنمایی و رانندگی، شناسایی و تعیین مسیر'  where code_groh=8	and code_m=14		and code_m1=7	and code_m2=4"
                    str = str & "   update  zirgroh_vabaste set  code_m=5,code_m1=2,code_m2=1,code_boje='50201',name_m=N'طرح  ...................................'  where code_groh=8	and code_m=14		and code_m1=6	and code_m2=21"
                    str = str & "   update  zirgroh_vabaste set  code_m=4,code_m1=8,code_m2=7,code_boje='40807',name_m=N'توسعه ایستگاه‌های سنجش آلودگی هوا'  where code_groh=8	and code_m=14		and code_m1=7	and code_m2=3"

                    ' Applies the final codes to zirgroh_vabaste. The proposed-expense and link
                    ' tables below are renumbered with the same two-phase list, so their code
                    ' pairs keep matching the subgroup rows.
                    objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

                    str = ""
                    ' The same phase-one move for budje_pishnahadi_hazinejariE, whose columns are
                    ' named code_gv and code_zv instead of code_groh and code_m. As in
                    ' zirgroh_vabaste, there is no year or organization filter.
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=7		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=8		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=8		and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=8		and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=22"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=4"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=5"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=6"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=7"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=8"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=1		and code_m2=9"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=2		and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=2		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=2		and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=2		and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=2	and code_m2=4"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=4	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=4	and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=4	and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=3	and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=5	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=5	and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=5	and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=5	and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=3	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=4	and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=7	and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=7	and code_m2=4"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=6	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=14  where code_gv=8	and code_zv=4		and code_m1=7	and code_m2=3"

                    ' Executes the proposed-expense phase one before phase two is built, for the
                    ' same collision reason as in zirgroh_vabaste.
                    objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
                    str = ""
                    ' Phase two for proposed-expense rows changes only the three code columns.
                    ' That table has no code_boje or name set here.
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=3,code_m1=3,code_m2=2  where code_gv=8	and code_zv=14		and code_m1=7		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=1,code_m2=1 where code_gv=8	and code_zv=14		and code_m1=8		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=1,code_m2=2  where code_gv=8	and code_zv=14		and code_m1=8		and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=1,code_m2=3  where code_gv=8	and code_zv=14		and code_m1=8		and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=21  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=22  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=22"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=1  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=2  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=3  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=4  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=4"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=5  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=5"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=6  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=6"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=7  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=7"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=8  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=8"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=2,code_m2=9  where code_gv=8	and code_zv=14		and code_m1=1		and code_m2=9"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=3,code_m2=21  where code_gv=8	and code_zv=14		and code_m1=2		and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=3,code_m2=1  where code_gv=8	and code_zv=14		and code_m1=2		and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=3,code_m2=2  where code_gv=8	and code_zv=14		and code_m1=2		and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=3,code_m2=3  where code_gv=8	and code_zv=14		and code_m1=2		and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=3,code_m2=4  where code_gv=8	and code_zv=14		and code_m1=2	and code_m2=4"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=5,code_m2=21  where code_gv=8	and code_zv=14		and code_m1=4	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=5,code_m2=1  where code_gv=8	and code_zv=14		and code_m1=4	and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=5,code_m2=2  where code_gv=8	and code_zv=14		and code_m1=4	and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=5,code_m2=3  where code_gv=8	and code_zv=14		and code_m1=3	and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=6,code_m2=21  where code_gv=8	and code_zv=14		and code_m1=5	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=6,code_m2=1  where code_gv=8	and code_zv=14		and code_m1=5	and code_m2=3"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=6,code_m2=2  where code_gv=8	and code_zv=14		and code_m1=5	and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=6,code_m2=3  where code_gv=8	and code_zv=14		and code_m1=5	and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=6,code_m2=22 where code_gv=8	and code_zv=14		and code_m1=3	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=7,code_m2=1 where code_gv=8	and code_zv=14		and code_m1=4	and code_m2=1"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=8,code_m2=2 where code_gv=8	and code_zv=14		and code_m1=7	and code_m2=2"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=8,code_m2=3  where code_gv=8	and code_zv=14		and code_m1=7	and code_m2=4"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=5,code_m1=2,code_m2=1  where code_gv=8	and code_zv=14		and code_m1=6	and code_m2=21"
                    str = str & "   update  budje_pishnahadi_hazinejariE set  code_zv=4,code_m1=8,code_m2=7 where code_gv=8	and code_zv=14		and code_m1=7	and code_m2=3"

                    ' Runs the proposed-expense phase two.
                    objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

                    str = ""
                    ' The link table ertabat_zirgroh_vabaste gets the same two-phase move, keyed
                    ' on code_groh and code_zirgroh. Its links then point at the renumbered
                    ' subgroups.
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=7		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=8		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=8		and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=8		and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=22"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=4"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=5"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=6"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=7"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=8"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=1		and code_m2=9"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=2		and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=2		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=2		and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=2		and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=2	and code_m2=4"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=4	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=4	and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=4	and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=3	and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=5	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=5	and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=5	and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=5	and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=3	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=4	and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=7	and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=7	and code_m2=4"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=6	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=14  where code_groh=8	and code_zirgroh=4		and code_m1=7	and code_m2=3"

                    ' Link-table phase one must be committed before phase two, for the same reason
                    ' as the other two tables.
                    objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
                    str = ""
                    ' Phase two for links sets code_zirgroh, code_m1 and code_m2 to the final
                    ' values used in zirgroh_vabaste.
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=3,code_m1=3,code_m2=2  where code_groh=8	and code_zirgroh=14		and code_m1=7		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=1,code_m2=1 where code_groh=8	and code_zirgroh=14		and code_m1=8		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=1,code_m2=2  where code_groh=8	and code_zirgroh=14		and code_m1=8		and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=1,code_m2=3  where code_groh=8	and code_zirgroh=14		and code_m1=8		and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=21  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=22  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=22"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=1  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=2  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=3  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=4  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=4"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=5  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=5"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=6  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=6"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=7  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=7"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=8  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=8"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=2,code_m2=9  where code_groh=8	and code_zirgroh=14		and code_m1=1		and code_m2=9"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=3,code_m2=21  where code_groh=8	and code_zirgroh=14		and code_m1=2		and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=3,code_m2=1  where code_groh=8	and code_zirgroh=14		and code_m1=2		and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=3,code_m2=2  where code_groh=8	and code_zirgroh=14		and code_m1=2		and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=3,code_m2=3  where code_groh=8	and code_zirgroh=14		and code_m1=2		and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=3,code_m2=4  where code_groh=8	and code_zirgroh=14		and code_m1=2	and code_m2=4"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=5,code_m2=21  where code_groh=8	and code_zirgroh=14		and code_m1=4	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=5,code_m2=1  where code_groh=8	and code_zirgroh=14		and code_m1=4	and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=5,code_m2=2  where code_groh=8	and code_zirgroh=14		and code_m1=4	and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=5,code_m2=3  where code_groh=8	and code_zirgroh=14		and code_m1=3	and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=6,code_m2=21  where code_groh=8	and code_zirgroh=14		and code_m1=5	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=6,code_m2=1  where code_groh=8	and code_zirgroh=14		and code_m1=5	and code_m2=3"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=6,code_m2=2  where code_groh=8	and code_zirgroh=14		and code_m1=5	and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=6,code_m2=3  where code_groh=8	and code_zirgroh=14		and code_m1=5	and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=6,code_m2=22 where code_groh=8	and code_zirgroh=14		and code_m1=3	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=7,code_m2=1 where code_groh=8	and code_zirgroh=14		and code_m1=4	and code_m2=1"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=8,code_m2=2 where code_groh=8	and code_zirgroh=14		and code_m1=7	and code_m2=2"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=8,code_m2=3  where code_groh=8	and code_zirgroh=14		and code_m1=7	and code_m2=4"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=5,code_m1=2,code_m2=1  where code_groh=8	and code_zirgroh=14		and code_m1=6	and code_m2=21"
                    str = str & "   update  ertabat_zirgroh_vabaste set  code_zirgroh=4,code_m1=8,code_m2=7 where code_groh=8	and code_zirgroh=14		and code_m1=7	and code_m2=3"

                    ' Runs the last renumbering batch. After this, group-8 rows in the three
                    ' tables carry only the new codes.
                    objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)


                    ' Inserts the marker row that the check above looks for, so this block runs
                    ' once per year and organization. Values are written as N'' literals in the
                    ' SQL text, the year through Val and the date as date_roze's text.
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'10402','" & Val(TextBoxX1.Text) & "',N'1',N'4',N'2',N'0',N'محیط زیست و خدمات شهری',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)


                    ' The remaining inserts add new group-8 subgroups that the renumbering does
                    ' not create. Each has code_m3 0, gofl 0 and an empty description, and its
                    ' code_boje follows the same digit pattern as (2,7,5) giving '20705'.
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'20705','" & Val(TextBoxX1.Text) & "',N'2',N'7',N'5',N'0',N'ایمنی و مدیریت بحران',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40104','" & Val(TextBoxX1.Text) & "',N'4',N'1',N'4',N'0',N'طراحی و احداث رمپ و لوپ و پلهای سواره رو',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40105','" & Val(TextBoxX1.Text) & "',N'4',N'1',N'5',N'0',N'مقاوم سازی زیرساختها و شریانهای حیاتی شهر',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40106','" & Val(TextBoxX1.Text) & "',N'4',N'1',N'6',N'0',N'احداث و تکمیل زیرکذر معابر شهری',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40107','" & Val(TextBoxX1.Text) & "',N'4',N'1',N'7',N'0',N'طرح ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40322','" & Val(TextBoxX1.Text) & "',N'4',N'3',N'22',N'0',N'مدیریت امور اتوبوسرانی',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40323','" & Val(TextBoxX1.Text) & "',N'4',N'3',N'23',N'0',N'خدمت ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40401','" & Val(TextBoxX1.Text) & "',N'4',N'4',N'1',N'0',N'طرح',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40402','" & Val(TextBoxX1.Text) & "',N'4',N'4',N'2',N'0',N'طرح',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)


                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40403','" & Val(TextBoxX1.Text) & "',N'4',N'4',N'3',N'0',N'طرح',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40702','" & Val(TextBoxX1.Text) & "',N'4',N'7',N'2',N'0',N'طرح',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40703','" & Val(TextBoxX1.Text) & "',N'4',N'7',N'3',N'0',N'طرح',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40704','" & Val(TextBoxX1.Text) & "',N'4',N'7',N'4',N'0',N'طرح',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    ' Adds subgroup (4,8,1). After the renumbering, old rows occupy (4,8,2),
                    ' (4,8,3) and (4,8,7) but not (4,8,1), so this insert does not duplicate a
                    ' moved row's key.
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'40801','" & Val(TextBoxX1.Text) & "',N'4',N'8',N'1',N'0',N'طراحی و احداث و تعریض خیابان و بزرگراه',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'50403','" & Val(TextBoxX1.Text) & "',N'5',N'4',N'3',N'0',N'اجتماعی و فرهنگی',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'60101','" & Val(TextBoxX1.Text) & "',N'6',N'1',N'1',N'0',N'طرح  ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'60201','" & Val(TextBoxX1.Text) & "',N'6',N'2',N'1',N'0',N'طرح  ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'60301','" & Val(TextBoxX1.Text) & "',N'6',N'3',N'1',N'0',N'طرح  ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'60321','" & Val(TextBoxX1.Text) & "',N'6',N'3',N'21',N'0',N'خدمت ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'60401','" & Val(TextBoxX1.Text) & "',N'6',N'4',N'1',N'0',N'طرح  ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'60501','" & Val(TextBoxX1.Text) & "',N'6',N'5',N'1',N'0',N'طرح  ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)
                    ' The last fixed insert. FunQry receives each insert as a separate call, so
                    ' one failing insert does not stop the later ones.
                    objDbfunctions.FunQry("insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(N'60521','" & Val(TextBoxX1.Text) & "',N'6',N'5',N'21',N'0',N'خدمت ...................................',N'',N'0',N'" & set_data.code_a & "',N'" & set_data.code_sh & "',N'" & set_data.code_b & "',N'" & set_data.code_da & "',N'" & set_data.code_dy & "',N'8',N'" & date_roze & "')", ClsFunction.DataType.DataTable)

                End If
            End If

            ' An error while opening or reading the Sha workbook ends this block without a
            ' message. Everything before it has already been written.
            Try
                If set_narmafzar.NoeMali = 1 Then
                    ' Opens a second workbook named "Sha" plus the first four characters of
                    ' TextBoxX3 (here "Sha1399.xls", since this branch requires 1399) in the same
                    ' buffer folder, with the same driver options as the main workbook.
                    Dim coonection1 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\Sha" & Mid(TextBoxX3.Text, 1, 4) & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
                    Dim DTTT11 As New DataTable
                    ' Reads that workbook's TV sheet, with the same columns as the main TV sheet:
                    ' the account levels, gv, zv, m1 and m2.
                    Dim adSha As New OleDbDataAdapter("Select * From [TV$]", coonection1)
                    adSha.Fill(DTTT11)
                    If DTTT11.Rows.Count > 0 Then
                        For i = 0 To DTTT11.Rows.Count - 1
                            ' Sets ertabat '1' on the subgroup-depth link (code_m1 0, code_m2 0)
                            ' that matches this row's account, group and subgroup in this year.
                            ' There is no organization filter, so matching links of every
                            ' organization for the year are updated.
                            If Val(DTTT11.Rows(i)("zv").ToString) > 0 Then
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where salmali='" & Val(TextBoxX1.Text) & "'  and   code_g='" & Val(DTTT11.Rows(i)("code_g").ToString) & "'  and  code_k='" & Val(DTTT11.Rows(i)("code_k").ToString) & "'  and  code_m='" & Val(DTTT11.Rows(i)("code_m").ToString) & "'  and  code_t='" & Val(DTTT11.Rows(i)("code_t").ToString) & "'  and  code_t2='" & Val(DTTT11.Rows(i)("code_t2").ToString) & "'  and  code_groh='" & Val(DTTT11.Rows(i)("gv").ToString) & "'  and code_zirgroh='" & Val(DTTT11.Rows(i)("zv").ToString) & "' and code_m1=0  and code_m2=0 ", ClsFunction.DataType.DataTable)
                            End If
                            ' For m1 > 0, updates the link at m1 depth with code_m2 0. This
                            ' matches the rows the main TV import created for that depth.
                            If Val(DTTT11.Rows(i)("m1").ToString) > 0 Then
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where salmali='" & Val(TextBoxX1.Text) & "'  and   code_g='" & Val(DTTT11.Rows(i)("code_g").ToString) & "'  and  code_k='" & Val(DTTT11.Rows(i)("code_k").ToString) & "'  and  code_m='" & Val(DTTT11.Rows(i)("code_m").ToString) & "'  and  code_t='" & Val(DTTT11.Rows(i)("code_t").ToString) & "'  and  code_t2='" & Val(DTTT11.Rows(i)("code_t2").ToString) & "'  and  code_groh='" & Val(DTTT11.Rows(i)("gv").ToString) & "'  and code_zirgroh='" & Val(DTTT11.Rows(i)("zv").ToString) & "' and code_m1='" & Val(DTTT11.Rows(i)("m1").ToString) & "'  and code_m2=0 ", ClsFunction.DataType.DataTable)
                            End If
                            ' For m2 > 0, updates the deepest link. For example, a row gv 8, zv 4,
                            ' m1 2, m2 3 updates all three links (8,4,0,0), (8,4,2,0) and
                            ' (8,4,2,3), just as the main TV import inserted them.
                            If Val(DTTT11.Rows(i)("m2").ToString) > 0 Then
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where salmali='" & Val(TextBoxX1.Text) & "'  and   code_g='" & Val(DTTT11.Rows(i)("code_g").ToString) & "'  and  code_k='" & Val(DTTT11.Rows(i)("code_k").ToString) & "'  and  code_m='" & Val(DTTT11.Rows(i)("code_m").ToString) & "'  and  code_t='" & Val(DTTT11.Rows(i)("code_t").ToString) & "'  and  code_t2='" & Val(DTTT11.Rows(i)("code_t2").ToString) & "'  and  code_groh='" & Val(DTTT11.Rows(i)("gv").ToString) & "'  and code_zirgroh='" & Val(DTTT11.Rows(i)("zv").ToString) & "' and code_m1='" & Val(DTTT11.Rows(i)("m1").ToString) & "'  and code_m2='" & Val(DTTT11.Rows(i)("m2").ToString) & "'  ", ClsFunction.DataType.DataTable)
                            End If

                        Next
                    End If
                End If
            Catch ex As Exception


            End Try
        End If


    End Sub

End Class
