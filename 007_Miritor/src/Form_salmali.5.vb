' Copies a set of rows into the salmali typed in TextBoxX1, taking them from the sal_mali row
' whose name is chosen in ComboBox1. sabt_kDeh first writes eight fixed pish_farz rows and every
' goroh_hasab_a row. It then looks up the source code and, table by table, reads that code's rows
' and re-inserts them with salmali replaced and code_a, code_sh, code_b, code_da and code_dy
' restamped. Reads go through objDbfunctions.FunQry, and each write is a new SqlCommand on a
' ClsFunction.setcon() connection; the form's code fields and set_data supply the key values.
' dasta_chek is copied before moror_dasta_chek, whose source query filters on the dasta_chek rows
' just copied.
Imports System.Data.SqlClient

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No command here is given a transaction, so each insert stands alone and rows written before
    ''' a failure stay written. Most inserts sit in an empty Try, so a rejected row is dropped
    ''' silently and its loop goes on. The pish_farz inserts for r=3 to r=8 are not wrapped, and
    ''' neither is the reading of source values in the sections without an outer Try. An exception
    ''' from any of those leaves the method, and nothing after it runs.
    ''' </summary>
    Private Sub sabt_kDeh()
        ' Only ComboBox1 guards entry: an empty or all-space choice returns before anything is
        ' written. TextBoxX1 gives the target salmali everywhere below. It is bound as trimmed
        ' text in some inserts and as Val of the text in others, where empty text becomes 0.
        If Trim(ComboBox1.Text) = "" Then
            Exit Sub
        End If

        ' Holds the goroh_hasab_a rows. Unlike every later source, that table is read with no
        ' salmali or code filter, so all of its rows are copied on each run.
        Dim dtabgorohhasab As DataTable
        ' One loop index shared by every For loop below. Each loop starts it again at 0, so no
        ' loop depends on the value another loop left behind.
        Dim i As Integer

        ''*************ertabat pish farz

        Dim cmd71 As New SqlClient.SqlCommand
        ' Every command in this method takes its connection from ClsFunction.setcon(), and Open is
        ' never called. ExecuteNonQuery therefore relies on setcon handing back a connection that
        ' is already open.
        cmd71.Connection = ClsFunction.setcon()
        ' The eight pish_farz inserts share this column list and differ only in r, code_h, name_h,
        ' code_g, code_k and code_m. The hard-coded code_h text lines up with code_g, then code_k
        ' as two digits, then code_m as three. For example, 5, 10, 10 gives 510010 and 8, 15, 1
        ' gives 815001.
        cmd71.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        ' Here salmali is bound as trimmed text, so AddWithValue sends a string. Many later
        ' sections bind Val(TextBoxX1.Text) instead, which is a Double, so the same target reaches
        ' the server in two parameter types.
        cmd71.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        ' The r=2 row is written before the r=1 row. Both use code_h 510010 and differ only in r
        ' and name_h.
        cmd71.Parameters.AddWithValue("@r", 2)
        cmd71.Parameters.AddWithValue("@code_h", "510010")
        cmd71.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")
        cmd71.Parameters.AddWithValue("@code_g", 5)
        cmd71.Parameters.AddWithValue("@code_k", 10)
        cmd71.Parameters.AddWithValue("@code_m", 10)
        cmd71.Parameters.AddWithValue("@code_t", 0)
        ' These five form fields are bound unchanged into every pish_farz row. Later sections bind
        ' either these fields or set_data's members of the same names, section by section.
        cmd71.Parameters.AddWithValue("@code_a", code_a)
        cmd71.Parameters.AddWithValue("@code_sh", code_sh)
        cmd71.Parameters.AddWithValue("@code_b", code_b)
        cmd71.Parameters.AddWithValue("@code_da", code_da)
        cmd71.Parameters.AddWithValue("@code_dy", code_dy)

        ' A failure of this insert, such as a row the table refuses because it already holds it,
        ' is swallowed. A second run of the method therefore does not stop at this point.
        Try
            cmd71.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Second fixed row, under the same code_h as the first. It is guarded the same way, so its
        ' failure is ignored too.
        Dim cmd711 As New SqlClient.SqlCommand
        cmd711.Connection = ClsFunction.setcon()
        cmd711.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        cmd711.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        ' r=1 for the 510010 pair. Only r and name_h tell this row apart from the one written just
        ' before it.
        cmd711.Parameters.AddWithValue("@r", 1)
        cmd711.Parameters.AddWithValue("@code_h", "510010")
        cmd711.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")
        cmd711.Parameters.AddWithValue("@code_g", 5)
        cmd711.Parameters.AddWithValue("@code_k", 10)
        cmd711.Parameters.AddWithValue("@code_m", 10)
        cmd711.Parameters.AddWithValue("@code_t", 0)
        cmd711.Parameters.AddWithValue("@code_a", code_a)
        cmd711.Parameters.AddWithValue("@code_sh", code_sh)
        cmd711.Parameters.AddWithValue("@code_b", code_b)
        cmd711.Parameters.AddWithValue("@code_da", code_da)
        cmd711.Parameters.AddWithValue("@code_dy", code_dy)

        Try
            cmd711.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        ' From r=3 on, the pish_farz inserts have no Try around ExecuteNonQuery. If one of them
        ' fails, for example because the table rejects a row that already exists, the exception
        ' leaves sabt_kDeh and none of the later copying runs.
        Dim cmd7111 As New SqlClient.SqlCommand
        cmd7111.Connection = ClsFunction.setcon()
        cmd7111.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        cmd7111.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))

        cmd7111.Parameters.AddWithValue("@r", 3)

        ' 815001 and 816001 form a pair on code_m 1, one under code_k 15 and one under code_k 16.
        ' 815002/816002 and 815003/816003 repeat the pattern for code_m 2 and 3.
        cmd7111.Parameters.AddWithValue("@code_h", "815001")
        cmd7111.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
        cmd7111.Parameters.AddWithValue("@code_g", 8)
        cmd7111.Parameters.AddWithValue("@code_k", 15)
        cmd7111.Parameters.AddWithValue("@code_m", 1)
        cmd7111.Parameters.AddWithValue("@code_t", 0)
        cmd7111.Parameters.AddWithValue("@code_a", code_a)
        cmd7111.Parameters.AddWithValue("@code_sh", code_sh)
        cmd7111.Parameters.AddWithValue("@code_b", code_b)
        cmd7111.Parameters.AddWithValue("@code_da", code_da)
        cmd7111.Parameters.AddWithValue("@code_dy", code_dy)

        ' Unguarded: an exception here aborts the remaining pish_farz rows and every table copy
        ' below.
        cmd7111.ExecuteNonQuery()


        Dim cmd71s1 As New SqlClient.SqlCommand
        cmd71s1.Connection = ClsFunction.setcon()
        cmd71s1.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        cmd71s1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        cmd71s1.Parameters.AddWithValue("@r", 4)
        ' 816001 follows the same digit layout as its partner: code_g 8, code_k 16, code_m 1 gives
        ' 8, 16, 001.
        cmd71s1.Parameters.AddWithValue("@code_h", "816001")
        cmd71s1.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
        cmd71s1.Parameters.AddWithValue("@code_g", 8)
        cmd71s1.Parameters.AddWithValue("@code_k", 16)
        cmd71s1.Parameters.AddWithValue("@code_m", 1)
        cmd71s1.Parameters.AddWithValue("@code_t", 0)
        cmd71s1.Parameters.AddWithValue("@code_a", code_a)
        cmd71s1.Parameters.AddWithValue("@code_sh", code_sh)
        cmd71s1.Parameters.AddWithValue("@code_b", code_b)
        cmd71s1.Parameters.AddWithValue("@code_da", code_da)
        cmd71s1.Parameters.AddWithValue("@code_dy", code_dy)

        ' Unguarded like r=3; a failure stops the whole method here.
        cmd71s1.ExecuteNonQuery()


        Dim cmd71s2 As New SqlClient.SqlCommand
        cmd71s2.Connection = ClsFunction.setcon()
        cmd71s2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        cmd71s2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        cmd71s2.Parameters.AddWithValue("@r", 5)
        ' r=5 and r=6 are the code_m 2 pair, 815002 under code_k 15 and 816002 under code_k 16.
        cmd71s2.Parameters.AddWithValue("@code_h", "815002")
        cmd71s2.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
        cmd71s2.Parameters.AddWithValue("@code_g", 8)
        cmd71s2.Parameters.AddWithValue("@code_k", 15)
        cmd71s2.Parameters.AddWithValue("@code_m", 2)
        cmd71s2.Parameters.AddWithValue("@code_t", 0)
        cmd71s2.Parameters.AddWithValue("@code_a", code_a)
        cmd71s2.Parameters.AddWithValue("@code_sh", code_sh)
        cmd71s2.Parameters.AddWithValue("@code_b", code_b)
        cmd71s2.Parameters.AddWithValue("@code_da", code_da)
        cmd71s2.Parameters.AddWithValue("@code_dy", code_dy)

        ' Unguarded; a failure here also stops everything after it.
        cmd71s2.ExecuteNonQuery()


        Dim cmd71s21 As New SqlClient.SqlCommand
        cmd71s21.Connection = ClsFunction.setcon()
        cmd71s21.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        cmd71s21.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        cmd71s21.Parameters.AddWithValue("@r", 6)
        cmd71s21.Parameters.AddWithValue("@code_h", "816002")
        cmd71s21.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
        cmd71s21.Parameters.AddWithValue("@code_g", 8)
        cmd71s21.Parameters.AddWithValue("@code_k", 16)
        cmd71s21.Parameters.AddWithValue("@code_m", 2)
        cmd71s21.Parameters.AddWithValue("@code_t", 0)
        cmd71s21.Parameters.AddWithValue("@code_a", code_a)
        cmd71s21.Parameters.AddWithValue("@code_sh", code_sh)
        cmd71s21.Parameters.AddWithValue("@code_b", code_b)
        cmd71s21.Parameters.AddWithValue("@code_da", code_da)
        cmd71s21.Parameters.AddWithValue("@code_dy", code_dy)

        cmd71s21.ExecuteNonQuery()


        Dim cmd71s22 As New SqlClient.SqlCommand
        cmd71s22.Connection = ClsFunction.setcon()
        cmd71s22.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        cmd71s22.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        cmd71s22.Parameters.AddWithValue("@r", 7)
        ' r=7 and r=8 are the code_m 3 pair, 815003 and 816003.
        cmd71s22.Parameters.AddWithValue("@code_h", "815003")
        cmd71s22.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
        cmd71s22.Parameters.AddWithValue("@code_g", 8)
        cmd71s22.Parameters.AddWithValue("@code_k", 15)
        cmd71s22.Parameters.AddWithValue("@code_m", 3)
        cmd71s22.Parameters.AddWithValue("@code_t", 0)
        cmd71s22.Parameters.AddWithValue("@code_a", code_a)
        cmd71s22.Parameters.AddWithValue("@code_sh", code_sh)
        cmd71s22.Parameters.AddWithValue("@code_b", code_b)
        cmd71s22.Parameters.AddWithValue("@code_da", code_da)
        cmd71s22.Parameters.AddWithValue("@code_dy", code_dy)

        cmd71s22.ExecuteNonQuery()

        Dim cmd71s221 As New SqlClient.SqlCommand
        cmd71s221.Connection = ClsFunction.setcon()
        cmd71s221.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values" & _
                        "(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

        cmd71s221.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
        cmd71s221.Parameters.AddWithValue("@r", 8)
        cmd71s221.Parameters.AddWithValue("@code_h", "816003")
        cmd71s221.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
        cmd71s221.Parameters.AddWithValue("@code_g", 8)
        cmd71s221.Parameters.AddWithValue("@code_k", 16)
        cmd71s221.Parameters.AddWithValue("@code_m", 3)
        cmd71s221.Parameters.AddWithValue("@code_t", 0)
        cmd71s221.Parameters.AddWithValue("@code_a", code_a)
        cmd71s221.Parameters.AddWithValue("@code_sh", code_sh)
        cmd71s221.Parameters.AddWithValue("@code_b", code_b)
        cmd71s221.Parameters.AddWithValue("@code_da", code_da)
        cmd71s221.Parameters.AddWithValue("@code_dy", code_dy)

        ' Last fixed row. After it, pish_farz holds r values 1 to 8 for the target salmali: 1 and
        ' 2 under 510010, then 3 to 8 alternating between the 815 and 816 codes for code_m 1, 2
        ' and 3.
        cmd71s221.ExecuteNonQuery()
        ''''''''''''''''''''''''goroh_hasab_a''''''''''''''''''''''''''''''''

        dtabgorohhasab = objDbfunctions.FunQry("SELECT *  from goroh_hasab_a     ", ClsFunction.DataType.DataTable)

        ' An empty source table just skips the copy. Each goroh_hasab_a row becomes one
        ' goroh_hasab row under the target salmali, stamped with the current code_a to code_dy
        ' whatever values the source row carried.
        If dtabgorohhasab.Rows.Count > 0 Then

            ' The Rows.Count > 0 test only skips setup. A For from 0 to -1 would run zero times
            ' anyway, which is also true of every guarded loop below.
            For i = 0 To dtabgorohhasab.Rows.Count - 1
                Dim cmd4 As New SqlClient.SqlCommand
                cmd4.Connection = ClsFunction.setcon()
                cmd4.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                ' Val takes the leading number of the text, so "1403" and " 1403 " both give 1403,
                ' "1403x" gives 1403 and an empty box gives 0.
                cmd4.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                ' Source columns are read by position, skipping column 0. Items 1 to 4 of
                ' goroh_hasab_a must stay code_g, name_g, sharh and noe_h in that order, or every
                ' copied value shifts.
                cmd4.Parameters.AddWithValue("@code_g", Val(dtabgorohhasab.Rows(i).Item(1).ToString))
                cmd4.Parameters.AddWithValue("@name_g", Trim(dtabgorohhasab.Rows(i).Item(2).ToString))
                cmd4.Parameters.AddWithValue("@sharh", Trim(dtabgorohhasab.Rows(i).Item(3).ToString))
                cmd4.Parameters.AddWithValue("@noe_h", Trim(dtabgorohhasab.Rows(i).Item(4).ToString))
                cmd4.Parameters.AddWithValue("@code_h", Trim(dtabgorohhasab.Rows(i).Item(5).ToString))
                cmd4.Parameters.AddWithValue("@code_a", code_a)
                cmd4.Parameters.AddWithValue("@code_sh", code_sh)
                cmd4.Parameters.AddWithValue("@code_b", code_b)
                cmd4.Parameters.AddWithValue("@code_da", code_da)
                cmd4.Parameters.AddWithValue("@code_dy", code_dy)

                Try
                    ' Each row is inserted on its own. A failed row is dropped without notice and
                    ' the loop goes on with the next row.
                    cmd4.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        End If

        ''''''''''''''''''''''''''''kol_hasab '''''''''''''''''''''''''''''''''''''''''
        Me.dtab = objDbfunctions.FunQry("SELECT code from sal_mali   where name  =N'" & Replace(Trim(ComboBox1.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        ' Looks up the source: the sal_mali code whose name equals ComboBox1's text under the same
        ' five codes, with single quotes doubled so ab'c is searched as ab''c inside the N''
        ' literal. The copies in this block run only when exactly one row matches. With two or
        ' more matches the block is skipped, yet the sections after its End If still run and use
        ' the first row's code.
        If dtab.Rows.Count = 1 Then
            ' Val of the source code is placed inside a quoted literal, so a code of 1402 becomes
            ' salmali='1402'. Every later source query filters on the source salmali the same way.
            Dim dtabKolhasab As DataTable = objDbfunctions.FunQry("SELECT * from kol_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' Positions 1 to 6 of kol_hasab are read as code_g, code_k, name_k, mahiat_h, code_h
            ' and sharh. On the copy only salmali and the five codes change.
            If dtabKolhasab.Rows.Count > 0 Then

                For i = 0 To dtabKolhasab.Rows.Count - 1
                    Dim cmdKolHasab As New SqlClient.SqlCommand
                    cmdKolHasab.Connection = ClsFunction.setcon()
                    cmdKolHasab.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    ' The Double from Val goes to salmali here. markaz_hazene, sharh,
                    ' ertabat_groh_vabaste and ertabat_zirgroh_vabaste below bind
                    ' Trim(TextBoxX1.Text) as text instead.
                    cmdKolHasab.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdKolHasab.Parameters.AddWithValue("@code_g", Val(dtabKolhasab.Rows(i).Item(1).ToString))
                    cmdKolHasab.Parameters.AddWithValue("@code_k", Val(dtabKolhasab.Rows(i).Item(2).ToString))
                    cmdKolHasab.Parameters.AddWithValue("@name_k", Trim(dtabKolhasab.Rows(i).Item(3).ToString))
                    cmdKolHasab.Parameters.AddWithValue("@mahiat_h", Trim(dtabKolhasab.Rows(i).Item(4).ToString))
                    cmdKolHasab.Parameters.AddWithValue("@code_h", Trim(dtabKolhasab.Rows(i).Item(5).ToString))
                    cmdKolHasab.Parameters.AddWithValue("@sharh", Trim(dtabKolhasab.Rows(i).Item(6).ToString))
                    cmdKolHasab.Parameters.AddWithValue("@code_a", code_a)
                    cmdKolHasab.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdKolHasab.Parameters.AddWithValue("@code_b", code_b)
                    cmdKolHasab.Parameters.AddWithValue("@code_da", code_da)
                    cmdKolHasab.Parameters.AddWithValue("@code_dy", code_dy)
                    Try
                        ' Only ExecuteNonQuery is guarded in this loop. The reads that build the
                        ' parameters are outside any Try, because this section has no outer Try.
                        cmdKolHasab.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next

            End If

            ''''''''''''''''''''''''''moein_hasab '''''''''''''''''''''''''''''''''''''''''
            Dim dtabmoeinhasb As DataTable = objDbfunctions.FunQry("SELECT * from moein_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' moein_hasab mixes access styles. Items 1 to 8 are read by position, and noe_vabaste
            ' and code_boje are read at positions 14 and 15, so the source table's layout must
            ' keep all of those slots.
            If dtabmoeinhasb.Rows.Count > 0 Then
                For i = 0 To dtabmoeinhasb.Rows.Count - 1
                    Dim cmdMoeinHasab As New SqlClient.SqlCommand
                    cmdMoeinHasab.Connection = ClsFunction.setcon()
                    cmdMoeinHasab.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmdMoeinHasab.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdMoeinHasab.Parameters.AddWithValue("@code_g", Val(dtabmoeinhasb.Rows(i).Item(1).ToString))
                    cmdMoeinHasab.Parameters.AddWithValue("@code_k", Val(dtabmoeinhasb.Rows(i).Item(2).ToString))
                    cmdMoeinHasab.Parameters.AddWithValue("@code_m", Val(dtabmoeinhasb.Rows(i).Item(3).ToString))
                    cmdMoeinHasab.Parameters.AddWithValue("@name_m", Trim(dtabmoeinhasb.Rows(i).Item(4).ToString))
                    cmdMoeinHasab.Parameters.AddWithValue("@maheat_h", Trim(dtabmoeinhasb.Rows(i).Item(5).ToString))
                    ' g_fahal is passed as the raw cell object, so its source type carries over
                    ' and DBNull.Value arrives as NULL. Trim on ToString would have given empty
                    ' text, and Val would have given 0.
                    cmdMoeinHasab.Parameters.AddWithValue("@g_fahal", dtabmoeinhasb.Rows(i).Item(6))
                    cmdMoeinHasab.Parameters.AddWithValue("@code_h", Trim(dtabmoeinhasb.Rows(i).Item(7).ToString))
                    cmdMoeinHasab.Parameters.AddWithValue("@sharh", Trim(dtabmoeinhasb.Rows(i).Item(8).ToString))
                    cmdMoeinHasab.Parameters.AddWithValue("@code_a", code_a)
                    cmdMoeinHasab.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdMoeinHasab.Parameters.AddWithValue("@code_b", code_b)
                    cmdMoeinHasab.Parameters.AddWithValue("@code_da", code_da)
                    cmdMoeinHasab.Parameters.AddWithValue("@code_dy", code_dy)
                    ' noe_vabaste is passed as its text without Trim, unlike code_boje on the next
                    ' line.
                    cmdMoeinHasab.Parameters.AddWithValue("@noe_vabaste", dtabmoeinhasb.Rows(i).Item(14).ToString)
                    cmdMoeinHasab.Parameters.AddWithValue("@code_boje", Trim(dtabmoeinhasb.Rows(i).Item(15).ToString))
                    Try
                        cmdMoeinHasab.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                Next
            End If

            ''''''''''''''''''''''''''tafsili_hasab '''''''''''''''''''''''''''''''''''''''''
            Dim dtabtafsilihasb As DataTable = objDbfunctions.FunQry("SELECT * from tafsili_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)

            ' Sorting by code_g, code_k, code_m and code_t sets the order in which the copies are
            ' inserted. Apart from salmali and the five codes, the values go over unchanged.
            If dtabtafsilihasb.Rows.Count > 0 Then
                For i = 0 To dtabtafsilihasb.Rows.Count - 1
                    Dim cmdtasilhasab As New SqlClient.SqlCommand
                    cmdtasilhasab.Connection = ClsFunction.setcon()
                    cmdtasilhasab.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmdtasilhasab.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdtasilhasab.Parameters.AddWithValue("@code_g", Val(dtabtafsilihasb.Rows(i).Item(1).ToString))
                    cmdtasilhasab.Parameters.AddWithValue("@code_k", Val(dtabtafsilihasb.Rows(i).Item(2).ToString))
                    cmdtasilhasab.Parameters.AddWithValue("@code_m", Val(dtabtafsilihasb.Rows(i).Item(3).ToString))
                    cmdtasilhasab.Parameters.AddWithValue("@code_t", Val(dtabtafsilihasb.Rows(i).Item(4).ToString))
                    cmdtasilhasab.Parameters.AddWithValue("@name_t", Trim(dtabtafsilihasb.Rows(i).Item(5).ToString))
                    cmdtasilhasab.Parameters.AddWithValue("@sharh", Trim(dtabtafsilihasb.Rows(i).Item(6).ToString))
                    ' g_fahal and m_h keep their raw cell values, so NULLs stay NULL. The numeric
                    ' code columns go through Val and become 0 when empty.
                    cmdtasilhasab.Parameters.AddWithValue("@g_fahal", dtabtafsilihasb.Rows(i).Item(7))
                    cmdtasilhasab.Parameters.AddWithValue("@code_h", Trim(dtabtafsilihasb.Rows(i).Item(8).ToString))
                    cmdtasilhasab.Parameters.AddWithValue("@m_h", dtabtafsilihasb.Rows(i).Item(9))
                    cmdtasilhasab.Parameters.AddWithValue("@maheat_h", Trim(dtabtafsilihasb.Rows(i).Item(10).ToString))
                    cmdtasilhasab.Parameters.AddWithValue("@code_a", code_a)
                    cmdtasilhasab.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdtasilhasab.Parameters.AddWithValue("@code_b", code_b)
                    cmdtasilhasab.Parameters.AddWithValue("@code_da", code_da)
                    cmdtasilhasab.Parameters.AddWithValue("@code_dy", code_dy)
                    ' The last two columns are read by name, so they do not depend on where
                    ' noe_vabaste and code_boje sit in tafsili_hasab.
                    cmdtasilhasab.Parameters.AddWithValue("@noe_vabaste", dtabtafsilihasb.Rows(i).Item("noe_vabaste").ToString)
                    cmdtasilhasab.Parameters.AddWithValue("@code_boje", Trim(dtabtafsilihasb.Rows(i).Item("code_boje").ToString))
                    Try
                        cmdtasilhasab.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If
            ''''''''''''''''''''''''''tafsili_hasab2 '''''''''''''''''''''''''''''''''''''''''
            Dim dtabtafsilihasb2 As DataTable = objDbfunctions.FunQry("SELECT * from tafsili_hasab2   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)

            ' tafsili_hasab2 has the same shape as tafsili_hasab with code_t2 and name_t2 after
            ' code_t. That shifts every later position by one: sharh is item 7 here against 6 in
            ' tafsili_hasab, and code_h is 9 against 8.
            If dtabtafsilihasb2.Rows.Count > 0 Then
                For i = 0 To dtabtafsilihasb2.Rows.Count - 1
                    Dim cmdtasilhasab2 As New SqlClient.SqlCommand
                    cmdtasilhasab2.Connection = ClsFunction.setcon()
                    cmdtasilhasab2.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmdtasilhasab2.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdtasilhasab2.Parameters.AddWithValue("@code_g", Val(dtabtafsilihasb2.Rows(i).Item(1).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@code_k", Val(dtabtafsilihasb2.Rows(i).Item(2).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@code_m", Val(dtabtafsilihasb2.Rows(i).Item(3).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@code_t", Val(dtabtafsilihasb2.Rows(i).Item(4).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@code_t2", Val(dtabtafsilihasb2.Rows(i).Item(5).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@name_t2", Trim(dtabtafsilihasb2.Rows(i).Item(6).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@sharh", Trim(dtabtafsilihasb2.Rows(i).Item(7).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@g_fahal", dtabtafsilihasb2.Rows(i).Item(8))
                    cmdtasilhasab2.Parameters.AddWithValue("@code_h", Trim(dtabtafsilihasb2.Rows(i).Item(9).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@m_h", dtabtafsilihasb2.Rows(i).Item(10))
                    cmdtasilhasab2.Parameters.AddWithValue("@maheat_h", Trim(dtabtafsilihasb2.Rows(i).Item(11).ToString))
                    cmdtasilhasab2.Parameters.AddWithValue("@code_a", code_a)
                    cmdtasilhasab2.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdtasilhasab2.Parameters.AddWithValue("@code_b", code_b)
                    cmdtasilhasab2.Parameters.AddWithValue("@code_da", code_da)
                    cmdtasilhasab2.Parameters.AddWithValue("@code_dy", code_dy)
                    cmdtasilhasab2.Parameters.AddWithValue("@noe_vabaste", dtabtafsilihasb2.Rows(i).Item("noe_vabaste").ToString)
                    cmdtasilhasab2.Parameters.AddWithValue("@code_boje", Trim(dtabtafsilihasb2.Rows(i).Item("code_boje").ToString))
                    Try
                        cmdtasilhasab2.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If
            ''''''''''''''''''''''''''moshakhasat_bank  '''''''''''''''''''''''''''''''''''''''''
            Dim dtabmoshakhasathesabhayebank As DataTable = objDbfunctions.FunQry("SELECT *  from moshakhasat_bank   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' Bank details are read by column name, so column order does not matter. code_g to
            ' code_t2 are passed as trimmed text, code_shobe, noe_hasab and format_chap_chek go
            ' through Val, and chek keeps its raw value.
            If dtabmoshakhasathesabhayebank.Rows.Count > 0 Then
                For i = 0 To dtabmoshakhasathesabhayebank.Rows.Count - 1
                    Dim cmdMoshakhasathesabhayebank As New SqlClient.SqlCommand
                    cmdMoshakhasathesabhayebank.Connection = ClsFunction.setcon()
                    cmdMoshakhasathesabhayebank.CommandText = "insert into moshakhasat_bank( " & _
  " salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek,code_a,code_sh,code_b,code_da,code_dy)" & _
  "values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_shobe, @shomare_hesab, @name_hesab, @noe_hasab, @format_chap_chek, @chek,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_g", Trim(dtabmoshakhasathesabhayebank.Rows(i).Item("code_g").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_k", Trim(dtabmoshakhasathesabhayebank.Rows(i).Item("code_k").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_m", Trim(dtabmoshakhasathesabhayebank.Rows(i).Item("code_m").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_t", Trim(dtabmoshakhasathesabhayebank.Rows(i).Item("code_t").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_t2", Trim(dtabmoshakhasathesabhayebank.Rows(i).Item("code_t2").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_shobe", Val(dtabmoshakhasathesabhayebank.Rows(i).Item("code_shobe").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@shomare_hesab", Trim(dtabmoshakhasathesabhayebank.Rows(i).Item("shomare_hesab").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@name_hesab", Trim(dtabmoshakhasathesabhayebank.Rows(i).Item("name_hesab").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@noe_hasab", Val(dtabmoshakhasathesabhayebank.Rows(i).Item("noe_hasab").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@format_chap_chek", Val(dtabmoshakhasathesabhayebank.Rows(i).Item("format_chap_chek").ToString))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@chek", dtabmoshakhasathesabhayebank.Rows(i).Item("chek"))
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_a", code_a)
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_b", code_b)
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_da", code_da)
                    cmdMoshakhasathesabhayebank.Parameters.AddWithValue("@code_dy", code_dy)

                    Try
                        cmdMoshakhasathesabhayebank.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

            ''''''''''''''''''''''''''markaz_hazene  '''''''''''''''''''''''''''''''''''''''''
            Dim dtabmarkazhazeine As DataTable = objDbfunctions.FunQry("SELECT * from markaz_hazene   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' markaz_hazene rows take salmali as trimmed text. Item 1 is code_m, items 2 and 3 are
            ' name and sharh, and item 4, gofl, is passed through Val straight from the raw
            ' object.
            If dtabmarkazhazeine.Rows.Count > 0 Then
                For i = 0 To dtabmarkazhazeine.Rows.Count - 1
                    Dim cmdmarkazhazeine As New SqlClient.SqlCommand
                    cmdmarkazhazeine.Connection = ClsFunction.setcon()
                    cmdmarkazhazeine.CommandText = "insert into markaz_hazene(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmdmarkazhazeine.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmdmarkazhazeine.Parameters.AddWithValue("@code_m", Val(dtabmarkazhazeine.Rows(i).Item(1).ToString))
                    cmdmarkazhazeine.Parameters.AddWithValue("@name_m", Trim(dtabmarkazhazeine.Rows(i).Item(2).ToString))
                    cmdmarkazhazeine.Parameters.AddWithValue("@sharh", Trim(dtabmarkazhazeine.Rows(i).Item(3).ToString))
                    cmdmarkazhazeine.Parameters.AddWithValue("@gofl", Val(dtabmarkazhazeine.Rows(i).Item(4)))
                    cmdmarkazhazeine.Parameters.AddWithValue("@code_a", code_a)
                    cmdmarkazhazeine.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdmarkazhazeine.Parameters.AddWithValue("@code_b", code_b)
                    cmdmarkazhazeine.Parameters.AddWithValue("@code_da", code_da)
                    cmdmarkazhazeine.Parameters.AddWithValue("@code_dy", code_dy)

                    Try
                        cmdmarkazhazeine.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

            ''''''''''''''''''''''''''tasili_sharh  ''''''''''''''''''''''''''''''''''''''''
            Dim dtabsharh As DataTable = objDbfunctions.FunQry("SELECT * from sharh   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sha='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' In sharh, the form's code_sh is stored in column code_sha, while code_sh holds the
            ' row's own number from item 1. The source filter therefore tests code_sha, not
            ' code_sh.
            If dtabsharh.Rows.Count > 0 Then
                For i = 0 To dtabsharh.Rows.Count - 1
                    Dim cmdsharh As New SqlClient.SqlCommand
                    cmdsharh.Connection = ClsFunction.setcon()
                    cmdsharh.CommandText = "insert into sharh(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                    cmdsharh.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmdsharh.Parameters.AddWithValue("@code_sh", Val(dtabsharh.Rows(i).Item(1).ToString))
                    cmdsharh.Parameters.AddWithValue("@sharh", Trim(dtabsharh.Rows(i).Item(2).ToString))
                    cmdsharh.Parameters.AddWithValue("@code_a", code_a)
                    ' Binds the form's code_sh into code_sha, the same column the source query
                    ' filtered on.
                    cmdsharh.Parameters.AddWithValue("@code_sha", code_sh)
                    cmdsharh.Parameters.AddWithValue("@code_b", code_b)
                    cmdsharh.Parameters.AddWithValue("@code_da", code_da)
                    cmdsharh.Parameters.AddWithValue("@code_dy", code_dy)


                    Try
                        cmdsharh.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

            ' Each relation section from here on has an outer Try. An exception while reading the
            ' source or building parameters abandons the rest of that section's rows only, and the
            ' next section still runs.
            Try


                ''''''''''''''''''''''''''groh_vabasteh   ertabat_groh_vabaste''''''''''''''''''''''''''''''''''''''''
                Dim dtabgrohvabastehertabater As DataTable = objDbfunctions.FunQry("SELECT * from ertabat_groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) from ertabat_groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)

                ' The source query keeps only rows whose key is absent under the target salmali.
                ' The key joins code_g, code_k, code_m, code_t and code_groh with '/', each cast
                ' to char(10) so both sides are padded alike. A source row (8,15,1,0,3) is skipped
                ' once the target has (8,15,1,0,3) with any code_t2, so a second run adds nothing
                ' twice. With SQL Server's default null concatenation, a NULL in any key column of
                ' a target row makes NOT IN return no rows.
                If dtabgrohvabastehertabater.Rows.Count > 0 Then
                    For i = 0 To dtabgrohvabastehertabater.Rows.Count - 1
                        Dim cmdertabatgrohvabaste As New SqlClient.SqlCommand
                        cmdertabatgrohvabaste.Connection = ClsFunction.setcon()
                        cmdertabatgrohvabaste.CommandText = " insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_groh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_groh", Val(dtabgrohvabastehertabater.Rows(i).Item("code_groh").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_g", Val(dtabgrohvabastehertabater.Rows(i).Item("code_g").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_k", Val(dtabgrohvabastehertabater.Rows(i).Item("code_k").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_m", Val(dtabgrohvabastehertabater.Rows(i).Item("code_m").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_t", Val(dtabgrohvabastehertabater.Rows(i).Item("code_t").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_t2", Val(dtabgrohvabastehertabater.Rows(i).Item("code_t2").ToString))
                        ' ertabat is passed as the raw cell value, keeping its source type.
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@ertabat", dtabgrohvabastehertabater.Rows(i).Item("ertabat"))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_h", Trim(dtabgrohvabastehertabater.Rows(i).Item("code_h").ToString))
                        ' The filter above reads the form's code_a to code_dy, while this insert
                        ' stamps set_data's. The NOT IN check finds rows from an earlier run only
                        ' when the two sets of values are equal.
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                        Try
                            cmdertabatgrohvabaste.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    Next
                End If
            Catch ex As Exception

            End Try


            ''''''''''''''''''''''''''zir groh_vabasteh   ertabat_zirgroh_vabaste ''''''''''''''''''''''''''''''''''''''''

            Try

                ' Same duplicate filter as ertabat_groh_vabaste, with code_zirgroh added as a
                ' sixth part of the key.
                Dim dtabgrohvabastehertabater As DataTable = objDbfunctions.FunQry("SELECT * from ertabat_zirgroh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) from ertabat_zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dtabgrohvabastehertabater.Rows.Count > 0 Then
                    For i = 0 To dtabgrohvabastehertabater.Rows.Count - 1
                        Dim cmdertabatgrohvabaste As New SqlClient.SqlCommand
                        cmdertabatgrohvabaste.Connection = ClsFunction.setcon()
                        cmdertabatgrohvabaste.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_groh", Val(dtabgrohvabastehertabater.Rows(i).Item("code_groh").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_zirgroh", Val(dtabgrohvabastehertabater.Rows(i).Item("code_zirgroh").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_g", Val(dtabgrohvabastehertabater.Rows(i).Item("code_g").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_k", Val(dtabgrohvabastehertabater.Rows(i).Item("code_k").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_m", Val(dtabgrohvabastehertabater.Rows(i).Item("code_m").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_t", Val(dtabgrohvabastehertabater.Rows(i).Item("code_t").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_t2", Val(dtabgrohvabastehertabater.Rows(i).Item("code_t2").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@ertabat", dtabgrohvabastehertabater.Rows(i).Item("ertabat"))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_h", Trim(dtabgrohvabastehertabater.Rows(i).Item("code_h").ToString))
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' code_v joins the two codes as text before Val. code_groh 3 and
                        ' code_zirgroh 12 give "312", which Val turns into 312.
                        cmdertabatgrohvabaste.Parameters.AddWithValue("@code_v", Val(dtabgrohvabastehertabater.Rows(i).Item("code_groh").ToString + dtabgrohvabastehertabater.Rows(i).Item("code_zirgroh").ToString))

                        Try
                            cmdertabatgrohvabaste.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    Next
                End If
            Catch ex As Exception

            End Try


            ''''''''''''''''''''''''''markaz_hazine_vabasteh   ertabat_markaz_hazeine''''''''''''''''''''''''''''''''''''''''
            Try

                ' Same duplicate filter, with code_mh in the last key slot.
                Dim dtabmarkazvabastehertabat As DataTable = objDbfunctions.FunQry("SELECT * from ertabat_markaz_hazeine   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) ) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) ) from ertabat_markaz_hazeine where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dtabmarkazvabastehertabat.Rows.Count > 0 Then
                    For i = 0 To dtabmarkazvabastehertabat.Rows.Count - 1
                        Dim cmdermarkaz_hazine As New SqlClient.SqlCommand
                        cmdermarkaz_hazine.Connection = ClsFunction.setcon()
                        cmdermarkaz_hazine.CommandText = "insert into ertabat_markaz_hazeine (salmali,code_g,code_k,code_m,code_t,code_mh,ertabat,code_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_mh,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmdermarkaz_hazine.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        ' Positions here differ from the insert's column order. Item 1 is code_mh,
                        ' items 2 to 5 are code_g to code_t, item 6 is ertabat and item 7 is
                        ' code_h.
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_g", Val(dtabmarkazvabastehertabat.Rows(i).Item(2).ToString))
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_k", Val(dtabmarkazvabastehertabat.Rows(i).Item(3).ToString))
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_m", Val(dtabmarkazvabastehertabat.Rows(i).Item(4).ToString))
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_t", Val(dtabmarkazvabastehertabat.Rows(i).Item(5).ToString))
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_mh", Val(dtabmarkazvabastehertabat.Rows(i).Item(1).ToString))
                        cmdermarkaz_hazine.Parameters.AddWithValue("@ertabat", Val(dtabmarkazvabastehertabat.Rows(i).Item(6)))
                        ' Trim receives the raw item object, so the cell is converted to String
                        ' first. Any exception there falls to the outer Try and ends this section.
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_h", Trim(dtabmarkazvabastehertabat.Rows(i).Item(7)))
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_a", code_a)
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_sh", code_sh)
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_b", code_b)
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_da", code_da)
                        cmdermarkaz_hazine.Parameters.AddWithValue("@code_dy", code_dy)


                        Try
                            cmdermarkaz_hazine.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    Next
                End If
            Catch ex As Exception

            End Try

        End If
        ' Reached after the block above whatever the match count. With no sal_mali match the
        ' method stops here, before Rows(0) is read below. With two or more matches the remaining
        ' sections copy from the first row.
        If dtab.Rows.Count = 0 Then
            Exit Sub
        End If
        ''''''''''''''''''''''''''dasta_chek''''''''''''''''''''''''''''''''''''''''
        Dim dtabdastachek As DataTable = objDbfunctions.FunQry("SELECT salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad, code_t2 from test_moror_dastachek      where  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        ' This section and the moror_dasta_chek copy after it have no outer Try. Only a failing
        ' ExecuteNonQuery is skipped; any other exception thrown while reading leaves the method.
        If dtabdastachek.Rows.Count > 0 Then
            For i = 0 To dtabdastachek.Rows.Count - 1
                Dim cmddastachek As New SqlClient.SqlCommand
                cmddastachek.Connection = ClsFunction.setcon()
                cmddastachek.CommandText = "insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad,code_a,code_sh,code_b,code_da,code_dy,code_t2)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_h,@name_h,@code_dasta,@name_dasta,@sh_sh,@sh_pa,@tadad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2)"
                cmddastachek.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                cmddastachek.Parameters.AddWithValue("@code_g", Val(dtabdastachek.Rows(i).Item(1).ToString))
                cmddastachek.Parameters.AddWithValue("@code_k", Val(dtabdastachek.Rows(i).Item(2).ToString))
                cmddastachek.Parameters.AddWithValue("@code_m", Val(dtabdastachek.Rows(i).Item(3).ToString))
                cmddastachek.Parameters.AddWithValue("@code_t", Val(dtabdastachek.Rows(i).Item(4).ToString))
                cmddastachek.Parameters.AddWithValue("@code_h", Trim(dtabdastachek.Rows(i).Item(5).ToString))
                cmddastachek.Parameters.AddWithValue("@name_h", Trim(dtabdastachek.Rows(i).Item(6).ToString))
                ' code_dasta goes through Val. The moror_dasta_chek filter below matches code_d
                ' against exactly these copied values.
                cmddastachek.Parameters.AddWithValue("@code_dasta", Val(dtabdastachek.Rows(i).Item(7).ToString))
                cmddastachek.Parameters.AddWithValue("@name_dasta", Trim(dtabdastachek.Rows(i).Item(8).ToString))
                ' A null or empty sh_sh or sh_pa is sent as NULL; any other value goes through
                ' CDec, which throws on non-numeric text, where Val would give 0. These lines
                ' sit outside the Try.
                cmddastachek.Parameters.AddWithValue("@sh_sh", NumOrNull(dtabdastachek.Rows(i).Item(9), True))
                cmddastachek.Parameters.AddWithValue("@sh_pa", NumOrNull(dtabdastachek.Rows(i).Item(10), True))
                cmddastachek.Parameters.AddWithValue("@tadad", Val(dtabdastachek.Rows(i).Item(11).ToString))
                cmddastachek.Parameters.AddWithValue("@code_a", code_a)
                cmddastachek.Parameters.AddWithValue("@code_sh", code_sh)
                cmddastachek.Parameters.AddWithValue("@code_b", code_b)
                cmddastachek.Parameters.AddWithValue("@code_da", code_da)
                cmddastachek.Parameters.AddWithValue("@code_dy", code_dy)
                cmddastachek.Parameters.AddWithValue("@code_t2", Val(dtabdastachek.Rows(i).Item("code_t2").ToString))
                Try
                    cmddastachek.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        End If
        ''''''''''''''''''''''''''moror_dasta_chek''''''''''''''''''''''''''''''''''''''''
        Dim dtabmorordastachek As DataTable = objDbfunctions.FunQry("SELECT * from moror_dasta_chek   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_d in (SELECT code_dasta  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  and code_hb in (SELECT code_h  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') ", ClsFunction.DataType.DataTable)

        ' The source filter keeps moror_dasta_chek rows whose code_d is among the code_dasta
        ' values and whose code_hb is among the code_h values just copied into dasta_chek for the
        ' target salmali. The two IN tests are separate, so they need not match the same
        ' dasta_chek row. This is why the dasta_chek copy must run first.
        If dtabmorordastachek.Rows.Count > 0 Then
            For i = 0 To dtabmorordastachek.Rows.Count - 1
                Dim cmdmorordastachek As New SqlClient.SqlCommand
                cmdmorordastachek.Connection = ClsFunction.setcon()
                ' Items 1 to 19 are read by position in the source's column order; code_t2b and
                ' code_t2_dar are read by name.
                cmdmorordastachek.CommandText = "insert into moror_dasta_chek(salmali,code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_d,name_d,mablag,date_ch,vazeat,code_dar,name_dar,code_g_dar,code_k_dar,code_m_dar,code_t_dar,sh_chek,r,code_a,code_sh,code_b,code_da,code_dy,code_t2b,code_t2_dar)values(@salmali,@code_hb,@name_hb,@code_gb,@code_kb,@code_mb,@code_tb,@code_d,@name_d,@mablag,@date_ch,@vazeat,@code_dar,@name_dar,@code_g_dar,@code_k_dar,@code_m_dar,@code_t_dar,@sh_chek,@r,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2b,@code_t2_dar)"
                cmdmorordastachek.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                cmdmorordastachek.Parameters.AddWithValue("@code_hb", Trim(dtabmorordastachek.Rows(i).Item(1).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@name_hb", Trim(dtabmorordastachek.Rows(i).Item(2).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_gb", Val(dtabmorordastachek.Rows(i).Item(3).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_kb", Val(dtabmorordastachek.Rows(i).Item(4).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_mb", Val(dtabmorordastachek.Rows(i).Item(5).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_tb", Val(dtabmorordastachek.Rows(i).Item(6).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_d", Val(dtabmorordastachek.Rows(i).Item(7).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@name_d", Trim(dtabmorordastachek.Rows(i).Item(8).ToString))
                ' mablag and sh_chek keep their raw cell values. date_ch is copied as trimmed text
                ' with no date parsing.
                cmdmorordastachek.Parameters.AddWithValue("@mablag", dtabmorordastachek.Rows(i).Item(9))
                cmdmorordastachek.Parameters.AddWithValue("@date_ch", Trim(dtabmorordastachek.Rows(i).Item(10).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@vazeat", Val(dtabmorordastachek.Rows(i).Item(11).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_dar", Trim(dtabmorordastachek.Rows(i).Item(12).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@name_dar", Trim(dtabmorordastachek.Rows(i).Item(13).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_g_dar", Val(dtabmorordastachek.Rows(i).Item(14).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_k_dar", Val(dtabmorordastachek.Rows(i).Item(15).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_m_dar", Val(dtabmorordastachek.Rows(i).Item(16).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_t_dar", Val(dtabmorordastachek.Rows(i).Item(17).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@sh_chek", dtabmorordastachek.Rows(i).Item(18))
                cmdmorordastachek.Parameters.AddWithValue("@r", Val(dtabmorordastachek.Rows(i).Item(19).ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_a", code_a)
                cmdmorordastachek.Parameters.AddWithValue("@code_sh", code_sh)
                cmdmorordastachek.Parameters.AddWithValue("@code_b", code_b)
                cmdmorordastachek.Parameters.AddWithValue("@code_da", code_da)
                cmdmorordastachek.Parameters.AddWithValue("@code_dy", code_dy)
                cmdmorordastachek.Parameters.AddWithValue("@code_t2b", Val(dtabmorordastachek.Rows(i).Item("code_t2b").ToString))
                cmdmorordastachek.Parameters.AddWithValue("@code_t2_dar", Val(dtabmorordastachek.Rows(i).Item("code_t2_dar").ToString))

                Try
                    cmdmorordastachek.ExecuteNonQuery()
                Catch ex As Exception

                End Try

            Next
        End If

        ''''''''''''''''''''''''''groh_vabasteh   groh_vabasteh''''''''''''''''''''''''''''''''''''''''
        Try

            ' groh_vabaste is filtered and stamped with set_data's codes, and its duplicate key is
            ' code_m alone. A source row is copied only if the target salmali has no row with the
            ' same code_m. A NULL code_m there makes NOT IN return nothing.
            Dim dtabgrohvabasteh As DataTable = objDbfunctions.FunQry("SELECT * from groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_m not in ( select code_m from groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)

            If dtabgrohvabasteh.Rows.Count > 0 Then
                For i = 0 To dtabgrohvabasteh.Rows.Count - 1
                    Dim cmdgrohvabastehertabater As New SqlClient.SqlCommand
                    cmdgrohvabastehertabater.Connection = ClsFunction.setcon()
                    cmdgrohvabastehertabater.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@code_m", Val(dtabgrohvabasteh.Rows(i).Item(1).ToString))
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@name_m", Trim(dtabgrohvabasteh.Rows(i).Item(2).ToString))
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@sharh", Trim(dtabgrohvabasteh.Rows(i).Item(3).ToString))
                    ' gofl goes through Val on the raw item, as in markaz_hazene.
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@gofl", Val(dtabgrohvabasteh.Rows(i).Item(4)))
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdgrohvabastehertabater.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    Try
                        cmdgrohvabastehertabater.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If
        Catch ex As Exception

        End Try
        ''''''''''''''''''''''''''zir groh_vabasteh  zirgroh_vabaste ''''''''''''''''''''''''''''''''''''''''
        Try

            ' The duplicate key is code_groh and code_m, char(10)-padded and joined with '/'. A
            ' source pair (3,7) is skipped once the target salmali holds (3,7).
            Dim dtabzirgrohvabasteh As DataTable = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) not in ( select (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) from zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)

            If dtabzirgrohvabasteh.Rows.Count > 0 Then
                For i = 0 To dtabzirgrohvabasteh.Rows.Count - 1
                    Dim cmdzirgrohvabastehertabater As New SqlClient.SqlCommand
                    cmdzirgrohvabastehertabater.Connection = ClsFunction.setcon()
                    cmdzirgrohvabastehertabater.CommandText = "insert into zirgroh_vabaste (salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh)"
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@code_m", Val(dtabzirgrohvabasteh.Rows(i).Item(1).ToString))
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@name_m", Trim(dtabzirgrohvabasteh.Rows(i).Item(2).ToString))
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@sharh", Trim(dtabzirgrohvabasteh.Rows(i).Item(3).ToString))
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@gofl", Val(dtabzirgrohvabasteh.Rows(i).Item(4)))
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' code_groh is written back as trimmed text read by name, not through Val like
                    ' code_m above.
                    cmdzirgrohvabastehertabater.Parameters.AddWithValue("@code_groh", Trim(dtabzirgrohvabasteh.Rows(i).Item("code_groh").ToString))
                    Try
                        cmdzirgrohvabastehertabater.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

        Catch ex As Exception

        End Try



        Try
            ' Budget_Omrani_Vahed filters the form code on code_sha, as sharh does. It has no
            ' duplicate filter, so each run tries to insert every matching source row again.
            Dim dtabBudget_Omrani_Vahed As DataTable = objDbfunctions.FunQry("SELECT * from Budget_Omrani_Vahed  where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sha='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtabBudget_Omrani_Vahed.Rows.Count > 0 Then
                For i = 0 To dtabBudget_Omrani_Vahed.Rows.Count - 1
                    Dim cmdBudget_Omrani_Vahed As New SqlClient.SqlCommand
                    cmdBudget_Omrani_Vahed.Connection = ClsFunction.setcon()
                    cmdBudget_Omrani_Vahed.CommandText = "insert into Budget_Omrani_Vahed(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    ' Read by column name. code_sh here is the row's own code, while
                    ' set_data.code_sh goes into code_sha.
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@code_sh", Trim(dtabBudget_Omrani_Vahed.Rows(i).Item("code_sh").ToString))
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@sharh", Trim(dtabBudget_Omrani_Vahed.Rows(i).Item("sharh").ToString))
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@code_sha", set_data.code_sh)
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdBudget_Omrani_Vahed.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Try
                        cmdBudget_Omrani_Vahed.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

        Catch ex As Exception

        End Try
        Try
            ' Budget_Omrani_Amaliat is copied the same way as Budget_Omrani_Vahed: filter on
            ' code_sha, no duplicate check, and code_sh and sharh read by name.
            Dim dtabBudget_Omrani_Amaliat As DataTable = objDbfunctions.FunQry("SELECT * from Budget_Omrani_Amaliat  where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sha='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtabBudget_Omrani_Amaliat.Rows.Count > 0 Then
                For i = 0 To dtabBudget_Omrani_Amaliat.Rows.Count - 1
                    Dim cmdBudget_Omrani_Amaliat As New SqlClient.SqlCommand
                    cmdBudget_Omrani_Amaliat.Connection = ClsFunction.setcon()
                    cmdBudget_Omrani_Amaliat.CommandText = "insert into Budget_Omrani_Amaliat(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@code_sh", Trim(dtabBudget_Omrani_Amaliat.Rows(i).Item("code_sh").ToString))
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@sharh", Trim(dtabBudget_Omrani_Amaliat.Rows(i).Item("sharh").ToString))
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@code_sha", set_data.code_sh)
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdBudget_Omrani_Amaliat.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Try
                        cmdBudget_Omrani_Amaliat.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If

        Catch ex As Exception

        End Try

        ''''''''''''''''''''''''''BudjeH''''''''''''''''''''
        Try
            ' budje_pishnahadi_daramad rows keep code_g to code_t2 from positions 1 to 5. Only
            ' salmali and the five codes are replaced, and no duplicate check is made.
            Dim dtabBudjeH As DataTable = objDbfunctions.FunQry("SELECT *  from budje_pishnahadi_daramad where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dtabBudjeH.Rows.Count > 0 Then
                For i = 0 To dtabBudjeH.Rows.Count - 1
                    Dim cmdBudjeH As New SqlClient.SqlCommand
                    cmdBudjeH.Connection = ClsFunction.setcon()
                    cmdBudjeH.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem)"
                    cmdBudjeH.CommandType = CommandType.Text
                    cmdBudjeH.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdBudjeH.Parameters.AddWithValue("@code_g", Val(dtabBudjeH.Rows(i).Item(1).ToString))
                    cmdBudjeH.Parameters.AddWithValue("@code_k", Val(dtabBudjeH.Rows(i).Item(2).ToString))
                    cmdBudjeH.Parameters.AddWithValue("@code_m", Val(dtabBudjeH.Rows(i).Item(3).ToString))
                    cmdBudjeH.Parameters.AddWithValue("@code_t", Val(dtabBudjeH.Rows(i).Item(4).ToString))
                    cmdBudjeH.Parameters.AddWithValue("@code_t2", Val(dtabBudjeH.Rows(i).Item(5).ToString))
                    cmdBudjeH.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdBudjeH.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdBudjeH.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdBudjeH.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdBudjeH.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    cmdBudjeH.Parameters.AddWithValue("@sahm_jari", Val(Trim(dtabBudjeH.Rows(i).Item("sahm_jari_m").ToString)))
                    cmdBudjeH.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(dtabBudjeH.Rows(i).Item("sahm_jari_m").ToString)))
                    cmdBudjeH.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(dtabBudjeH.Rows(i).Item("sahm_jari_m").ToString)))
                    cmdBudjeH.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(dtabBudjeH.Rows(i).Item("sahm_jari_m").ToString)))

                    Try
                        ' As elsewhere, a rejected row is skipped and the remaining rows are still
                        ' tried. An exception before this point ends only this last section, and
                        ' then the method returns.
                        cmdBudjeH.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
