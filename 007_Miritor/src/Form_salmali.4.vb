' Copies setup rows from an existing salmali, picked by name in ComboBox1, into the salmali number
' typed in TextBoxX1. All the work happens in the single routine sabt_kSh, with the small helper
' NumOrNull. It first writes fixed pish_farz rows whose set depends on set_narmafzar.NoeMali. It
' then finds the source code in sal_mali and, table by table, reads the source rows with
' objDbfunctions.FunQry and inserts each one through its own SqlCommand on ClsFunction.setcon.
' Reads and writes carry the code_a, code_sh, code_b, code_da and code_dy values, from the form or
' from set_data. The sections run in a fixed order because some later filters read rows written by
' earlier sections.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.Sql
Imports System.data.DataRow
Imports System.data.DataTable

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs top to bottom with no return value and no transaction opened in the method itself.
    ''' Sections handle errors in three ways. Some let an exception end the method. Some show it in
    ''' a MessageBox and go on. Some drop it silently and continue. So how much gets copied after an
    ''' error depends on which section throws.
    ''' </summary>
    Private Sub sabt_kSh()
        ' Trim makes text of only spaces count as blank. A blank ComboBox1 gives no source name,
        ' so the method returns before writing anything, including the fixed pish_farz rows below.
        If Trim(ComboBox1.Text) = "" Then
            Exit Sub
        End If

        ' NoeMali 4 selects two fixed rows under code_h 503001, with r values 1 and 2. Any other
        ' value selects eight rows, with r values 1 through 8, under 510010 and the 915/916 codes.
        ' These rows are written before the source salmali is looked up. So they are inserted even
        ' when ComboBox1 names no existing salmali and the method later exits.
        If set_narmafzar.NoeMali = 4 Then
            ' Each insert builds its own SqlCommand, so no parameters carry over from one row to
            ' the next.
            Dim cmd0 As New SqlCommand
            ' SqlCommand.ExecuteNonQuery throws InvalidOperationException on a closed connection.
            ' So the connection returned by ClsFunction.setcon has to be open when the insert
            ' runs.
            cmd0.Connection = ClsFunction.setcon
            ' The thirteen parameters are matched to the thirteen columns by name, not by
            ' position. AddWithValue infers each SQL type from the .NET value, so an Integer such
            ' as 1 goes as int and a String such as the code_h text goes as nvarchar.
            cmd0.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            ' Here salmali is sent as the trimmed TextBoxX1 string, while most later sections send
            ' Val(TextBoxX1.Text), a Double. With text such as 1403 both forms store the same
            ' number. Val also turns 1403x into 1403 and an empty box into 0, where the string
            ' form leaves the conversion to the server.
            cmd0.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd0.Parameters.AddWithValue("@r", 1)
            ' The code_h string is the code parts laid end to end. code_g takes one digit, code_k
            ' is padded to two and code_m to three. So code_g 5, code_k 3 and code_m 1 become 5,
            ' 03 and 001, which is 503001.
            cmd0.Parameters.AddWithValue("@code_h", "503001")
            cmd0.Parameters.AddWithValue("@name_h", "سود و زیان سال جاری")
            cmd0.Parameters.AddWithValue("@code_g", 5)
            cmd0.Parameters.AddWithValue("@code_k", 3)
            cmd0.Parameters.AddWithValue("@code_m", 1)
            cmd0.Parameters.AddWithValue("@code_t", 0)

            ' The pish_farz row gets the five code values held by the form. It therefore belongs
            ' to the same code_a/code_sh/code_b/code_da/code_dy combination that the reads further
            ' down filter on.
            cmd0.Parameters.AddWithValue("@code_a", code_a)
            cmd0.Parameters.AddWithValue("@code_sh", code_sh)
            cmd0.Parameters.AddWithValue("@code_b", code_b)
            cmd0.Parameters.AddWithValue("@code_da", code_da)
            cmd0.Parameters.AddWithValue("@code_dy", code_dy)
            ' No Try surrounds this call. A failed insert ends the whole method, and none of the
            ' copying below runs.
            cmd0.ExecuteNonQuery()


            ' Second fixed row for NoeMali 4. It differs from the first in r, name_h and code_k.
            Dim cmd00 As New SqlCommand
            cmd00.Connection = ClsFunction.setcon
            cmd00.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd00.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd00.Parameters.AddWithValue("@r", 2)
            cmd00.Parameters.AddWithValue("@code_h", "503001")
            cmd00.Parameters.AddWithValue("@name_h", "سود و زیان انباشته")
            cmd00.Parameters.AddWithValue("@code_g", 5)
            cmd00.Parameters.AddWithValue("@code_k", 2)
            cmd00.Parameters.AddWithValue("@code_m", 1)
            cmd00.Parameters.AddWithValue("@code_t", 0)

            cmd00.Parameters.AddWithValue("@code_a", code_a)
            cmd00.Parameters.AddWithValue("@code_sh", code_sh)
            cmd00.Parameters.AddWithValue("@code_b", code_b)
            cmd00.Parameters.AddWithValue("@code_da", code_da)
            cmd00.Parameters.AddWithValue("@code_dy", code_dy)
            cmd00.ExecuteNonQuery()

        Else
            ' In this branch the first insert carries r 2 and the next one r 1, so the rows are
            ' not written in r order. No code below reads pish_farz back.
            Dim cmd01 As New SqlCommand
            cmd01.Connection = ClsFunction.setcon
            cmd01.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd01.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd01.Parameters.AddWithValue("@r", 2)
            ' 510010 uses the same digit layout. code_g 5, code_k 10 and code_m 10 padded to 010
            ' give 5, 10, 010.
            cmd01.Parameters.AddWithValue("@code_h", "510010")
            cmd01.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه پایان دوره")

            cmd01.Parameters.AddWithValue("@code_g", 5)
            cmd01.Parameters.AddWithValue("@code_k", 10)
            cmd01.Parameters.AddWithValue("@code_m", 10)
            cmd01.Parameters.AddWithValue("@code_t", 0)

            cmd01.Parameters.AddWithValue("@code_a", code_a)
            cmd01.Parameters.AddWithValue("@code_sh", code_sh)
            cmd01.Parameters.AddWithValue("@code_b", code_b)
            cmd01.Parameters.AddWithValue("@code_da", code_da)
            cmd01.Parameters.AddWithValue("@code_dy", code_dy)
            cmd01.ExecuteNonQuery()

            Dim cmd0 As New SqlCommand
            cmd0.Connection = ClsFunction.setcon
            cmd0.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd0.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd0.Parameters.AddWithValue("@r", 1)
            ' Shares code_h 510010 and every code part with the row above. Only r and name_h tell
            ' the two rows apart.
            cmd0.Parameters.AddWithValue("@code_h", "510010")
            cmd0.Parameters.AddWithValue("@name_h", "مازاد درآمد بر هزینه اول دوره")

            cmd0.Parameters.AddWithValue("@code_g", 5)
            cmd0.Parameters.AddWithValue("@code_k", 10)
            cmd0.Parameters.AddWithValue("@code_m", 10)
            cmd0.Parameters.AddWithValue("@code_t", 0)

            cmd0.Parameters.AddWithValue("@code_a", code_a)
            cmd0.Parameters.AddWithValue("@code_sh", code_sh)
            cmd0.Parameters.AddWithValue("@code_b", code_b)
            cmd0.Parameters.AddWithValue("@code_da", code_da)
            cmd0.Parameters.AddWithValue("@code_dy", code_dy)
            cmd0.ExecuteNonQuery()


            ' The six rows from here on come in pairs. Each 915 row (code_k 15) is followed by a
            ' 916 row (code_k 16) with the same code_m. code_m 1, 2 and 3 give 915001/916001,
            ' 915002/916002 and 915003/916003, with r running from 3 to 8.
            Dim cmd001 As New SqlCommand
            cmd001.Connection = ClsFunction.setcon
            cmd001.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd001.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd001.Parameters.AddWithValue("@r", 3)
            ' Worked layout: code_g 9, code_k 15 and code_m 1 padded to 001 give 915001.
            cmd001.Parameters.AddWithValue("@code_h", "915001")
            cmd001.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
            cmd001.Parameters.AddWithValue("@code_g", 9)
            cmd001.Parameters.AddWithValue("@code_k", 15)
            cmd001.Parameters.AddWithValue("@code_m", 1)
            cmd001.Parameters.AddWithValue("@code_t", 0)

            cmd001.Parameters.AddWithValue("@code_a", code_a)
            cmd001.Parameters.AddWithValue("@code_sh", code_sh)
            cmd001.Parameters.AddWithValue("@code_b", code_b)
            cmd001.Parameters.AddWithValue("@code_da", code_da)
            cmd001.Parameters.AddWithValue("@code_dy", code_dy)
            cmd001.ExecuteNonQuery()

            Dim cmd002 As New SqlCommand
            cmd002.Connection = ClsFunction.setcon
            cmd002.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd002.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd002.Parameters.AddWithValue("@r", 4)
            cmd002.Parameters.AddWithValue("@code_h", "916001")
            cmd002.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
            cmd002.Parameters.AddWithValue("@code_g", 9)
            cmd002.Parameters.AddWithValue("@code_k", 16)
            cmd002.Parameters.AddWithValue("@code_m", 1)
            cmd002.Parameters.AddWithValue("@code_t", 0)

            cmd002.Parameters.AddWithValue("@code_a", code_a)
            cmd002.Parameters.AddWithValue("@code_sh", code_sh)
            cmd002.Parameters.AddWithValue("@code_b", code_b)
            cmd002.Parameters.AddWithValue("@code_da", code_da)
            cmd002.Parameters.AddWithValue("@code_dy", code_dy)
            cmd002.ExecuteNonQuery()

            Dim cmd003 As New SqlCommand
            cmd003.Connection = ClsFunction.setcon
            cmd003.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd003.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd003.Parameters.AddWithValue("@r", 5)
            cmd003.Parameters.AddWithValue("@code_h", "915002")
            cmd003.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
            cmd003.Parameters.AddWithValue("@code_g", 9)
            cmd003.Parameters.AddWithValue("@code_k", 15)
            cmd003.Parameters.AddWithValue("@code_m", 2)
            cmd003.Parameters.AddWithValue("@code_t", 0)

            cmd003.Parameters.AddWithValue("@code_a", code_a)
            cmd003.Parameters.AddWithValue("@code_sh", code_sh)
            cmd003.Parameters.AddWithValue("@code_b", code_b)
            cmd003.Parameters.AddWithValue("@code_da", code_da)
            cmd003.Parameters.AddWithValue("@code_dy", code_dy)
            cmd003.ExecuteNonQuery()

            Dim cmd004 As New SqlCommand
            cmd004.Connection = ClsFunction.setcon
            cmd004.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd004.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd004.Parameters.AddWithValue("@r", 6)
            cmd004.Parameters.AddWithValue("@code_h", "916002")
            cmd004.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
            cmd004.Parameters.AddWithValue("@code_g", 9)
            cmd004.Parameters.AddWithValue("@code_k", 16)
            cmd004.Parameters.AddWithValue("@code_m", 2)
            cmd004.Parameters.AddWithValue("@code_t", 0)

            cmd004.Parameters.AddWithValue("@code_a", code_a)
            cmd004.Parameters.AddWithValue("@code_sh", code_sh)
            cmd004.Parameters.AddWithValue("@code_b", code_b)
            cmd004.Parameters.AddWithValue("@code_da", code_da)
            cmd004.Parameters.AddWithValue("@code_dy", code_dy)
            cmd004.ExecuteNonQuery()

            Dim cmd005 As New SqlCommand
            cmd005.Connection = ClsFunction.setcon
            cmd005.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd005.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd005.Parameters.AddWithValue("@r", 7)
            cmd005.Parameters.AddWithValue("@code_h", "915003")
            cmd005.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
            cmd005.Parameters.AddWithValue("@code_g", 9)
            cmd005.Parameters.AddWithValue("@code_k", 15)
            cmd005.Parameters.AddWithValue("@code_m", 3)
            cmd005.Parameters.AddWithValue("@code_t", 0)

            cmd005.Parameters.AddWithValue("@code_a", code_a)
            cmd005.Parameters.AddWithValue("@code_sh", code_sh)
            cmd005.Parameters.AddWithValue("@code_b", code_b)
            cmd005.Parameters.AddWithValue("@code_da", code_da)
            cmd005.Parameters.AddWithValue("@code_dy", code_dy)
            cmd005.ExecuteNonQuery()

            Dim cmd006 As New SqlCommand
            cmd006.Connection = ClsFunction.setcon
            cmd006.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd006.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
            cmd006.Parameters.AddWithValue("@r", 8)
            cmd006.Parameters.AddWithValue("@code_h", "916003")
            cmd006.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
            cmd006.Parameters.AddWithValue("@code_g", 9)
            cmd006.Parameters.AddWithValue("@code_k", 16)
            cmd006.Parameters.AddWithValue("@code_m", 3)
            cmd006.Parameters.AddWithValue("@code_t", 0)

            cmd006.Parameters.AddWithValue("@code_a", code_a)
            cmd006.Parameters.AddWithValue("@code_sh", code_sh)
            cmd006.Parameters.AddWithValue("@code_b", code_b)
            cmd006.Parameters.AddWithValue("@code_da", code_da)
            cmd006.Parameters.AddWithValue("@code_dy", code_dy)
            cmd006.ExecuteNonQuery()
        End If


        Dim Salmali As String = ""

        Salmali = "sh "

        ' Finds the source salmali code by its name in sal_mali. Single quotes in the ComboBox1
        ' text are doubled, so a name with one apostrophe arrives with two and still matches the
        ' stored name. The N prefix keeps non-Latin names intact as Unicode. The five code values
        ' narrow the lookup to the current combination.
        dtab = objDbfunctions.FunQry("SELECT code from sal_mali   where name  =N'" & Replace(Trim(ComboBox1.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        ' Only an exact single match enters the main copy block. With no match the block is
        ' skipped, and the check further down then exits. With two or more matches the block is
        ' also skipped, yet the sections after that check still run, reading their source from the
        ' first matching row.
        If dtab.Rows.Count = 1 Then

            ' Val turns the stored code into a number before it is quoted back into the SQL, so a
            ' code of 1402 is matched as '1402'. The same Val(dtab.Rows(0).Item(0)) expression
            ' names the source salmali in every section below.
            Dim dt_goroh_hasab As DataTable = objDbfunctions.FunQry("SELECT *  from goroh_hasab  where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_goroh_hasab.Rows.Count > 0 Then
                ' Columns are read by position: Item(1) is code_g, Item(2) name_g, Item(3) sharh
                ' and Item(4) noe_h. Item(0) is not copied because the target salmali replaces it.
                ' SELECT * returns columns in table order, so these positions hold only while
                ' goroh_hasab keeps that order.
                For i As Integer = 0 To dt_goroh_hasab.Rows.Count - 1
                    Dim cmd7 As New SqlCommand
                    cmd7.Connection = ClsFunction.setcon
                    cmd7.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    ' salmali goes as Val of the TextBoxX1 text, a Double. 1403 gives 1403, and an
                    ' empty box gives 0.
                    cmd7.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    ' A NULL cell has an empty ToString, so Val maps it to 0. Val also stops at
                    ' the first character that cannot be part of a number, so 12a gives 12.
                    cmd7.Parameters.AddWithValue("@code_g", Val(dt_goroh_hasab.Rows(i).Item(1).ToString))
                    cmd7.Parameters.AddWithValue("@name_g", Trim(dt_goroh_hasab.Rows(i).Item(2).ToString))
                    cmd7.Parameters.AddWithValue("@sharh", Trim(dt_goroh_hasab.Rows(i).Item(3).ToString))
                    cmd7.Parameters.AddWithValue("@noe_h", Trim(dt_goroh_hasab.Rows(i).Item(4).ToString))
                    cmd7.Parameters.AddWithValue("@code_h", Trim(dt_goroh_hasab.Rows(i).Item(5).ToString))
                    cmd7.Parameters.AddWithValue("@code_a", code_a)
                    cmd7.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd7.Parameters.AddWithValue("@code_b", code_b)
                    cmd7.Parameters.AddWithValue("@code_da", code_da)
                    cmd7.Parameters.AddWithValue("@code_dy", code_dy)
                    ' No Try here. A failing goroh_hasab insert ends the method before the check
                    ' and bank sections run.
                    cmd7.ExecuteNonQuery()
                Next
            End If

            ' This section reads columns by name, so it does not depend on the column order of
            ' moshakhasat_chek. Every named column must exist, though; otherwise Item throws an
            ' ArgumentException before the insert is tried.
            Dim dt_moshakhasat_chek As DataTable = objDbfunctions.FunQry("SELECT * from moshakhasat_chek   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_moshakhasat_chek.Rows.Count > 0 Then
                For i As Integer = 0 To dt_moshakhasat_chek.Rows.Count - 1
                    Dim cmdy As New SqlCommand
                    cmdy.Connection = ClsFunction.setcon
                    cmdy.CommandText = "insert into moshakhasat_chek( salmali, code_1, code_2, nomode, v_ch, h_ch, v_mab_a, h_mab_a, v_mab_h, h_mab_h, v_date_a, h_date_a, v_date_h, h_date_h, v_vagh, h_vagh, code_g, code_k, code_m, code_t, code_a,  code_sh, code_b, code_da, code_dy, chek, code_t2)values( @salmali, @code_1, @code_2, @nomode, @v_ch, @h_ch, @v_mab_a, @h_mab_a, @v_mab_h, @h_mab_h, @v_date_a, @h_date_a, @v_date_h, @h_date_h, @v_vagh, @h_vagh, @code_g, @code_k, @code_m, @code_t, @code_a,  @code_sh, @code_b, @code_da, @code_dy, @chek, @code_t2)"
                    cmdy.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    ' Code columns are copied as trimmed strings. A NULL therefore arrives as an
                    ' empty string rather than as NULL.
                    cmdy.Parameters.AddWithValue("@code_1", Trim(dt_moshakhasat_chek.Rows(i).Item("code_1").ToString))
                    cmdy.Parameters.AddWithValue("@code_2", Trim(dt_moshakhasat_chek.Rows(i).Item("code_2").ToString))
                    cmdy.Parameters.AddWithValue("@nomode", Trim(dt_moshakhasat_chek.Rows(i).Item("nomode").ToString))
                    ' An empty field (DBNull.ToString gives "") is passed as DBNull. A non-numeric
                    ' value still makes CDbl throw before the per-row Try, ending the whole method.
                    cmdy.Parameters.AddWithValue("@v_ch", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("v_ch"), False))
                    cmdy.Parameters.AddWithValue("@h_ch", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("h_ch"), False))
                    cmdy.Parameters.AddWithValue("@v_mab_a", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("v_mab_a"), False))
                    cmdy.Parameters.AddWithValue("@h_mab_a", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("h_mab_a"), False))
                    cmdy.Parameters.AddWithValue("@v_mab_h", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("v_mab_h"), False))
                    cmdy.Parameters.AddWithValue("@h_mab_h", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("h_mab_h"), False))
                    cmdy.Parameters.AddWithValue("@v_date_a", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("v_date_a"), False))
                    cmdy.Parameters.AddWithValue("@h_date_a", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("h_date_a"), False))
                    cmdy.Parameters.AddWithValue("@v_date_h", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("v_date_h"), False))
                    cmdy.Parameters.AddWithValue("@h_date_h", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("h_date_h"), False))
                    cmdy.Parameters.AddWithValue("@v_vagh", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("v_vagh"), False))
                    cmdy.Parameters.AddWithValue("@h_vagh", NumOrNull(dt_moshakhasat_chek.Rows(i).Item("h_vagh"), False))
                    cmdy.Parameters.AddWithValue("@code_g", Trim(dt_moshakhasat_chek.Rows(i).Item("code_g").ToString))
                    cmdy.Parameters.AddWithValue("@code_k", Trim(dt_moshakhasat_chek.Rows(i).Item("code_k").ToString))
                    cmdy.Parameters.AddWithValue("@code_m", Trim(dt_moshakhasat_chek.Rows(i).Item("code_m").ToString))
                    cmdy.Parameters.AddWithValue("@code_t", Trim(dt_moshakhasat_chek.Rows(i).Item("code_t").ToString))
                    cmdy.Parameters.AddWithValue("@code_a", code_a)
                    cmdy.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdy.Parameters.AddWithValue("@code_b", code_b)
                    cmdy.Parameters.AddWithValue("@code_da", code_da)
                    cmdy.Parameters.AddWithValue("@code_dy", code_dy)
                    ' chek is passed as the raw cell value with no trimming or conversion. A NULL
                    ' stays DBNull.Value, and AddWithValue sends it as SQL NULL.
                    cmdy.Parameters.AddWithValue("@chek", dt_moshakhasat_chek.Rows(i).Item("chek"))
                    cmdy.Parameters.AddWithValue("@code_t2", Trim(dt_moshakhasat_chek.Rows(i).Item("code_t2").ToString))
                    ' Only the insert sits inside this Try. A row the server rejects, for instance
                    ' by a constraint, is skipped without any message, and the loop moves on to
                    ' the next row.
                    Try
                        cmdy.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If

            ' Unlike the other reads, this one filters on the source salmali alone. The insert
            ' lists no code_a through code_dy columns. So every moshakhasat_bank row carrying that
            ' salmali is copied.
            Dim dt_moshakhasat_bank As DataTable = objDbfunctions.FunQry("SELECT * from moshakhasat_bank   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
            If dt_moshakhasat_bank.Rows.Count > 0 Then
                For i As Integer = 0 To dt_moshakhasat_bank.Rows.Count - 1
                    Dim cmdyy As New SqlCommand
                    cmdyy.Connection = ClsFunction.setcon
                    cmdyy.CommandText = "insert into moshakhasat_bank(  salmali, code_g, code_k, code_m, code_t, code_t2, code_shobe, shomare_hesab, name_hesab, noe_hasab, format_chap_chek, chek)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_shobe, @shomare_hesab, @name_hesab, @noe_hasab, @format_chap_chek, @chek)"
                    cmdyy.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdyy.Parameters.AddWithValue("@code_g", Trim(dt_moshakhasat_bank.Rows(i).Item("code_g").ToString))
                    cmdyy.Parameters.AddWithValue("@code_k", Trim(dt_moshakhasat_bank.Rows(i).Item("code_k").ToString))
                    cmdyy.Parameters.AddWithValue("@code_m", Trim(dt_moshakhasat_bank.Rows(i).Item("code_m").ToString))
                    cmdyy.Parameters.AddWithValue("@code_t", Trim(dt_moshakhasat_bank.Rows(i).Item("code_t").ToString))
                    cmdyy.Parameters.AddWithValue("@code_t2", Trim(dt_moshakhasat_bank.Rows(i).Item("code_t2").ToString))
                    ' code_shobe, noe_hasab and format_chap_chek go through Val, so a NULL cell
                    ' becomes 0 here. NumOrNull in the check section keeps empty values as NULL
                    ' instead.
                    cmdyy.Parameters.AddWithValue("@code_shobe", Val(dt_moshakhasat_bank.Rows(i).Item("code_shobe").ToString))
                    cmdyy.Parameters.AddWithValue("@shomare_hesab", Trim(dt_moshakhasat_bank.Rows(i).Item("shomare_hesab").ToString))
                    cmdyy.Parameters.AddWithValue("@name_hesab", Trim(dt_moshakhasat_bank.Rows(i).Item("name_hesab").ToString))
                    cmdyy.Parameters.AddWithValue("@noe_hasab", Val(dt_moshakhasat_bank.Rows(i).Item("noe_hasab").ToString))
                    cmdyy.Parameters.AddWithValue("@format_chap_chek", Val(dt_moshakhasat_bank.Rows(i).Item("format_chap_chek").ToString))
                    cmdyy.Parameters.AddWithValue("@chek", dt_moshakhasat_bank.Rows(i).Item("chek"))
                    Try
                        cmdyy.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If
            '==============================================================================================================
            Dim dt_kol_hasab As DataTable = objDbfunctions.FunQry("SELECT * from kol_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_kol_hasab.Rows.Count > 0 Then
                For i As Integer = 0 To dt_kol_hasab.Rows.Count - 1
                    Dim cmd8 As New SqlCommand
                    cmd8.Connection = ClsFunction.setcon
                    cmd8.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd8.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd8.Parameters.AddWithValue("@code_g", Val(dt_kol_hasab.Rows(i).Item(1).ToString))
                    cmd8.Parameters.AddWithValue("@code_k", Val(dt_kol_hasab.Rows(i).Item(2).ToString))
                    cmd8.Parameters.AddWithValue("@name_k", Trim(dt_kol_hasab.Rows(i).Item(3).ToString))
                    cmd8.Parameters.AddWithValue("@mahiat_h", Trim(dt_kol_hasab.Rows(i).Item(4).ToString))
                    cmd8.Parameters.AddWithValue("@code_h", Trim(dt_kol_hasab.Rows(i).Item(5).ToString))
                    cmd8.Parameters.AddWithValue("@sharh", Trim(dt_kol_hasab.Rows(i).Item(6).ToString))
                    cmd8.Parameters.AddWithValue("@code_a", code_a)
                    cmd8.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd8.Parameters.AddWithValue("@code_b", code_b)
                    cmd8.Parameters.AddWithValue("@code_da", code_da)
                    cmd8.Parameters.AddWithValue("@code_dy", code_dy)
                    ' No Try here. A failure ends the method, and the moein, tafsili and later
                    ' sections are not copied.
                    cmd8.ExecuteNonQuery()
                Next
            End If

            '===========================================================================================================
            Dim dt_moein_hasab As DataTable = objDbfunctions.FunQry("SELECT * from moein_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_moein_hasab.Rows.Count > 0 Then
                For i As Integer = 0 To dt_moein_hasab.Rows.Count - 1
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = ClsFunction.setcon
                    cmd1.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmd1.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd1.Parameters.AddWithValue("@code_g", Val(dt_moein_hasab.Rows(i).Item(1).ToString))
                    cmd1.Parameters.AddWithValue("@code_k", Val(dt_moein_hasab.Rows(i).Item(2).ToString))
                    cmd1.Parameters.AddWithValue("@code_m", Val(dt_moein_hasab.Rows(i).Item(3).ToString))
                    cmd1.Parameters.AddWithValue("@name_m", Trim(dt_moein_hasab.Rows(i).Item(4).ToString))
                    cmd1.Parameters.AddWithValue("@maheat_h", Trim(dt_moein_hasab.Rows(i).Item(5).ToString))
                    ' g_fahal is passed as the stored object, so its type and any NULL carry over
                    ' unchanged. The neighbouring text columns are trimmed.
                    cmd1.Parameters.AddWithValue("@g_fahal", dt_moein_hasab.Rows(i).Item(6))
                    cmd1.Parameters.AddWithValue("@code_h", Trim(dt_moein_hasab.Rows(i).Item(7).ToString))
                    cmd1.Parameters.AddWithValue("@sharh", Trim(dt_moein_hasab.Rows(i).Item(8).ToString))
                    cmd1.Parameters.AddWithValue("@code_a", code_a)
                    cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd1.Parameters.AddWithValue("@code_b", code_b)
                    cmd1.Parameters.AddWithValue("@code_da", code_da)
                    cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                    ' noe_vabaste is converted with ToString but not trimmed. Surrounding spaces
                    ' are kept, and a NULL becomes an empty string.
                    cmd1.Parameters.AddWithValue("@noe_vabaste", dt_moein_hasab.Rows(i).Item(14).ToString)
                    cmd1.Parameters.AddWithValue("@code_boje", Trim(dt_moein_hasab.Rows(i).Item(15).ToString))
                    cmd1.ExecuteNonQuery()
                Next
            End If
            '============================================================================================================
            Dim dt_tafsili_hasab As DataTable = objDbfunctions.FunQry("SELECT * from tafsili_hasab   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
            If dt_tafsili_hasab.Rows.Count > 0 Then
                For i As Integer = 0 To dt_tafsili_hasab.Rows.Count - 1
                    Dim cmd9 As New SqlCommand
                    cmd9.Connection = ClsFunction.setcon
                    cmd9.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmd9.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd9.Parameters.AddWithValue("@code_g", Val(dt_tafsili_hasab.Rows(i).Item(1).ToString))
                    cmd9.Parameters.AddWithValue("@code_k", Val(dt_tafsili_hasab.Rows(i).Item(2).ToString))
                    cmd9.Parameters.AddWithValue("@code_m", Val(dt_tafsili_hasab.Rows(i).Item(3).ToString))
                    cmd9.Parameters.AddWithValue("@code_t", Val(dt_tafsili_hasab.Rows(i).Item(4).ToString))
                    cmd9.Parameters.AddWithValue("@name_t", Trim(dt_tafsili_hasab.Rows(i).Item(5).ToString))
                    cmd9.Parameters.AddWithValue("@sharh", Trim(dt_tafsili_hasab.Rows(i).Item(6).ToString))
                    cmd9.Parameters.AddWithValue("@g_fahal", dt_tafsili_hasab.Rows(i).Item(7))
                    cmd9.Parameters.AddWithValue("@code_h", Trim(dt_tafsili_hasab.Rows(i).Item(8).ToString))
                    ' m_h, like g_fahal, keeps its stored value and type, NULL included.
                    cmd9.Parameters.AddWithValue("@m_h", dt_tafsili_hasab.Rows(i).Item(9))
                    cmd9.Parameters.AddWithValue("@maheat_h", Trim(dt_tafsili_hasab.Rows(i).Item(10).ToString))
                    cmd9.Parameters.AddWithValue("@code_a", code_a)
                    cmd9.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd9.Parameters.AddWithValue("@code_b", code_b)
                    cmd9.Parameters.AddWithValue("@code_da", code_da)
                    cmd9.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd9.Parameters.AddWithValue("@noe_vabaste", dt_tafsili_hasab.Rows(i).Item("noe_vabaste").ToString)
                    cmd9.Parameters.AddWithValue("@code_boje", Trim(dt_tafsili_hasab.Rows(i).Item("code_boje").ToString))
                    cmd9.ExecuteNonQuery()
                Next
            End If
            '============================================================================================================
            'sabt_tafsili_hasab2
            Dim dt_tafsili_hasab2 As DataTable = objDbfunctions.FunQry("SELECT * from tafsili_hasab2   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_g,code_k,code_m,code_t", ClsFunction.DataType.DataTable)
            ' tafsili_hasab2 has code_t2 at position 5, so every later position shifts by one
            ' compared with tafsili_hasab. name_t2 is Item(6) and sharh Item(7), up to maheat_h at
            ' Item(11).
            If dt_tafsili_hasab2.Rows.Count > 0 Then
                For i As Integer = 0 To dt_tafsili_hasab2.Rows.Count - 1
                    Dim cmd90 As New SqlCommand
                    cmd90.Connection = ClsFunction.setcon
                    cmd90.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"
                    cmd90.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd90.Parameters.AddWithValue("@code_g", Val(dt_tafsili_hasab2.Rows(i).Item(1).ToString))
                    cmd90.Parameters.AddWithValue("@code_k", Val(dt_tafsili_hasab2.Rows(i).Item(2).ToString))
                    cmd90.Parameters.AddWithValue("@code_m", Val(dt_tafsili_hasab2.Rows(i).Item(3).ToString))
                    cmd90.Parameters.AddWithValue("@code_t", Val(dt_tafsili_hasab2.Rows(i).Item(4).ToString))
                    cmd90.Parameters.AddWithValue("@code_t2", Val(dt_tafsili_hasab2.Rows(i).Item(5).ToString))
                    cmd90.Parameters.AddWithValue("@name_t2", Trim(dt_tafsili_hasab2.Rows(i).Item(6).ToString))
                    cmd90.Parameters.AddWithValue("@sharh", Trim(dt_tafsili_hasab2.Rows(i).Item(7).ToString))
                    cmd90.Parameters.AddWithValue("@g_fahal", dt_tafsili_hasab2.Rows(i).Item(8))
                    cmd90.Parameters.AddWithValue("@code_h", Trim(dt_tafsili_hasab2.Rows(i).Item(9).ToString))
                    cmd90.Parameters.AddWithValue("@m_h", dt_tafsili_hasab2.Rows(i).Item(10))
                    cmd90.Parameters.AddWithValue("@maheat_h", Trim(dt_tafsili_hasab2.Rows(i).Item(11).ToString))
                    cmd90.Parameters.AddWithValue("@code_a", code_a)
                    cmd90.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd90.Parameters.AddWithValue("@code_b", code_b)
                    cmd90.Parameters.AddWithValue("@code_da", code_da)
                    cmd90.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd90.Parameters.AddWithValue("@noe_vabaste", dt_tafsili_hasab2.Rows(i).Item("noe_vabaste").ToString)
                    cmd90.Parameters.AddWithValue("@code_boje", Trim(dt_tafsili_hasab2.Rows(i).Item("code_boje").ToString))
                    cmd90.ExecuteNonQuery()
                Next
            End If
            '============================================================================================================
            Dim dt_markaz_hazene As DataTable = objDbfunctions.FunQry("SELECT * from markaz_hazene   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_markaz_hazene.Rows.Count > 0 Then
                For i As Integer = 0 To dt_markaz_hazene.Rows.Count - 1
                    Dim cmd3 As New SqlCommand
                    cmd3.Connection = ClsFunction.setcon
                    cmd3.CommandText = "insert into markaz_hazene(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd3.Parameters.AddWithValue("@code_m", Val(dt_markaz_hazene.Rows(i).Item(1).ToString))
                    cmd3.Parameters.AddWithValue("@name_m", Trim(dt_markaz_hazene.Rows(i).Item(2).ToString))
                    cmd3.Parameters.AddWithValue("@sharh", Trim(dt_markaz_hazene.Rows(i).Item(3).ToString))
                    cmd3.Parameters.AddWithValue("@gofl", Val(dt_markaz_hazene.Rows(i).Item(4)))
                    cmd3.Parameters.AddWithValue("@code_a", code_a)
                    cmd3.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd3.Parameters.AddWithValue("@code_b", code_b)
                    cmd3.Parameters.AddWithValue("@code_da", code_da)
                    cmd3.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd3.ExecuteNonQuery()
                Next
            End If

            '============================================================================================================

            Dim dt_sharh As DataTable = objDbfunctions.FunQry("SELECT * from sharh   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sha='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dt_sharh.Rows.Count > 0 Then
                For i As Integer = 0 To dt_sharh.Rows.Count - 1
                    Dim cmd4 As New SqlCommand
                    cmd4.Connection = ClsFunction.setcon
                    cmd4.CommandText = "insert into sharh(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy)values(@salmali,@code_sh,@sharh,@code_a,@code_sha,@code_b,@code_da,@code_dy)"
                    cmd4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                    cmd4.Parameters.AddWithValue("@code_sh", Val(dt_sharh.Rows(i).Item(1).ToString))
                    cmd4.Parameters.AddWithValue("@sharh", Trim(dt_sharh.Rows(i).Item(2).ToString))
                    cmd4.Parameters.AddWithValue("@code_a", code_a)
                    cmd4.Parameters.AddWithValue("@code_sha", code_sh)
                    cmd4.Parameters.AddWithValue("@code_b", code_b)
                    cmd4.Parameters.AddWithValue("@code_da", code_da)
                    cmd4.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd4.ExecuteNonQuery()
                Next
            End If
            '=================================================================================================    
            Try

                ' NOT IN keeps only source rows whose code_g/code_k/code_m/code_t/code_groh key is
                ' not yet present under the target salmali, so running the copy again adds no
                ' second row for a key. Both sides build the key with the same CAST to char(10),
                ' which pads each part to ten characters, so equal parts give equal keys. With
                ' default settings, a NULL part makes that key NULL, and a NULL in the inner list
                ' makes NOT IN drop every row.
                Dim dt_ertabat_groh_vabaste As DataTable = objDbfunctions.FunQry("SELECT * from ertabat_groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) ) from ertabat_groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dt_ertabat_groh_vabaste.Rows.Count > 0 Then
                    For i As Integer = 0 To dt_ertabat_groh_vabaste.Rows.Count - 1
                        Dim cmda As New SqlCommand
                        cmda.Connection = ClsFunction.setcon
                        cmda.CommandText = " insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_groh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmda.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmda.Parameters.AddWithValue("@code_groh", Val(dt_ertabat_groh_vabaste.Rows(i).Item("code_groh").ToString))
                        cmda.Parameters.AddWithValue("@code_g", Val(dt_ertabat_groh_vabaste.Rows(i).Item("code_g").ToString))
                        cmda.Parameters.AddWithValue("@code_k", Val(dt_ertabat_groh_vabaste.Rows(i).Item("code_k").ToString))
                        cmda.Parameters.AddWithValue("@code_m", Val(dt_ertabat_groh_vabaste.Rows(i).Item("code_m").ToString))
                        cmda.Parameters.AddWithValue("@code_t", Val(dt_ertabat_groh_vabaste.Rows(i).Item("code_t").ToString))
                        cmda.Parameters.AddWithValue("@code_t2", Val(dt_ertabat_groh_vabaste.Rows(i).Item("code_t2").ToString))
                        cmda.Parameters.AddWithValue("@ertabat", dt_ertabat_groh_vabaste.Rows(i).Item("ertabat"))
                        cmda.Parameters.AddWithValue("@code_h", Trim(dt_ertabat_groh_vabaste.Rows(i).Item("code_h").ToString))
                        ' The five code values written here come from set_data, while the read
                        ' above filtered on the form's own code_a through code_dy.
                        cmda.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmda.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmda.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmda.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmda.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmda.ExecuteNonQuery()
                    Next
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            '================================================================================================
            '================================================================================================
            Try

                ' Same duplicate guard as the group section above, with code_zirgroh added as a
                ' sixth part of the key.
                Dim dt_ertabat_zirgroh_vabaste As DataTable = objDbfunctions.FunQry("SELECT * from ertabat_zirgroh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_groh as char(10)) +'/'+ cast(code_zirgroh as char(10))) from ertabat_zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dt_ertabat_zirgroh_vabaste.Rows.Count > 0 Then
                    For i As Integer = 0 To dt_ertabat_zirgroh_vabaste.Rows.Count - 1
                        Dim cmda5 As New SqlCommand
                        cmda5.Connection = ClsFunction.setcon
                        cmda5.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                        cmda5.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                        cmda5.Parameters.AddWithValue("@code_groh", Val(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_groh").ToString))
                        cmda5.Parameters.AddWithValue("@code_zirgroh", Val(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_zirgroh").ToString))
                        cmda5.Parameters.AddWithValue("@code_g", Val(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_g").ToString))
                        cmda5.Parameters.AddWithValue("@code_k", Val(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_k").ToString))
                        cmda5.Parameters.AddWithValue("@code_m", Val(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_m").ToString))
                        cmda5.Parameters.AddWithValue("@code_t", Val(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_t").ToString))
                        cmda5.Parameters.AddWithValue("@code_t2", Val(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_t2").ToString))
                        cmda5.Parameters.AddWithValue("@ertabat", dt_ertabat_zirgroh_vabaste.Rows(i).Item("ertabat"))
                        cmda5.Parameters.AddWithValue("@code_h", Trim(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_h").ToString))
                        cmda5.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmda5.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmda5.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmda5.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmda5.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' code_v is code_groh and code_zirgroh joined as text with no separator,
                        ' so groups 3 and 12 give 312.
                        cmda5.Parameters.AddWithValue("@code_v", Trim(dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_groh").ToString & dt_ertabat_zirgroh_vabaste.Rows(i).Item("code_zirgroh").ToString))

                        ' If anything in this section fails, the Catch below drops the error
                        ' without a message. The remaining rows of this section are not inserted,
                        ' and the method moves on.
                        cmda5.ExecuteNonQuery()
                    Next
                End If
            Catch ex As Exception

            End Try

            '===============================================================================================
            Try

                ' The key for this guard is code_g/code_k/code_m/code_t/code_mh. The insert reads
                ' by position: code_mh is Item(1), code_g through code_t are Items 2 to 5, ertabat
                ' is Item(6) and code_h is Item(7).
                Dim dt_ertabat_markaz_hazeine As DataTable = objDbfunctions.FunQry("SELECT * from ertabat_markaz_hazeine   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) ) not in ( select (CAST(code_g as char(10))+'/' + CAST(code_k as char(10))+'/' + CAST(code_m as char(10)) +'/' + CAST(code_t as char(10))+'/' + CAST(code_mh as char(10)) ) from ertabat_markaz_hazeine where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dt_ertabat_markaz_hazeine.Rows.Count > 0 Then
                    For i As Integer = 0 To dt_ertabat_markaz_hazeine.Rows.Count - 1
                        Dim cmdq As New SqlCommand
                        cmdq.Connection = ClsFunction.setcon
                        cmdq.CommandText = "insert into ertabat_markaz_hazeine (salmali,code_g,code_k,code_m,code_t,code_mh,ertabat,code_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_mh,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmdq.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                        cmdq.Parameters.AddWithValue("@code_g", Val(dt_ertabat_markaz_hazeine.Rows(i).Item(2).ToString))
                        cmdq.Parameters.AddWithValue("@code_k", Val(dt_ertabat_markaz_hazeine.Rows(i).Item(3).ToString))
                        cmdq.Parameters.AddWithValue("@code_m", Val(dt_ertabat_markaz_hazeine.Rows(i).Item(4).ToString))
                        cmdq.Parameters.AddWithValue("@code_t", Val(dt_ertabat_markaz_hazeine.Rows(i).Item(5).ToString))
                        cmdq.Parameters.AddWithValue("@code_mh", Val(dt_ertabat_markaz_hazeine.Rows(i).Item(1).ToString))
                        cmdq.Parameters.AddWithValue("@ertabat", Val(dt_ertabat_markaz_hazeine.Rows(i).Item(6)))
                        ' Trim on the raw cell converts it to String first. A NULL code_h cannot
                        ' be converted, so the exception falls to the Catch below, and the rest of
                        ' this section's rows are not inserted.
                        cmdq.Parameters.AddWithValue("@code_h", Trim(dt_ertabat_markaz_hazeine.Rows(i).Item(7)))
                        cmdq.Parameters.AddWithValue("@code_a", code_a)
                        cmdq.Parameters.AddWithValue("@code_sh", code_sh)
                        cmdq.Parameters.AddWithValue("@code_b", code_b)
                        cmdq.Parameters.AddWithValue("@code_da", code_da)
                        cmdq.Parameters.AddWithValue("@code_dy", code_dy)
                        cmdq.ExecuteNonQuery()
                    Next
                End If
            Catch ex As Exception
            End Try
            '================================================================================================
        End If
        '============================================================================================= 
        If dtab.Rows.Count = 0 Then
            Exit Sub
        End If
        ' The explicit column list fixes the positions used below. Item(1) to Item(11) are code_g
        ' through tadad however test_moror_dastachek orders its columns. Rows are read from
        ' test_moror_dastachek but written to dasta_chek.
        Dim dt_dasta_chek As DataTable = objDbfunctions.FunQry("SELECT salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad, code_t2 from test_moror_dastachek      where  salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt_dasta_chek.Rows.Count > 0 Then
            For i As Integer = 0 To dt_dasta_chek.Rows.Count - 1
                Dim cmd2 As New SqlCommand
                cmd2.Connection = ClsFunction.setcon
                cmd2.CommandText = "insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad,code_a,code_sh,code_b,code_da,code_dy,code_t2)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_h,@name_h,@code_dasta,@name_dasta,@sh_sh,@sh_pa,@tadad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2)"
                cmd2.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                cmd2.Parameters.AddWithValue("@code_g", Val(dt_dasta_chek.Rows(i).Item(1).ToString))
                cmd2.Parameters.AddWithValue("@code_k", Val(dt_dasta_chek.Rows(i).Item(2).ToString))
                cmd2.Parameters.AddWithValue("@code_m", Val(dt_dasta_chek.Rows(i).Item(3).ToString))
                cmd2.Parameters.AddWithValue("@code_t", Val(dt_dasta_chek.Rows(i).Item(4).ToString))
                cmd2.Parameters.AddWithValue("@code_h", Trim(dt_dasta_chek.Rows(i).Item(5).ToString))
                cmd2.Parameters.AddWithValue("@name_h", Trim(dt_dasta_chek.Rows(i).Item(6).ToString))
                cmd2.Parameters.AddWithValue("@code_dasta", Val(dt_dasta_chek.Rows(i).Item(7).ToString))
                cmd2.Parameters.AddWithValue("@name_dasta", Trim(dt_dasta_chek.Rows(i).Item(8).ToString))
                ' An empty value is passed as DBNull. CDec throws on a non-numeric value. That
                ' happens before the per-row Try, so it ends the method.
                cmd2.Parameters.AddWithValue("@sh_sh", NumOrNull(dt_dasta_chek.Rows(i).Item(9), True))
                cmd2.Parameters.AddWithValue("@sh_pa", NumOrNull(dt_dasta_chek.Rows(i).Item(10), True))
                ' tadad goes through Val, so a NULL count is written as 0 rather than NULL.
                cmd2.Parameters.AddWithValue("@tadad", Val(dt_dasta_chek.Rows(i).Item(11).ToString))

                cmd2.Parameters.AddWithValue("@code_a", code_a)
                cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                cmd2.Parameters.AddWithValue("@code_b", code_b)
                cmd2.Parameters.AddWithValue("@code_da", code_da)
                cmd2.Parameters.AddWithValue("@code_dy", code_dy)

                cmd2.Parameters.AddWithValue("@code_t2", Val(dt_dasta_chek.Rows(i).Item("code_t2").ToString))



                ' A rejected dasta_chek row is skipped silently, and the loop continues with the
                ' next row.
                Try
                    cmd2.ExecuteNonQuery()
                Catch ex As Exception
                End Try

            Next
        End If

        '============================================================================================
        Dim dt_moror_dasta_chek As DataTable = objDbfunctions.FunQry("SELECT * from moror_dasta_chek   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_d in (SELECT code_dasta  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  and code_hb in (SELECT code_h  from dasta_chek   where   salmali='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') ", ClsFunction.DataType.DataTable)
        If dt_moror_dasta_chek.Rows.Count > 0 Then
            For i As Integer = 0 To dt_moror_dasta_chek.Rows.Count - 1
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = "insert into moror_dasta_chek(salmali,code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_d,name_d,mablag,date_ch,vazeat,code_dar,name_dar,code_g_dar,code_k_dar,code_m_dar,code_t_dar,sh_chek,r,code_a,code_sh,code_b,code_da,code_dy,code_t2b,code_t2_dar,code_goroh_d,code_zirgoroh_d)values(@salmali,@code_hb,@name_hb,@code_gb,@code_kb,@code_mb,@code_tb,@code_d,@name_d,@mablag,@date_ch,@vazeat,@code_dar,@name_dar,@code_g_dar,@code_k_dar,@code_m_dar,@code_t_dar,@sh_chek,@r,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2b,@code_t2_dar,@code_goroh_d,@code_zirgoroh_d)"
                cmd.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                cmd.Parameters.AddWithValue("@code_hb", Trim(dt_moror_dasta_chek.Rows(i).Item(1).ToString))
                cmd.Parameters.AddWithValue("@name_hb", Trim(dt_moror_dasta_chek.Rows(i).Item(2).ToString))
                cmd.Parameters.AddWithValue("@code_gb", Val(dt_moror_dasta_chek.Rows(i).Item(3).ToString))
                cmd.Parameters.AddWithValue("@code_kb", Val(dt_moror_dasta_chek.Rows(i).Item(4).ToString))
                cmd.Parameters.AddWithValue("@code_mb", Val(dt_moror_dasta_chek.Rows(i).Item(5).ToString))
                cmd.Parameters.AddWithValue("@code_tb", Val(dt_moror_dasta_chek.Rows(i).Item(6).ToString))

                cmd.Parameters.AddWithValue("@code_d", Val(dt_moror_dasta_chek.Rows(i).Item(7).ToString))
                cmd.Parameters.AddWithValue("@name_d", Trim(dt_moror_dasta_chek.Rows(i).Item(8).ToString))
                ' mablag and sh_chek (Item 18) keep their stored type and any NULL. date_ch is
                ' copied as trimmed text.
                cmd.Parameters.AddWithValue("@mablag", dt_moror_dasta_chek.Rows(i).Item(9))
                cmd.Parameters.AddWithValue("@date_ch", Trim(dt_moror_dasta_chek.Rows(i).Item(10).ToString))
                cmd.Parameters.AddWithValue("@vazeat", Val(dt_moror_dasta_chek.Rows(i).Item(11).ToString))
                cmd.Parameters.AddWithValue("@code_dar", Trim(dt_moror_dasta_chek.Rows(i).Item(12).ToString))
                cmd.Parameters.AddWithValue("@name_dar", Trim(dt_moror_dasta_chek.Rows(i).Item(13).ToString))
                cmd.Parameters.AddWithValue("@code_g_dar", Val(dt_moror_dasta_chek.Rows(i).Item(14).ToString))
                cmd.Parameters.AddWithValue("@code_k_dar", Val(dt_moror_dasta_chek.Rows(i).Item(15).ToString))
                cmd.Parameters.AddWithValue("@code_m_dar", Val(dt_moror_dasta_chek.Rows(i).Item(16).ToString))
                cmd.Parameters.AddWithValue("@code_t_dar", Val(dt_moror_dasta_chek.Rows(i).Item(17).ToString))

                cmd.Parameters.AddWithValue("@sh_chek", dt_moror_dasta_chek.Rows(i).Item(18))
                cmd.Parameters.AddWithValue("@r", Val(dt_moror_dasta_chek.Rows(i).Item(19).ToString))


                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)

                cmd.Parameters.AddWithValue("@code_t2b", Val(dt_moror_dasta_chek.Rows(i).Item("code_t2b").ToString))
                cmd.Parameters.AddWithValue("@code_t2_dar", Val(dt_moror_dasta_chek.Rows(i).Item("code_t2_dar").ToString))

                cmd.Parameters.AddWithValue("@code_goroh_d", Val(dt_moror_dasta_chek.Rows(i).Item("code_goroh_d").ToString))
                cmd.Parameters.AddWithValue("@code_zirgoroh_d", Val(dt_moror_dasta_chek.Rows(i).Item("code_zirgoroh_d").ToString))

                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try


            Next
        End If
        '============================================================================================
        Try
            ' groh_vabaste is checked for duplicates on code_m alone: a source row is skipped when
            ' its code_m already exists under the target salmali. Here the filters and the written
            ' codes both come from set_data.
            Dim dt_groh_vabaste As DataTable = objDbfunctions.FunQry("SELECT * from groh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_m not in ( select code_m from groh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)
            If dt_groh_vabaste.Rows.Count > 0 Then
                For i As Integer = 0 To dt_groh_vabaste.Rows.Count - 1
                    Dim cmd5 As New SqlCommand
                    cmd5.Connection = ClsFunction.setcon
                    cmd5.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                    cmd5.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd5.Parameters.AddWithValue("@code_m", Val(dt_groh_vabaste.Rows(i).Item(1).ToString))
                    cmd5.Parameters.AddWithValue("@name_m", Trim(dt_groh_vabaste.Rows(i).Item(2).ToString))
                    cmd5.Parameters.AddWithValue("@sharh", Trim(dt_groh_vabaste.Rows(i).Item(3).ToString))
                    cmd5.Parameters.AddWithValue("@gofl", Val(dt_groh_vabaste.Rows(i).Item(4)))
                    cmd5.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd5.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd5.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd5.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd5.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd5.ExecuteNonQuery()
                Next
            End If
        Catch ex As Exception
        End Try

        '-===========================================================================================================
        Try

            ' zirgroh_vabaste uses code_groh/code_m as its key. So the same code_m can be copied
            ' under different code_groh values, but not twice under one.
            Dim dtas As DataTable = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste   where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) not in ( select (CAST(code_groh as char(10))+'/' + CAST(code_m as char(10))) from zirgroh_vabaste where salmali =" & Val(TextBoxX1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )", ClsFunction.DataType.DataTable)
            If dtas.Rows.Count > 0 Then
                For i As Integer = 0 To dtas.Rows.Count - 1
                    Dim cmd55 As New SqlCommand
                    cmd55.Connection = ClsFunction.setcon
                    cmd55.CommandText = "insert into zirgroh_vabaste (salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh)"
                    cmd55.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmd55.Parameters.AddWithValue("@code_m", Val(dtas.Rows(i).Item(1).ToString))
                    cmd55.Parameters.AddWithValue("@name_m", Trim(dtas.Rows(i).Item(2).ToString))
                    cmd55.Parameters.AddWithValue("@sharh", Trim(dtas.Rows(i).Item(3).ToString))
                    cmd55.Parameters.AddWithValue("@gofl", Val(dtas.Rows(i).Item(4)))
                    cmd55.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd55.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd55.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd55.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd55.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd55.Parameters.AddWithValue("@code_groh", Trim(dtas.Rows(i).Item("code_groh").ToString))
                    cmd55.ExecuteNonQuery()
                Next
            End If
        Catch ex As Exception
        End Try
        '-===========================================================================================================
        Try
            ' boje has no duplicate guard, so every source row is inserted. The first failure
            ' stops this section and is shown in a MessageBox.
            Dim dt_boje As DataTable = objDbfunctions.FunQry("SELECT * from boje  where   salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt_boje.Rows.Count > 0 Then
                For i As Integer = 0 To dt_boje.Rows.Count - 1
                    Dim cmdmo As New SqlCommand
                    cmdmo.Connection = ClsFunction.setcon
                    cmdmo.CommandText = "insert into boje(salmali,code_g,code_k,code_m,code_t,mab_m,mab_af,mab_ka,code_h,fahal,code_a,code_sh,code_b,code_da,code_dy,sabt_b,sabt_m,code_t2)values(@salmali,@code_g,@code_k,@code_m,@code_t,@mab_m,@mab_af,@mab_ka,@code_h,@fahal,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sabt_b,@sabt_m,@code_t2)"
                    cmdmo.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdmo.Parameters.AddWithValue("@code_g", Val(dt_boje.Rows(i).Item(2).ToString))
                    cmdmo.Parameters.AddWithValue("@code_k", Val(dt_boje.Rows(i).Item(3).ToString))
                    cmdmo.Parameters.AddWithValue("@code_m", Val(dt_boje.Rows(i).Item(4).ToString))
                    cmdmo.Parameters.AddWithValue("@code_t", Val(dt_boje.Rows(i).Item(5).ToString))
                    ' The amounts mab_m, mab_af and mab_ka and the values sabt_b and sabt_m start
                    ' at 0 in the new salmali. Only code_h (Item 1), the account parts (Items 2 to
                    ' 5), fahal (Item 13) and code_t2 come from the source row.
                    cmdmo.Parameters.AddWithValue("@mab_m", 0)
                    cmdmo.Parameters.AddWithValue("@mab_af", 0)
                    cmdmo.Parameters.AddWithValue("@mab_ka", 0)
                    cmdmo.Parameters.AddWithValue("@code_h", Trim(dt_boje.Rows(i).Item(1).ToString))
                    cmdmo.Parameters.AddWithValue("@fahal", dt_boje.Rows(i).Item(13))
                    cmdmo.Parameters.AddWithValue("@code_a", code_a)
                    cmdmo.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdmo.Parameters.AddWithValue("@code_b", code_b)
                    cmdmo.Parameters.AddWithValue("@code_da", code_da)
                    cmdmo.Parameters.AddWithValue("@code_dy", code_dy)
                    cmdmo.Parameters.AddWithValue("@sabt_b", 0)
                    cmdmo.Parameters.AddWithValue("@sabt_m", 0)
                    cmdmo.Parameters.AddWithValue("@code_t2", Val(dt_boje.Rows(i).Item("code_t2").ToString))
                    cmdmo.ExecuteNonQuery()
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        'sabt_budje_pishnahadi_daramad
        Try
            ' budje_pishnahadi_daramad rows are read with set_data's codes and written with them
            ' too. Each new row is stamped with set_data.date_roze as DateSabt.
            Dim dtreqd As DataTable = objDbfunctions.FunQry("SELECT *  from budje_pishnahadi_daramad where    salmali='" & Val(dtab.Rows(0).Item(0).ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dtreqd.Rows.Count > 0 Then
                For i As Integer = 0 To dtreqd.Rows.Count - 1
                    Dim cmdreq As New SqlCommand
                    cmdreq.Connection = ClsFunction.setcon
                    cmdreq.CommandText = "insert into budje_pishnahadi_daramad(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, sahm_jari,sahm_jari_m,sahm_jarie_motamem_p,sahm_jarie_motamem,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, @sahm_jari,@sahm_jari_m,@sahm_jarie_motamem_p,@sahm_jarie_motamem,@DateSabt)"
                    cmdreq.CommandType = CommandType.Text
                    cmdreq.Parameters.AddWithValue("@salmali", Val(TextBoxX1.Text))
                    cmdreq.Parameters.AddWithValue("@code_g", Val(dtreqd.Rows(i).Item(1).ToString))
                    cmdreq.Parameters.AddWithValue("@code_k", Val(dtreqd.Rows(i).Item(2).ToString))
                    cmdreq.Parameters.AddWithValue("@code_m", Val(dtreqd.Rows(i).Item(3).ToString))
                    cmdreq.Parameters.AddWithValue("@code_t", Val(dtreqd.Rows(i).Item(4).ToString))
                    cmdreq.Parameters.AddWithValue("@code_t2", Val(dtreqd.Rows(i).Item(5).ToString))

                    cmdreq.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdreq.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdreq.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdreq.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdreq.Parameters.AddWithValue("@code_dy", set_data.code_dy)


                    ' All four amount columns take the source row's sahm_jari_m after Trim and
                    ' Val. A stored 2500 yields 2500 in each, and an empty value yields 0.
                    cmdreq.Parameters.AddWithValue("@sahm_jari", Val(Trim(dtreqd.Rows(i).Item("sahm_jari_m").ToString)))
                    cmdreq.Parameters.AddWithValue("@sahm_jari_m", Val(Trim(dtreqd.Rows(i).Item("sahm_jari_m").ToString)))
                    cmdreq.Parameters.AddWithValue("@sahm_jarie_motamem_p", Val(Trim(dtreqd.Rows(i).Item("sahm_jari_m").ToString)))
                    cmdreq.Parameters.AddWithValue("@sahm_jarie_motamem", Val(Trim(dtreqd.Rows(i).Item("sahm_jari_m").ToString)))
                    cmdreq.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    ' The inner Try reports each failed row and continues with the next one. The
                    ' outer Catch only sees failures in the read or while building parameters.
                    Try
                        cmdreq.ExecuteNonQuery()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a cell into a parameter value. A blank cell becomes DBNull.Value; otherwise the result
    ''' is a Decimal when asDecimal is True or a Double when it is False. DataRow cells hold DBNull
    ''' rather than Nothing for NULL, and DBNull.ToString is empty, so a NULL cell also ends up as
    ''' DBNull.Value.
    ''' </summary>
    Private Function NumOrNull(ByVal v As Object, ByVal asDecimal As Boolean) As Object
        ' Trimming first makes text of only spaces count as empty and lets 12.5 with spaces around
        ' it convert cleanly.
        Dim s As String = Trim(v.ToString)
        If s = "" Then Return DBNull.Value
        ' CDec and CDbl parse with the current culture. Where the culture uses a comma as the
        ' decimal separator, 12.5 may not be read as twelve and a half. Text that is not a number
        ' throws InvalidCastException.
        If asDecimal Then Return CDec(s)
        Return CDbl(s)
    End Function
End Class
