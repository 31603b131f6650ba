' Fills a new salmali, typed in TextBoxX1, with starting rows for the organization key held in
' code_a, code_sh, code_b, code_da and code_dy. sabt_kDeh first writes eight fixed pish_farz rows
' and tries to copy each goroh_hasab_a row into goroh_hasab. It then takes the highest sal_mali
' code for the key as the source salmali and, when there is one, copies that salmali's rows of
' many tables into the new one, replacing the salmali column and stamping DateSabt from
' set_data.date_roze where the INSERT lists it. Each insert is its own SqlCommand on a connection
' from ClsFunction.setcon(), with no shared transaction, so a run that stops partway keeps every
' row written before the stop. Most inserts sit in an empty Catch, so a rejected row is skipped
' silently; the fixed rows r=3 to r=8, and conversions made outside any Try, are where an
' exception leaves the routine. Option Compare Text makes string comparisons with = in this file
' ignore case.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX

Partial Public Class Form_salmali
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: its inputs are TextBoxX1, the form's code_a to
    ''' code_dy, the matching set_data fields and set_data.date_roze, and its only output is the
    ''' rows it inserts. The new salmali is sent as Trim(TextBoxX1.Text) to some tables and as
    ''' Val(TextBoxX1.Text) to others. For a box holding " 12 " that is the string "12" and the
    ''' number 12; for "12a" it is "12a" and 12, since Val stops at the first character that is not
    ''' part of a number; for an empty box it is "" and 0.
    ''' </summary>
    Private Sub sabt_kDeh()
        If Trim(ComboBox1.Text) = "" Then
        End If

        ' Every pish_farz row in this routine uses the same INSERT text. Only r, the code_h and
        ' name_h pair and code_g, code_k and code_m vary, and code_t is 0 for all eight fixed
        ' rows. The row with r=2 is written before the row with r=1.
        Dim sellcom As New SqlCommand
        ' ExecuteNonQuery needs an open connection, so each command relies on ClsFunction.setcon()
        ' returning one. Every command below asks setcon for its own connection rather than
        ' sharing one.
        sellcom.Connection = ClsFunction.setcon()
        sellcom.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        ' Trim keeps the text as typed, so salmali goes to pish_farz as a string. The goroh_hasab
        ' rows and most copied account tables get the Val-converted number instead.
        sellcom.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom.Parameters.AddWithValue("@r", 2)
        sellcom.Parameters.AddWithValue("@code_h", "510010")
        sellcom.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
        sellcom.Parameters.AddWithValue("@code_g", 5)
        sellcom.Parameters.AddWithValue("@code_k", 10)
        sellcom.Parameters.AddWithValue("@code_m", 10)
        sellcom.Parameters.AddWithValue("@code_t", 0)
        sellcom.Parameters.AddWithValue("@code_a", code_a)
        sellcom.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom.Parameters.AddWithValue("@code_b", code_b)
        sellcom.Parameters.AddWithValue("@code_da", code_da)
        sellcom.Parameters.AddWithValue("@code_dy", code_dy)
        ' A failure here, for example a row the table rejects, is swallowed, and the routine goes
        ' on to r=1 as if the insert had worked.
        Try
            sellcom.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        ' r=1 has the same code_h, code_g, code_k and code_m as r=2 and differs only in name_h.
        ' The two rows are therefore told apart by r alone.
        Dim sellcom1 As New SqlCommand
        sellcom1.Connection = ClsFunction.setcon()
        sellcom1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        sellcom1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom1.Parameters.AddWithValue("@r", 1)
        sellcom1.Parameters.AddWithValue("@code_h", "510010")
        sellcom1.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
        sellcom1.Parameters.AddWithValue("@code_g", 5)
        sellcom1.Parameters.AddWithValue("@code_k", 10)
        sellcom1.Parameters.AddWithValue("@code_m", 10)
        sellcom1.Parameters.AddWithValue("@code_t", 0)
        sellcom1.Parameters.AddWithValue("@code_a", code_a)
        sellcom1.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom1.Parameters.AddWithValue("@code_b", code_b)
        sellcom1.Parameters.AddWithValue("@code_da", code_da)
        sellcom1.Parameters.AddWithValue("@code_dy", code_dy)
        ' Same silent handling as for r=2, so a duplicate or invalid r=1 row does not stop the
        ' seeding.
        Try
            sellcom1.ExecuteNonQuery()
        Catch ex As Exception
        End Try


        ' Rows r=3 to r=8 come in pairs under code_g 8. Each odd r uses code_k 15, and the even r
        ' after it uses code_k 16 with the same code_m, which is 1, then 2, then 3.
        Dim sellcom2 As New SqlCommand
        sellcom2.Connection = ClsFunction.setcon()
        sellcom2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        sellcom2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom2.Parameters.AddWithValue("@r", 3)
        sellcom2.Parameters.AddWithValue("@code_h", "815001")
        sellcom2.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
        sellcom2.Parameters.AddWithValue("@code_g", 8)
        sellcom2.Parameters.AddWithValue("@code_k", 15)
        sellcom2.Parameters.AddWithValue("@code_m", 1)
        sellcom2.Parameters.AddWithValue("@code_t", 0)
        sellcom2.Parameters.AddWithValue("@code_a", code_a)
        sellcom2.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom2.Parameters.AddWithValue("@code_b", code_b)
        sellcom2.Parameters.AddWithValue("@code_da", code_da)
        sellcom2.Parameters.AddWithValue("@code_dy", code_dy)
        ' Unlike r=1 and r=2, this insert and the five after it run without a Try. An exception
        ' here ends the routine: the rows written so far stay, and neither goroh_hasab nor any of
        ' the copies below is attempted.
        sellcom2.ExecuteNonQuery()

        ' Partner of r=3: it keeps code_m 1 and switches code_k from 15 to 16.
        Dim sellcom3 As New SqlCommand
        sellcom3.Connection = ClsFunction.setcon()
        sellcom3.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        sellcom3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom3.Parameters.AddWithValue("@r", 4)
        sellcom3.Parameters.AddWithValue("@code_h", "816001")
        sellcom3.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
        sellcom3.Parameters.AddWithValue("@code_g", 8)
        sellcom3.Parameters.AddWithValue("@code_k", 16)
        sellcom3.Parameters.AddWithValue("@code_m", 1)
        sellcom3.Parameters.AddWithValue("@code_t", 0)
        sellcom3.Parameters.AddWithValue("@code_a", code_a)
        sellcom3.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom3.Parameters.AddWithValue("@code_b", code_b)
        sellcom3.Parameters.AddWithValue("@code_da", code_da)
        sellcom3.Parameters.AddWithValue("@code_dy", code_dy)
        sellcom3.ExecuteNonQuery()

        ' r=5 opens the second pair, with code_m 2 and code_k 15.
        Dim sellcom4 As New SqlCommand
        sellcom4.Connection = ClsFunction.setcon()
        sellcom4.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        sellcom4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom4.Parameters.AddWithValue("@r", 5)
        sellcom4.Parameters.AddWithValue("@code_h", "815002")
        sellcom4.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
        sellcom4.Parameters.AddWithValue("@code_g", 8)
        sellcom4.Parameters.AddWithValue("@code_k", 15)
        sellcom4.Parameters.AddWithValue("@code_m", 2)
        sellcom4.Parameters.AddWithValue("@code_t", 0)
        sellcom4.Parameters.AddWithValue("@code_a", code_a)
        sellcom4.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom4.Parameters.AddWithValue("@code_b", code_b)
        sellcom4.Parameters.AddWithValue("@code_da", code_da)
        sellcom4.Parameters.AddWithValue("@code_dy", code_dy)
        sellcom4.ExecuteNonQuery()

        ' Partner of r=5: same code_m 2, code_k 16.
        Dim sellcom5 As New SqlCommand
        sellcom5.Connection = ClsFunction.setcon()
        sellcom5.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        sellcom5.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom5.Parameters.AddWithValue("@r", 6)
        sellcom5.Parameters.AddWithValue("@code_h", "816002")
        sellcom5.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
        sellcom5.Parameters.AddWithValue("@code_g", 8)
        sellcom5.Parameters.AddWithValue("@code_k", 16)
        sellcom5.Parameters.AddWithValue("@code_m", 2)
        sellcom5.Parameters.AddWithValue("@code_t", 0)
        sellcom5.Parameters.AddWithValue("@code_a", code_a)
        sellcom5.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom5.Parameters.AddWithValue("@code_b", code_b)
        sellcom5.Parameters.AddWithValue("@code_da", code_da)
        sellcom5.Parameters.AddWithValue("@code_dy", code_dy)
        sellcom5.ExecuteNonQuery()

        ' r=7 opens the third pair, with code_m 3 and code_k 15.
        Dim sellcom6 As New SqlCommand
        sellcom6.Connection = ClsFunction.setcon()
        sellcom6.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        sellcom6.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom6.Parameters.AddWithValue("@r", 7)
        sellcom6.Parameters.AddWithValue("@code_h", "815003")
        sellcom6.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
        sellcom6.Parameters.AddWithValue("@code_g", 8)
        sellcom6.Parameters.AddWithValue("@code_k", 15)
        sellcom6.Parameters.AddWithValue("@code_m", 3)
        sellcom6.Parameters.AddWithValue("@code_t", 0)
        sellcom6.Parameters.AddWithValue("@code_a", code_a)
        sellcom6.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom6.Parameters.AddWithValue("@code_b", code_b)
        sellcom6.Parameters.AddWithValue("@code_da", code_da)
        sellcom6.Parameters.AddWithValue("@code_dy", code_dy)
        sellcom6.ExecuteNonQuery()

        ' Partner of r=7. It is the last fixed row and, like r=3 to r=6, has no Try around its
        ' insert.
        Dim sellcom7 As New SqlCommand
        sellcom7.Connection = ClsFunction.setcon()
        sellcom7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
        sellcom7.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        sellcom7.Parameters.AddWithValue("@r", 8)
        sellcom7.Parameters.AddWithValue("@code_h", "816003")
        sellcom7.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
        sellcom7.Parameters.AddWithValue("@code_g", 8)
        sellcom7.Parameters.AddWithValue("@code_k", 16)
        sellcom7.Parameters.AddWithValue("@code_m", 3)
        sellcom7.Parameters.AddWithValue("@code_t", 0)
        sellcom7.Parameters.AddWithValue("@code_a", code_a)
        sellcom7.Parameters.AddWithValue("@code_sh", code_sh)
        sellcom7.Parameters.AddWithValue("@code_b", code_b)
        sellcom7.Parameters.AddWithValue("@code_da", code_da)
        sellcom7.Parameters.AddWithValue("@code_dy", code_dy)
        sellcom7.ExecuteNonQuery()


        ' dtb is reused for every source query below. Each assignment replaces the previous table,
        ' so rows read for one block never reach the next.
        Dim dtb As DataTable

        ' goroh_hasab_a is read whole, with no salmali or organization filter. Every run therefore
        ' copies all of its rows into goroh_hasab for the new salmali, whether or not a source
        ' salmali is found later.
        dtb = objDbfunctions.FunQry(" SELECT  *  from goroh_hasab_a     ", ClsFunction.DataType.DataTable)

        ' With zero rows the loop is skipped. The same holds without the check, since For 0 To -1
        ' runs no iterations; the other copy blocks follow the same pattern.
        If dtb.Rows.Count > 0 Then
            For i = 0 To dtb.Rows.Count - 1
                Dim sellcom8 As New SqlCommand
                sellcom8.Connection = ClsFunction.setcon()
                ' The source row's column 0 is not copied. Columns 1 to 4 map by position to
                ' code_g, name_g, sharh and noe_h, so a change in the column order of
                ' goroh_hasab_a changes what lands in each of them.
                sellcom8.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                ' Val of the box: an empty TextBoxX1 gives 0, and the groups are then filed under
                ' salmali 0.
                sellcom8.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                ' DBNull.ToString returns an empty string, so Val turns a NULL or blank code_g
                ' into 0. "7" gives 7.
                sellcom8.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(1).ToString))
                sellcom8.Parameters.AddWithValue("@name_g", Trim(dtb.Rows(i).Item(2).ToString))
                sellcom8.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(3).ToString))
                sellcom8.Parameters.AddWithValue("@noe_h", Trim(dtb.Rows(i).Item(4).ToString))
                sellcom8.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item(5).ToString))
                sellcom8.Parameters.AddWithValue("@code_a", code_a)
                sellcom8.Parameters.AddWithValue("@code_sh", code_sh)
                sellcom8.Parameters.AddWithValue("@code_b", code_b)
                sellcom8.Parameters.AddWithValue("@code_da", code_da)
                sellcom8.Parameters.AddWithValue("@code_dy", code_dy)
                ' Every row written in one run gets the same set_data.date_roze value for
                ' DateSabt.
                sellcom8.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                ' A rejected group row is skipped silently, and the loop goes on with the next
                ' one.
                Try
                    sellcom8.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        End If
        ' Picks the source salmali. The query takes the sal_mali rows for this organization key,
        ' sorts them by code in descending order and keeps only the first, so the highest code
        ' wins: with codes 10 and 11 on file, 11 is chosen. The five codes are compared as quoted
        ' strings. dtab is not declared in this routine and keeps this result for all the copies
        ' that follow.
        dtab = objDbfunctions.FunQry(" SELECT  top(1) code    from sal_mali   where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC ", ClsFunction.DataType.DataTable)


        ' The copies inside this If run only when a source salmali exists. The fixed pish_farz
        ' rows and goroh_hasab above have already been written either way.
        If dtab.Rows.Count = 1 Then

            ' Val(...) joined into the text turns a source code of 11 into '11' in the filter.
            ' Only Rows(0) is copied, so if the source salmali holds several r=31 rows, only the
            ' one returned first is used, and with no ORDER BY that first row is not fixed.
            dtb = objDbfunctions.FunQry("SELECT *  from pish_farz  where  r=31  and  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then

                Dim sellcom9_1 As New SqlCommand
                sellcom9_1.Connection = ClsFunction.setcon()
                sellcom9_1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                sellcom9_1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                sellcom9_1.Parameters.AddWithValue("@r", 31)
                ' The copied codes go in as trimmed strings, not through Val. AddWithValue gives
                ' them a string parameter type, and the database converts them to the column types
                ' when it inserts.
                sellcom9_1.Parameters.AddWithValue("@code_h", dtb.Rows(0)("code_h").ToString.Trim)
                sellcom9_1.Parameters.AddWithValue("@name_h", dtb.Rows(0)("name_h").ToString.Trim)
                sellcom9_1.Parameters.AddWithValue("@code_g", dtb.Rows(0)("code_g").ToString.Trim)
                sellcom9_1.Parameters.AddWithValue("@code_k", dtb.Rows(0)("code_k").ToString.Trim)
                sellcom9_1.Parameters.AddWithValue("@code_m", dtb.Rows(0)("code_m").ToString.Trim)
                sellcom9_1.Parameters.AddWithValue("@code_t", dtb.Rows(0)("code_t").ToString.Trim)
                sellcom9_1.Parameters.AddWithValue("@code_a", code_a)
                sellcom9_1.Parameters.AddWithValue("@code_sh", code_sh)
                sellcom9_1.Parameters.AddWithValue("@code_b", code_b)
                sellcom9_1.Parameters.AddWithValue("@code_da", code_da)
                sellcom9_1.Parameters.AddWithValue("@code_dy", code_dy)
                ' A failure is swallowed, and the r=32 copy below still runs.
                Try
                    sellcom9_1.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            End If

            ' Copies the r=32 row the same way. It does not depend on whether an r=31 row was
            ' found.
            dtb = objDbfunctions.FunQry("SELECT *  from pish_farz  where  r=32 and salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then

                Dim sellcom10_1 As New SqlCommand
                sellcom10_1.Connection = ClsFunction.setcon()
                sellcom10_1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                sellcom10_1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                sellcom10_1.Parameters.AddWithValue("@r", 32)
                sellcom10_1.Parameters.AddWithValue("@code_h", dtb.Rows(0)("code_h").ToString.Trim)
                sellcom10_1.Parameters.AddWithValue("@name_h", dtb.Rows(0)("name_h").ToString.Trim)
                sellcom10_1.Parameters.AddWithValue("@code_g", dtb.Rows(0)("code_g").ToString.Trim)
                sellcom10_1.Parameters.AddWithValue("@code_k", dtb.Rows(0)("code_k").ToString.Trim)
                sellcom10_1.Parameters.AddWithValue("@code_m", dtb.Rows(0)("code_m").ToString.Trim)
                sellcom10_1.Parameters.AddWithValue("@code_t", dtb.Rows(0)("code_t").ToString.Trim)
                sellcom10_1.Parameters.AddWithValue("@code_a", code_a)
                sellcom10_1.Parameters.AddWithValue("@code_sh", code_sh)
                sellcom10_1.Parameters.AddWithValue("@code_b", code_b)
                sellcom10_1.Parameters.AddWithValue("@code_da", code_da)
                sellcom10_1.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    sellcom10_1.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            End If

            ' Every kol_hasab row of the source salmali is copied, with no check for rows already
            ' present in the new salmali. Running the routine twice adds the rows again unless the
            ' table rejects them, and each rejection is swallowed row by row.
            dtb = objDbfunctions.FunQry("SELECT * from kol_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom11 As New SqlCommand
                    sellcom11.Connection = ClsFunction.setcon()
                    ' Source columns 1 to 6 map by position to code_g, code_k, name_k, mahiat_h,
                    ' code_h and sharh. Code numbers go through Val and texts through Trim.
                    sellcom11.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    sellcom11.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom11.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom11.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item(2).ToString))
                    sellcom11.Parameters.AddWithValue("@name_k", Trim(dtb.Rows(i).Item(3).ToString))
                    sellcom11.Parameters.AddWithValue("@mahiat_h", Trim(dtb.Rows(i).Item(4).ToString))
                    sellcom11.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item(5).ToString))
                    sellcom11.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(6).ToString))
                    sellcom11.Parameters.AddWithValue("@code_a", code_a)
                    sellcom11.Parameters.AddWithValue("@code_sh", code_sh)
                    sellcom11.Parameters.AddWithValue("@code_b", code_b)
                    sellcom11.Parameters.AddWithValue("@code_da", code_da)
                    sellcom11.Parameters.AddWithValue("@code_dy", code_dy)
                    sellcom11.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom11.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next

            End If


            ' The moein_hasab copy follows the kol_hasab pattern and adds one level, code_m.
            dtb = objDbfunctions.FunQry("SELECT * from moein_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom13 As New SqlCommand
                    sellcom13.Connection = ClsFunction.setcon()
                    sellcom13.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                    sellcom13.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom13.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom13.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item(2).ToString))
                    sellcom13.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(3).ToString))
                    sellcom13.Parameters.AddWithValue("@name_m", Trim(dtb.Rows(i).Item(4).ToString))
                    sellcom13.Parameters.AddWithValue("@maheat_h", Trim(dtb.Rows(i).Item(5).ToString))
                    ' g_fahal is passed as the raw cell object, so a NULL arrives as DBNull and is
                    ' written as NULL. The parameter type is whatever AddWithValue infers from the
                    ' value.
                    sellcom13.Parameters.AddWithValue("@g_fahal", dtb.Rows(i).Item(6))
                    sellcom13.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item(7).ToString))
                    sellcom13.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(8).ToString))
                    sellcom13.Parameters.AddWithValue("@code_a", code_a)
                    sellcom13.Parameters.AddWithValue("@code_sh", code_sh)
                    sellcom13.Parameters.AddWithValue("@code_b", code_b)
                    sellcom13.Parameters.AddWithValue("@code_da", code_da)
                    sellcom13.Parameters.AddWithValue("@code_dy", code_dy)
                    ' noe_vabaste and code_boje are read at positions 14 and 15. Positions 9 to 13
                    ' are not read, and the organization codes come from the form instead.
                    sellcom13.Parameters.AddWithValue("@noe_vabaste", dtb.Rows(i).Item(14).ToString)
                    sellcom13.Parameters.AddWithValue("@code_boje", Trim(dtb.Rows(i).Item(15).ToString))
                    sellcom13.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom13.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If


            ' The rows are inserted in code_g, code_k, code_m, code_t order. Apart from that the
            ' filter matches the kol_hasab and moein_hasab copies: the source salmali plus the
            ' five organization codes.
            dtb = objDbfunctions.FunQry("SELECT * from tafsili_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom15 As New SqlCommand
                    sellcom15.Connection = ClsFunction.setcon()
                    sellcom15.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                    sellcom15.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom15.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom15.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item(2).ToString))
                    sellcom15.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(3).ToString))
                    sellcom15.Parameters.AddWithValue("@code_t", Val(dtb.Rows(i).Item(4).ToString))
                    sellcom15.Parameters.AddWithValue("@name_t", Trim(dtb.Rows(i).Item(5).ToString))
                    sellcom15.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(6).ToString))
                    ' g_fahal and m_h pass through as raw objects and keep NULLs. The level codes
                    ' go through Val, which turns a NULL into 0.
                    sellcom15.Parameters.AddWithValue("@g_fahal", dtb.Rows(i).Item(7))
                    sellcom15.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item(8).ToString))
                    sellcom15.Parameters.AddWithValue("@m_h", dtb.Rows(i).Item(9))
                    sellcom15.Parameters.AddWithValue("@maheat_h", Trim(dtb.Rows(i).Item(10).ToString))
                    sellcom15.Parameters.AddWithValue("@code_a", code_a)
                    sellcom15.Parameters.AddWithValue("@code_sh", code_sh)
                    sellcom15.Parameters.AddWithValue("@code_b", code_b)
                    sellcom15.Parameters.AddWithValue("@code_da", code_da)
                    sellcom15.Parameters.AddWithValue("@code_dy", code_dy)
                    ' Unlike in the moein_hasab copy, these two values are read by column name, so
                    ' they do not depend on column position.
                    sellcom15.Parameters.AddWithValue("@noe_vabaste", dtb.Rows(i).Item("noe_vabaste").ToString)
                    sellcom15.Parameters.AddWithValue("@code_boje", Trim(dtb.Rows(i).Item("code_boje").ToString))
                    sellcom15.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom15.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If


            ' tafsili_hasab2 adds a fifth level, code_t2, and otherwise follows the tafsili_hasab
            ' copy, including its sort order and name-based noe_vabaste and code_boje.
            dtb = objDbfunctions.FunQry("SELECT * from tafsili_hasab2   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom17 As New SqlCommand
                    sellcom17.Connection = ClsFunction.setcon()
                    ' The positions shift by one against tafsili_hasab because code_t2 sits at
                    ' item 5. Name, sharh, g_fahal, code_h, m_h and maheat_h come from items 6 to
                    ' 11.
                    sellcom17.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                    sellcom17.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom17.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom17.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item(2).ToString))
                    sellcom17.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(3).ToString))
                    sellcom17.Parameters.AddWithValue("@code_t", Val(dtb.Rows(i).Item(4).ToString))
                    sellcom17.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(i).Item(5).ToString))
                    sellcom17.Parameters.AddWithValue("@name_t2", Trim(dtb.Rows(i).Item(6).ToString))
                    sellcom17.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(7).ToString))
                    sellcom17.Parameters.AddWithValue("@g_fahal", dtb.Rows(i).Item(8))
                    sellcom17.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item(9).ToString))
                    sellcom17.Parameters.AddWithValue("@m_h", dtb.Rows(i).Item(10))
                    sellcom17.Parameters.AddWithValue("@maheat_h", Trim(dtb.Rows(i).Item(11).ToString))
                    sellcom17.Parameters.AddWithValue("@code_a", code_a)
                    sellcom17.Parameters.AddWithValue("@code_sh", code_sh)
                    sellcom17.Parameters.AddWithValue("@code_b", code_b)
                    sellcom17.Parameters.AddWithValue("@code_da", code_da)
                    sellcom17.Parameters.AddWithValue("@code_dy", code_dy)
                    sellcom17.Parameters.AddWithValue("@noe_vabaste", dtb.Rows(i).Item("noe_vabaste").ToString)
                    sellcom17.Parameters.AddWithValue("@code_boje", Trim(dtb.Rows(i).Item("code_boje").ToString))
                    sellcom17.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom17.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If


            ' moshakhasat_bank rows are read and written by column name. The level codes are
            ' passed as trimmed strings rather than through Val, while code_shobe, noe_hasab and
            ' format_chap_chek are converted with Val.
            dtb = objDbfunctions.FunQry("SELECT *  from moshakhasat_bank   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom19 As New SqlCommand
                    sellcom19.Connection = ClsFunction.setcon()
                    ' This INSERT lists no DateSabt, so these rows carry no date from set_data.
                    sellcom19.CommandText = "insert into moshakhasat_bank(  salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek,code_a,code_sh,code_b,code_da,code_dy)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_shobe, @shomare_hesab, @name_hesab, @noe_hasab, @format_chap_chek, @chek,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    sellcom19.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom19.Parameters.AddWithValue("@code_g", Trim(dtb.Rows(i).Item("code_g").ToString))
                    sellcom19.Parameters.AddWithValue("@code_k", Trim(dtb.Rows(i).Item("code_k").ToString))
                    sellcom19.Parameters.AddWithValue("@code_m", Trim(dtb.Rows(i).Item("code_m").ToString))
                    sellcom19.Parameters.AddWithValue("@code_t", Trim(dtb.Rows(i).Item("code_t").ToString))
                    sellcom19.Parameters.AddWithValue("@code_t2", Trim(dtb.Rows(i).Item("code_t2").ToString))
                    sellcom19.Parameters.AddWithValue("@code_shobe", Val(dtb.Rows(i).Item("code_shobe").ToString))
                    sellcom19.Parameters.AddWithValue("@shomare_hesab", Trim(dtb.Rows(i).Item("shomare_hesab").ToString))
                    sellcom19.Parameters.AddWithValue("@name_hesab", Trim(dtb.Rows(i).Item("name_hesab").ToString))
                    sellcom19.Parameters.AddWithValue("@noe_hasab", Val(dtb.Rows(i).Item("noe_hasab").ToString))
                    sellcom19.Parameters.AddWithValue("@format_chap_chek", Val(dtb.Rows(i).Item("format_chap_chek").ToString))
                    ' chek is passed as the raw cell, so a NULL stays NULL.
                    sellcom19.Parameters.AddWithValue("@chek", dtb.Rows(i).Item("chek"))
                    sellcom19.Parameters.AddWithValue("@code_a", code_a)
                    sellcom19.Parameters.AddWithValue("@code_sh", code_sh)
                    sellcom19.Parameters.AddWithValue("@code_b", code_b)
                    sellcom19.Parameters.AddWithValue("@code_da", code_da)
                    sellcom19.Parameters.AddWithValue("@code_dy", code_dy)
                    Try
                        sellcom19.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                Next
            End If


            ' markaz_hazene rows are copied with salmali as the trimmed text, like pish_farz, not
            ' as the Val number.
            dtb = objDbfunctions.FunQry("SELECT * from markaz_hazene   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom21 As New SqlCommand
                    sellcom21.Connection = ClsFunction.setcon()
                    sellcom21.CommandText = "insert into markaz_hazene(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    sellcom21.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    sellcom21.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom21.Parameters.AddWithValue("@name_m", Trim(dtb.Rows(i).Item(2).ToString))
                    sellcom21.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(3).ToString))
                    ' Val is applied to the cell object itself rather than to its ToString result,
                    ' unlike the code columns above.
                    sellcom21.Parameters.AddWithValue("@gofl", Val(dtb.Rows(i).Item(4)))
                    sellcom21.Parameters.AddWithValue("@code_a", code_a)
                    sellcom21.Parameters.AddWithValue("@code_sh", code_sh)
                    sellcom21.Parameters.AddWithValue("@code_b", code_b)
                    sellcom21.Parameters.AddWithValue("@code_da", code_da)
                    sellcom21.Parameters.AddWithValue("@code_dy", code_dy)
                    Try
                        sellcom21.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

            ' In sharh the organization's code_sh value is stored in code_sha, because code_sh
            ' holds the row's own code, read from source column 1. For the same reason the filter
            ' compares code_sha with the form's code_sh.
            dtb = objDbfunctions.FunQry("SELECT * from sharh   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sha='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom23 As New SqlCommand
                    sellcom23.Connection = ClsFunction.setcon()
                    ' The insert follows the same split: @code_sh takes the row's code through
                    ' Val, and @code_sha takes the form's code_sh.
                    sellcom23.CommandText = "insert into sharh(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                    sellcom23.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    sellcom23.Parameters.AddWithValue("@code_sh", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom23.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(2).ToString))
                    sellcom23.Parameters.AddWithValue("@code_a", code_a)
                    sellcom23.Parameters.AddWithValue("@code_sha", code_sh)
                    sellcom23.Parameters.AddWithValue("@code_b", code_b)
                    sellcom23.Parameters.AddWithValue("@code_da", code_da)
                    sellcom23.Parameters.AddWithValue("@code_dy", code_dy)
                    Try

                        sellcom23.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If

            ' The Try also covers the query, so a failing SELECT is swallowed as well as a failing
            ' insert, and the routine moves on to the next table.
            Try
                ' Copies only rows not yet present in the new salmali. Each row's key is
                ' code_g/code_k/code_m/code_t/code_groh, with each part CAST to char(10), which
                ' pads it with spaces to ten characters; source and target keys are built the same
                ' way and so compare equal. For example, code_g 5 and code_k 10 start the key as 5
                ' plus nine spaces, a slash, then 10 plus eight spaces. Under the default
                ' null-concatenation setting, a NULL in any part makes the key NULL, and a NULL
                ' target key makes NOT IN match nothing. Because of this filter, a second run adds
                ' no duplicates.
                dtb = objDbfunctions.FunQry("SELECT * from ertabat_groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) from ertabat_groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)

                If dtb.Rows.Count > 0 Then
                    For i = 0 To dtb.Rows.Count - 1

                        Dim sellcom25 As New SqlCommand
                        sellcom25.Connection = ClsFunction.setcon()
                        sellcom25.CommandText = " insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_groh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        sellcom25.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        sellcom25.Parameters.AddWithValue("@code_groh", Val(dtb.Rows(i).Item("code_groh").ToString))
                        sellcom25.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item("code_g").ToString))
                        sellcom25.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item("code_k").ToString))
                        sellcom25.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item("code_m").ToString))
                        sellcom25.Parameters.AddWithValue("@code_t", Val(dtb.Rows(i).Item("code_t").ToString))
                        sellcom25.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(i).Item("code_t2").ToString))
                        sellcom25.Parameters.AddWithValue("@ertabat", dtb.Rows(i).Item("ertabat"))
                        sellcom25.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item("code_h").ToString))
                        ' The insert files rows under set_data's organization codes, while the
                        ' SELECT filtered on the form's code_a to code_dy, so both sets must hold
                        ' the same key for the copy to stay with its organization.
                        sellcom25.Parameters.AddWithValue("@code_a", set_data.code_a)
                        sellcom25.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        sellcom25.Parameters.AddWithValue("@code_b", set_data.code_b)
                        sellcom25.Parameters.AddWithValue("@code_da", set_data.code_da)
                        sellcom25.Parameters.AddWithValue("@code_dy", set_data.code_dy)


                        Try

                            sellcom25.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    Next
                End If
            Catch ex As Exception

            End Try


            Try
                ' Same copy as for ertabat_groh_vabaste, with code_zirgroh as a sixth key part.
                ' Source rows with code_groh 8 are left out.
                dtb = objDbfunctions.FunQry("SELECT * from ertabat_zirgroh_vabaste   where   code_groh<>8 and   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) from ertabat_zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)

                If dtb.Rows.Count > 0 Then
                    For i = 0 To dtb.Rows.Count - 1

                        ' sellcom25 is declared again in several loop bodies. Each Dim is local to
                        ' its own For block, so the names do not clash.
                        Dim sellcom25 As New SqlCommand
                        sellcom25.Connection = ClsFunction.setcon()
                        sellcom25.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        sellcom25.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        sellcom25.Parameters.AddWithValue("@code_groh", Val(dtb.Rows(i).Item("code_groh").ToString))
                        sellcom25.Parameters.AddWithValue("@code_zirgroh", Val(dtb.Rows(i).Item("code_zirgroh").ToString))
                        sellcom25.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item("code_g").ToString))
                        sellcom25.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item("code_k").ToString))
                        sellcom25.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item("code_m").ToString))
                        sellcom25.Parameters.AddWithValue("@code_t", Val(dtb.Rows(i).Item("code_t").ToString))
                        sellcom25.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(i).Item("code_t2").ToString))
                        sellcom25.Parameters.AddWithValue("@ertabat", dtb.Rows(i).Item("ertabat"))
                        sellcom25.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item("code_h").ToString))
                        sellcom25.Parameters.AddWithValue("@code_a", set_data.code_a)
                        sellcom25.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        sellcom25.Parameters.AddWithValue("@code_b", set_data.code_b)
                        sellcom25.Parameters.AddWithValue("@code_da", set_data.code_da)
                        sellcom25.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' code_v joins the two codes as text before Val: code_groh 3 and
                        ' code_zirgroh 12 give "312" and then 312. Other pairs can give the same
                        ' value; 31 and 2 also give 312.
                        sellcom25.Parameters.AddWithValue("@code_v", Val(dtb.Rows(i).Item("code_groh").ToString & dtb.Rows(i).Item("code_zirgroh").ToString))


                        Try

                            sellcom25.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    Next
                End If
            Catch ex As Exception

            End Try

            Try
                ' Copies ertabat_markaz_hazeine rows, skipping any whose
                ' code_g/code_k/code_m/code_t/code_mh key already exists in the new salmali. The
                ' key is padded and compared the same way as in the link copies above.
                dtb = objDbfunctions.FunQry("SELECT * from ertabat_markaz_hazeine   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) ) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) ) from ertabat_markaz_hazeine where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)

                If dtb.Rows.Count > 0 Then
                    For i = 0 To dtb.Rows.Count - 1

                        Dim sellcom25 As New SqlCommand
                        sellcom25.Connection = ClsFunction.setcon()
                        sellcom25.CommandText = "insert into ertabat_markaz_hazeine (salmali,code_g,code_k,code_m,code_t,code_mh,ertabat,code_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_mh,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        sellcom25.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        ' Positions are mapped out of order: items 2 to 5 fill code_g to code_t,
                        ' and item 1 fills code_mh. Item 6 gives ertabat and item 7 code_h.
                        sellcom25.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(2).ToString))
                        sellcom25.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item(3).ToString))
                        sellcom25.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(4).ToString))
                        sellcom25.Parameters.AddWithValue("@code_t", Val(dtb.Rows(i).Item(5).ToString))
                        sellcom25.Parameters.AddWithValue("@code_mh", Val(dtb.Rows(i).Item(1).ToString))
                        sellcom25.Parameters.AddWithValue("@ertabat", Val(dtb.Rows(i).Item(6)))
                        sellcom25.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item(7)))
                        ' Here the form's organization codes are used both in the filter and in
                        ' the insert, unlike the two link copies above, which insert under
                        ' set_data's codes.
                        sellcom25.Parameters.AddWithValue("@code_a", code_a)
                        sellcom25.Parameters.AddWithValue("@code_sh", code_sh)
                        sellcom25.Parameters.AddWithValue("@code_b", code_b)
                        sellcom25.Parameters.AddWithValue("@code_da", code_da)
                        sellcom25.Parameters.AddWithValue("@code_dy", code_dy)


                        Try

                            sellcom25.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    Next
                End If

            Catch ex As Exception

            End Try

        End If
        ' With no source salmali the routine ends here, so the dasta_chek, moror_dasta_chek, group
        ' and budget copies below run only when one was found. Because of top(1), the count is
        ' never above 1.
        If dtab.Rows.Count = 0 Then Exit Sub
        ' Reads test_moror_dastachek with an explicit column list and writes the rows into
        ' dasta_chek. Positions 1 to 11 follow that list, and code_t2 is read by name.
        dtb = objDbfunctions.FunQry("SELECT salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad, code_t2 from test_moror_dastachek      where  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

        If dtb.Rows.Count > 0 Then
            For i = 0 To dtb.Rows.Count - 1
                Dim sellcom26 As New SqlCommand
                sellcom26.Connection = ClsFunction.setcon()
                sellcom26.CommandText = "insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad,code_a,code_sh,code_b,code_da,code_dy,code_t2)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_h,@name_h,@code_dasta,@name_dasta,@sh_sh,@sh_pa,@tadad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2)"
                sellcom26.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                sellcom26.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(1).ToString))
                sellcom26.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item(2).ToString))
                sellcom26.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(3).ToString))
                sellcom26.Parameters.AddWithValue("@code_t", Val(dtb.Rows(i).Item(4).ToString))
                sellcom26.Parameters.AddWithValue("@code_h", Trim(dtb.Rows(i).Item(5).ToString))
                sellcom26.Parameters.AddWithValue("@name_h", Trim(dtb.Rows(i).Item(6).ToString))
                ' code_dasta and code_h carry over unchanged, and the moror_dasta_chek filter
                ' below matches on both in the new salmali.
                sellcom26.Parameters.AddWithValue("@code_dasta", Val(dtb.Rows(i).Item(7).ToString))
                sellcom26.Parameters.AddWithValue("@name_dasta", Trim(dtb.Rows(i).Item(8).ToString))
                ' A NULL or blank sh_sh or sh_pa is passed as NULL. CDec, unlike Val, throws on
                ' other text that is not a number. The conversion runs outside the Try, so such a
                ' value ends the routine at this row, and the later cheque and group copies do not
                ' run.
                sellcom26.Parameters.AddWithValue("@sh_sh", NumOrNull(dtb.Rows(i).Item(9), True))
                sellcom26.Parameters.AddWithValue("@sh_pa", NumOrNull(dtb.Rows(i).Item(10), True))
                ' tadad goes through Val, so unlike sh_sh and sh_pa, a blank or NULL value is
                ' stored as 0 rather than NULL.
                sellcom26.Parameters.AddWithValue("@tadad", Val(dtb.Rows(i).Item(11).ToString))
                sellcom26.Parameters.AddWithValue("@code_a", code_a)
                sellcom26.Parameters.AddWithValue("@code_sh", code_sh)
                sellcom26.Parameters.AddWithValue("@code_b", code_b)
                sellcom26.Parameters.AddWithValue("@code_da", code_da)
                sellcom26.Parameters.AddWithValue("@code_dy", code_dy)
                sellcom26.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(i).Item("code_t2").ToString))
                Try
                    ' A rejected dasta_chek row is skipped. Its code_dasta and code_h are then
                    ' missing from the new salmali, which can keep the matching moror_dasta_chek
                    ' rows from being copied.
                    sellcom26.ExecuteNonQuery()
                Catch ex As Exception

                End Try

            Next
        End If
        ' Copies moror_dasta_chek rows of the source salmali only when their code_d appears among
        ' the new salmali's dasta_chek code_dasta values and their code_hb among its code_h
        ' values. The two IN tests are independent, so a row passes when each code occurs on some
        ' copied dasta_chek row, not necessarily the same one. The filter depends on dasta_chek
        ' having just been filled above.
        dtb = objDbfunctions.FunQry("SELECT * from moror_dasta_chek   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_d in (SELECT code_dasta  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  and code_hb in (SELECT code_h  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') ", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            For i = 0 To dtb.Rows.Count - 1
                Dim sellcom28 As New SqlCommand
                sellcom28.Connection = ClsFunction.setcon()
                sellcom28.CommandText = "insert into moror_dasta_chek(salmali,code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_d,name_d,mablag,date_ch,vazeat,code_dar,name_dar,code_g_dar,code_k_dar,code_m_dar,code_t_dar,sh_chek,r,code_a,code_sh,code_b,code_da,code_dy,code_t2b,code_t2_dar)values(@salmali,@code_hb,@name_hb,@code_gb,@code_kb,@code_mb,@code_tb,@code_d,@name_d,@mablag,@date_ch,@vazeat,@code_dar,@name_dar,@code_g_dar,@code_k_dar,@code_m_dar,@code_t_dar,@sh_chek,@r,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2b,@code_t2_dar)"
                sellcom28.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                sellcom28.Parameters.AddWithValue("@code_hb", Trim(dtb.Rows(i).Item(1).ToString))
                sellcom28.Parameters.AddWithValue("@name_hb", Trim(dtb.Rows(i).Item(2).ToString))
                sellcom28.Parameters.AddWithValue("@code_gb", Val(dtb.Rows(i).Item(3).ToString))
                sellcom28.Parameters.AddWithValue("@code_kb", Val(dtb.Rows(i).Item(4).ToString))
                sellcom28.Parameters.AddWithValue("@code_mb", Val(dtb.Rows(i).Item(5).ToString))
                sellcom28.Parameters.AddWithValue("@code_tb", Val(dtb.Rows(i).Item(6).ToString))
                sellcom28.Parameters.AddWithValue("@code_d", Val(dtb.Rows(i).Item(7).ToString))
                sellcom28.Parameters.AddWithValue("@name_d", Trim(dtb.Rows(i).Item(8).ToString))
                ' mablag and sh_chek pass as raw cells and keep NULLs. The other numbers go
                ' through Val, and code and name texts go through Trim.
                sellcom28.Parameters.AddWithValue("@mablag", dtb.Rows(i).Item(9))
                ' date_ch is copied as trimmed text, with no date parsing, so the stored form of
                ' the value carries over as it is.
                sellcom28.Parameters.AddWithValue("@date_ch", Trim(dtb.Rows(i).Item(10).ToString))
                sellcom28.Parameters.AddWithValue("@vazeat", Val(dtb.Rows(i).Item(11).ToString))
                sellcom28.Parameters.AddWithValue("@code_dar", Trim(dtb.Rows(i).Item(12).ToString))
                sellcom28.Parameters.AddWithValue("@name_dar", Trim(dtb.Rows(i).Item(13).ToString))
                sellcom28.Parameters.AddWithValue("@code_g_dar", Val(dtb.Rows(i).Item(14).ToString))
                sellcom28.Parameters.AddWithValue("@code_k_dar", Val(dtb.Rows(i).Item(15).ToString))
                sellcom28.Parameters.AddWithValue("@code_m_dar", Val(dtb.Rows(i).Item(16).ToString))
                sellcom28.Parameters.AddWithValue("@code_t_dar", Val(dtb.Rows(i).Item(17).ToString))
                sellcom28.Parameters.AddWithValue("@sh_chek", dtb.Rows(i).Item(18))
                sellcom28.Parameters.AddWithValue("@r", Val(dtb.Rows(i).Item(19).ToString))
                sellcom28.Parameters.AddWithValue("@code_a", code_a)
                sellcom28.Parameters.AddWithValue("@code_sh", code_sh)
                sellcom28.Parameters.AddWithValue("@code_b", code_b)
                sellcom28.Parameters.AddWithValue("@code_da", code_da)
                sellcom28.Parameters.AddWithValue("@code_dy", code_dy)
                ' code_t2b and code_t2_dar are read by name, while the other values are read by
                ' position, from 1 to 19.
                sellcom28.Parameters.AddWithValue("@code_t2b", Val(dtb.Rows(i).Item("code_t2b").ToString))
                sellcom28.Parameters.AddWithValue("@code_t2_dar", Val(dtb.Rows(i).Item("code_t2_dar").ToString))
                Try
                    sellcom28.ExecuteNonQuery()
                Catch ex As Exception

                End Try

            Next
        End If

        Try
            ' groh_vabaste rows are copied only when their code_m is not already present in the
            ' new salmali. Both the filter and the insert use set_data's codes. A NULL code_m
            ' among the target rows makes NOT IN match nothing, so nothing is copied.
            dtb = objDbfunctions.FunQry("SELECT * from groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_m not in ( select code_m from groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom30 As New SqlCommand
                    sellcom30.Connection = ClsFunction.setcon()
                    sellcom30.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    sellcom30.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom30.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom30.Parameters.AddWithValue("@name_m", Trim(dtb.Rows(i).Item(2).ToString))
                    sellcom30.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(3).ToString))
                    ' Val on the raw gofl cell, as in the markaz_hazene copy.
                    sellcom30.Parameters.AddWithValue("@gofl", Val(dtb.Rows(i).Item(4)))
                    sellcom30.Parameters.AddWithValue("@code_a", set_data.code_a)
                    sellcom30.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    sellcom30.Parameters.AddWithValue("@code_b", set_data.code_b)
                    sellcom30.Parameters.AddWithValue("@code_da", set_data.code_da)
                    sellcom30.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    sellcom30.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom30.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
        Catch ex As Exception

        End Try

        Try
            ' zirgroh_vabaste rows are keyed by code_groh/code_m, each padded by CAST to char(10)
            ' as in the link copies. Rows with code_groh 8 are excluded, as in
            ' ertabat_zirgroh_vabaste.
            dtb = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where   code_groh<>8 and   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) not in ( select (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) from zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom32 As New SqlCommand
                    sellcom32.Connection = ClsFunction.setcon()
                    sellcom32.CommandText = "insert into zirgroh_vabaste (salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"
                    sellcom32.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom32.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom32.Parameters.AddWithValue("@name_m", Trim(dtb.Rows(i).Item(2).ToString))
                    sellcom32.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item(3).ToString))
                    sellcom32.Parameters.AddWithValue("@gofl", Val(dtb.Rows(i).Item(4)))
                    sellcom32.Parameters.AddWithValue("@code_a", set_data.code_a)
                    sellcom32.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    sellcom32.Parameters.AddWithValue("@code_b", set_data.code_b)
                    sellcom32.Parameters.AddWithValue("@code_da", set_data.code_da)
                    sellcom32.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' code_groh is passed as trimmed text, not through Val, and is read by name
                    ' while the other values are read by position.
                    sellcom32.Parameters.AddWithValue("@code_groh", Trim(dtb.Rows(i).Item("code_groh").ToString))
                    sellcom32.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom32.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
        Catch ex As Exception

        End Try

        Try
            ' Budget_Omrani_Vahed, like sharh, stores the organization's code_sh in code_sha and
            ' the row's own code in code_sh. Both of those values are read by name.
            dtb = objDbfunctions.FunQry("SELECT * from Budget_Omrani_Vahed  where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sha='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom32_1_1 As New SqlCommand
                    sellcom32_1_1.Connection = ClsFunction.setcon()
                    ' No existence check is made here, so a repeated run adds the rows again
                    ' unless the table rejects them, and each rejection is swallowed.
                    sellcom32_1_1.CommandText = "insert into Budget_Omrani_Vahed(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy,@DateSabt)"
                    sellcom32_1_1.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom32_1_1.Parameters.AddWithValue("@code_sh", Trim(dtb.Rows(i).Item("code_sh").ToString))
                    sellcom32_1_1.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item("sharh").ToString))
                    sellcom32_1_1.Parameters.AddWithValue("@code_a", set_data.code_a)
                    sellcom32_1_1.Parameters.AddWithValue("@code_sha", set_data.code_sh)
                    sellcom32_1_1.Parameters.AddWithValue("@code_b", set_data.code_b)
                    sellcom32_1_1.Parameters.AddWithValue("@code_da", set_data.code_da)
                    sellcom32_1_1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    sellcom32_1_1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom32_1_1.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
        Catch ex As Exception

        End Try

        Try
            ' Same copy for Budget_Omrani_Amaliat, with the same code_sha and code_sh split and no
            ' existence check.
            dtb = objDbfunctions.FunQry("SELECT * from Budget_Omrani_Amaliat  where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sha='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom32_2_2 As New SqlCommand
                    sellcom32_2_2.Connection = ClsFunction.setcon()
                    sellcom32_2_2.CommandText = "insert into Budget_Omrani_Amaliat(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy,DateSabt)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy,@DateSabt)"
                    sellcom32_2_2.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom32_2_2.Parameters.AddWithValue("@code_sh", Trim(dtb.Rows(i).Item("code_sh").ToString))
                    sellcom32_2_2.Parameters.AddWithValue("@sharh", Trim(dtb.Rows(i).Item("sharh").ToString))
                    sellcom32_2_2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    sellcom32_2_2.Parameters.AddWithValue("@code_sha", set_data.code_sh)
                    sellcom32_2_2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    sellcom32_2_2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    sellcom32_2_2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    sellcom32_2_2.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom32_2_2.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
        Catch ex As Exception

        End Try


        Try
            ' budje_pishnahadi_daramad rows are copied with all five level codes through Val and
            ' the organization codes from set_data.
            dtb = objDbfunctions.FunQry("SELECT *  from budje_pishnahadi_daramad where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dtb.Rows.Count > 0 Then
                For i = 0 To dtb.Rows.Count - 1
                    Dim sellcom32_jari_1 As New SqlCommand
                    sellcom32_jari_1.Connection = ClsFunction.setcon()
                    sellcom32_jari_1.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                    ' Text is already the SqlCommand default, so this line does not change how the
                    ' command runs.
                    sellcom32_jari_1.CommandType = CommandType.Text
                    sellcom32_jari_1.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    sellcom32_jari_1.Parameters.AddWithValue("@code_g", Val(dtb.Rows(i).Item(1).ToString))
                    sellcom32_jari_1.Parameters.AddWithValue("@code_k", Val(dtb.Rows(i).Item(2).ToString))
                    sellcom32_jari_1.Parameters.AddWithValue("@code_m", Val(dtb.Rows(i).Item(3).ToString))
                    sellcom32_jari_1.Parameters.AddWithValue("@code_t", Val(dtb.Rows(i).Item(4).ToString))
                    sellcom32_jari_1.Parameters.AddWithValue("@code_t2", Val(dtb.Rows(i).Item(5).ToString))
                    sellcom32_jari_1.Parameters.AddWithValue("@code_a", set_data.code_a)
                    sellcom32_jari_1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    sellcom32_jari_1.Parameters.AddWithValue("@code_b", set_data.code_b)
                    sellcom32_jari_1.Parameters.AddWithValue("@code_da", set_data.code_da)
                    sellcom32_jari_1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' All four amount columns of the new row take the source row's sahm_jari_m: a
                    ' source value of 250 is written as 250 into sahm_jari, sahm_jari_m,
                    ' sahm_jarie_motamem_p and sahm_jarie_motamem. Trim and then Val turn a blank
                    ' or NULL into 0.
                    sellcom32_jari_1.Parameters.AddWithValue("@sahm_jari", Val(Trim(dtb.Rows(i).Item("sahm_jari_m").ToString)))
                    sellcom32_jari_1.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(dtb.Rows(i).Item("sahm_jari_m").ToString)))
                    sellcom32_jari_1.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(dtb.Rows(i).Item("sahm_jari_m").ToString)))
                    sellcom32_jari_1.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(dtb.Rows(i).Item("sahm_jari_m").ToString)))
                    sellcom32_jari_1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    Try
                        sellcom32_jari_1.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
