' Rebuilds the budget coding of one fiscal year for the current organizational unit from an Excel
' workbook in the buffer folder. InsertCoding first may hand the year to InsertCodingKh7, then
' builds a batch of deletes chosen by set_narmafzar.NoeMali. It reads the goroh_hasab sheet, and
' only when that sheet has rows does it send the batch and insert the sheets in order: goroh, kol,
' moein, tafsili, tafsili2, the dependent-group sheets V0 to V4, and finally the TV link sheet.
' With sabt it also writes boje and proposed-income rows along the way and runs two closing
' updates. One DataTable carries the sheets up to V4, and its columns pile up from sheet to sheet.
' Option Compare Text makes every = and <> between strings here ignore letter case.
Option Compare Text

Imports System.Data.SqlClient


Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sal is the workbook name without ".xls" and, with "Sha" removed, the year text handed to
    ''' InsertCodingKh7; idsalmai is written to salmali and used in every delete filter. sabt turns
    ''' on the boje, groh_vabaste and proposed-income inserts and the closing updates, and in
    ''' NoeMali 3 it changes which tafsili_hasab2 rows are deleted. The method reads TextBoxX1,
    ''' TextBoxX3 and CheckBox2 even when the form is not shown.
    ''' </summary>
    Public Sub InsertCoding(ByVal sal As String, ByVal sabt As Boolean, ByVal idsalmai As Integer)


        ' When the company name equals the fixed name in this comparison, the method ends before
        ' any Kh7 call, delete or import; under Option Compare Text the match ignores letter case.
        If set_data.name_shercat = "شرکت نمونه" Then Exit Sub

        ' At most one of the two InsertCodingKh7 calls runs, because this one needs code_dy other
        ' than "1" and the next needs it equal to "1". Replace is the .NET string method and stays
        ' case-sensitive under Option Compare Text, so only an exact "Sha" is removed, e.g. "ShaX"
        ' becomes "X". Neither call ends this method, so the full import below still follows.
        If Fensaro.set_narmafzar.SystemKh7 And set_data.code_dy.ToString() <> "1" Then
            InsertCodingKh7(sal.Replace("Sha", ""), True, idsalmai, "7", "0         ")
        End If

        ' Unlike the call above, this one passes an empty string and "1" as its last two arguments
        ' and needs NoeMali 1 with SystemKh set.
        If set_narmafzar.NoeMali = 1 And Fensaro.set_narmafzar.SystemKh = True And set_data.code_dy.ToString() = "1" Then
            InsertCodingKh7(sal.Replace("Sha", ""), True, idsalmai, "", "1")
        End If

        ' The hasab and boje inserts and the final noe_vabaste update bind these form fields,
        ' while the deletes, the budje, V0 to V4 and TV inserts use set_data directly. Copying
        ' them when the form is hidden makes both sides name the same unit; when the form is
        ' shown, the fields keep whatever values the form already holds.
        If Not Me.Visible Then
            code_a = set_data.code_a
            code_sh = set_data.code_sh
            code_b = set_data.code_b
            code_da = set_data.code_da
            code_dy = set_data.code_dy
        End If


        ' The deletes are joined with only spaces between them, which SQL Server runs as a single
        ' batch of several statements.
        Dim query As String = ""
        ' A hidden run always takes the CheckBox2 branch of the second delete block, so group 8
        ' ledger 3 rows in tafsili_hasab2 and boje survive it.
        If Not Me.Visible Then CheckBox2.Checked = True

        ' NoeMali 3 clears groups 6 and 7 at every level for this year and unit; each filter
        ' matches salmali to idsalmai and all five unit codes from set_data.
        If set_narmafzar.NoeMali = 3 Then


            ' idsalmai and the unit codes are joined into the text as quoted literals, so the
            ' database compares their text forms with the columns.
            query = " delete  from goroh_hasab where  (code_g='6' or code_g='7') and    salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
               " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

            query &= " delete  from kol_hasab where  (code_g='6' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
             " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

            ' The moein and tafsili filters are the same in both branches; only tafsili_hasab2
            ' differs. A hidden run, or sabt False, keeps group 7 ledger 3 rows there, while a
            ' shown run with sabt removes every group 6 and 7 row, ledger 3 included.
            If Not Me.Visible Or Not sabt Then

                query &= " delete  from moein_hasab  where  (code_g='6' or (code_g='7' ))  and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
             " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                query &= " delete  from tafsili_hasab  where  (code_g='6' or (code_g='7' ))   and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
            " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                query &= " delete  from tafsili_hasab2  where  (code_g='6' or (code_g='7'  and code_k<>'3'))  and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
             " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

            Else
                query &= " delete  from moein_hasab where  (code_g='6' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
           " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

                query &= " delete  from tafsili_hasab where  (code_g='6' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


                query &= " delete  from tafsili_hasab2 where  (code_g='6' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
                " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            End If

        End If

        ' And binds tighter than Or in VB, so this reads: NoeMali 1, or NoeMali 0 with SystemB, or
        ' NoeMali 5, or NoeMali 2; SystemB only matters for 0. The plain = starts the batch
        ' afresh, and the NoeMali 3 block above can never have matched too. This block covers
        ' groups 7 and 8 and, unlike the first, also clears boje.
        If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True Or set_narmafzar.NoeMali = 5 Or set_narmafzar.NoeMali = 2 Then

            query = " delete  from goroh_hasab where  (code_g='8' or code_g='7') and    salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
               " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

            query &= " delete  from kol_hasab where  (code_g='8' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
             " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "


            query &= " delete  from moein_hasab where  (code_g='8' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
          " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

            query &= " delete  from tafsili_hasab where  (code_g='8' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

            If CheckBox2.Checked Then
                ' Keeps the group 8 ledger 3 sub-ledgers and their boje lines; every other budget
                ' line of the year for this unit goes.
                query &= " delete  from tafsili_hasab2 where  ((code_g='8' and code_k<>'3') or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                query &= " delete from boje where  salmali='" & idsalmai & "' and not(code_g='8' and code_k='3') and code_a='" & set_data.code_a & "' " & _
                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            Else
                query &= " delete  from tafsili_hasab2 where  (code_g='8' or code_g='7') and      salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                ' Without CheckBox2, every boje row of the year for this unit is removed.
                query &= " delete from boje where  salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "' " & _
                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            End If

        End If

        ' By precedence this means NoeMali 1 in any case, or NoeMali 3 when the first four
        ' characters of TextBoxX3 reach the threshold. Mid returns fewer characters when the text
        ' is shorter, and Val reads only leading digits, so "12" gives 12 and text starting with a
        ' letter gives 0. These deletes are appended, so if no block above matched the batch holds
        ' only these two. Only rows with code_groh 8 and code_m3 0 are removed; V4-level rows with
        ' a nonzero m3 and other groups remain.
        If set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 3 And Val(Mid(TextBoxX3.Text, 1, 4)) >= 1402 Then
            query &= " delete from zirgroh_vabaste where  code_groh=8 and  code_m3=0 and  salmali='" & idsalmai & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            query &= " delete from ertabat_zirgroh_vabaste where  code_groh=8  and   code_m3=0   and salmali='" & idsalmai & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        End If


        ' All queued deletes go to the database in one call, once the goroh_hasab sheet has been
        ' read and found non-empty. If a later sheet cannot be read, the rows are already gone.
        ' When no mode block above matched, query is still the empty string there.

        Dim buf_sourceoledbPath As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\" & sal & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"

        ' The workbook is read through the ACE OLE DB provider from set_data.buffer\sal.xls, using
        ' the full sal with any prefix. HDR=YES takes column names from each sheet's first row,
        ' which the code indexes by name, and IMEX=1 reads mixed columns as text, which is why
        ' cells pass through ToString, Val and Trim.
        Dim sql As String
        ' Dt_buf serves every sheet up to V4; the TV sheet gets its own table further down.
        Dim Dt_buf As New DataTable


        'goroh ************************************************************************************************************************************
        Dim da1 As New OleDb.OleDbDataAdapter("Select * From [goroh_hasab$]", buf_sourceoledbPath)
        ' If the file or the sheet cannot be opened, Fill throws and the exception leaves the
        ' method here, before the delete batch has been sent.
        da1.Fill(Dt_buf)

        If Dt_buf.Rows.Count > 0 Then
            objDbfunctions.FunQry(query, ClsFunction.DataType.DataTable)
            ' Each row gets its own SqlCommand on the connection from ClsFunction.setcon and runs
            ' at once; there is no transaction, so rows inserted before a later failure stay in
            ' place.
            For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()
                ' salmali comes from idsalmai and the unit codes from the form fields; only
                ' code_g, name_g, sharh and noe_h come from the sheet row.
                sql = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                cmd.CommandText = sql

                cmd.Parameters.AddWithValue("@salmali", idsalmai)
                ' Val turns the cell text into a Double: "7" gives 7, " 7" also gives 7 because
                ' Val skips spaces, and an empty cell, whose DBNull reads as "" through ToString,
                ' gives 0.
                cmd.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                cmd.Parameters.AddWithValue("@name_g", Trim(Dt_buf.Rows(y)("name_g").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(Dt_buf.Rows(y)("sharh").ToString))
                cmd.Parameters.AddWithValue("@noe_h", Trim(Dt_buf.Rows(y)("noe_h").ToString))
                cmd.Parameters.AddWithValue("@code_h", Trim(Dt_buf.Rows(y)("code_h").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)


                ' Any row whose insert throws is dropped without notice and the loop moves on to
                ' the next row.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try

            Next

        Else
            ' Only an empty goroh_hasab sheet aborts the import; empty later sheets are just
            ' skipped. The deletes have not run yet, so the existing coding stays in place.
            Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدهای بودجه با شرکت پشتیبان به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Focus goes back to TextBoxX3 for another attempt; whatever InsertCodingKh7 did at
            ' the start has already happened and is not undone.
            TextBoxX3.Focus()
            Exit Sub
        End If


        ' Rows.Clear keeps the columns, and each later Fill adds the next sheet's columns to the
        ' same table (NoeEtebar and NoeMasraf are dropped before the tafsili_hasab2 sheet). A
        ' column name present in an earlier sheet but missing from the current one
        ' reads as DBNull, an empty string through ToString, instead of throwing.
        Dt_buf.Rows.Clear()


        'kol ************************************************************************************************************************************
        da1 = New OleDb.OleDbDataAdapter("Select * From [kol_hasab$]", buf_sourceoledbPath)
        ' In the kol sheet the code_h column feeds both code_boje and code_h.
        da1.Fill(Dt_buf)
        ' An empty kol sheet inserts nothing and the import simply moves on, while the kol rows
        ' deleted in the batch stay deleted.
        If Dt_buf.Rows.Count > 0 Then
            For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()
                sql = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                cmd.CommandText = sql
                cmd.Parameters.AddWithValue("@code_boje", Trim(Dt_buf.Rows(y)("code_h").ToString))
                cmd.Parameters.AddWithValue("@salmali", idsalmai)
                cmd.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                cmd.Parameters.AddWithValue("@name_k", Trim(Dt_buf.Rows(y)("name_k").ToString))
                cmd.Parameters.AddWithValue("@mahiat_h", Trim(Dt_buf.Rows(y)("mahiat_h").ToString))
                cmd.Parameters.AddWithValue("@code_h", Trim(Dt_buf.Rows(y)("code_h").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(Dt_buf.Rows(y)("sharh").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        End If

        ' Only rows are cleared here; the goroh and kol columns stay in Dt_buf for the next Fill.
        Dt_buf.Rows.Clear()

        'moein ************************************************************************************************************************************
        da1 = New OleDb.OleDbDataAdapter("Select * From [moein_hasab$]", buf_sourceoledbPath)
        da1.Fill(Dt_buf)
        If Dt_buf.Rows.Count > 0 Then
            For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()
                ' moein rows add code_m and name_m below code_k and carry noe_vabaste and
                ' code_boje from the sheet.
                sql = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                cmd.CommandText = sql
                cmd.Parameters.AddWithValue("@salmali", idsalmai)
                cmd.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("code_m").ToString))
                cmd.Parameters.AddWithValue("@name_m", Trim(Dt_buf.Rows(y)("name_m").ToString))
                cmd.Parameters.AddWithValue("@maheat_h", Trim(Dt_buf.Rows(y)("maheat_h").ToString))
                ' Unlike the other cells, g_fahal goes in as the raw cell object without Trim or
                ' Val; an empty cell gives DBNull, which AddWithValue sends as SQL NULL.
                cmd.Parameters.AddWithValue("@g_fahal", Dt_buf.Rows(y)("g_fahal"))
                cmd.Parameters.AddWithValue("@code_h", Trim(Dt_buf.Rows(y)("code_h").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(Dt_buf.Rows(y)("sharh").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                ' noe_vabaste is passed untrimmed; the TV step at the end later sets it to '1' on
                ' matching tafsili_hasab2 rows.
                cmd.Parameters.AddWithValue("@noe_vabaste", Dt_buf.Rows(y)("noe_vabaste").ToString)
                cmd.Parameters.AddWithValue("@code_boje", Trim(Dt_buf.Rows(y)("code_boje").ToString))
                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        End If

        Dt_buf.Rows.Clear()

        ' By precedence: sabt, and NoeMali 3, 1, or 0 with SystemB, and a prefix above the
        ' threshold (a strict > here, unlike the >= of the zirgroh delete). This delete runs at
        ' once rather than joining the batch, and before the tafsili sheet is read, so it happens
        ' even if that sheet is empty. Proposed-income rows come back at three places below:
        ' tafsili group 7 ledgers 2 and 3, tafsili2 group 7 ledger 1, and tafsili2 group 6 in
        ' NoeMali 3.
        If sabt And (set_narmafzar.NoeMali = 3 Or set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) And Val(Mid(TextBoxX3.Text, 1, 4)) > 1398 Then
            objDbfunctions.FunQry("delete from budje_pishnahadi_daramad where   salmali='" & idsalmai & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        End If
        'tafsili ************************************************************************************************************************************
        da1 = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab$]", buf_sourceoledbPath)
        da1.Fill(Dt_buf)
        If Dt_buf.Rows.Count > 0 Then
            For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()
                ' NoeEtebar and NoeMasraf appear in the column list but are bound further down,
                ' from the sheet or as 0.
                sql = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                cmd.CommandText = sql
                cmd.Parameters.AddWithValue("@salmali", idsalmai)
                cmd.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("code_m").ToString))
                cmd.Parameters.AddWithValue("@code_t", Val(Dt_buf.Rows(y)("code_t").ToString))
                cmd.Parameters.AddWithValue("@name_t", Trim(Dt_buf.Rows(y)("name_t").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(Dt_buf.Rows(y)("sharh").ToString))
                ' g_fahal and m_h go in as raw cell objects, so empty cells become SQL NULL.
                cmd.Parameters.AddWithValue("@g_fahal", Dt_buf.Rows(y)("g_fahal"))
                cmd.Parameters.AddWithValue("@code_h", Trim(Dt_buf.Rows(y)("code_h").ToString))
                cmd.Parameters.AddWithValue("@m_h", Dt_buf.Rows(y)("m_h"))
                cmd.Parameters.AddWithValue("@maheat_h", Trim(Dt_buf.Rows(y)("maheat_h").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                cmd.Parameters.AddWithValue("@noe_vabaste", Dt_buf.Rows(y)("noe_vabaste").ToString)
                cmd.Parameters.AddWithValue("@code_boje", Trim(Dt_buf.Rows(y)("code_boje").ToString))
                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                ' Columns are looked up by name; when neither this sheet nor the sheets filled
                ' before it has NoeEtebar, the DataRow indexer throws and the catch binds 0 for
                ' both columns.
                Try
                    cmd.Parameters.AddWithValue("@NoeEtebar", Dt_buf.Rows(y)("NoeEtebar").ToString)
                    cmd.Parameters.AddWithValue("@NoeMasraf", Trim(Dt_buf.Rows(y)("NoeMasraf").ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("@NoeEtebar", 0)
                    cmd.Parameters.AddWithValue("@NoeMasraf", 0)
                End Try

                ' Whether or not this insert fails, the proposed-income step below still runs for
                ' the same row.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' By precedence: sabt, and NoeMali 1 or NoeMali 0 with SystemB, and a prefix above
                ' the threshold, and group 7 with ledger 2 or 3. NoeMali 3 is not in this list,
                ' though the delete above includes it. For example code_g "7" with code_k "2"
                ' passes, while code_k "1" is left to the tafsili2 step.
                If sabt And (set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) And Val(Mid(TextBoxX3.Text, 1, 4)) > 1398 And (Val(Dt_buf.Rows(y)("code_k").ToString) = 2 Or Val(Dt_buf.Rows(y)("code_k").ToString) = 3) And Val(Dt_buf.Rows(y)("code_g").ToString) = 7 Then
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = ClsFunction.setcon()
                    cmd1.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                    cmd1.CommandType = CommandType.Text

                    cmd1.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd1.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                    cmd1.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                    cmd1.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("code_m").ToString))
                    cmd1.Parameters.AddWithValue("@code_t", Val(Dt_buf.Rows(y)("code_t").ToString))
                    ' code_t2 is 0 because tafsili_hasab rows carry no second sub-level.
                    cmd1.Parameters.AddWithValue("@code_t2", 0)

                    ' Proposed-income rows take the unit codes from set_data, not from the form
                    ' fields used by the hasab inserts.
                    cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' All four share columns get the same sahm_jari value; Val reads "12.5" as
                    ' 12.5 and gives 0 for an empty or non-numeric cell.
                    cmd1.Parameters.AddWithValue("@sahm_jari", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))
                    cmd1.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))
                    cmd1.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))
                    cmd1.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))


                    cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)


                    Try
                        cmd1.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                End If
            Next
        End If

        ' The tafsili columns, NoeEtebar and NoeMasraf among them, remain after this clear until
        ' they are removed below.
        Dt_buf.Rows.Clear()


        'tafsili2 ************************************************************************************************************************************

        If Dt_buf.Columns.Contains("NoeEtebar") Then Dt_buf.Columns.Remove("NoeEtebar")
        ' Contains guards each Remove, because DataColumnCollection.Remove throws for a name the
        ' table does not have.
        If Dt_buf.Columns.Contains("NoeMasraf") Then Dt_buf.Columns.Remove("NoeMasraf")
        da1 = New OleDb.OleDbDataAdapter("Select * From [tafsili_hasab2$]", buf_sourceoledbPath)
        da1.Fill(Dt_buf)
        If Dt_buf.Rows.Count > 0 Then
            For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()
                ' tafsili_hasab2 adds code_t2 and name_t2 as the level below code_t; the other
                ' columns follow the tafsili_hasab insert.
                sql = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt,NoeEtebar,NoeMasraf)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt,@NoeEtebar,@NoeMasraf)"
                cmd.CommandText = sql
                cmd.Parameters.AddWithValue("@salmali", idsalmai)
                cmd.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                cmd.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("code_m").ToString))
                cmd.Parameters.AddWithValue("@code_t", Val(Dt_buf.Rows(y)("code_t").ToString))
                cmd.Parameters.AddWithValue("@code_t2", Val(Dt_buf.Rows(y)("code_t2").ToString))
                cmd.Parameters.AddWithValue("@name_t2", Trim(Dt_buf.Rows(y)("name_t2").ToString))
                cmd.Parameters.AddWithValue("@sharh", Trim(Dt_buf.Rows(y)("sharh").ToString))
                cmd.Parameters.AddWithValue("@g_fahal", Dt_buf.Rows(y)("g_fahal"))
                cmd.Parameters.AddWithValue("@code_h", Trim(Dt_buf.Rows(y)("code_h").ToString))
                cmd.Parameters.AddWithValue("@m_h", Dt_buf.Rows(y)("m_h"))
                cmd.Parameters.AddWithValue("@maheat_h", Trim(Dt_buf.Rows(y)("maheat_h").ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                cmd.Parameters.AddWithValue("@noe_vabaste", Dt_buf.Rows(y)("noe_vabaste").ToString)
                cmd.Parameters.AddWithValue("@code_boje", Trim(Dt_buf.Rows(y)("code_boje").ToString))
                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                ' The earlier sheets' NoeEtebar and NoeMasraf are dropped before this sheet is
                ' read, so this fallback fires whenever the tafsili_hasab2 sheet lacks them.
                Try
                    cmd.Parameters.AddWithValue("@NoeEtebar", Dt_buf.Rows(y)("NoeEtebar").ToString)
                    cmd.Parameters.AddWithValue("@NoeMasraf", Trim(Dt_buf.Rows(y)("NoeMasraf").ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("@NoeEtebar", 0)
                    cmd.Parameters.AddWithValue("@NoeMasraf", 0)
                End Try

                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ' With sabt, each tafsili_hasab2 row also gets a boje row with mab_m, mab_af,
                ' mab_ka, fahal, sabt_b and sabt_m all 0. The matching boje deletes are queued
                ' only in the second delete block, for NoeMali 1, 0 with SystemB, 5 and 2.
                If sabt Then
                    Dim cmd3 As New SqlCommand
                    cmd3.Connection = ClsFunction.setcon()
                    cmd3.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,mab_m,mab_af,mab_ka,code_h,fahal,code_a,code_sh,code_b,code_da,code_dy,sabt_b,sabt_m,code_t2)values(@salmali,@code_g,@code_k,@code_m,@code_t,@mab_m,@mab_af,@mab_ka,@code_h,@fahal,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sabt_b,@sabt_m,@code_t2)"
                    cmd3.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd3.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                    cmd3.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                    cmd3.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("code_m").ToString))
                    cmd3.Parameters.AddWithValue("@code_t", Val(Dt_buf.Rows(y)("code_t").ToString))
                    cmd3.Parameters.AddWithValue("@mab_m", 0)
                    cmd3.Parameters.AddWithValue("@mab_af", 0)
                    cmd3.Parameters.AddWithValue("@mab_ka", 0)
                    ' boje.code_h takes the sheet's code_boje column, not its code_h.
                    cmd3.Parameters.AddWithValue("@code_h", Trim(Dt_buf.Rows(y)("code_boje").ToString))

                    cmd3.Parameters.AddWithValue("@fahal", 0)
                    cmd3.Parameters.AddWithValue("@code_a", code_a)
                    cmd3.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd3.Parameters.AddWithValue("@code_b", code_b)
                    cmd3.Parameters.AddWithValue("@code_da", code_da)
                    cmd3.Parameters.AddWithValue("@code_dy", code_dy)

                    cmd3.Parameters.AddWithValue("@sabt_b", 0)
                    cmd3.Parameters.AddWithValue("@sabt_m", 0)

                    ' code_t2 is the only boje column here that the tafsili_hasab2 sheet fills
                    ' beyond the first four codes.
                    cmd3.Parameters.AddWithValue("@code_t2", Val(Dt_buf.Rows(y)("code_t2").ToString))

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                End If

                ' This is the ledger 1 half of group 7's proposed income; ledgers 2 and 3 came
                ' from tafsili_hasab above. Here code_t2 is read from the sheet rather than set to
                ' 0.
                If sabt And (set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) And Val(Mid(TextBoxX3.Text, 1, 4)) > 1398 And Val(Dt_buf.Rows(y)("code_k").ToString) = 1 And Val(Dt_buf.Rows(y)("code_g").ToString) = 7 Then
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = ClsFunction.setcon()
                    cmd1.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd1.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                    cmd1.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                    cmd1.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("code_m").ToString))
                    cmd1.Parameters.AddWithValue("@code_t", Val(Dt_buf.Rows(y)("code_t").ToString))
                    cmd1.Parameters.AddWithValue("@code_t2", Val(Dt_buf.Rows(y)("code_t2").ToString))
                    cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    cmd1.Parameters.AddWithValue("@sahm_jari", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))
                    cmd1.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))
                    cmd1.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))
                    cmd1.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(Dt_buf.Rows(y)("sahm_jari").ToString)))

                    cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)


                    Try
                        cmd1.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                End If

                ' For NoeMali 3, every group 6 row, at any ledger, gets a proposed-income row with
                ' all four shares taken from Darsad, and there is no threshold check. The whole
                ' block sits in one Try, so a sheet without Darsad skips these inserts without
                ' notice.
                If sabt And set_narmafzar.NoeMali = 3 And Val(Dt_buf.Rows(y)("code_g").ToString) = 6 Then
                    Try
                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = ClsFunction.setcon()
                        cmd1.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                        cmd1.CommandType = CommandType.Text
                        cmd1.Parameters.AddWithValue("@salmali", idsalmai)
                        cmd1.Parameters.AddWithValue("@code_g", Val(Dt_buf.Rows(y)("code_g").ToString))
                        cmd1.Parameters.AddWithValue("@code_k", Val(Dt_buf.Rows(y)("code_k").ToString))
                        cmd1.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("code_m").ToString))
                        cmd1.Parameters.AddWithValue("@code_t", Val(Dt_buf.Rows(y)("code_t").ToString))
                        cmd1.Parameters.AddWithValue("@code_t2", Val(Dt_buf.Rows(y)("code_t2").ToString))
                        cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                        cmd1.Parameters.AddWithValue("@sahm_jari", Val(Trim(Dt_buf.Rows(y)("Darsad").ToString)))
                        cmd1.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(Dt_buf.Rows(y)("Darsad").ToString)))
                        cmd1.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(Dt_buf.Rows(y)("Darsad").ToString)))
                        cmd1.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(Dt_buf.Rows(y)("Darsad").ToString)))

                        cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        cmd1.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try

                End If
            Next

        End If

        ' These adapters are declared outside the Try; datv, datv4, datv3 and the reused da1 each
        ' read one dependent-group sheet.
        Dim datv As OleDb.OleDbDataAdapter
        Dim datv3 As OleDb.OleDbDataAdapter
        Dim datv4 As OleDb.OleDbDataAdapter
        ' One Try covers every dependent-group sheet. An exception outside the per-row Try blocks,
        ' such as a missing V2 sheet, stops all later sheets, including the TV links and the
        ' noe_vabaste updates, and is reported. Rows already inserted remain.
        Try

            'veagozari groh ************************************************************************************************************************************
            datv = New OleDb.OleDbDataAdapter("Select * From [V0$]", buf_sourceoledbPath)
            ' Clearing rows before Fill keeps the columns left from the tafsili2 sheet, as with
            ' the earlier sheets.
            Dt_buf.Rows.Clear()
            datv.Fill(Dt_buf)
            ' V0 rows are inserted only with sabt, while V1 to V4 below are inserted either way.
            ' No groh_vabaste delete is in the batch, so existing group rows for this year and
            ' unit stay.
            If sabt And Dt_buf.Rows.Count > 0 Then
                For i As Integer = 0 To Dt_buf.Rows.Count - 1
                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = "insert into groh_vabaste(code_boje,salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    ' The gv cell fills both code_boje and code_m of the group row.
                    cmd.Parameters.AddWithValue("@code_boje", Val(Dt_buf.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(i)("gv").ToString))
                    cmd.Parameters.AddWithValue("@name_m", Trim(Dt_buf.Rows(i)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next

            End If

            Dt_buf.Rows.Clear()

            'veagozari zirgroh ************************************************************************************************************************************
            da1 = New OleDb.OleDbDataAdapter("Select * From [V1$]", buf_sourceoledbPath)
            da1.Fill(Dt_buf)
            If Dt_buf.Rows.Count > 0 Then
                For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"

                    ' At the V1 level code_boje is Val of gv; from V2 on it is the trimmed codeb
                    ' text.
                    cmd.Parameters.AddWithValue("@code_boje", Val(Dt_buf.Rows(y)("gv").ToString))
                    cmd.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", 0)
                    cmd.Parameters.AddWithValue("@code_m2", 0)
                    cmd.Parameters.AddWithValue("@code_m3", 0)
                    cmd.Parameters.AddWithValue("@name_m", Trim(Dt_buf.Rows(y)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@code_groh", Val(Dt_buf.Rows(y)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                Next
            End If

            Dt_buf.Rows.Clear()

            'veagozari zirgroh1 ************************************************************************************************************************************
            da1 = New OleDb.OleDbDataAdapter("Select * From [V2$]", buf_sourceoledbPath)
            da1.Fill(Dt_buf)
            If Dt_buf.Rows.Count > 0 Then
                For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"

                    ' codeb is trimmed but not passed through Val, so any leading zeros are kept.
                    cmd.Parameters.AddWithValue("@code_boje", Trim(Dt_buf.Rows(y)("codeb").ToString))
                    cmd.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", Val(Dt_buf.Rows(y)("m1").ToString))
                    cmd.Parameters.AddWithValue("@code_m2", 0)
                    cmd.Parameters.AddWithValue("@code_m3", 0)
                    cmd.Parameters.AddWithValue("@name_m", Trim(Dt_buf.Rows(y)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@code_groh", Val(Dt_buf.Rows(y)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                Next
            End If

            Dt_buf.Rows.Clear()


            'veagozari zirgroh2 ************************************************************************************************************************************
            da1 = New OleDb.OleDbDataAdapter("Select * From [V3$]", buf_sourceoledbPath)
            ' V3 rows fill code_m1 and code_m2 and leave code_m3 at 0.
            da1.Fill(Dt_buf)
            If Dt_buf.Rows.Count > 0 Then
                For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"

                    cmd.Parameters.AddWithValue("@code_boje", Trim(Dt_buf.Rows(y)("codeb").ToString))
                    cmd.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", Val(Dt_buf.Rows(y)("m1").ToString))
                    cmd.Parameters.AddWithValue("@code_m2", Val(Dt_buf.Rows(y)("m2").ToString))
                    cmd.Parameters.AddWithValue("@code_m3", 0)
                    cmd.Parameters.AddWithValue("@name_m", Trim(Dt_buf.Rows(y)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@code_groh", Val(Dt_buf.Rows(y)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

            Dt_buf.Rows.Clear()


            'veagozari zirgroh3 ************************************************************************************************************************************
            datv4 = New OleDb.OleDbDataAdapter("Select * From [V4$]", buf_sourceoledbPath)
            ' V4 is the deepest level and the only one with a nonzero code_m3, so its rows escape
            ' the code_m3=0 delete of the batch.
            datv4.Fill(Dt_buf)
            If Dt_buf.Rows.Count > 0 Then
                For y As Integer = 0 To Dt_buf.Rows.Count - 1 Step 1
                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"

                    cmd.Parameters.AddWithValue("@code_boje", Trim(Dt_buf.Rows(y)("codeb").ToString))
                    cmd.Parameters.AddWithValue("@salmali", idsalmai)
                    cmd.Parameters.AddWithValue("@code_m", Val(Dt_buf.Rows(y)("zv").ToString))
                    cmd.Parameters.AddWithValue("@code_m1", Val(Dt_buf.Rows(y)("m1").ToString))
                    cmd.Parameters.AddWithValue("@code_m2", Val(Dt_buf.Rows(y)("m2").ToString))
                    cmd.Parameters.AddWithValue("@code_m3", Val(Dt_buf.Rows(y)("m3").ToString))
                    cmd.Parameters.AddWithValue("@name_m", Trim(Dt_buf.Rows(y)("namev").ToString))
                    cmd.Parameters.AddWithValue("@sharh", "")
                    cmd.Parameters.AddWithValue("@gofl", 0)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd.Parameters.AddWithValue("@code_groh", Val(Dt_buf.Rows(y)("gv").ToString))
                    cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

            'tafsilie niaz be + ertabat zirgroh ************************************************************************************************************************************
            Dim dtb As New DataTable
            ' The TV sheet goes into the new dtb table, so its columns do not mix with those piled
            ' up in Dt_buf.
            datv3 = New OleDb.OleDbDataAdapter("Select * From [TV$]", buf_sourceoledbPath)
            datv3.Fill(dtb)
            If dtb.Rows.Count > 0 Then
                ' Each TV row yields up to three link rows and one update. For example zv 5, m1 2,
                ' m2 0 gives a link with m1 0 and m2 0 and another with m1 2 and m2 0; the m2 link
                ' is skipped, and the update still runs.
                For y As Integer = 0 To dtb.Rows.Count - 1 Step 1

                    ' The subgroup-level link needs a positive zv and stores m1 and m2 as 0.
                    If Val(dtb.Rows(y)("zv").ToString) > 0 Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = ClsFunction.setcon()

                        cmd.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh,code_m1,code_m2, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_m1,@code_m2,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        ' salmali here is the trimmed TextBoxX1 text rather than idsalmai, as in
                        ' the noe_vabaste update below; the links match the rest of the import
                        ' only when TextBoxX1 holds the same id.
                        cmd.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd.Parameters.AddWithValue("@code_groh", Val(dtb.Rows(y)("gv").ToString))
                        cmd.Parameters.AddWithValue("@code_zirgroh", Val(dtb.Rows(y)("zv").ToString))
                        cmd.Parameters.AddWithValue("@code_m1", 0)
                        cmd.Parameters.AddWithValue("@code_m2", 0)

                        cmd.Parameters.AddWithValue("@code_g", Val(dtb.Rows(y)("code_g").ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(dtb.Rows(y)("code_k").ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(dtb.Rows(y)("code_m").ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(dtb.Rows(y)("code_t").ToString))
                        cmd.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(y)("code_t2").ToString))
                        ' ertabat is always "1", and code_v carries the row's trimmed codeb.
                        cmd.Parameters.AddWithValue("@ertabat", "1")
                        cmd.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(y)("code_h").ToString))
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd.Parameters.AddWithValue("@code_v", Trim(dtb.Rows(y)("codeb").ToString))
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    End If
                    ' This check does not depend on zv; a row with zv 0 and m1 3 still gets a link
                    ' with code_zirgroh 0 and code_m1 3.
                    If Val(dtb.Rows(y)("m1").ToString) > 0 Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = ClsFunction.setcon()

                        cmd.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh,code_m1,code_m2, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_m1,@code_m2,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        cmd.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd.Parameters.AddWithValue("@code_groh", Val(dtb.Rows(y)("gv").ToString))
                        cmd.Parameters.AddWithValue("@code_zirgroh", Val(dtb.Rows(y)("zv").ToString))
                        cmd.Parameters.AddWithValue("@code_m1", Val(dtb.Rows(y)("m1").ToString))
                        cmd.Parameters.AddWithValue("@code_m2", 0)

                        cmd.Parameters.AddWithValue("@code_g", Val(dtb.Rows(y)("code_g").ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(dtb.Rows(y)("code_k").ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(dtb.Rows(y)("code_m").ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(dtb.Rows(y)("code_t").ToString))
                        cmd.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(y)("code_t2").ToString))
                        cmd.Parameters.AddWithValue("@ertabat", "1")
                        cmd.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(y)("code_h").ToString))
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd.Parameters.AddWithValue("@code_v", Trim(dtb.Rows(y)("codeb").ToString))
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    End If

                    ' The deepest link stores m2 together with the row's m1, even when that m1 is
                    ' 0.
                    If Val(dtb.Rows(y)("m2").ToString) > 0 Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = ClsFunction.setcon()

                        cmd.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh,code_m1,code_m2, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_m1,@code_m2,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        cmd.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmd.Parameters.AddWithValue("@code_groh", Val(dtb.Rows(y)("gv").ToString))
                        cmd.Parameters.AddWithValue("@code_zirgroh", Val(dtb.Rows(y)("zv").ToString))
                        cmd.Parameters.AddWithValue("@code_m1", Val(dtb.Rows(y)("m1").ToString))
                        cmd.Parameters.AddWithValue("@code_m2", Val(dtb.Rows(y)("m2").ToString))

                        cmd.Parameters.AddWithValue("@code_g", Val(dtb.Rows(y)("code_g").ToString))
                        cmd.Parameters.AddWithValue("@code_k", Val(dtb.Rows(y)("code_k").ToString))
                        cmd.Parameters.AddWithValue("@code_m", Val(dtb.Rows(y)("code_m").ToString))
                        cmd.Parameters.AddWithValue("@code_t", Val(dtb.Rows(y)("code_t").ToString))
                        cmd.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(y)("code_t2").ToString))
                        cmd.Parameters.AddWithValue("@ertabat", "1")
                        cmd.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(y)("code_h").ToString))
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd.Parameters.AddWithValue("@code_v", Trim(dtb.Rows(y)("codeb").ToString))

                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    End If

                    ' This runs for every TV row, even one whose zv, m1 and m2 are all 0. The
                    ' codes go through Val, so "007" is matched as '7', and quotes in TextBoxX1
                    ' are doubled by Replace; the unit codes come from the form fields.
                    objDbfunctions.FunQry("update  tafsili_hasab2 set noe_vabaste='1'   where  code_g='" & Val(dtb.Rows(y)("code_g").ToString) & "'  and   code_k='" & Val(dtb.Rows(y)("code_k").ToString) & "'  and   code_m='" & Val(dtb.Rows(y)("code_m").ToString) & "'  and   code_t='" & Val(dtb.Rows(y)("code_t").ToString) & "'  and   code_t2='" & Val(dtb.Rows(y)("code_t2").ToString) & "'  and  salmali='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                Next
            End If
        Catch ex As Exception
            ' Only the message is shown; the method then goes on to the closing updates below.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        ' And binds before Or: sal equal to one fixed value, or Val(sal) strictly between two
        ' bounds, each with sabt and NoeMali 3. A name carrying the "Sha" prefix fails both tests,
        ' since Val stops at the first letter and gives 0. Substring(0, 4) throws when the trimmed
        ' TextBoxX3 text is shorter than four characters, and this line lies outside the Try
        ' above.
        If sabt And (sal = "1399" Or Val(sal) > 1400 And Val(sal) < 1402) And set_narmafzar.NoeMali = 3 Then
            Call set_data.Updatedarsad99daramadNew(CInt(Val(TextBoxX1.Text)), CInt(Val(TextBoxX3.Text.Trim.Substring(0, 4))))
        End If

        ' Under Option Compare Text the match on the prefixed name ignores letter case. The update
        ' has no WHERE, so every Soft_Version row gets EditeBodje 1.
        If sabt And sal = "Sha1400" Then
            objDbfunctions.FunQry("  update Soft_Version set   EditeBodje=1 ", ClsFunction.DataType.DataTable)
        End If

    End Sub

End Class
